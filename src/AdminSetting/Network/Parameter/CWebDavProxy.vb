' Holds WebDAV proxy connection settings as strings for XML serialization, with PortNo defaulting
' to "8080" and the password flag stored as the text "False". IsPasswordEnable is an XmlIgnore
' Boolean view over that same text, converting with CBool and CStr. Copy and Equals work field by
' field on the five raw strings.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' WebDav Proxy 設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CWebDavProxy
        ''' <summary>Proxy Server Address</summary>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myServerAddress As String = ""

        ''' <summary>Proxy Port Number</summary>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myPortNo As String = "8080"

        ''' <summary>Proxy User Name</summary>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myUserName As String = ""

        ''' <summary>Proxy Password</summary>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myPassword As String = ""

        ''' <summary>Proxy Password Enable</summary>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myPasswordEnable As String = CStr(False)

        ''' <summary>Proxy Server Address</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property ServerAddress() As String
            Get
                Return myServerAddress
            End Get
            Set(ByVal Value As String)
                myServerAddress = Value
            End Set
        End Property

        ''' <summary>Proxy Port Number</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                ' PortNo is kept as text and is not checked here, so any string, including a
                ' non-numeric one, is stored as given.
                myPortNo = Value
            End Set
        End Property

        ''' <summary>Proxy User Name</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property UserName() As String
            Get
                Return myUserName
            End Get
            Set(ByVal Value As String)
                myUserName = Value
            End Set
        End Property

        ''' <summary>Proxy Password</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property

        ''' <summary>Proxy Password Enable</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property PasswordEnable() As String
            Get
                Return myPasswordEnable
            End Get
            Set(ByVal Value As String)
                myPasswordEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Each value is passed through the property setters into a new instance, so the copy
        ''' starts from its defaults and ends with exactly this instance's five strings.
        ''' </summary>
        Public Function Copy() As CWebDavProxy
            Dim objReturnObject As New CWebDavProxy()

            With objReturnObject
                .ServerAddress = ServerAddress
                .PortNo = PortNo
                .UserName = UserName
                .Password = Password
                .PasswordEnable = PasswordEnable
            End With

            Return objReturnObject
        End Function

        ''' <summary>
        ''' objInfo and all five of this instance's strings must be non-null. The comparison is
        ''' ordinal text, so "true" and "True" in PasswordEnable differ here, although
        ''' IsPasswordEnable reads True for both.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWebDavProxy) As Boolean
            With objInfo
                If ServerAddress.Equals(.ServerAddress) = False Then
                    Return False
                ElseIf PortNo.Equals(.PortNo) = False Then
                    Return False
                ElseIf UserName.Equals(.UserName) = False Then
                    Return False
                ElseIf Password.Equals(.Password) = False Then
                    Return False
                ElseIf PasswordEnable.Equals(.PasswordEnable) = False Then
                    Return False
                End If
            End With

            Return True
        End Function

        ''' <summary>Proxy Password Enable</summary>
        ''' <value>Boolean</value>
        ''' <returns>Boolean</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        <XmlIgnore()> _
        Public Property IsPasswordEnable() As Boolean
            Get
                ' CBool parses the stored text the VB way. It accepts "True" or "False" in any
                ' case, or a number where zero means False, so "1" reads True. Text that is
                ' neither, such as an empty string, raises InvalidCastException.
                Return CBool(myPasswordEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr of a Boolean yields "True" or "False", so a write through this property
                ' always leaves PasswordEnable in one of those two forms.
                myPasswordEnable = CStr(Value)
            End Set
        End Property

    End Class
End Namespace
