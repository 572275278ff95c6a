' Holds the settings for receiving mail over SMTP as an object for XmlSerializer, with the XML
' type name MailReceiveSmtp. Scalar settings are String fields behind String properties, and two
' nested objects hold the authentication and domain-filter settings. The Enable and DsnResult
' flags use On/Off text, read as Booleans through two XmlIgnore properties that share the same
' fields. Copy and Equals go through the nine settings in one fixed order, and pass the nested
' objects to their own Copy and Equals methods.
Namespace AdminSetting.Network

    ''' <summary>
    ''' Mail受信SMTP受信用のパラメータクラス
    ''' </summary>
    <System.Xml.Serialization.XmlType("MailReceiveSmtp")> _
   Public Class CMailReceiveSmtp

        ''' <summary>
        ''' SSL/TLSタイプ
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SslType_Off As String = "Off"
        ''' <summary>
        ''' SslType is not checked against these three values when assigned. SslType_Off is also
        ''' reused as the Off text by IsEnable and IsDsnResult, so changing its value would change
        ''' what those flags read and write.
        ''' </summary>
        Public Const SslType_SslOnly As String = "SslOnly"
        Public Const SslType_SslBoth As String = "SslBoth"

#Region " Member Variable "
        ''' <summary>
        ''' Enable starts as Off, the same text as SslType_Off, so IsEnable starts False. In this
        ''' class the flag is On/Off text, not the True/False text that CMailReceive uses.
        ''' </summary>
        Private myEnable As String = SslType_Off
        Private mySslType As String = SslType_Off
        ''' <summary>
        ''' The defaults are plain port 25 and SSL port 465. The timeout, DSN flag and connection
        ''' limit below also have fixed starting text.
        ''' </summary>
        Private myPortNo As String = "25"
        Private mySslPortNo As String = "465"
        Private myTimeOut As String = "300"
        ''' <summary>
        ''' Both nested objects are created with the instance, because Copy and Equals call into
        ''' them. Setting either one to Nothing makes those calls throw NullReferenceException.
        ''' </summary>
        Private myMailReceiveSmtpAuthentication As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailReceiveSmtpAuthentication
        Private myDomainFilter As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailReceiveSmtpDomainFilter
        ''' <summary>
        ''' DsnResult starts as On, so IsDsnResult starts True.
        ''' </summary>
        Private myDsnResult As String = "On"
        ''' <summary>
        ''' The connection limit is kept as text, starting at 1, and is not range-checked by this
        ''' class.
        ''' </summary>
        Private myMaxConnectCount As String = "1"
#End Region

#Region " Property "
        ''' <summary>
        ''' SmtpServerを有効にするか、どうかのフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' SslTypeタイプ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property SslType() As String
            Get
                Return Me.mySslType
            End Get
            Set(ByVal Value As String)
                Me.mySslType = Value
            End Set
        End Property

        ''' <summary>
        ''' PortNo情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PortNo() As String
            Get
                Return Me.myPortNo
            End Get
            Set(ByVal Value As String)
                Me.myPortNo = Value
            End Set
        End Property

        ''' <summary>
        ''' SslPortNo情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property SslPortNo() As String
            Get
                Return Me.mySslPortNo
            End Get
            Set(ByVal Value As String)
                Me.mySslPortNo = Value
            End Set
        End Property

        ''' <summary>
        ''' サーバー応答タイムアウト時間
        ''' </summary>
        ''' <remarks></remarks>
        Public Property TimeOut() As String
            Get
                Return Me.myTimeOut
            End Get
            Set(ByVal Value As String)
                Me.myTimeOut = Value
            End Set
        End Property

        ''' <summary>
        ''' Smtp認証
        ''' </summary>
        ''' <remarks></remarks>
        Public Property MailReceiveSmtpAuthentication() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailReceiveSmtpAuthentication
            Get
                Return Me.myMailReceiveSmtpAuthentication
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailReceiveSmtpAuthentication)
                Me.myMailReceiveSmtpAuthentication = Value
            End Set
        End Property

        ''' <summary>
        ''' ドメインフィルタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Property DomainFilter() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailReceiveSmtpDomainFilter
            Get
                Return Me.myDomainFilter
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailReceiveSmtpDomainFilter)
                Me.myDomainFilter = Value
            End Set
        End Property


        ''' <summary>
        ''' DSN応答を有効にするか、無効にするかのフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property DsnResult() As String
            Get
                Return Me.myDsnResult
            End Get
            Set(ByVal Value As String)
                Me.myDsnResult = Value
            End Set
        End Property

        ''' <summary>
        ''' 同時接続数上限
        ''' </summary>
        ''' <remarks></remarks>
        Public Property MaxConnectCount() As String
            Get
                Return Me.myMaxConnectCount
            End Get
            Set(ByVal Value As String)
                Me.myMaxConnectCount = Value
            End Set
        End Property

#End Region

#Region " Constructor "
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
#End Region

#Region " Method "
        ''' <summary>
        ''' オブジェクトのコピーを作成する
        ''' </summary>
        ''' <returns>作成されたオブジェクト</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CMailReceiveSmtp
            ' The new instance runs its field initializers first. Every field is then overwritten
            ' below, so none of its defaults reach the caller.
            Dim objClone As New CMailReceiveSmtp

            With objClone
                .Enable = Me.Enable
                .SslType = Me.SslType
                .PortNo = Me.PortNo
                .SslPortNo = Me.SslPortNo
                .TimeOut = Me.TimeOut
                ' The authentication and domain-filter objects go through their own Copy methods
                ' rather than being assigned directly. The strings are assigned as they are, since
                ' .NET strings are immutable.
                .MailReceiveSmtpAuthentication = Me.MailReceiveSmtpAuthentication.Copy
                .DomainFilter = Me.DomainFilter.Copy
                .DsnResult = Me.DsnResult
                .MaxConnectCount = Me.MaxConnectCount
            End With

            Return objClone

        End Function

        ''' <summary>
        ''' オブジェクトの内容が同一がどうかを確認する
        ''' </summary>
        ''' <param name="objInfo">比較するオブジェクト</param>
        ''' <returns>true:同一、false:異なる</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtp) As Boolean
            ' Compares nine settings in declaration order with ordinal, case-sensitive
            ' String.Equals, returning False at the first mismatch. A Nothing argument throws
            ' NullReferenceException when .Enable is read.
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                ElseIf Me.SslType.Equals(.SslType) = False Then
                    Return False
                ElseIf Me.PortNo.Equals(.PortNo) = False Then
                    Return False
                ElseIf Me.SslPortNo.Equals(.SslPortNo) = False Then
                    Return False
                ElseIf Me.TimeOut.Equals(.TimeOut) = False Then
                    Return False
                ElseIf Me.MailReceiveSmtpAuthentication.Equals(.MailReceiveSmtpAuthentication) = False Then
                    Return False
                ElseIf Me.DomainFilter.Equals(.DomainFilter) = False Then
                    Return False
                ElseIf Me.DsnResult.Equals(.DsnResult) = False Then
                    Return False
                ElseIf Me.MaxConnectCount.Equals(.MaxConnectCount) = False Then
                    Return False
                End If
            End With

            ' Reached only when all nine checks pass.
            Return True

        End Function

#End Region

#Region " Property (For XmlIgnore) "
        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of the XML. It reads and writes the same field as
        ''' Enable.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Only the exact text Off reads False, and any other text reads True. So Enable =
                ' True or Enable = On both give IsEnable True, unlike CMailReceive.IsReplayMdn,
                ' which treats only On as enabled.
                If Me.myEnable = SslType_Off Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    ' True writes the literal On, which has no constant in this class. False
                    ' writes Off, so after the setter Enable holds one of those two strings.
                    Me.myEnable = "On"
                Else
                    Me.myEnable = SslType_Off
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsDsnResult() As Boolean
            Get
                ' Same rule as IsEnable, applied to DsnResult: only Off reads False.
                If Me.myDsnResult = SslType_Off Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    ' The setter writes On or Off, matching the text that IsDsnResult tests.
                    Me.myDsnResult = "On"
                Else
                    Me.myDsnResult = SslType_Off
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
