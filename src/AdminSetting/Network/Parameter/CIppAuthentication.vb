' Holds one set of IPP authentication settings as plain strings, which XmlSerializer writes and
' reads under the type name IppAuthentication. Yes/no values are kept as the text that CStr
' produces. The IsEnable and IsPasswordEnable wrappers convert that text to and from Boolean and
' are left out of the XML. Copy builds a new object field by field, and Equals compares every
' field as an ordinal string, so a field added to the class needs a line in both.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CIppAuthentication
Namespace AdminSetting.Network.Parameter


    ''' <summary>
    ''' IPPパラメータを格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("IppAuthentication")> _
    Public Class CIppAuthentication

        '機能： 有効／無効
        '　型： Boolean
        '　数： 1
        Private myEnable As String = CStr(False)

        '機能： 要求方式
        '　型： String
        Private myAuthenticationType As String = IppAuthType_RequestUserName
        ''' <summary>
        ''' Allowed values for AuthenticationType, and new objects start with RequestUserName. The
        ''' setter does not check the value, so any string is stored and compared as it is.
        ''' </summary>
        Public Const IppAuthType_RequestUserName As String = "RequestUserName"
        Public Const IppAuthType_Basic As String = "Basic"
        Public Const IppAuthType_Digest As String = "Digest"
        '　数： 1
        '機能： ユーザー名
        '　型： String
        '　数： 1
        Private myUserName As String = ""
        '　範囲： 0-255(文字)
        '機能： パスワード
        '　型： String
        '　数： 1
        Private myPassword As String = ""
        '　範囲： 0-64(文字)
        '機能： Realm
        '　型： String
        '　数： 1
        Private myRealm As String = ""
        '　範囲： 0-255(文字)
        '機能： パスワード登録有無
        '　型： Boolean
        '　数： 1
        Private myPasswordEnable As String = CStr(False)

        ''' <summary>
        ''' Raw text behind IsEnable, starting as "False" from CStr(False). Anything written here
        ''' must be text that CBool accepts, or reading IsEnable throws an InvalidCastException.
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Public Property AuthenticationType() As String
            Get
                Return myAuthenticationType
            End Get
            Set(ByVal Value As String)
                myAuthenticationType = Value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return myUserName
            End Get
            Set(ByVal Value As String)
                myUserName = Value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property

        Public Property Realm() As String
            Get
                Return myRealm
            End Get
            Set(ByVal Value As String)
                myRealm = Value
            End Set
        End Property

        Public Property PasswordEnable() As String
            Get
                Return myPasswordEnable
            End Get
            Set(ByVal Value As String)
                myPasswordEnable = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Strings are immutable, so assigning each property gives the copy its own values, and
        ''' later changes to the copy never reach this object.
        ''' </summary>
        Public Function Copy() As CIppAuthentication
            Dim objInfo As New CIppAuthentication
            With objInfo
                .Enable = Enable
                .AuthenticationType = AuthenticationType
                .UserName = UserName
                .Password = Password
                .Realm = Realm
                .PasswordEnable = PasswordEnable
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' This overloads Object.Equals rather than overriding it, so collections and Object.Equals
        ''' calls still compare by reference. objInfo must not be Nothing, and no property on either
        ''' side may be Nothing. Each check uses String.Equals, which is ordinal and case-sensitive,
        ''' so an Enable of "True" against "true" returns False.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIppAuthentication) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Me.AuthenticationType.Equals(.AuthenticationType) = False Then
                    Return False
                End If
                If Me.UserName.Equals(.UserName) = False Then
                    Return False
                End If
                If Me.Password.Equals(.Password) = False Then
                    Return False
                End If
                If Me.Realm.Equals(.Realm) = False Then
                    Return False
                End If
                If Me.PasswordEnable.Equals(.PasswordEnable) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' Hidden from XmlSerializer, so only the string Enable is written. Setting True stores
        ''' "True", and reading converts the text back with CBool.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                myEnable = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' Same conversion as IsEnable, applied to the PasswordEnable text.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPasswordEnable() As Boolean
            Get
                Return CBool(myPasswordEnable)
            End Get
            Set(ByVal Value As Boolean)
                myPasswordEnable = CStr(Value)
            End Set
        End Property
    End Class
End Namespace
