Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address
Imports DRADEVIO.bt.psa.v4.DataObjectUtility

''' <summary>
''' The address book: counting and finding entries, their states and kinds, and the export.
''' </summary>
Public Class AddressTests

    ''' <summary>
    ''' Adds a send mode to the DeviceTests helper, because counting by mode, send-mode kinds and
    ''' the export all read SendConfiguration.AddressInfo.SendMode.
    ''' </summary>
    Private Shared Function NewAbbr(ByVal abbrNo As String, ByVal flag As CEnumDefine.EEditFlag, ByVal sendMode As String) As CAbbr
        Dim abbr As CAbbr = DeviceTests.NewAbbr(abbrNo, flag)
        abbr.SendConfiguration.AddressInfo.SendMode = sendMode
        Return abbr
    End Function

    <Fact>
    Public Sub AddressBookCountsAndFindsRegisteredEntries()
        Dim abbrs As New CAbbrCollection()
        abbrs.Add(NewAbbr("1", CEnumDefine.EEditFlag.Registered, "Email"))
        abbrs.Add(NewAbbr("2", CEnumDefine.EEditFlag.Modified, "Email"))
        abbrs.Add(NewAbbr("3", CEnumDefine.EEditFlag.Registered, "Fax"))
        ' The expected counts match counting only Registered entries. Entries 1 and 3 give 2. Of
        ' those, only entry 1 is Email, which gives 1. No entry has an empty mode, which gives 0.
        Assert.Equal(2, abbrs.GetEntryCount())
        Assert.Equal(1, abbrs.GetEntryCount("Email"))
        Assert.Equal(0, abbrs.GetEntryCount(""))
        ' Entry 2 is Modified, which is enough for IsEdited. IsError stays False until one flag
        ' becomes an error flag.
        Assert.True(abbrs.IsEdited())
        Assert.False(abbrs.IsError())
        abbrs(0).EditFlag = CEnumDefine.EEditFlag.OnErrorDuplicate
        Assert.True(abbrs.IsError())
        ' Lookup returns the stored instance and matches the number text exactly, so "003" does
        ' not find entry "3".
        Assert.Same(abbrs(2), abbrs.ItemByAbbrNo("3"))
        Assert.Null(abbrs.ItemByAbbrNo("003"))

        Dim groups As New CGroupAbbrCollection()
        Dim group As New CGroupAbbr()
        group.GroupAbbrNo = "7"
        groups.Add(group)
        Dim other As New CGroupAbbr()
        other.GroupAbbrNo = "7"
        ' Groups match on GroupAbbrNo alone, so a different instance with the same number is
        ' found. Empty numbers never match, and Nothing gives False.
        Assert.True(groups.ContainsKey(other))
        other.GroupAbbrNo = "8"
        Assert.False(groups.ContainsKey(other))
        group.GroupAbbrNo = ""
        other.GroupAbbrNo = ""
        Assert.False(groups.ContainsKey(other))
        Assert.False(groups.ContainsKey(Nothing))
    End Sub

    <Fact>
    Public Sub EntryStatesFollowTheEditFlag()
        ' Each array is {IsEntry, IsEdited, IsError, IsExist}. Deleted counts as edited but not
        ' existing. The two error flags exist but are neither entries nor edited. NotRegistered is
        ' all False.
        Dim expected As New Dictionary(Of CEnumDefine.EEditFlag, Boolean()) From {
            {CEnumDefine.EEditFlag.Registered, {True, False, False, True}},
            {CEnumDefine.EEditFlag.Modified, {True, True, False, True}},
            {CEnumDefine.EEditFlag.Appended, {True, True, False, True}},
            {CEnumDefine.EEditFlag.Deleted, {False, True, False, False}},
            {CEnumDefine.EEditFlag.NotRegistered, {False, False, False, False}},
            {CEnumDefine.EEditFlag.OnError, {False, False, True, True}},
            {CEnumDefine.EEditFlag.OnErrorDuplicate, {False, False, True, True}}}
        For Each pair In expected
            Dim abbr As CAbbr = DeviceTests.NewAbbr("1", pair.Key)
            Dim group As New CGroupAbbr()
            group.EditFlag = pair.Key
            ' The same table holds for CAbbr and CGroupAbbr, so both read EditFlag the same way.
            Assert.Equal(pair.Value, New Boolean() {abbr.IsEntry(), abbr.IsEdited(), abbr.IsError(), abbr.IsExist()})
            Assert.Equal(pair.Value, New Boolean() {group.IsEntry(), group.IsEdited(), group.IsError(), group.IsExist()})
        Next
    End Sub

    <Fact>
    Public Sub EntryTellsItsSendModeGroupAndModel()
        Dim abbr As CAbbr = NewAbbr("12", CEnumDefine.EEditFlag.Registered, "BoxFiery")
        ' The mode text "BoxFiery" maps to SendModeType.BoxFiery, which counts as a box kind.
        ' Email does not, and an empty mode maps to NotRegistered.
        Assert.Equal(CEnumDefine.SendModeType.BoxFiery, abbr.WhatIsMySendMode())
        Assert.True(abbr.IsSendModeTypeBox())
        abbr.SendConfiguration.AddressInfo.SendMode = "Email"
        Assert.False(abbr.IsSendModeTypeBox())
        abbr.SendConfiguration.AddressInfo.SendMode = ""
        Assert.Equal(CEnumDefine.SendModeType.NotRegistered, abbr.WhatIsMySendMode())
        abbr.SendConfiguration.SendGroup = "Fax"
        Assert.Equal(CEnumDefine.SendGroupType.Fax, abbr.WhatIsMySendGroup())
        Assert.True(abbr.IsSendGroupFax())
        ' The send group is matched case-sensitively, so "fax" falls to DoNotCare rather than Fax.
        abbr.SendConfiguration.SendGroup = "fax"
        Assert.Equal(CEnumDefine.SendGroupType.DoNotCare, abbr.WhatIsMySendGroup())
        abbr.FaxConfiguration.NetworkFaxMode.Model = "Color"
        Assert.Equal(CEnumDefine.TargetModelType.Color, abbr.WhatIsMyTargetModel())
        ' DispAbbrNo pads the number to four digits, so "12" shows as "0012". A number that is not
        ' numeric, such as "x", shows as empty.
        Assert.Equal("0012", abbr.DispAbbrNo)
        abbr.AbbrNo = "x"
        Assert.Equal("", abbr.DispAbbrNo)
    End Sub

    <Fact>
    Public Sub ExportRecordsLineUpWithTheirHeaders()
        Dim abbr As CAbbr = NewAbbr("5", CEnumDefine.EEditFlag.Registered, "Email")
        abbr.SendConfiguration.AddressInfo.EmailMode.ToInfo = "sales@example.com"
        abbr.AddressKind = "Private"
        ' The header and the record are tab-separated and must have the same field count, so each
        ' field is located by its header name.
        Dim header As String() = CAbbr.GetPackageHeader().Split(vbTab)
        Dim record As String() = abbr.GetPackageDataRecord().Split(vbTab)
        Assert.Equal(header.Length, record.Length)
        Assert.Equal("Name5", record(Array.IndexOf(header, "Name")))
        Assert.Equal("sales@example.com", record(Array.IndexOf(header, "EMailTo")))
        ' The exported AddressKind is "Public" while the property still reads "Private", so the
        ' export writes its own value there.
        Assert.Equal("Public", record(Array.IndexOf(header, "AddressKind")))
        Assert.Equal("Private", abbr.AddressKind)
        ' The key joins name, an empty part, WellUse and the address info's own key with CRLF
        ' between them.
        Assert.Equal("Name5" & vbCrLf & "" & vbCrLf & abbr.WellUse & vbCrLf & abbr.SendConfiguration.AddressInfo.GetKeyString(), abbr.GetKeyString())

        Dim group As New CGroupAbbr()
        group.GroupAbbrNo = "7"
        group.Name = "Sales"
        group.AbbrNoList.Add("001")
        group.AbbrNoList.Add("005")
        header = CGroupAbbr.GetPackageHeader().Split(vbTab)
        record = group.GetPackageDataRecord().Split(vbTab)
        Assert.Equal(header.Length, record.Length)
        ' A group record starts with its number and name and joins AbbrNoList with colons: "001"
        ' and "005" give "001:005".
        Assert.Equal({"7", "Sales", "001:005"}, {record(0), record(1), record(Array.IndexOf(header, "AbbrNoList"))})

        Dim key As New CProgramKey()
        key.JobCommonConfiguration.JobInfo.JobName = "Scan job"
        header = CProgramKey.GetPackageHeader().Split(vbTab)
        record = key.GetPackageDataRecord().Split(vbTab)
        Assert.Equal(header.Length, record.Length)
        Assert.Equal("Scan job", record(Array.IndexOf(header, "JobName")))

        Dim abbrs As New CAbbrCollection()
        abbrs.Add(abbr)
        abbrs.Add(NewAbbr("6", CEnumDefine.EEditFlag.Registered, "Email"))
        abbrs(1).SendConfiguration.AddressInfo.SmimeSetting.CertData = New Byte() {1, 2}
        abbrs.Add(NewAbbr("7", CEnumDefine.EEditFlag.Registered, "Email"))
        abbr.SendConfiguration.AddressInfo.CertificationData = "12345678"
        ' Entries 5 and 6 each carry certificate data, as hex text on 5 and as bytes on 6, while 7
        ' has none. That gives 2.
        Assert.Equal(2, abbrs.GetSmimeDataCount())
        ' The record is kind, number, byte count and Base64. The eight hex digits "12345678" make
        ' four bytes, which Base64 writes as "EjRWeA==".
        Assert.Equal("Abbr" & vbTab & "5" & vbTab & "4" & vbTab & "EjRWeA==", abbr.GetSmimePackageDataRecord())
    End Sub

    <Fact>
    Public Sub DataUtilityReadsPathsAndConvertsHexData()
        Dim wsdl As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Version.CWsdl()
        wsdl.Version.Major = "2"
        ' The path is a dotted chain of property names. An unknown name yields "" rather than
        ' throwing.
        Assert.Equal("2", CDataUtility.GetValueByPath(wsdl, "Version.Major"))
        Assert.Equal("", CDataUtility.GetValueByPath(wsdl, "Version.Unknown"))
        Assert.Equal("EjRWeA==", CDataUtility.ConvertHexDataToMimeData("12345678"))
        ' Hex text of odd length, such as "123", cannot form whole bytes and converts to "".
        Assert.Equal("", CDataUtility.ConvertHexDataToMimeData("123"))
    End Sub

End Class
