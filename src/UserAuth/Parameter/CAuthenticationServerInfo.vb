' Describes one entry of the server authentication list: its index, registration text, server name
' and type, and one detail object per server kind, serialized under the name
' AuthenticationServerInfo. Alongside the serialized data it carries an EditFlag, which the
' IsEntry, IsEdited, IsError, IsDeleted and IsExist queries turn into yes/no answers used by the
' list that holds these entries. Copy carries EditFlag across but Equals leaves it out, so two
' entries that differ only in edit state compare equal. WhatIsMyServerType turns the ServerType
' text into the shared enum. SetDefault clears the settings while keeping Index and EditFlag.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace UserAuth.Parameter
    ''' <summary>
    ''' User Authentication Data Object : Specified Server Information
    ''' </summary>
    <System.Xml.Serialization.XmlType("AuthenticationServerInfo")> _
    Public Class CAuthenticationServerInfo

        ''' <summary>
        ''' ServerType is stored as one of these texts; WhatIsMyServerType maps each one to the
        ''' AuthServerType member of the same name.
        ''' </summary>
        Public Const ServerType_ActiveDirectory As String = "ActiveDirectory"
        Public Const ServerType_Ntlm As String = "Ntlm"
        Public Const ServerType_Ntlmv2 As String = "Ntlmv2"
        Public Const ServerType_Nds As String = "Nds"
        Public Const ServerType_Ldap As String = "Ldap"
        Public Const ServerType_NdsOverTcpIp As String = "NdsOverTcpIp"

#Region "<Specified Server Information>"
        ''' <summary>
        ''' Index is the entry's number as text, starting at "1"; IsDefault compares it numerically.
        ''' </summary>
        Private myIndex As String = "1"
        ''' <summary>
        ''' Entry is "True"/"False" text read by IsEntryInfo, and it is independent of myEditFlag,
        ''' which IsEntry reads.
        ''' </summary>
        Private myEntry As String = "False"
        Private myServerName As String = ""
        Private myServerType As String = ServerType_ActiveDirectory
        ''' <summary>
        ''' All four detail objects exist whatever ServerType says, and Copy, Equals and SetDefault
        ''' handle every one of them, not just the one matching the type.
        ''' </summary>
        Private myActiveDirectoryInfo As CActiveDirectoryInfo = New CActiveDirectoryInfo
        Private myNtlmInfo As CNtlmInfo = New CNtlmInfo
        Private myNdsInfo As CNdsInfo = New CNdsInfo
        Private myLdapServerInfo As CLdapServerInfo = New CLdapServerInfo
        ''' <summary>
        ''' A new entry is NotRegistered, which none of IsEntry, IsEdited, IsError or IsDeleted
        ''' treats as true.
        ''' </summary>
        Private myEditFlag As CEnumDefine.EEditFlag = CEnumDefine.EEditFlag.NotRegistered
        ''' <summary>Specified Server Setting管理番号</summary>
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        Public Property Entry() As String
            Get
                Return myEntry
            End Get
            Set(ByVal Value As String)
                myEntry = Value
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

        Public Property ServerType() As String
            Get
                Return myServerType
            End Get
            Set(ByVal Value As String)
                myServerType = Value
            End Set
        End Property

        Public Property ActiveDirectoryInfo() As CActiveDirectoryInfo
            Get
                Return myActiveDirectoryInfo
            End Get
            Set(ByVal Value As CActiveDirectoryInfo)
                myActiveDirectoryInfo = Value
            End Set
        End Property

        Public Property NtlmInfo() As CNtlmInfo
            Get
                Return myNtlmInfo
            End Get
            Set(ByVal Value As CNtlmInfo)
                myNtlmInfo = Value
            End Set
        End Property

        Public Property NdsInfo() As CNdsInfo
            Get
                Return myNdsInfo
            End Get
            Set(ByVal Value As CNdsInfo)
                myNdsInfo = Value
            End Set
        End Property

        Public Property LdapServerInfo() As CLdapServerInfo
            Get
                Return myLdapServerInfo
            End Get
            Set(ByVal Value As CLdapServerInfo)
                myLdapServerInfo = Value
            End Set
        End Property

        Public Property EditFlag() As CEnumDefine.EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal Value As CEnumDefine.EEditFlag)
                myEditFlag = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy
        ''' </summary>
        Public Function Copy() As CAuthenticationServerInfo
            Dim objDest As CAuthenticationServerInfo = New CAuthenticationServerInfo
            With objDest
                .Index = Me.Index
                .Entry = Me.Entry
                .ServerName = Me.ServerName
                .ServerType = Me.ServerType
                ' Each detail object is replaced by the result of its own Copy rather than the
                ' source's reference.
                .ActiveDirectoryInfo = Me.ActiveDirectoryInfo.Copy
                .NtlmInfo = Me.NtlmInfo.Copy
                .NdsInfo = Me.NdsInfo.Copy
                .LdapServerInfo = Me.LdapServerInfo.Copy
                .EditFlag = Me.EditFlag
            End With
            Return objDest
        End Function

        ''' <summary>
        ''' 一致したか
        ''' </summary>
        ''' <param name="objInfo">比較するオブジェクト</param>
        Public Function Equals(ByVal objInfo As CAuthenticationServerInfo) As Boolean
            With objInfo
                ' EditFlag is not compared, and objInfo must not be Nothing. All strings compare
                ' as exact text, so Index "01" and "1" differ here even though IsDefault treats
                ' them alike.
                If Not Me.Index.Equals(.Index) Then Return False
                If Not Me.Entry.Equals(.Entry) Then Return False
                If Not Me.ServerName.Equals(.ServerName) Then Return False
                If Not Me.ServerType.Equals(.ServerType) Then Return False
                If Not Me.ActiveDirectoryInfo.Equals(.ActiveDirectoryInfo) Then Return False
                If Not Me.NtlmInfo.Equals(.NtlmInfo) Then Return False
                If Not Me.NdsInfo.Equals(.NdsInfo) Then Return False
                If Not Me.LdapServerInfo.Equals(.LdapServerInfo) Then Return False
            End With
            Return True
        End Function
