' Stores the authentication mode settings as strings for XML serialization under the name
' AuthMode: the authentication type, several True/False and On/Off switches, a user count and a
' nested server setting. Each switch has a string property that is serialized and a Boolean Is…
' property that the serializer skips and that converts to and from the stored text. Copy moves the
' raw strings across and copies ServerSetting through its own Copy. Equals compares the Boolean
' views of ListOn, PublicUser and BoxAdmin and the raw text of the other fields.
Namespace UserAuth.Parameter
    ''' <summary>
    ''' User Authentication Data Object : Others Setting Data
    ''' </summary>
    <System.Xml.Serialization.XmlType("AuthMode")> _
    Public Class CAuthMode

        ''' <summary>
        ''' Authentication Setting
        ''' </summary>
        Public Const AuthType_None As String = "None" 'Authentication both None
        ''' <summary>
        ''' AuthType is compared against these texts exactly; its initial value "" matches none of
        ''' them, so IsAuthTypeServer starts out False.
        ''' </summary>
        Public Const AuthType_Server As String = "Server"
        Public Const AuthType_Device As String = "Device"
        Public Const AuthType_MiddleServer As String = "MiddleServer"

#Region "<Authentication Setting>"
        ''' <summary> Authentication Type </summary>
        Private myAuthType As String = ""
        ''' <summary> Use List Of Registered Authentication Users </summary>
        Private myListOn As String = "False"
        ''' <summary> Number of authentication users specified when accessed from another equipment </summary>
        Private myAssignedAuthUser As String = "0"
        ''' <summary> Use Public User </summary>
        Private myPublicUser As String = "False"
        ''' <summary> BoxAdminの有効 </summary>
        Private myBoxAdmin As String = "False"
        ''' <summary> サーバー認証の設定 </summary>
        Private myServerSetting As CServerSetting = New CServerSetting()

#End Region


#Region "<Others Setting>"
        ''' <summary>
        ''' Others Setting
        ''' </summary>
#Region "<Enable、Limit Setting>"
        ''' <summary>
        ''' Both fields start empty rather than "On" or "Off"; their Is… getters read that as False,
        ''' and the raw value stays "" until a setter writes it.
        ''' </summary>
        Private myEnableHomeAddress As String = ""
        Private mySendAddressLimit As String = ""
#End Region


        ''' <summary>
        ''' Copy
        ''' </summary>
        Public Function Copy() As CAuthMode
            ' String fields are copied as stored, so text that the Is… getters could not convert
            ' survives the copy; only ServerSetting goes through a Copy of its own.
            Dim objDest As CAuthMode = New CAuthMode
            With objDest
                .AuthType = Me.AuthType
                .ListOn = Me.ListOn
                .AssignedAuthUser = Me.AssignedAuthUser
                .PublicUser = Me.PublicUser
                .PublicUserDefaultLogin = Me.PublicUserDefaultLogin
                .BoxAdmin = Me.BoxAdmin
                .ServerSetting = Me.ServerSetting.Copy
                .EnableHomeAddress = Me.EnableHomeAddress
                .SendAddressLimit = Me.SendAddressLimit
            End With
            Return objDest
        End Function

        ''' <summary>
        ''' 一致したか
        ''' </summary>
        ''' <param name="objInfo">比較するオブジェクト</param>
        Public Function Equals(ByVal objInfo As CAuthMode) As Boolean
            ' objInfo must not be Nothing. AuthType, AssignedAuthUser, PublicUserDefaultLogin and
            ' the two address settings compare as exact text, so "On" and "on" differ.
            With objInfo
                '<Authentication Setting>
                If Not Me.AuthType.Equals(.AuthType) Then Return False
                ' Comparing the Boolean views means "True" and "true" count as equal, but both
                ' fields must parse with CBool or this line throws InvalidCastException.
                If Not Me.IsListOn.Equals(.IsListOn) Then Return False
                If Not Me.AssignedAuthUser.Equals(.AssignedAuthUser) Then Return False
                If Not Me.IsPublicUser.Equals(.IsPublicUser) Then Return False
                If Not Me.PublicUserDefaultLogin.Equals(.PublicUserDefaultLogin) Then Return False
                If Not Me.IsBoxAdmin.Equals(.IsBoxAdmin) Then Return False
                If Not Me.ServerSetting.Equals(.ServerSetting) Then Return False
                '<Others Setting>
                If Not Me.EnableHomeAddress.Equals(.EnableHomeAddress) Then Return False
                If Not Me.SendAddressLimit.Equals(.SendAddressLimit) Then Return False
            End With
            Return True
        End Function
