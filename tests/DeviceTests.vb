Imports DRADEVIO.bt.psa.v2.DataObject
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Account.Control.CGroup

''' <summary>
''' The device as a whole: copy and compare, what it is, its IDevice face and the copy-paste
''' contract of its collections.
''' </summary>
Public Class DeviceTests

    ''' <summary>
    ''' The name is derived from the number, so "1" gives "Name1", which tests compare against.
    ''' </summary>
    Friend Shared Function NewAbbr(ByVal abbrNo As String, ByVal flag As CEnumDefine.EEditFlag) As CAbbr
        Dim abbr As New CAbbr()
        abbr.AbbrNo = abbrNo
        abbr.Name = "Name" & abbrNo
        abbr.EditFlag = flag
        Return abbr
    End Function

    ''' <summary>
    ''' Sets a value in DeviceData and an entry in DeviceDataB02, so copy tests can change either
    ''' part and see the original stay as it was.
    ''' </summary>
    Friend Shared Function NewDevice(ByVal modelName As String) As CDevice
        Dim device As New CDevice()
        device.ModelName = modelName
        device.HostAddress = "printer.local"
        device.DeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo.MarketArea = "Europe"
        device.DeviceDataB02.Address.AbbrCollection.Add(NewAbbr("1", CEnumDefine.EEditFlag.Registered))
        Return device
    End Function

    <Fact>
    Public Sub CopyAndCloneOfDeviceEqualItAndAreIndependent()
        Dim device As CDevice = NewDevice("Model-A")
        Dim copied As CDevice = device.Copy()
        Dim cloned As CDevice = CType(device.Clone(), CDevice)
        Assert.True(device.Equals(copied))
        Assert.True(device.Equals(cloned))
        ' Two empty devices also compare equal after copying.
        Assert.True(New CDevice().Equals(New CDevice().Copy()))

        copied.DeviceDataB02.Address.AbbrCollection(0).Name = "Changed"
        Assert.False(device.Equals(copied))
        ' The edit to the copy's entry does not reach the original, so the address collection is
        ' copied deeply.
        Assert.Equal("Name1", device.DeviceDataB02.Address.AbbrCollection(0).Name)
        cloned.DeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo.MarketArea = "Japan"
        Assert.False(device.Equals(cloned))
        Assert.Equal("Europe", device.DeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo.MarketArea)
    End Sub

    <Fact>
    Public Sub WhatIsMyTellsMarketAreaFoolsCapFaxAreaAndUnit()
        Dim device As New CDevice()
        Dim info = device.DeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo
        info.MarketArea = "Japan"
        Assert.Equal(CEnumDefine.MarketAreaType.Japan, device.WhatIsMyMarketArea())
        info.MarketArea = "Mars"
        ' An unknown market area such as "Mars" falls back to NorthAmerica, and an unknown Fls
        ' value falls back to Fls1.
        Assert.Equal(CEnumDefine.MarketAreaType.NorthAmerica, device.WhatIsMyMarketArea())
        info.Fls = "Fls4"
        Assert.Equal(CEnumDefine.FoolsCapType.Fls4, device.WhatIsMyFoolsCap())
        info.Fls = "Other"
        Assert.Equal(CEnumDefine.FoolsCapType.Fls1, device.WhatIsMyFoolsCap())
        info.FaxMarketArea = "DE"
        Assert.Equal(CEnumDefine.FaxMarketAreaType.DE, device.WhatIsMyFaxMarketArea())
        For Each code As String In New String() {"AR", "ZA"}
            info.FaxMarketArea = code
            ' The fax area text is matched to the enum member of the same name.
            Assert.Equal(code, device.WhatIsMyFaxMarketArea().ToString())
        Next
        info.FaxMarketArea = "XX"
        ' An unknown fax area such as "XX" falls back to JP.
        Assert.Equal(CEnumDefine.FaxMarketAreaType.JP, device.WhatIsMyFaxMarketArea())
        device.DeviceData.DeviceAdminSetting.PermanentSetting.Panel.Unit = "Inch"
        Assert.Equal(CEnumDefine.UnitType.Inch, device.DeviceData.WhatIsMyUnitType())
        device.DeviceData.DeviceAdminSetting.PermanentSetting.Panel.Unit = "inch"
        ' The unit text is matched case-sensitively, so "inch" is not Inch and gives Metric.
        Assert.Equal(CEnumDefine.UnitType.Metric, device.DeviceData.WhatIsMyUnitType())
    End Sub

    <Fact>
    Public Sub DeviceThroughIDeviceCountsRegisteredEntriesOfB02()
        Dim device As IDevice = NewDevice("Model-A")
        Dim real As CDevice = CType(device, CDevice)
        ' The Modified entry in B02 and the Registered entry in DeviceData are added so the counts
        ' below can show which ones are left out.
        real.DeviceDataB02.Address.AbbrCollection.Add(NewAbbr("2", CEnumDefine.EEditFlag.Modified))
        real.DeviceData.Address.AbbrCollection.Add(NewAbbr("3", CEnumDefine.EEditFlag.Registered))
        Dim group As New CGroupAbbr()
        group.EditFlag = CEnumDefine.EEditFlag.Registered
        real.DeviceDataB02.Address.GroupAbbrCollection.Add(group)
        real.DeviceData.Address.GroupAbbrCollection.Add(group.Copy())
        Dim key As New CProgramKey()
        key.EditFlag = CEnumDefine.EEditFlag.Registered
        real.DeviceDataB02.Address.ProgramKeyCollection.Add(key)
        real.DeviceDataB02.Address.ProgramKeyCollection.Add(New CProgramKey())

        Assert.Equal("DataObjectV42", device.Key())
        Assert.Equal("Model-A", device.ModelName)
        ' The expected counts match counting only Registered items of DeviceDataB02. The Modified
        ' entry 2, the group copy in DeviceData and the default program key are not counted, so
        ' each count is 1.
        Assert.Equal(1, device.GetAbbrCount())
        Assert.Equal(1, device.GetGroupAbbrCount())
        Assert.Equal(1, device.GetProgramKeyCount())
        ' A clone through IDevice is a CDevice equal to the original.
        Assert.True(real.Equals(CType(device.Clone(), CDevice)))
    End Sub

    <Fact>
    Public Sub CollectionsKeepTheCopyPasteContract()
        Dim abbrs As New CAbbrCollection()
        abbrs.Add(NewAbbr("1", CEnumDefine.EEditFlag.Registered))
        abbrs.Add(NewAbbr("2", CEnumDefine.EEditFlag.NotRegistered))
        Dim users As New CUserInfoCollection()
        users.Add(New CUserInfo())
        Dim tracks As New CTrackInfoCollection()
        tracks.Add(New CTrackInfo())
        tracks.Add(New CTrackInfo())
        tracks.Add(New CTrackInfo())

        ' DataCount counts all items whatever their flag. The NotRegistered entry still makes the
        ' address collection's count 2.
        Dim expected As New Dictionary(Of ICopyPastable, Integer) From {{abbrs, 2}, {users, 1}, {tracks, 3}}
        For Each pair In expected
            Assert.Equal("DataObjectV42", pair.Key.VersionKey())
            Assert.Equal(pair.Value, pair.Key.DataCount())
        Next
        Assert.True(abbrs.Equals(CType(CType(abbrs, ICopyPastable).Clone(), CAbbrCollection)))
        Assert.True(users.Equals(CType(CType(users, ICopyPastable).Clone(), CUserInfoCollection)))
        Assert.True(tracks.Equals(CType(CType(tracks, ICopyPastable).Clone(), CTrackInfoCollection)))
        ' Clone copies the elements too, so the cloned collection holds new instances.
        Assert.NotSame(abbrs(0), CType(abbrs.Clone(), CAbbrCollection)(0))
    End Sub

    <Fact>
    Public Sub CashClearedGroupCopyFromHoldsElementsInItsOwnCollection()
        Dim source As New CCashClearedGroup()
        source.CashClearedGroups.Add(New CCashClearedGroupElement())
        source.CashClearedGroups.Add(New CCashClearedGroupElement())
        Dim target As New CCashClearedGroup()
        target.CopyFrom(source)
        Assert.Equal(2, target.CashClearedGroups.Count)
        ' CopyFrom puts the same element instances into the target's own collection. The elements
        ' are shared, and the lists are separate.
        Assert.Same(source.CashClearedGroups(1), target.CashClearedGroups(1))
        target.CashClearedGroups.Add(New CCashClearedGroupElement())
        ' Adding to the target leaves the source at two elements.
        Assert.Equal(2, source.CashClearedGroups.Count)
    End Sub

End Class
