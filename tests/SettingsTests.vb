Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Box
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

''' <summary>
''' Boxes and network settings: finding entries by their keys and the checks on them.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' The box name is derived as "Box" plus the id, which the export test relies on; the owner
    ''' goes into CreateInf.UserName.
    ''' </summary>
    Private Shared Function NewBox(ByVal boxId As String, ByVal owner As String, ByVal trackId As String) As CBoxInfo
        Dim box As New CBoxInfo()
        box.BoxID = boxId
        box.Name = "Box" & boxId
        box.CreateInf.UserName = owner
        box.TrackID = trackId
        Return box
    End Function

    <Fact>
    Public Sub UserBoxesAreFoundAndFreeIdsListed()
        Dim boxes As New CUserBoxList()
        boxes.Add(NewBox("1", "alice", "10"))
        boxes.Add(NewBox("2", "bob", "10"))
        boxes.Add(NewBox("4", "alice", "20"))
        ' Bulletin box ids count as taken. Used ids are 1, 2 and 4 plus bulletin 3, so two free
        ' ids are 5 and 6; without the bulletin list the first free id is 3. Ids come back as
        ' Long.
        Dim bulletin As New ArrayList From {3L}
        Assert.Equal(New Object() {5L, 6L}, boxes.GetEmptyBoxId(2, bulletin).ToArray())
        Assert.Equal(New Object() {3L}, boxes.GetEmptyBoxId(1, New ArrayList()).ToArray())

        ' ItemByBoxId returns a copy, and Nothing for an unknown id or "0".
        Dim found As CBoxInfo = boxes.ItemByBoxId("2")
        Assert.Equal("Box2", found.Name)
        Assert.NotSame(boxes(1), found)
        Assert.Null(boxes.ItemByBoxId("9"))
        Assert.Null(boxes.ItemByBoxId("0"))
        ' ItemByOwner returns copies in list order; an empty owner gives Nothing, while an unknown
        ' owner gives an empty list.
        Dim owned As CUserBoxList = boxes.ItemByOwner("alice")
        Assert.Equal({"1", "4"}, {owned(0).BoxID, owned(1).BoxID})
        Assert.NotSame(boxes(0), owned(0))
        Assert.Null(boxes.ItemByOwner(""))
        Assert.Equal(0, boxes.ItemByOwner("carol").Count)
        ' ItemByTrackID collects every box sharing the track id; "0" gives Nothing.
        Assert.Equal(2, boxes.ItemByTrackID("10").Count)
        Assert.Null(boxes.ItemByTrackID("0"))
    End Sub

    <Fact>
    Public Sub BoxExportWritesItsValuesAndFixedColumns()
        Dim box As CBoxInfo = NewBox("12", "alice", "")
        box.Password = "secret"
        box.SearchKey = "b"
        ' The header has 10 tab-separated columns and the record must line up with it: id, owner,
        ' three columns not set here ("1", empty, "True"), name, password, search key and two
        ' empty columns.
        Dim header As String() = CBoxInfo.GetPackageHeader().Split(vbTab)
        Assert.Equal(10, header.Length)
        Assert.Equal(String.Join(vbTab, {"12", "alice", "1", "", "True", "Box12", "secret", "b", "", ""}), box.GetPackageDataRecord())
    End Sub

    <Fact>
    Public Sub NetworkListsAreSearchedByTheirKeys()
        Dim rawPort As New CRawPort()
        For Each index As String In {"1", "2"}
            Dim port As New CPortSetting()
            port.Index = index
            rawPort.PortSettingList.Add(port)
        Next
        ' Index lookup hands back the stored instance and matches the text exactly, so "02" misses
        ' "2".
        Assert.Same(rawPort.PortSettingList(1), rawPort.GetItemByIndex("2"))
        Assert.Null(rawPort.GetItemByIndex("02"))

        Dim wins As New CWinsServerList()
        Dim primary As New CWinsServer()
        primary.Index = "1"
        primary.Priority = "Primary"
        wins.Add(primary)
        Assert.Same(primary, wins.GetItemByPriority("Primary"))
        Assert.Null(wins.GetItemByPriority("Secondary"))

        Dim users As New CUserList()
        ' IsSetPassword is True when any user has either the privacy or the auth password enabled;
        ' an empty list, or users with neither, give False.
        Assert.False(users.IsSetPassword())
        Dim reader As New CSnmpUser()
        reader.AccessType = "ReadOnly"
        Dim writer As New CSnmpUser()
        writer.AccessType = "ReadWrite"
        users.Add(reader)
        users.Add(writer)
        Assert.Same(writer, users.GetItemByAccessType("ReadWrite"))
        Assert.Null(users.GetItemByAccessType("None"))
        Assert.False(users.IsSetPassword())
        reader.IsEnablePrivacyPassword = True
        Assert.True(users.IsSetPassword())
        reader.IsEnablePrivacyPassword = False
        writer.IsEnableAuthPassword = True
        Assert.True(users.IsSetPassword())
    End Sub

    <Fact>
    Public Sub NetworkChecksFindDuplicatesAmongEnteredItems()
        Dim pfs As New CPfsInfoList()
        pfs.Add(New CPfsInfo())
        ' A single default entry counts as all disabled.
        Assert.True(pfs.IsAllDisable())
        pfs.Clear()
        ' Only entered items (IsEntry True) are compared; the first and third share an address, so
        ' a duplicate is found.
        For Each entry In {True, False, True}
            Dim info As New CPfsInfo()
            info.IsEntry = entry
            info.Address = "10.0.0.1"
            pfs.Add(info)
        Next
        Assert.True(pfs.IsFoundDuplicateAddress())
        pfs(2).Address = "10.0.0.2"
        ' Now only the unentered middle item shares the first one's address, and it is not
        ' counted.
        Assert.False(pfs.IsFoundDuplicateAddress())

        Dim sas As New CIpsecSaInfoList()
        For Each entry In {True, False, True}
            Dim sa As New CIpsecSaInfo()
            sa.IsEntry = entry
            sa.SecurityProtocol = CIpsecSaInfo.SecurityProtocol_EspAh
            sas.Add(sa)
        Next
        ' Two entered ESP+AH items form a duplicate; once the third is unentered only one entered
        ' item is left, so there is none.
        Assert.True(sas.IsDuplicateEspAh())
        sas(2).IsEntry = False
        Assert.False(sas.IsDuplicateEspAh())

        Dim division As New CBinaryDivision()
        ' DispDivisionSize shows DivisionSize in hundreds: the default shows "1", 250 shows "2",
        ' and writing "3" stores "300".
        Assert.Equal("1", division.DispDivisionSize)
        division.DivisionSize = "250"
        Assert.Equal("2", division.DispDivisionSize)
        division.DispDivisionSize = "3"
        Assert.Equal("300", division.DivisionSize)

        Dim range As New CFilteringAddressRange()
        range.StartAddress = "192.0.2.1"
        range.EndAddress = "192.0.2.9"
        ' ClearRange resets both ends to 0.0.0.0.
        range.ClearRange()
        Assert.Equal({"0.0.0.0", "0.0.0.0"}, {range.StartAddress, range.EndAddress})
        Assert.False(New CMailReceiveSmtp().IsEnable)
        Dim windows As New CWindowsNetwork()
        windows.IsEnable = True
        ' Copy carries IsEnable over to the new object.
        Assert.True(windows.Copy().IsEnable)
    End Sub

End Class