#End Region

#Region "<>"

        ''' <summary>Specified Server Settingの登録フラグ(Boolean)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEntryInfo() As Boolean
            Get
                ' CBool reads "True"/"False" without regard to case and throws
                ' InvalidCastException on other text; the setter writes back "True" or "False".
                Return CBool(myEntry)
            End Get
            Set(ByVal value As Boolean)
                myEntry = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' 登録されているか
        ''' </summary>
        Public Function IsEntry() As Boolean
            ' Modified, Appended and Registered count as registered; Deleted, NotRegistered and
            ' every other flag, including the error flags, do not.
            Select Case myEditFlag
                Case CEnumDefine.EEditFlag.Modified, CEnumDefine.EEditFlag.Appended, CEnumDefine.EEditFlag.Registered
                    Return True
                Case CEnumDefine.EEditFlag.Deleted
                    Return False
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' 編集されているか
        ''' </summary>
        Public Function IsEdited() As Boolean
            Select Case myEditFlag
                ' Any pending change, including a deletion, counts as edited; Registered and
                ' NotRegistered do not.
                Case CEnumDefine.EEditFlag.Modified, CEnumDefine.EEditFlag.Appended, CEnumDefine.EEditFlag.Deleted
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' エラーか
        ''' </summary>
        Public Function IsError() As Boolean
            Select Case myEditFlag
                Case CEnumDefine.EEditFlag.OnError, CEnumDefine.EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' 削除されているか
        ''' </summary>
        Public Function IsDeleted() As Boolean
            Select Case myEditFlag
                Case CEnumDefine.EEditFlag.Deleted
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' 存在するか
        ''' </summary>
        Public Function IsExist() As Boolean
            ' Or does not short-circuit, so both checks run. An entry exists when it is registered
            ' or in error, so a Deleted entry does not exist.
            Return IsEntry() Or IsError()
        End Function

        ''' <summary>
        ''' 管理番号が同じならTrue
        ''' </summary>
        ''' <param name="strDefaultNo">デフォルトNo</param>
        ''' <returns>判定結果</returns>
        ''' <remarks>デフォルトNoは客先の編集権限によって異なる</remarks>
        Public Function IsDefault(ByVal strDefaultNo As String) As Boolean
            ' Both values must be numeric text or the result is False. They compare as Integers,
            ' so "01" matches "1", and numeric text outside the Integer range makes CInt throw
            ' OverflowException.
            If Not IsNumeric(myIndex) Then Return False
            If Not IsNumeric(strDefaultNo) Then Return False
            If CInt(myIndex) = CInt(strDefaultNo) Then Return True
            Return False
        End Function

        ''' <summary>
        ''' サーバータイプを返す
        ''' </summary>
        Public Function WhatIsMyServerType() As CEnumDefine.AuthServerType
            ' Text that matches no constant, such as an empty string, leaves the Select, and the
            ' function then returns the enum's default value of zero.
            Select Case myServerType
                Case ServerType_ActiveDirectory
                    Return CEnumDefine.AuthServerType.ActiveDirectory
                Case ServerType_Ntlm
                    Return CEnumDefine.AuthServerType.Ntlm
                Case ServerType_Ntlmv2
                    Return CEnumDefine.AuthServerType.Ntlmv2
                Case ServerType_Nds
                    Return CEnumDefine.AuthServerType.Nds
                Case ServerType_Ldap
                    Return CEnumDefine.AuthServerType.Ldap
                Case ServerType_NdsOverTcpIp
                    Return CEnumDefine.AuthServerType.NdsOverTcpIp
            End Select
        End Function

        ''' <summary>
        ''' デフォルトに戻す
        ''' </summary>
        Public Sub SetDefault()
            ' Index and EditFlag are left as they are, so a reset entry keeps its number and its
            ' edit state; the detail objects are replaced by new instances.
            myEntry = "False"
            myServerName = ""
            myServerType = ServerType_ActiveDirectory
            myActiveDirectoryInfo = New CActiveDirectoryInfo
            myNtlmInfo = New CNtlmInfo
            myNdsInfo = New CNdsInfo
            myLdapServerInfo = New CLdapServerInfo
        End Sub

#End Region
    End Class

End Namespace '---End of NameSpace
