' Holds a device's SNMP network settings as strings so they round-trip through XML serialization,
' alongside nested community-list, user-list and trap objects. The string properties are what the
' serializer reads and writes, while the XmlIgnore'd Is* properties are Boolean views over the
' same backing fields, so setting either form changes the other. Copy builds a new instance by
' passing every value through the public setters and calling Copy on the three nested objects.
' Equals walks the same fields in the same order and stops at the first mismatch. Copy needs the
' nested objects to be set, and Equals also needs this instance's strings to be set.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network
    ''' <summary>
    ''' snmpクラス
    ''' </summary>
    ''' <remarks></remarks>
    <XmlTypeAttribute(TypeName:="Snmp")> Public Class CSnmp

        ''' <summary>
        ''' Upper limits for the community and user counts. Copy and Equals in this class handle
        ''' lists of any length and do not check these values.
        ''' </summary>
        Public Const CommunityList_Max As Integer = 2
        Public Const UserList_Max As Integer = 3

        ''' <summary>ReadだけのUserSecurityLevel</summary>
        Public Const ReadUserSecurityLevel_None As String = "None"
        ''' <summary>
        ''' Security-level strings are stored verbatim in ReadUserSecurityLevel. Equals compares
        ''' them case-sensitively, so a value must use exactly this casing to match another
        ''' instance.
        ''' </summary>
        Public Const ReadUserSecurityLevel_AuthPassword As String = "AuthPassword"
        Public Const ReadUserSecurityLevel_AuthPrivPassword As String = "AuthPrivPassword"

        ''' <summary>WriteだけのUserSecurityLevel</summary>
        Public Const WriteUserSecurityLevel_None As String = "None"
        ''' <summary>
        ''' These are the same three strings as the Read levels, so a level can be copied between
        ''' ReadUserSecurityLevel and WriteUserSecurityLevel without translation.
        ''' </summary>
        Public Const WriteUserSecurityLevel_AuthPassword As String = "AuthPassword"
        Public Const WriteUserSecurityLevel_AuthPrivPassword As String = "AuthPrivPassword"

        ''' <summary>認証方法</summary>
        Public Const Snmpv3AuthType_MD5 As String = "Md5"
        ''' <summary>
        ''' mySnmpv3AuthType starts as "", which is neither "Md5" nor "Sha_1", until a caller
        ''' assigns one of these.
        ''' </summary>
        Public Const Snmpv3AuthType_SHA1 As String = "Sha_1"

        ''' <summary>暗号化方式</summary>
        Public Const Snmpv3Encryption_DES As String = "Des"
        ''' <summary>
        ''' mySnmpv3Encryption likewise starts as "" rather than "Des" or "Aes128".
        ''' </summary>
        Public Const Snmpv3Encryption_AES128bit As String = "Aes128"

        ''' <summary>SNMPをネットワーク上で有効とするか</summary>
        Private myEnable As String = "False"
        ''' <summary>SNMP V1とV2をネットワーク上で有効とするか</summary>
        Private myEnableSnmpV1V2 As String = "False"
        ''' <summary>SNMP V3をネットワーク上で有効とするか</summary>
        Private myEnableSnmpV3 As String = "False"
        ''' <summary>SNMP V1をネットワーク上で有効とするか</summary>
        Private myEnableSnmpV1 As String = "False"
        ''' <summary>SNMP Readコミュニティを設定可能にするか</summary>
        Private myWriteCommunityPermission As String = "True"
        ''' <summary>別のデバイスがデバイスを検索する時SNMPを使用するか</summary>
        Private myEnableDiscoveryUser As String = "False"
        ''' <summary>Readユーザセキュリティレベル</summary>
        Private myReadUserSecurityLevel As String = ReadUserSecurityLevel_None
        ''' <summary>Writeユーザセキュリティレベル</summary>
        Private myWriteUserSecurityLevel As String = WriteUserSecurityLevel_None
        ''' <summary>認証方法</summary>
        Private mySnmpv3AuthType As String = ""
        ''' <summary>暗号化方式</summary>
        Private mySnmpv3Encryption As String = ""
        ''' <summary>UDPポート番号</summary>
        Private myUdpPortNo As String = ""
        ''' <summary>コンテキスト名</summary>
        Private myContextName As String = ""
        ''' <summary>コミュニティリスト</summary>
        Private myCommunityList As New CCommunityList
        ''' <summary>ユーザーリスト</summary>
        Private myUserList As New CUserList
        ''' <summary>SNMPトラップ設定クラス</summary>
        Private mySnmpTrap As New CSnmpTrap

        ''' <summary>
        ''' SNMPをネットワーク上で有効とするか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                ' This is the serialized form. The setter stores any string unchecked, so a value
                ' such as "yes" is kept here, and IsEnable then throws InvalidCastException when
                ' it converts it with CBool.
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' SNMP V1とV2をネットワーク上で有効とするか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableSnmpV1V2() As String
            Get
                ' The V1/V2, V3 and V1 flags are stored independently: setting one does not change
                ' the others or Enable.
                Return myEnableSnmpV1V2
            End Get
            Set(ByVal Value As String)
                myEnableSnmpV1V2 = Value
            End Set
        End Property

        ''' <summary>
        ''' SNMP V3をネットワーク上で有効とするか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableSnmpV3() As String
            Get
                Return myEnableSnmpV3
            End Get
            Set(ByVal Value As String)
                myEnableSnmpV3 = Value
            End Set
        End Property

        ''' <summary>
        ''' SNMP V1をネットワーク上で有効とするか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableSnmpV1() As String
            Get
                Return myEnableSnmpV1
            End Get
            Set(ByVal Value As String)
                myEnableSnmpV1 = Value
            End Set
        End Property

        ''' <summary>
        ''' SNMP Readコミュニティを設定可能にするか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property WriteCommunityPermission() As String
            Get
                ' Defaults to "True" while the other flags default to "False", so a newly
                ' constructed instance reports IsWriteCommunityPermission as True.
                Return myWriteCommunityPermission
            End Get
            Set(ByVal Value As String)
                myWriteCommunityPermission = Value
            End Set
        End Property

        ''' <summary>
        ''' 別のデバイスがデバイスを検索する時SNMPを使用するか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableDiscoveryUser() As String
            Get
                Return myEnableDiscoveryUser
            End Get
            Set(ByVal Value As String)
                myEnableDiscoveryUser = Value
            End Set
        End Property

        ''' <summary>
        ''' Readユーザセキュリティレベル
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ReadUserSecurityLevel() As String
            Get
                ' Accepts any string, not only the ReadUserSecurityLevel_* constants; the default
                ' is "None".
                Return myReadUserSecurityLevel
            End Get
            Set(ByVal Value As String)
                myReadUserSecurityLevel = Value
            End Set
        End Property

        ''' <summary>
        ''' Writeユーザセキュリティレベル
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property WriteUserSecurityLevel() As String
            Get
                Return myWriteUserSecurityLevel
            End Get
            Set(ByVal Value As String)
                myWriteUserSecurityLevel = Value
            End Set
        End Property

        ''' <summary>
        ''' 認証方法
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Snmpv3AuthType() As String
            Get
                ' Empty by default, and Equals treats "" and "Md5" as different, so an unset
                ' instance never equals one with an auth type assigned.
                Return mySnmpv3AuthType
            End Get
            Set(ByVal Value As String)
                mySnmpv3AuthType = Value
            End Set
        End Property

        ''' <summary>
        ''' 暗号化方式
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Snmpv3Encryption() As String
            Get
                Return mySnmpv3Encryption
            End Get
            Set(ByVal Value As String)
                mySnmpv3Encryption = Value
            End Set
        End Property

        ''' <summary>
        ''' UDPポート番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property UdpPortNo() As String
            Get
                ' The port is kept as text and is neither parsed nor range-checked here; it stays
                ' "" until assigned.
                Return myUdpPortNo
            End Get
            Set(ByVal Value As String)
                myUdpPortNo = Value
            End Set
        End Property

        ''' <summary>
        ''' コンテキスト名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ContextName() As String
            Get
                ' Compared as an exact, case-sensitive string in Equals.
                Return myContextName
            End Get
            Set(ByVal Value As String)
                myContextName = Value
            End Set
        End Property

        ''' <summary>
        ''' コミュニティリスト
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CommunityList() As CCommunityList
            Get
                ' Returns the live list, not a copy, so changes made through it affect this
                ' instance and its Equals result.
                Return myCommunityList
            End Get
            Set(ByVal Value As CCommunityList)
                ' Accepts Nothing, after which Copy and Equals throw NullReferenceException when
                ' they reach this property.
                myCommunityList = Value
            End Set
        End Property

        ''' <summary>
        ''' ユーザーリスト
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property UserList() As CUserList
            Get
                Return myUserList
            End Get
            Set(ByVal Value As CUserList)
                ' Same rule as CommunityList: a Nothing value makes Copy and Equals throw.
                myUserList = Value
            End Set
        End Property

        ''' <summary>
        ''' SNMPトラップ設定クラス
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SnmpTrap() As CSnmpTrap
            Get
                Return mySnmpTrap
            End Get
            Set(ByVal Value As CSnmpTrap)
                ' Same rule: a Nothing trap object makes Copy and Equals throw.
                mySnmpTrap = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' 自クラスのディープコピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSnmp
            ' Every field of the new instance is overwritten below, so the result does not depend
            ' on the constructor defaults.
            Dim retDataObj As New CSnmp
            With retDataObj
                ' Strings are immutable, so sharing the same string references is as good as
                ' duplicating them.
                .Enable = Enable
                .EnableSnmpV1V2 = EnableSnmpV1V2
                .EnableSnmpV3 = EnableSnmpV3
                .EnableSnmpV1 = EnableSnmpV1
                .WriteCommunityPermission = WriteCommunityPermission
                .EnableDiscoveryUser = EnableDiscoveryUser
                .ReadUserSecurityLevel = ReadUserSecurityLevel
                .WriteUserSecurityLevel = WriteUserSecurityLevel
                .Snmpv3AuthType = Snmpv3AuthType
                .Snmpv3Encryption = Snmpv3Encryption
                .UdpPortNo = UdpPortNo
                .ContextName = ContextName
                ' The nested objects are duplicated through their own Copy methods rather than
                ' shared, so editing the copy's lists or trap settings leaves this instance
                ' untouched. For UserList, that Copy adds a Copy of each user in index order.
                .CommunityList = CommunityList.Copy
                .UserList = UserList.Copy
                .SnmpTrap = SnmpTrap.Copy
            End With
            Return retDataObj
        End Function

        ''' <summary>
        ''' 相手先クラスの値比較
        ''' </summary>
        ''' <param name="objInfo">相手先クラス</param>
        ''' <returns>True 一致 　False 不一致</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSnmp) As Boolean

            ' objInfo must not be Nothing, because the first access of .Enable throws
            ' NullReferenceException. String.Equals is ordinal and case-sensitive, so Enable
            ' values "True" and "true" are a mismatch even though IsEnable reads True for both. A
            ' Nothing string on this side throws; a Nothing string only on objInfo's side just
            ' returns False.
            With objInfo
                If Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If EnableSnmpV1V2.Equals(.EnableSnmpV1V2) = False Then
                    Return False
                End If
                If EnableSnmpV3.Equals(.EnableSnmpV3) = False Then
                    Return False
                End If
                If EnableSnmpV1.Equals(.EnableSnmpV1) = False Then
                    Return False
                End If
                If WriteCommunityPermission.Equals(.WriteCommunityPermission) = False Then
                    Return False
                End If
                If EnableDiscoveryUser.Equals(.EnableDiscoveryUser) = False Then
                    Return False
                End If
                If ReadUserSecurityLevel.Equals(.ReadUserSecurityLevel) = False Then
                    Return False
                End If
                If WriteUserSecurityLevel.Equals(.WriteUserSecurityLevel) = False Then
                    Return False
                End If
                If Snmpv3AuthType.Equals(.Snmpv3AuthType) = False Then
                    Return False
                End If
                If Snmpv3Encryption.Equals(.Snmpv3Encryption) = False Then
                    Return False
                End If
                If UdpPortNo.Equals(.UdpPortNo) = False Then
                    Return False
                End If
                If ContextName.Equals(.ContextName) = False Then
                    Return False
                End If
                ' The nested comparisons use each type's own Equals. For UserList this means equal
                ' counts and equal users at each position, so the same users in a different order
                ' compare as unequal.
                If CommunityList.Equals(.CommunityList) = False Then
                    Return False
                End If
                If UserList.Equals(.UserList) = False Then
                    Return False
                End If
                If SnmpTrap.Equals(.SnmpTrap) = False Then
                    Return False
                End If

            End With

            ' Reached only when all fifteen checks above matched.
            Return True
        End Function

        ''' <summary>
        ''' IsEnable (bool) SNMPをネットワーク上で有効とするか 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, and also numeric text ("0" is
                ' False, other numbers are True). An empty or other string throws
                ' InvalidCastException. Example: after Enable = "1", IsEnable returns True, but
                ' Enable still reads "1" and does not equal "True" in Equals.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr on a Boolean writes "True" or "False", so this setter leaves the serialized
                ' string in the same form as the field defaults.
                myEnable = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' IsEnableSnmpV1V2 (bool) SNMP V1とV2をネットワーク上で有効とするか 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
       Public Property IsEnableSnmpV1V2() As Boolean
            Get
                Return CBool(myEnableSnmpV1V2)
            End Get
            Set(ByVal Value As Boolean)
                myEnableSnmpV1V2 = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' IsEnableSnmpV3 (bool) SNMP V3をネットワーク上で有効とするか 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
       Public Property IsEnableSnmpV3() As Boolean
            Get
                Return CBool(myEnableSnmpV3)
            End Get
            Set(ByVal Value As Boolean)
                myEnableSnmpV3 = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' IsEnableSnmpV1 (bool) SNMP V1をネットワーク上で有効とするか 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
       Public Property IsEnableSnmpV1() As Boolean
            Get
                Return CBool(myEnableSnmpV1)
            End Get
            Set(ByVal Value As Boolean)
                myEnableSnmpV1 = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' IsWriteCommunityPermission (bool) SNMP Readコミュニティを設定可能にするか 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
       Public Property IsWriteCommunityPermission() As Boolean
            Get
                ' Because the field defaults to "True", this returns True on a new instance
                ' without any assignment.
                Return CBool(myWriteCommunityPermission)
            End Get
            Set(ByVal Value As Boolean)
                myWriteCommunityPermission = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' IsEnableDiscoveryUser (bool) 別のデバイスがデバイスを検索する時SNMPを使用するか 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
       Public Property IsEnableDiscoveryUser() As Boolean
            Get
                Return CBool(myEnableDiscoveryUser)
            End Get
            Set(ByVal Value As Boolean)
                myEnableDiscoveryUser = CStr(Value)
            End Set
        End Property

    End Class
End Namespace
