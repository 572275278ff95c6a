' Holds LDAP server settings, and an ordered list of servers, for XML serialization. CLdapServer
' keeps most settings as strings and embeds three sub-objects: verification strength, a default
' search condition and an authentication-user list. It exposes SslOn and Referral as Booleans
' through wrappers that the XML leaves out. Copy rebuilds a server by assigning strings and
' calling Copy on each sub-object, and Equals walks the same sixteen properties, returning at the
' first difference. CLDAPServerList wraps CollectionBase, copies and compares servers one position
' at a time, and gives its items the element name Server.
Namespace AdminSetting.Network.Parameter


    ''' <summary>
    ''' LDAP情報を格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CLdapServer

        '機能：Server種
        '型： String
        '定数：["NONE","1","2","3","4","MAX"]
        '　数： 
        Private myIndex As String = ""

        '機能：LDAP機器番号 任意 半角英数 1－64(バイト）
        '型： String
        '定数：["0-64"(バイト）]
        '　数： 
        Private myServerName As String = ""

        '機能： LDAPサーバーアドレス 任意 半角英数  1- 128（バイト）
        '　型： String
        '　数： 
        Private myServerAddress As String = ""

        '機能：SSL機能を使用する
        '型： Boolean
        Private mySslOn As String = CStr(True)
        '機能：Verification Strength
        '型： CVerificationStrength
        Private myVerificationStrength As New CVerificationStrength

        '機能：ポート指定LDAPサーバー　ポート番号 必須 半角数字 0 - 65535 ：389 
        '　型： String
        '　数： 
        Private myPortNo As String = ""

        '機能：ポート指定LDAPサーバー　セキュアポート番号　任意 半角数字 0-65535
        '　型： String
        '　数： 
        Private mySslPortNo As String = ""

        '機能： 認証方式
        '　型： String
        Private myAuthenticationMethod As String = AuthenticationMethod_Anonymous
        ''' <summary>
        ''' Choices for AuthenticationMethod, which defaults to Anonymous. The setter accepts any
        ''' text, and Equals compares it exactly.
        ''' </summary>
        Public Const AuthenticationMethod_Anonymous As String = "Anonymous"
        Public Const AuthenticationMethod_Simple As String = "Simple"
        Public Const AuthenticationMethod_Sasl As String = "Sasl"
        Public Const AuthenticationMethod_ActiveDirectory As String = "ActiveDirectory"
        Public Const AuthenticationMethod_Ntlmv1 As String = "Ntlmv1"
        Public Const AuthenticationMethod_Ntlmv2 As String = "Ntlmv2"

        ''' <summary>
        ''' ServerAuthenticationMethod starts at SetValue. Like the other choice fields, it holds
        ''' free text that this class compares but never checks.
        ''' </summary>
        Private myServerAuthenticationMethod As String = ServerAuthenticationMethod_SetValue
        Public Const ServerAuthenticationMethod_SetValue As String = "SetValue"
        Public Const ServerAuthenticationMethod_UserAuth As String = "UserAuth"
        Public Const ServerAuthenticationMethod_DynamicAuth As String = "DynamicAuth"

        '機能：ReferAll 
        '型： Boolean
        Private myReferral As String = CStr(False)

        '機能： タイムアウト (秒)任意　半角数字 0－300 ：60（秒）
        '　型： String
        '数： 
        Private myTimeOut As String = ""

        '機能： LDAP機検索キー　
        '　型： String
        Private myLdapSearch As String = LdapSearch_Uid
        ''' <summary>
        ''' Choices for LdapSearch, which defaults to Uid.
        ''' </summary>
        Public Const LdapSearch_Uid As String = "Uid"
        Public Const LdapSearch_DisplayName As String = "DisplayName"
        Public Const LdapSearch_Unidentified As String = "Unidentified"

        '機能：認証ユーザーアカウント検索仕様
        '型： CDefaultSearchCondition
        Private myDefaultSearchCondition As New CDefaultSearchCondition

        '機能：認証ユーザーアカウント検索仕様
        '型： CAuthenticationUser
        Private myAuthenticationUserList As New CAuthenticationUserList

        '機能：検索開始ディレクトリ 
        '　型： String
        Private mySearchBase As String = ""

        '機能：最大表示件数     
        '　型： String
        Private myMaxResult As String = ""

        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        Public Property ServerName() As String
            Get
                Return myServerName
            End Get
            Set(ByVal Value As String)
                myServerName = Value
            End Set
        End Property

        Public Property ServerAddress() As String
            Get
                Return myServerAddress
            End Get
            Set(ByVal Value As String)
                myServerAddress = Value
            End Set
        End Property

        ''' <summary>
        ''' Raw text behind IsSslOn. It starts as "True", while Referral starts as "False".
        ''' </summary>
        Public Property SslOn() As String
            Get
                Return mySslOn
            End Get
            Set(ByVal Value As String)
                mySslOn = Value
            End Set
        End Property

        Public Property VerificationStrength() As CVerificationStrength
            Get
                Return myVerificationStrength
            End Get
            Set(ByVal Value As CVerificationStrength)
                myVerificationStrength = Value
            End Set
        End Property

        ''' <summary>
        ''' Port numbers are kept as text and start empty. Equals compares the text, so "389" and "
        ''' 389" differ.
        ''' </summary>
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                myPortNo = Value
            End Set
        End Property

        Public Property SslPortNo() As String
            Get
                Return mySslPortNo
            End Get
            Set(ByVal Value As String)
                mySslPortNo = Value
            End Set
        End Property

        Public Property AuthenticationMethod() As String
            Get
                Return myAuthenticationMethod
            End Get
            Set(ByVal Value As String)
                myAuthenticationMethod = Value
            End Set
        End Property
        Public Property ServerAuthenticationMethod() As String
            Get
                Return myServerAuthenticationMethod
            End Get
            Set(ByVal Value As String)
                myServerAuthenticationMethod = Value
            End Set
        End Property

        Public Property Referral() As String
            Get
                Return myReferral
            End Get
            Set(ByVal Value As String)
                myReferral = Value
            End Set
        End Property

        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal Value As String)
                myTimeOut = Value
            End Set
        End Property

        Public Property LdapSearch() As String
            Get
                Return myLdapSearch
            End Get
            Set(ByVal Value As String)
                myLdapSearch = Value
            End Set
        End Property

        Public Property DefaultSearchCondition() As CDefaultSearchCondition
            Get
                Return myDefaultSearchCondition
            End Get
            Set(ByVal Value As CDefaultSearchCondition)
                myDefaultSearchCondition = Value
            End Set
        End Property

        Public Property AuthenticationUserList() As CAuthenticationUserList
            Get
                Return myAuthenticationUserList
            End Get
            Set(ByVal Value As CAuthenticationUserList)
                myAuthenticationUserList = Value
            End Set
        End Property


        Public Property SearchBase() As String
            Get
                Return mySearchBase
            End Get
            Set(ByVal Value As String)
                mySearchBase = Value
            End Set
        End Property

        Public Property MaxResult() As String
            Get
                Return myMaxResult
            End Get
            Set(ByVal Value As String)
                myMaxResult = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Strings are assigned directly because they are immutable. The three sub-objects are
        ''' replaced by their own Copy, so the new server shares none of them with this one.
        ''' </summary>
        Public Function Copy() As CLdapServer
            Dim objInfo As New CLdapServer
            With objInfo
                .Index = Index
                .ServerName = ServerName
                .ServerAddress = ServerAddress
                .VerificationStrength = VerificationStrength.Copy
                .SslOn = SslOn
                .PortNo = PortNo
                .SslPortNo = SslPortNo
                .AuthenticationMethod = AuthenticationMethod
                .ServerAuthenticationMethod = ServerAuthenticationMethod
                .Referral = Referral
                .TimeOut = TimeOut
                .LdapSearch = LdapSearch
                .DefaultSearchCondition = DefaultSearchCondition.Copy
                .AuthenticationUserList = AuthenticationUserList.Copy
                .SearchBase = SearchBase
                .MaxResult = MaxResult
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' Makes sixteen ordinal comparisons in a fixed order, returning False at the first
        ''' mismatch. objInfo and each of this object's sub-objects must be non-Nothing. As an
        ''' overload, it leaves Object.Equals unchanged, so CLDAPServerList lookups still match by
        ''' instance. Any property added to the class needs a line here and in Copy.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLdapServer) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then
                    Return False
                End If
                If Me.ServerName.Equals(.ServerName) = False Then
                    Return False
                End If
                If Me.ServerAddress.Equals(.ServerAddress) = False Then
                    Return False
                End If
                If Me.SslOn.Equals(.SslOn) = False Then
                    Return False
                End If
                If Me.VerificationStrength.Equals(.VerificationStrength) = False Then
                    Return False
                End If
                If Me.PortNo.Equals(.PortNo) = False Then
                    Return False
                End If
                If Me.SslPortNo.Equals(.SslPortNo) = False Then
                    Return False
                End If
                If Me.AuthenticationMethod.Equals(.AuthenticationMethod) = False Then
                    Return False
                End If
                If Me.ServerAuthenticationMethod.Equals(.ServerAuthenticationMethod) = False Then
                    Return False
                End If
                If Me.Referral.Equals(.Referral) = False Then
                    Return False
                End If
                If Me.TimeOut.Equals(.TimeOut) = False Then
                    Return False
                End If
                If Me.LdapSearch.Equals(.LdapSearch) = False Then
                    Return False
                End If
                If Me.DefaultSearchCondition.Equals(.DefaultSearchCondition) = False Then
                    Return False
                End If
                If Me.AuthenticationUserList.Equals(.AuthenticationUserList) = False Then
                    Return False
                End If
                If Me.SearchBase.Equals(.SearchBase) = False Then
                    Return False
                End If
                If Me.MaxResult.Equals(.MaxResult) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' Left out of the XML. Reading applies CBool to SslOn, which must be text such as "True"
        ''' or "False", and writing stores CStr of the Boolean.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsSslOn() As Boolean
            Get
                Return CBool(mySslOn)
            End Get
            Set(ByVal Value As Boolean)
                mySslOn = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' Same text-to-Boolean pairing for Referral, which starts as "False".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsReferral() As Boolean
            Get
                Return CBool(myReferral)
            End Get
            Set(ByVal Value As Boolean)
                myReferral = CStr(Value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' LDAPServer情報のリストを格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("ServerList")> _
    Public Class CLDAPServerList
        Inherits System.Collections.CollectionBase


        Public Sub New()

        End Sub


        ''' <summary>
        ''' The attribute gives list items the XML element name Server, and the getter casts each
        ''' stored object back to CLdapServer.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="Server")> _
        Public Default Property Item(ByVal index As Integer) As CLdapServer
            Get
                Return CType(List(index), CLdapServer)
            End Get
            Set(ByVal Value As CLdapServer)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CLdapServer) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' IndexOf, Contains and Remove rely on Object.Equals, so they find a server only by
        ''' instance, not by equal settings.
        ''' </summary>
        Public Function IndexOf(ByVal value As CLdapServer) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CLdapServer)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CLdapServer)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CLdapServer) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Copies each server in order, and an empty list yields an empty list.
        ''' </summary>
        Public Function Copy() As CLDAPServerList
            Dim target As New CLDAPServerList
            For i As Integer = 0 To Count - 1
                target.Add(Me.Item(i).Copy)
            Next
            Return target
        End Function

        ''' <summary>
        ''' Returns False for Nothing or a count mismatch before looking at any items. It then
        ''' compares servers at matching positions, so reordering the same servers makes the lists
        ''' unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLDAPServerList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Count Then
                Return False
            End If

            For i As Integer = 0 To Count - 1
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next
            Return True
        End Function
    End Class
End Namespace
