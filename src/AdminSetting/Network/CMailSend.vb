' Holds the mail send settings as an object for XmlSerializer, with the XML type name MailSend.
' Scalar settings are String fields behind String properties; flags hold the text True or False,
' and the encryption choice holds one of three ENCRYPTIONTYPE strings. Five nested objects hold
' verification strength, MDN, authentication, server limit and binary division settings, and Copy
' and Equals pass them to their own Copy and Equals methods. XmlIgnore Boolean properties and
' EnableEncryption read and write the same fields as the string properties, so both views share
' state.
Namespace AdminSetting.Network

    ''' <summary>
    ''' Mail送信用のパラメータクラス
    ''' </summary>
    <System.Xml.Serialization.XmlType("MailSend")> _
   Public Class CMailSend
        ''' <summary>
        ''' 暗号化設定
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ENCRYPTIONTYPE_USERSSLTSL As String = "UserSslTsl"
        ''' <summary>
        ''' EncryptionSetting is compared only with ENCRYPTIONTYPE_OFF anywhere in this class.
        ''' Either of the other two values makes EnableEncryption True.
        ''' </summary>
        Public Const ENCRYPTIONTYPE_STARTTLS As String = "StartTls"
        Public Const ENCRYPTIONTYPE_OFF As String = "Off"

        ''' <summary>
        ''' 送信モード
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SendMode_30sec As String = "30"
        ''' <summary>
        ''' Timeout values from 30 to 300 in steps of 30, kept as strings for direct assignment to
        ''' TimeOut. Nothing here checks TimeOut against them.
        ''' </summary>
        Public Const SendMode_60sec As String = "60"
        Public Const SendMode_90sec As String = "90"
        Public Const SendMode_120sec As String = "120"
        Public Const SendMode_150sec As String = "150"
        Public Const SendMode_180sec As String = "180"
        Public Const SendMode_210sec As String = "210"
        Public Const SendMode_240sec As String = "240"
        Public Const SendMode_270sec As String = "270"
        Public Const SendMode_300sec As String = "300"

#Region " Member Variable "
        ''' <summary>
        ''' Enable starts as the text False, so IsEnable starts False.
        ''' </summary>
        Private myEnable As String = "False"
        ''' <summary>
        ''' VB converts these Boolean literals to the text False when assigning them to String
        ''' fields. ScanSending, StatusNotify and TotalCounterNotify therefore start False for their
        ''' Is properties.
        ''' </summary>
        Private myScanSending As String = False
        Private myServerAddress As String = ""
        Private myPortNo As String = ""
        Private myFrom As String = ""
        Private myReplyTo As String = ""
        Private myVerificationStrength As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CVerificationStrength
        ''' <summary>
        ''' EncryptionSetting starts as Off, so EnableEncryption starts False.
        ''' </summary>
        Private myEncryptionSetting As String = ENCRYPTIONTYPE_OFF
        Private mySslTslPortNo As String = ""
        Private myStatusNotify As String = False
        Private myTotalCounterNotify As String = False
        ''' <summary>
        ''' The nested objects exist from construction, because Copy and Equals call into them.
        ''' Assigning Nothing to any of them makes those calls throw NullReferenceException.
        ''' </summary>
        Private myMdn As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMdn
        Private myAuthentication As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailSendAuthentication
        ''' <summary>
        ''' The send timeout starts at the 60 entry, while the receive side in CMailReceive starts
        ''' at 30.
        ''' </summary>
        Private myTimeOut As String = SendMode_60sec
        Private myServerLimit As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CServerLimit
        Private myBinaryDivision As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CBinaryDivision
#End Region