#End Region

        Public Function IsAuthTypeServer() As Boolean
            ' The constant is the receiver, so a Nothing AuthType gives False instead of an
            ' exception; the match is exact and case-sensitive.
            If AuthType_Server.Equals(AuthType) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>"AuthMode"のListOn(Boolean)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsListOn() As Boolean
            Get
                ' CBool parses the stored text without regard to case, so "False" gives False and
                ' "TRUE" gives True, while text such as "" or "On" throws InvalidCastException.
                ' The setter stores CStr of the Boolean, which is "True" or "False".
                Return CBool(myListOn)
            End Get
            Set(ByVal value As Boolean)
                myListOn = CStr(value)
            End Set
        End Property

        ''' <summary>"AuthMode"のPublicUser(Boolean)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPublicUser() As Boolean
            Get
                Return CBool(myPublicUser)
            End Get
            Set(ByVal value As Boolean)
                myPublicUser = CStr(value)
            End Set
        End Property

        ''' <summary>"AuthMode"のBoxAdmin(Boolean)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsBoxAdmin() As Boolean
            Get
                Return CBool(myBoxAdmin)
            End Get
            Set(ByVal value As Boolean)
                myBoxAdmin = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' PublicUserDefaultLogin uses Enable/Disable text rather than True/False, and it starts as
        ''' Disable.
        ''' </summary>
        Public Const PUDefaultLogin_Enable As String = "Enable"
        Public Const PUDefaultLogin_Disable As String = "Disable"
        Private myPublicUserDefaultLogin As String = PUDefaultLogin_Disable
        ''' <summary>"AuthMode"のPublicUserDefaultLogin(Boolean)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPublicUserDefaultLogin() As Boolean
            Get
                ' Only the Enable text gives True; Disable, an empty string or any other value
                ' gives False, so unlike the CBool-based properties this getter does not throw on
                ' unknown text.
                If myPublicUserDefaultLogin = PUDefaultLogin_Enable Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    myPublicUserDefaultLogin = PUDefaultLogin_Enable
                Else
                    myPublicUserDefaultLogin = PUDefaultLogin_Disable
                End If
            End Set
        End Property

        ''' <summary>"AuthMode"のEnableHomeAddress(Boolean)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnableHomeAddress() As Boolean
            Get
                ' Only "On" gives True; the initial "" and any other text read as False.
                If myEnableHomeAddress = "On" Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    myEnableHomeAddress = "On"
                Else
                    myEnableHomeAddress = "Off"
                End If
            End Set
        End Property

        ''' <summary>"AuthMode"のSendAddressLimit(Boolean)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsSendAddressLimit() As Boolean
            Get
                If mySendAddressLimit = "On" Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    ' Writing through the SendAddressLimit property lands in mySendAddressLimit,
                    ' just as the IsEnableHomeAddress setter writes its own field.
                    SendAddressLimit = "On"
                Else
                    SendAddressLimit = "Off"
                End If
            End Set
        End Property

#Region "<Property>Authentication Setting"
        Public Property AuthType() As String
            Get
                Return myAuthType
            End Get
            Set(ByVal Value As String)
                myAuthType = Value
            End Set
        End Property

        ''' <summary>
        ''' This is the serialized text behind IsListOn; whatever is written here must be readable
        ''' by CBool, such as "True" or "False", or IsListOn and Equals throw.
        ''' </summary>
        Public Property ListOn() As String
            Get
                Return myListOn
            End Get
            Set(ByVal Value As String)
                myListOn = Value
            End Set
        End Property

        ''' <summary>
        ''' The user count is held as text, starting at "0", and Equals compares it as text, so "0"
        ''' and "00" differ.
        ''' </summary>
        Public Property AssignedAuthUser() As String
            Get
                Return myAssignedAuthUser
            End Get
            Set(ByVal Value As String)
                myAssignedAuthUser = Value
            End Set
        End Property

        Public Property PublicUser() As String
            Get
                Return myPublicUser
            End Get
            Set(ByVal Value As String)
                myPublicUser = Value
            End Set
        End Property

        Public Property PublicUserDefaultLogin() As String
            Get
                Return myPublicUserDefaultLogin
            End Get
            Set(ByVal Value As String)
                myPublicUserDefaultLogin = Value
            End Set
        End Property

        Public Property BoxAdmin() As String
            Get
                Return myBoxAdmin
            End Get
            Set(ByVal Value As String)
                myBoxAdmin = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy and Equals call into this object, so it must not be Nothing when they run.
        ''' </summary>
        Public Property ServerSetting() As CServerSetting
            Get
                Return myServerSetting
            End Get
            Set(ByVal Value As CServerSetting)
                myServerSetting = Value

            End Set
        End Property


#End Region

#Region "<Property>Others Setting"
        Public Property EnableHomeAddress() As String
            Get
                Return myEnableHomeAddress
            End Get
            Set(ByVal Value As String)
                myEnableHomeAddress = Value
            End Set
        End Property

        Public Property SendAddressLimit() As String
            Get
                Return mySendAddressLimit
            End Get
            Set(ByVal Value As String)
                mySendAddressLimit = Value
            End Set
        End Property
#End Region

    End Class
End Namespace
