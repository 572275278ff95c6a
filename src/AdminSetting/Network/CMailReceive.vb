' Holds the mail receive settings as an object for XmlSerializer, with the XML type name
' MailReceive. Each setting sits in a private String field behind a String property, so flags and
' numbers travel as text. A second set of XmlIgnore Boolean properties at the end reads and writes
' the same fields, so both views share state and a change through either one shows in the other.
' Copy and Equals go through every field in the same order, and hand the two nested setting
' objects to their own Copy and Equals methods.
Namespace AdminSetting.Network

    ''' <summary>
    ''' Mail受信用のパラメータクラス
    ''' </summary>
    <System.Xml.Serialization.XmlType("MailReceive")> _
   Public Class CMailReceive

        ''' <summary>
        ''' サーバー応答タイムアウト・定期確認間隔
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ReceiveMode_30sec As String = "30"
        ''' <summary>
        ''' The timeout and check-interval values run from 30 to 300 in steps of 30. They are
        ''' strings so they can be assigned straight to TimeOut, whose default is the 30 entry.
        ''' </summary>
        Public Const ReceiveMode_60sec As String = "60"
        Public Const ReceiveMode_90sec As String = "90"
        Public Const ReceiveMode_120sec As String = "120"
        Public Const ReceiveMode_150sec As String = "150"
        Public Const ReceiveMode_180sec As String = "180"
        Public Const ReceiveMode_210sec As String = "210"
        Public Const ReceiveMode_240sec As String = "240"
        Public Const ReceiveMode_270sec As String = "270"
        Public Const ReceiveMode_300sec As String = "300"

        ''' <summary>
        ''' ＭＤＮ応答の有効・無効(true: On or false: Off )
        ''' </summary>
        ''' <remarks></remarks>
        Private Const ReplayMdn_On As String = "On"
        ''' <summary>
        ''' These two strings back IsReplayMdn. They are private, so outside code switches the flag
        ''' through IsReplayMdn or by writing the text into ReplayMdn itself.
        ''' </summary>
        Private Const ReplayMdn_Off As String = "Off"

        ''' <summary>
        ''' メール受信結果の有効・無効(true: On or false: Off )
        ''' </summary>
        ''' <remarks></remarks>
        Private Const MdnResult_On As String = "On"
        ''' <summary>
        ''' These two strings play the same role for IsMdnResult that the ReplayMdn pair plays for
        ''' IsReplayMdn.
        ''' </summary>
        Private Const MdnResult_Off As String = "Off"

#Region " Member Variable "
        ''' <summary>
        ''' Flags are stored as the text True or False so the serialized form stays a string. Enable
        ''' starts as False, which IsEnable reads as False.
        ''' </summary>
        Private myEnable As String = "False"
        Private myServerType As String = ""
        Private myServerAddress As String = ""
        Private myPortNo As String = ""
        Private myUser As String = ""
        Private myPassword As String = ""
        ''' <summary>
        ''' VB converts a Boolean literal assigned to a String field to the text True or False.
        ''' AutoReceive therefore starts as True, and Apop, UserSslTsl and PasswordEnable below
        ''' start as False.
        ''' </summary>
        Private myAutoReceive As String = True
        ''' <summary>
        ''' The polling interval defaults to 15, which is not one of the ReceiveMode values. Neither
        ''' this field nor TimeOut is checked against those constants.
        ''' </summary>
        Private myPollingInterval As String = "15"
        Private myReplayMdn As String = ReplayMdn_Off
        Private myTimeOut As String = ReceiveMode_30sec
        Private myApop As String = False
        Private myUserSslTsl As String = False
        ''' <summary>
        ''' The nested objects are created with the instance, so Copy and Equals, which call into
        ''' them, work on a fresh object. Assigning Nothing through VerificationStrength or
        ''' AutoReceiveCheck makes those calls throw NullReferenceException.
        ''' </summary>
        Private myVerificationStrength As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CVerificationStrength
        Private mySslTslPortNo As String = ""
        Private myPasswordEnable As String = False
        ''' <summary>
        ''' Written as the literal On, which is the same text as MdnResult_On, so IsMdnResult starts
        ''' True.
        ''' </summary>
        Private myMdnResult As String = "On"
        Private myAutoReceiveCheck As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CAutoReceiveCheck
#End Region

#Region " Property "
        ''' <summary>
        ''' Mailの受信を有効にするか、どうかのフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                ' Setters here store whatever text they get. Whether it converts cleanly only
                ' matters once an Is property such as IsEnable reads it.
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Serverタイプ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ServerType() As String
            Get
                Return Me.myServerType
            End Get
            Set(ByVal Value As String)
                Me.myServerType = Value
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
        ''' User名情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property User() As String
            Get
                Return Me.myUser
            End Get
            Set(ByVal Value As String)
                Me.myUser = Value
            End Set
        End Property

        ''' <summary>
        ''' Password情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Password() As String
            Get
                Return Me.myPassword
            End Get
            Set(ByVal Value As String)
                Me.myPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' 自動受信をするかフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property AutoReceive() As String
            Get
                Return Me.myAutoReceive
            End Get
            Set(ByVal Value As String)
                Me.myAutoReceive = Value
            End Set
        End Property

        ''' <summary>
        ''' PollingInterval情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PollingInterval() As String
            Get
                Return Me.myPollingInterval
            End Get
            Set(ByVal Value As String)
                Me.myPollingInterval = Value
            End Set
        End Property

        ''' <summary>
        ''' 受信確認（MDN応答）を行うフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ReplayMdn() As String
            Get
                Return Me.myReplayMdn
            End Get
            Set(ByVal Value As String)
                Me.myReplayMdn = Value
            End Set
        End Property

        ''' <summary>
        ''' サーバー応答タイムアウト情報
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
        ''' APOP認証有効を行うフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Apop() As String
            Get
                Return Me.myApop
            End Get
            Set(ByVal Value As String)
                Me.myApop = Value
            End Set
        End Property

        ''' <summary>
        ''' SSL/TLSを使用するするかどうかのフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property UserSslTsl() As String
            Get
                Return Me.myUserSslTsl
            End Get
            Set(ByVal Value As String)
                Me.myUserSslTsl = Value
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
        ''' SSL/TlS通信ポート番号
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
        ''' Password使用するかどうかのフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PasswordEnable() As String
            Get
                Return Me.myPasswordEnable
            End Get
            Set(ByVal Value As String)
                Me.myPasswordEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' メール受信結果を有効にするか、無効にするかのフラグ情報
        ''' </summary>
        ''' <remarks></remarks>
        Public Property MdnResult() As String
            Get
                Return Me.myMdnResult
            End Get
            Set(ByVal Value As String)
                Me.myMdnResult = Value
            End Set
        End Property

        ''' <summary>
        ''' 自動受信チェック
        ''' </summary>
        ''' <remarks></remarks>
        Public Property AutoReceiveCheck() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CAutoReceiveCheck
            Get
                Return Me.myAutoReceiveCheck
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CAutoReceiveCheck)
                Me.myAutoReceiveCheck = Value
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
        Public Function Copy() As CMailReceive
            ' The new instance runs its field initializers first. The With block then overwrites
            ' every field, so no default survives into the result.
            Dim objClone As New CMailReceive

            With objClone
                .Enable = Me.Enable
                .ServerType = Me.ServerType
                .ServerAddress = Me.ServerAddress
                .PortNo = Me.PortNo
                .User = Me.User
                .Password = Me.Password
                .AutoReceive = Me.AutoReceive
                .PollingInterval = Me.PollingInterval
                .ReplayMdn = Me.ReplayMdn
                .TimeOut = Me.TimeOut
                .Apop = Me.Apop
                .UserSslTsl = Me.UserSslTsl
                ' Strings are assigned directly, which is fine because .NET strings are immutable.
                ' The nested objects instead go through their own Copy methods rather than being
                ' assigned as they are.
                .VerificationStrength = Me.VerificationStrength.Copy
                .SslTslPortNo = Me.SslTslPortNo
                .PasswordEnable = Me.PasswordEnable
                .MdnResult = Me.MdnResult
                .AutoReceiveCheck = Me.AutoReceiveCheck.Copy
            End With

            Return objClone

        End Function

        ''' <summary>
        ''' オブジェクトの内容が同一がどうかを確認する
        ''' </summary>
        ''' <param name="objInfo">比較するオブジェクト</param>
        ''' <returns>true:同一、false:異なる</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CMailReceive) As Boolean
            ' Checks fields in declaration order and returns False at the first difference.
            ' String.Equals is ordinal and case-sensitive, so Enable values True and true count as
            ' different here even though IsEnable reads both as True. Passing Nothing throws
            ' NullReferenceException when .Enable is read, and so does a Nothing string field on
            ' this side.
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                ElseIf Me.ServerType.Equals(.ServerType) = False Then
                    Return False
                ElseIf Me.ServerAddress.Equals(.ServerAddress) = False Then
                    Return False
                ElseIf Me.PortNo.Equals(.PortNo) = False Then
                    Return False
                ElseIf Me.User.Equals(.User) = False Then
                    Return False
                ElseIf Me.Password.Equals(.Password) = False Then
                    Return False
                ElseIf Me.AutoReceive.Equals(.AutoReceive) = False Then
                    Return False
                ElseIf Me.PollingInterval.Equals(.PollingInterval) = False Then
                    Return False
                ElseIf Me.ReplayMdn.Equals(.ReplayMdn) = False Then
                    Return False
                ElseIf Me.TimeOut.Equals(.TimeOut) = False Then
                    Return False
                ElseIf Me.Apop.Equals(.Apop) = False Then
                    Return False
                ElseIf Me.UserSslTsl.Equals(.UserSslTsl) = False Then
                    Return False
                ElseIf Me.VerificationStrength.Equals(.VerificationStrength) = False Then
                    Return False
                ElseIf Me.SslTslPortNo.Equals(.SslTslPortNo) = False Then
                    Return False
                ElseIf Me.PasswordEnable.Equals(.PasswordEnable) = False Then
                    Return False
                ElseIf Me.MdnResult.Equals(.MdnResult) = False Then
                    Return False
                ElseIf Me.AutoReceiveCheck.Equals(.AutoReceiveCheck) = False Then
                    Return False
                End If
            End With

            ' Reached only when all seventeen checks have passed.
            Return True

        End Function