#Region " Property "
        ''' <summary>
        ''' Mailの送信を有効にするか、どうかのフラグ情報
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
        ''' スキャン送信時の制限を設定するか
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ScanSending() As String
            Get
                Return Me.myScanSending
            End Get
            Set(ByVal Value As String)
                Me.myScanSending = Value
            End Set
        End Property

        ''' <summary>
        ''' ServerAddress情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ServerAddress() As String
            Get
                Return Me.myServerAddress
            End Get
            Set(ByVal Value As String)
                Me.myServerAddress = Value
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
        ''' From
        ''' </summary>
        ''' <remarks></remarks>
        Public Property From() As String
            Get
                Return Me.myFrom
            End Get
            Set(ByVal Value As String)
                Me.myFrom = Value
            End Set
        End Property

        ''' <summary>
        ''' ReplyTo
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ReplyTo() As String
            Get
                Return Me.myReplyTo
            End Get
            Set(ByVal Value As String)
                Me.myReplyTo = Value
            End Set
        End Property

        ''' <summary>
        ''' 検証強度
        ''' </summary>
        ''' <remarks></remarks>
        Public Property VerificationStrength() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CVerificationStrength
            Get
                Return Me.myVerificationStrength
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CVerificationStrength)
                Me.myVerificationStrength = Value
            End Set
        End Property

        ''' <summary>
        ''' 暗号化設定値
        ''' </summary>
        ''' <remarks></remarks>
        Public Property EncryptionSetting() As String
            Get
                Return Me.myEncryptionSetting
            End Get
            Set(ByVal Value As String)
                Me.myEncryptionSetting = Value
            End Set
        End Property

        ''' <summary>
        ''' SSL/TLSポート番号
        ''' </summary>
        ''' <remarks></remarks>
        Public Property SslTslPortNo() As String
            Get
                Return Me.mySslTslPortNo
            End Get
            Set(ByVal Value As String)
                Me.mySslTslPortNo = Value
            End Set
        End Property

        ''' <summary>
        ''' ステータス通知を行うか否か
        ''' </summary>
        ''' <remarks></remarks>
        Public Property StatusNotify() As String
            Get
                Return Me.myStatusNotify
            End Get
            Set(ByVal Value As String)
                Me.myStatusNotify = Value
            End Set
        End Property

        ''' <summary>
        ''' 総カウンタ通知を行うか否か
        ''' </summary>
        ''' <remarks></remarks>
        Public Property TotalCounterNotify() As String
            Get
                Return Me.myTotalCounterNotify
            End Get
            Set(ByVal Value As String)
                Me.myTotalCounterNotify = Value
            End Set
        End Property

        ''' <summary>
        ''' MDN
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Mdn() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMdn
            Get
                Return Me.myMdn
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMdn)
                Me.myMdn = Value
            End Set
        End Property

        ''' <summary>
        ''' 認証
        ''' </summary>
        ''' <remarks></remarks>
        <System.Xml.Serialization.XmlElement("Authentication")> _
        Public Property Authentication() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailSendAuthentication
            Get
                Return Me.myAuthentication
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CMailSendAuthentication)
                Me.myAuthentication = Value
            End Set
        End Property

        ''' <summary>
        ''' サーバー応答タイムアウト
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
        ''' サーバー制限
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ServerLimit() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CServerLimit
            Get
                Return Me.myServerLimit
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CServerLimit)
                Me.myServerLimit = Value
            End Set
        End Property

        ''' <summary>
        ''' バイナリ分割
        ''' </summary>
        ''' <remarks></remarks>
        Public Property BinaryDivision() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CBinaryDivision
            Get
                Return Me.myBinaryDivision
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CBinaryDivision)
                Me.myBinaryDivision = Value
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
        Public Function Copy() As CMailSend
            ' The clone's field initializers run first, then every field is overwritten, so the
            ' result holds this instance's values and none of the defaults.
            Dim objClone As New CMailSend

            With objClone
                .Enable = Me.Enable
                .ScanSending = Me.ScanSending
                .ServerAddress = Me.ServerAddress
                .PortNo = Me.PortNo
                .From = Me.From
                .ReplyTo = Me.ReplyTo
                ' VerificationStrength, Mdn, Authentication, ServerLimit and BinaryDivision go
                ' through their own Copy methods. Strings are assigned as they are, since .NET
                ' strings are immutable.
                .VerificationStrength = Me.VerificationStrength.Copy
                .EncryptionSetting = Me.EncryptionSetting
                .SslTslPortNo = Me.SslTslPortNo
                .StatusNotify = Me.StatusNotify
                .TotalCounterNotify = Me.TotalCounterNotify
                .Mdn = Me.Mdn.Copy
                .Authentication = Me.Authentication.Copy
                .TimeOut = Me.TimeOut
                .ServerLimit = Me.ServerLimit.Copy
                .BinaryDivision = Me.BinaryDivision.Copy
            End With

            Return objClone

        End Function

        ''' <summary>
        ''' オブジェクトの内容が同一がどうかを確認する
        ''' </summary>
        ''' <param name="objInfo">比較するオブジェクト</param>
        ''' <returns>true:同一、false:異なる</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CMailSend) As Boolean
            ' Sixteen settings are checked in declaration order with ordinal, case-sensitive
            ' String.Equals, returning False at the first mismatch. So Enable values True and TRUE
            ' differ here, though IsEnable reads both as True. A Nothing argument throws
            ' NullReferenceException on the first access.
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                ElseIf Me.ScanSending.Equals(.ScanSending) = False Then
                    Return False
                ElseIf Me.ServerAddress.Equals(.ServerAddress) = False Then
                    Return False
                ElseIf Me.PortNo.Equals(.PortNo) = False Then
                    Return False
                ElseIf Me.From.Equals(.From) = False Then
                    Return False
                ElseIf Me.ReplyTo.Equals(.ReplyTo) = False Then
                    Return False
                ElseIf Me.VerificationStrength.Equals(.VerificationStrength) = False Then
                    Return False
                ElseIf Me.EncryptionSetting.Equals(.EncryptionSetting) = False Then
                    Return False
                ElseIf Me.SslTslPortNo.Equals(.SslTslPortNo) = False Then
                    Return False
                ElseIf Me.StatusNotify.Equals(.StatusNotify) = False Then
                    Return False
                ElseIf Me.TotalCounterNotify.Equals(.TotalCounterNotify) = False Then
                    Return False
                ElseIf Me.Mdn.Equals(.Mdn) = False Then
                    Return False
                ElseIf Me.Authentication.Equals(.Authentication) = False Then
                    Return False
                ElseIf Me.TimeOut.Equals(.TimeOut) = False Then
                    Return False
                ElseIf Me.ServerLimit.Equals(.ServerLimit) = False Then
                    Return False
                ElseIf Me.BinaryDivision.Equals(.BinaryDivision) = False Then
                    Return False
                End If
            End With

            ' Reached only when all sixteen checks pass.
            Return True

        End Function
