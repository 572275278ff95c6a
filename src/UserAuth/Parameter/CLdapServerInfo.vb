' Holds LDAP server settings as strings that XML serialization writes under the type name
' LdapServerInfo: address, SSL switch, plain and SSL ports, authentication method, timeout, search
' base and search attribute. The constructor fills all eight fields, so a fresh object never holds
' Nothing. Copy transfers all eight strings, and Equals compares them case-sensitively in
' declaration order. IsSslOn is an unserialized Boolean view over the SSL string, which holds
' Boolean text.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter
    <XmlType(TypeName:="LdapServerInfo")> _
   Public Class CLdapServerInfo
#Region "Member"
        ''' <summary>
        ''' These are the two spellings accepted for AuthenticationMethod, and the constructor picks
        ''' Sasl. Equals compares them case-sensitively, so "sasl" would not match "Sasl".
        ''' </summary>
        Public Const AuthenticationMethod_Simple As String = "Simple"
        Public Const AuthenticationMethod_Sasl As String = "Sasl"

        Private myServerAddress As String
        ''' <summary>
        ''' Holds Boolean text ("True"/"False") rather than On/Off, because IsSslOn reads it with
        ''' CBool.
        ''' </summary>
        Private mySslOn As String
        ''' <summary>
        ''' Ports and timeout are kept as text, and nothing in this class parses them or checks
        ''' their range.
        ''' </summary>
        Private myPortNo As String
        Private mySslPortNo As String
        Private myAuthenticationMethod As String
        Private myTimeOut As String
        Private mySearchBase As String
        Private mySearchAttribute As String
#End Region

#Region "Properties"
        ''' <summary>
        ''' サーバアドレス
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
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
        ''' Ssl通信設定値
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SslOn() As String
            Get
                Return Me.mySslOn
            End Get
            Set(ByVal Value As String)
                Me.mySslOn = Value
            End Set
        End Property

        ''' <summary>
        ''' ポート番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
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
        ''' ポート番号(SSL)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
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
        ''' 認証方式
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AuthenticationMethod() As String
            Get
                Return Me.myAuthenticationMethod
            End Get
            Set(ByVal Value As String)
                Me.myAuthenticationMethod = Value
            End Set
        End Property

        ''' <summary>
        ''' タイムアウト
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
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
        ''' サーチベース
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SearchBase() As String
            Get
                Return Me.mySearchBase
            End Get
            Set(ByVal Value As String)
                Me.mySearchBase = Value
            End Set
        End Property

        ''' <summary>
        ''' サーチ属性
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SearchAttribute() As String
            Get
                Return Me.mySearchAttribute
            End Get
            Set(ByVal Value As String)
                Me.mySearchAttribute = Value
            End Set
        End Property

#End Region

#Region "Constructor / Destructor"
        Public Sub New()
            myServerAddress = ""
            ' False is a Boolean assigned to a String field, so the field holds "False", which
            ' IsSslOn parses back with CBool.
            mySslOn = False
            ' 389 and 636 are the well-known ports for plain LDAP and LDAP over SSL.
            myPortNo = "389"
            mySslPortNo = "636"
            myAuthenticationMethod = AuthenticationMethod_Sasl
            myTimeOut = "60"
            mySearchBase = ""
            mySearchAttribute = ""
        End Sub
#End Region

#Region "Methods"
        ''' <summary>
        ''' Copies the eight strings field by field. The class holds no other state, so the result
        ''' does not depend on the source afterwards.
        ''' </summary>
        Public Function Copy() As CLdapServerInfo
            Dim info As New CLdapServerInfo
            With info
                .ServerAddress = ServerAddress
                .SslOn = SslOn
                .PortNo = PortNo
                .SslPortNo = SslPortNo
                .AuthenticationMethod = AuthenticationMethod
                .TimeOut = TimeOut
                .SearchBase = SearchBase
                .SearchAttribute = SearchAttribute
            End With
            Return info
        End Function
        ''' <summary>
        ''' String.Equals is ordinal and case-sensitive, so "Simple" and "simple", or "389" and
        ''' "0389", are unequal. This object's eight properties must be non-Nothing. A Nothing on
        ''' objInfo's side simply compares unequal, but objInfo itself must exist.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CLdapServerInfo) As Boolean

            If ServerAddress.Equals(objInfo.ServerAddress) = False Then
                Return False
            End If
            If SslOn.Equals(objInfo.SslOn) = False Then
                Return False
            End If
            If PortNo.Equals(objInfo.PortNo) = False Then
                Return False
            End If
            If SslPortNo.Equals(objInfo.SslPortNo) = False Then
                Return False
            End If
            If AuthenticationMethod.Equals(objInfo.AuthenticationMethod) = False Then
                Return False
            End If
            If TimeOut.Equals(objInfo.TimeOut) = False Then
                Return False
            End If
            If SearchBase.Equals(objInfo.SearchBase) = False Then
                Return False
            End If
            If SearchAttribute.Equals(objInfo.SearchAttribute) = False Then
                Return False
            End If

            Return True
        End Function
#End Region

        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of the XML. The getter parses mySslOn with CBool,
        ''' and the setter stores the text "True" or "False".
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsSslOn() As Boolean
            Get
                Return CBool(mySslOn)
            End Get
            Set(ByVal Value As Boolean)
                mySslOn = Value
            End Set
        End Property
    End Class
End Namespace