#End Region

#Region " Property (For XmlIgnore) "

        ''' <summary>
        ''' These Boolean views share the backing fields of the string properties. XmlIgnore keeps
        ''' them out of the XML, so only the string form is written or read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool accepts True or False in any letter case, and also numeric text, where
                ' nonzero is True. For example, Enable = 1 reads True, while text such as Yes
                ' throws InvalidCastException.
                Return CBool(Me.myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr writes exactly True or False, so setting the flag through this property
                ' normalizes the stored text.
                Me.myEnable = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsUserSslTsl() As Boolean
            Get
                ' Same CBool rule as IsEnable. Note that SslTslPortNo is a separate string and
                ' does not change when this flag changes.
                Return CBool(Me.myUserSslTsl)
            End Get
            Set(ByVal Value As Boolean)
                Me.myUserSslTsl = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsApop() As Boolean
            Get
                Return CBool(Me.myApop)
            End Get
            Set(ByVal Value As Boolean)
                Me.myApop = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAutoReceive() As Boolean
            Get
                ' Same CBool rule, applied to the AutoReceive text, which starts as True.
                Return CBool(Me.myAutoReceive)
            End Get
            Set(ByVal Value As Boolean)
                Me.myAutoReceive = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPasswordEnable() As Boolean
            Get
                ' Same CBool rule, applied to PasswordEnable. The Password text stays as it is
                ' whichever way this flag is set.
                Return CBool(Me.myPasswordEnable)
            End Get
            Set(ByVal Value As Boolean)
                Me.myPasswordEnable = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsReplayMdn() As Boolean
            Get
                ' Only an exact match with On counts as enabled. Off or any other text reads
                ' False, so a ReplayMdn of True, valid for the CBool-based properties, reads False
                ' here.
                If Me.myReplayMdn = ReplayMdn_On Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' The setter writes one of the two constants in both branches, so after it
                ' ReplayMdn holds On or Off.
                If Value = True Then
                    Me.myReplayMdn = ReplayMdn_On
                Else
                    Me.myReplayMdn = ReplayMdn_Off
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsMdnResult() As Boolean
            Get
                ' Same exact-match rule as IsReplayMdn, applied to MdnResult, which starts as On
                ' and so reads True.
                If Me.myMdnResult = MdnResult_On Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    Me.myMdnResult = MdnResult_On
                Else
                    Me.myMdnResult = MdnResult_Off
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