#End Region

#Region " Property (For XmlIgnore) "
        ''' <summary>
        ''' XmlIgnore keeps the Boolean views out of the XML. Each one reads and writes the same
        ''' field as its string property.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool accepts True or False in any case and numeric text, where nonzero is True.
                ' For example, Enable = 0 reads False, while other text throws
                ' InvalidCastException.
                Return CBool(Me.myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr writes exactly True or False, so setting through here normalizes the stored
                ' text.
                Me.myEnable = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
      Public Property IsScanSending() As Boolean
            Get
                ' Same CBool rule, applied to ScanSending.
                Return CBool(Me.myScanSending)
            End Get
            Set(ByVal Value As Boolean)
                Me.myScanSending = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsStatusNotify() As Boolean
            Get
                ' Same CBool rule, applied to StatusNotify.
                Return CBool(Me.myStatusNotify)
            End Get
            Set(ByVal Value As Boolean)
                Me.myStatusNotify = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsTotalCounterNotify() As Boolean
            Get
                ' Same CBool rule, applied to TotalCounterNotify.
                Return CBool(Me.myTotalCounterNotify)
            End Get
            Set(ByVal Value As Boolean)
                Me.myTotalCounterNotify = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' A Boolean view over EncryptionSetting: Off reads False, and UserSslTsl, StartTls or any
        ''' other text reads True.
        ''' </summary>
        Public Property EnableEncryption() As Boolean
            Get
                If Me.myEncryptionSetting = ENCRYPTIONTYPE_OFF Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Only False writes to the field. Setting True leaves EncryptionSetting as it is,
                ' so turning encryption on means assigning UserSslTsl or StartTls to
                ' EncryptionSetting. For example, StartTls set to False becomes Off, and a later
                ' True keeps Off, so the getter still returns False.
                If Value = False Then
                    Me.myEncryptionSetting = ENCRYPTIONTYPE_OFF
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
