' Represents one authentication user entry (index, user name, password, domain and a password-use
' flag), with every field held as a string for XmlSerializer under the type name
' AuthenticationUser. The constructor gives every field a value, so Copy and Equals can call
' string methods at once. Copy makes a field-by-field clone and Equals compares each field in
' turn. IsPasswordEnable converts the password flag between its stored "True"/"False" text and a
' Boolean.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' 認証ユーザー
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="AuthenticationUser")> _
    Public Class CAuthenticationUser

#Region "変数"

        ''' <summary>
        ''' Stored as text and compared as text in Equals, so "1" and "01" are different indexes.
        ''' </summary>
        Private myIndex As String
        Private myUser As String
        ''' <summary>
        ''' Held and compared as plain text. Copy carries it into the clone unchanged.
        ''' </summary>
        Private myPassword As String
        Private myDomainName As String
        ''' <summary>
        ''' Defaults to "False", and IsPasswordEnable writes back either "True" or "False".
        ''' </summary>
        Private myPasswordEnable As String

#End Region

#Region "インデクサ"

        ''' <summary>
        ''' インデックス
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' ユーザー名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property User() As String
            Get
                Return myUser
            End Get
            Set(ByVal Value As String)
                myUser = Value
            End Set
        End Property

        ''' <summary>
        ''' パスワード
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' ドメイン名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DomainName() As String
            Get
                Return myDomainName
            End Get
            Set(ByVal Value As String)
                myDomainName = Value
            End Set
        End Property

        ''' <summary>
        ''' パスワード利用
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PasswordEnable() As String
            Get
                Return myPasswordEnable
            End Get
            Set(ByVal Value As String)
                myPasswordEnable = Value
            End Set
        End Property

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            myIndex = ""
            myUser = ""
            myPassword = ""
            myDomainName = ""
            ' The Boolean False becomes the string "False" when assigned to the String field.
            myPasswordEnable = False
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CAuthenticationUser
            ' Every field is a string, so this clone shares no mutable state with the source.
            Dim buf As New CAuthenticationUser
            With buf
                .Index = Index
                .User = User
                .Password = Password
                .DomainName = DomainName
                .PasswordEnable = PasswordEnable
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CAuthenticationUser) As Boolean
            With objInfo
                ' Fields are compared in declaration order with ordinal String.Equals, and the
                ' first difference returns False. This object's fields must not be Nothing,
                ' because the method is called on them.
                If Index.Equals(.Index) = False Then Return False
                If User.Equals(.User) = False Then Return False
                If Password.Equals(.Password) = False Then Return False
                If DomainName.Equals(.DomainName) = False Then Return False
                ' The flag is compared as text, so "True" and "true" differ here although
                ' IsPasswordEnable reads both as True.
                If PasswordEnable.Equals(.PasswordEnable) = False Then Return False
            End With
            Return True
        End Function

#End Region

#Region "非表示"

        ''' <summary>
        ''' パスワード利用/利用しない
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsPasswordEnable() As Boolean
            Get
                ' CBool accepts "True"/"False" text and numbers. Any other text in PasswordEnable,
                ' such as "On", throws InvalidCastException.
                Return CBool(myPasswordEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' Stores the CStr form, so after any set the field holds exactly "True" or
                ' "False".
                myPasswordEnable = CStr(Value)
            End Set
        End Property

#End Region

    End Class
End Namespace
