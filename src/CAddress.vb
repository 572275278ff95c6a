''' <summary>
'''  Address情報を保持するクラス
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device")> _
Public Class CAddress
''' <summary>
''' Every field is created up front, so Copy and Equals can call into each member on a new instance
''' without null checks. A member set to Nothing through its property makes both of them throw.
''' </summary>
Private myAbbrCollection As New DataObjectV42.Device.Address.CAbbrCollection

Private myGroupAbbrCollection As New DataObjectV42.Device.Address.CGroupAbbrCollection

Private myProgramKeyCollection As New DataObjectV42.Device.Address.CProgramKeyCollection

''' <summary>
''' The three CAddressConfiguration fields are separate instances of one type, so the abbreviation,
''' group and program-key limits can differ and are copied and compared independently.
''' </summary>
Private myAbbrConfiguration As New DataObjectV42.Device.Address.CAddressConfiguration

Private myGroupAbbrConfiguration As New DataObjectV42.Device.Address.CAddressConfiguration

Private myProgramKeyConfiguration As New DataObjectV42.Device.Address.CAddressConfiguration

Private myDefulatAddressSetting As New DataObjectV42.Device.Address.CDefulatAddressSetting

Private myCopyConfiguration As New DataObjectV42.Device.Address.CCopyConfiguration

Private myProgramPageNameInf As New DataObjectV42.Device.Address.Parameter.CProgramPageNameInf

''' <summary>
'''  オブジェクト間を複写する
''' </summary>
''' <returns></returns>
''' <remarks></remarks>
Public Function Copy() As CAddress
    ' Each of the nine members is assigned from that member's own Copy result, one by one, rather
    ' than from this instance's references.
    Dim objCopy As New CAddress
    With objCopy
        .AbbrCollection = AbbrCollection.Copy
        .GroupAbbrCollection = GroupAbbrCollection.Copy
        .ProgramKeyCollection = ProgramKeyCollection.Copy
        .AbbrConfiguration = AbbrConfiguration.Copy
        .GroupAbbrConfiguration = GroupAbbrConfiguration.Copy
        .ProgramKeyConfiguration = ProgramKeyConfiguration.Copy
        .DefulatAddressSetting = DefulatAddressSetting.Copy
        .CopyConfiguration = CopyConfiguration.Copy
        .ProgramPageNameInf = ProgramPageNameInf.Copy
    End With
    Return objCopy
End Function
''' <summary>
'''   オブジェクトが等しいか比較する
''' </summary>
''' <param name="objInfo"></param>
''' <returns></returns>
''' <remarks></remarks>
Public Function Equals(ByVal objInfo As CAddress) As Boolean
    ' The comparison runs in the same order as Copy and stops at the first member whose Equals is
    ' False; a Nothing argument throws NullReferenceException.
    With objInfo
        ' Each check calls the member type's own typed Equals, so what counts as equal for
        ' collections and settings is decided by those types.
        If (Not Me.AbbrCollection.Equals(.AbbrCollection)) Then Return False
        If (Not Me.GroupAbbrCollection.Equals(.GroupAbbrCollection)) Then Return False
        If (Not Me.ProgramKeyCollection.Equals(.ProgramKeyCollection)) Then Return False
        If (Not Me.AbbrConfiguration.Equals(.AbbrConfiguration)) Then Return False
        If (Not Me.GroupAbbrConfiguration.Equals(.GroupAbbrConfiguration)) Then Return False
        If (Not Me.ProgramKeyConfiguration.Equals(.ProgramKeyConfiguration)) Then Return False
        If (Not Me.DefulatAddressSetting.Equals(.DefulatAddressSetting)) Then Return False
        If (Not Me.CopyConfiguration.Equals(.CopyConfiguration)) Then Return False
        If (Not Me.ProgramPageNameInf.Equals(.ProgramPageNameInf)) Then Return False
    End With
    Return True
End Function
''' <summary>
'''  アドレス帳のコレクション
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property AbbrCollection() As DataObjectV42.Device.Address.CAbbrCollection
    Get
        Return myAbbrCollection
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.CAbbrCollection)
        ' Setters store the given reference directly, so after assignment the caller and this
        ' object share the same collection object.
        myAbbrCollection = Value
    End Set
End Property
''' <summary>
'''  グループアドレス帳のコレクション
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property GroupAbbrCollection() As DataObjectV42.Device.Address.CGroupAbbrCollection
    Get
        Return myGroupAbbrCollection
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.CGroupAbbrCollection)
        myGroupAbbrCollection = Value
    End Set
End Property
''' <summary>
'''  プログラムキーコレクション
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property ProgramKeyCollection() As DataObjectV42.Device.Address.CProgramKeyCollection
    Get
        Return myProgramKeyCollection
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.CProgramKeyCollection)
        myProgramKeyCollection = Value
    End Set
End Property
''' <summary>
'''  アドレス帳の制限設定
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property AbbrConfiguration() As DataObjectV42.Device.Address.CAddressConfiguration
    Get
        ' This getter, GroupAbbrConfiguration and ProgramKeyConfiguration return the same type.
        ' Keep them as distinct objects: assigning one instance to two of these properties would
        ' make an edit to one show up in the other.
        Return myAbbrConfiguration
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.CAddressConfiguration)
        myAbbrConfiguration = Value
    End Set
End Property
''' <summary>
'''  グループアドレス帳の制限設定
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property GroupAbbrConfiguration() As DataObjectV42.Device.Address.CAddressConfiguration
    Get
        Return myGroupAbbrConfiguration
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.CAddressConfiguration)
        myGroupAbbrConfiguration = Value
    End Set
End Property
''' <summary>
'''  バイパスキー設定
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property ProgramKeyConfiguration() As DataObjectV42.Device.Address.CAddressConfiguration
    Get
        Return myProgramKeyConfiguration
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.CAddressConfiguration)
        myProgramKeyConfiguration = Value
    End Set
End Property
''' <summary>
'''  アドレスデフォルト設定
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property DefulatAddressSetting() As DataObjectV42.Device.Address.CDefulatAddressSetting
    Get
        Return myDefulatAddressSetting
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.CDefulatAddressSetting)
        myDefulatAddressSetting = Value
    End Set
End Property
''' <summary>
'''  コピー設定
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property CopyConfiguration() As DataObjectV42.Device.Address.CCopyConfiguration
    Get
        Return myCopyConfiguration
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.CCopyConfiguration)
        ' This property holds a settings object and is unrelated to the Copy method above; Copy
        ' duplicates it through CCopyConfiguration.Copy like any other member.
        myCopyConfiguration = Value
    End Set
End Property
''' <summary>
'''  プログラムページ名称
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Property ProgramPageNameInf() As DataObjectV42.Device.Address.Parameter.CProgramPageNameInf
    Get
        Return myProgramPageNameInf
    End Get
    Set(ByVal Value As DataObjectV42.Device.Address.Parameter.CProgramPageNameInf)
        ' Assigning Nothing here is accepted, but a later Copy or Equals call on this object then
        ' throws.
        myProgramPageNameInf = Value
    End Set
End Property
End Class
