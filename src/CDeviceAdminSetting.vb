''' <summary>
''' Bundles four device admin setting objects: detail info, permanent settings, interface settings
''' and network settings. Copy fills a new instance with each member's own Copy, and Equals compares
''' the members pairwise in the same fixed order. CDeviceData holds one of these and reads the panel
''' unit string through PermanentSetting when it works out the unit type, so the members here feed
''' that lookup as well as cloning and comparison.
''' </summary>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device")> _
Public Class CDeviceAdminSetting
    ' ----------------------------------------------------------------------------------------------------
    ' ### 定数・変数定義
    ' ----------------------------------------------------------------------------------------------------
    Private myDeviceDetailInfo As New AdminSetting.CDeviceDetailInfo()
    ''' <summary>
    ''' Every field starts as a new instance. Until a setter stores Nothing, Copy, Equals and
    ''' CDeviceData.WhatIsMyUnitType can dereference these members without a null check.
    ''' </summary>
    Private myPermanentSetting As New AdminSetting.CDevicePermanentSetting()
    Private myInterfaceSetting As New AdminSetting.CInterfaceSetting()
    Private myNetworkSetting As New AdminSetting.CDeviceNetworkSetting()

    ' ----------------------------------------------------------------------------------------------------
    ' ### プロパティ定義
    ' ----------------------------------------------------------------------------------------------------
    Public Property DeviceDetailInfo() As AdminSetting.CDeviceDetailInfo
        Get
            Return myDeviceDetailInfo
        End Get
        Set(ByVal value As AdminSetting.CDeviceDetailInfo)
            myDeviceDetailInfo = value
        End Set
    End Property

    Public Property PermanentSetting() As AdminSetting.CDevicePermanentSetting
        Get
            Return myPermanentSetting
        End Get
        Set(ByVal value As AdminSetting.CDevicePermanentSetting)
            ' Replacing PermanentSetting changes the Panel.Unit that CDeviceData.WhatIsMyUnitType
            ' reads on its next call, because that method goes through this property each time.
            myPermanentSetting = value
        End Set
    End Property

    Public Property InterfaceSetting() As AdminSetting.CInterfaceSetting
        Get
            Return myInterfaceSetting
        End Get
        Set(ByVal value As AdminSetting.CInterfaceSetting)
            myInterfaceSetting = value
        End Set
    End Property

    Public Property NetworkSetting() As AdminSetting.CDeviceNetworkSetting
        Get
            Return myNetworkSetting
        End Get
        Set(ByVal value As AdminSetting.CDeviceNetworkSetting)
            myNetworkSetting = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------------------------
    ' ### Copy
    ' ----------------------------------------------------------------------------------------------------
    Public Function Copy() As CDeviceAdminSetting
        Dim myInfo As New CDeviceAdminSetting()
        With myInfo
            ' The clone receives the Copy results, not the original sub-objects, so the two
            ' holders do not share these four references.
            .DeviceDetailInfo = Me.DeviceDetailInfo.Copy()
            .PermanentSetting = Me.PermanentSetting.Copy()
            .InterfaceSetting = Me.InterfaceSetting.Copy()
            .NetworkSetting = Me.NetworkSetting.Copy()
        End With
        Return myInfo
    End Function

    ' ----------------------------------------------------------------------------------------------------
    ' ### Equals
    ' ----------------------------------------------------------------------------------------------------
    Public Overloads Function Equals(ByVal objInfo As CDeviceAdminSetting) As Boolean
        ' Requires a non-Nothing objInfo. Members are checked in declared order, and the method
        ' returns False at the first member whose Equals fails.
        With objInfo
            If Not Me.DeviceDetailInfo.Equals(.DeviceDetailInfo) Then Return False
            If Not Me.PermanentSetting.Equals(.PermanentSetting) Then Return False
            If Not Me.InterfaceSetting.Equals(.InterfaceSetting) Then Return False
            If Not Me.NetworkSetting.Equals(.NetworkSetting) Then Return False
        End With
        ' Reached only when all four members matched.
        Return True
    End Function

End Class
