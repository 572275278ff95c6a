Imports DRADEVIO.bt.psa.v4.BackupV42
Imports DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement
Imports DRADEVIO.bt.psa.v2.Library.FileUtility
Imports ManagementEnum = DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement.CEnumDefine

''' <summary>
''' Backup files, plain and encrypted, and the device list saved beside them.
''' </summary>
Public Class BackupTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new class instance for each test, so each test gets its own folder, which
    ''' Dispose deletes with its contents.
    ''' </summary>
    Private ReadOnly myFolder As String = IO.Directory.CreateTempSubdirectory("backup-tests").FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(myFolder, True)
    End Sub

    Private Function PathOf(ByVal name As String) As String
        Return IO.Path.Combine(myFolder, name)
    End Function

    ''' <summary>
    ''' Gives every field that the container header copies a distinct value, so each copy can be
    ''' checked separately.
    ''' </summary>
    Private Shared Function NewInfo(ByVal modelName As String) As CBackupDeviceManagementInfo
        Dim info As New CBackupDeviceManagementInfo()
        info.ModelName = modelName
        info.SysObjectId = "1.3.6.1.4.1.1347"
        info.HostAddress = "printer.local"
        info.MacAddress = "00:11:22:33:44:55"
        info.AdminInfo.Password = "admin-pass"
        info.OpenApiInfo.OpenApiPassword = "api-pass"
        Return info
    End Function

    ''' <summary>
    ''' A system backup of a device with one address entry.
    ''' </summary>
    Private Shared Function NewContainer(ByVal modelName As String) As CCommonBackupContainer
        ' The function type is ChangeModeWizard, which the loaded header is later checked to keep.
        Return CBackupDataFactory.CreateSystemBackupContainer(NewInfo(modelName), DeviceTests.NewDevice(modelName), CBackupConst.EFunctionType.ChangeModeWizard)
    End Function

    <Fact>
    Public Sub BackupFileNameJoinsKeyTimeStampAndFunction()
        ' The colon in "PC:01" becomes an underscore. A 14-digit time stamp follows, then the
        ' function name: InstallWizard gives INSTALL.
        Assert.Matches("^PC_01_[0-9]{14}_INSTALL\.bin$", CBackupConst.GetBackupFileName("PC:01", CBackupConst.EFunctionType.InstallWizard))
        ' Backup has no name of its own in the file name and comes out as UNKNOWN.
        Assert.EndsWith("_UNKNOWN.bin", CBackupConst.GetBackupFileName("PC", CBackupConst.EFunctionType.Backup))
    End Sub

    <Fact>
    Public Sub SystemBackupContainerHoldsHeaderAndCopiesOfDeviceAndInfo()
        Dim info As CBackupDeviceManagementInfo = NewInfo("Model-A")
        Dim device As CDevice = DeviceTests.NewDevice("Model-A")
        Dim container As CCommonBackupContainer = CBackupDataFactory.CreateSystemBackupContainer(info, device, CBackupConst.EFunctionType.ChangeModeWizard)

        ' The file header takes the model name and SysObjectId from the info and is marked as a
        ' system backup with the given function type.
        Assert.Equal("Model-A", container.FileHeader.ProjectDeviceName)
        Assert.Equal("1.3.6.1.4.1.1347", container.FileHeader.SysObjectID)
        Assert.Equal(CBackupConst.EBackupType.SystemBackup, container.FileHeader.BackupType)
        Assert.Equal(CBackupConst.EFunctionType.ChangeModeWizard, container.FileHeader.FunctionType)
        Assert.NotEqual(Nothing, container.FileHeader.BackupDate)
        Assert.Equal(1, container.MfpDataList.Count)
        Dim header = container.MfpDataList(0).Header
        ' HostName and IPAddress are both filled from the single HostAddress.
        Assert.Equal("printer.local", header.HostName)
        Assert.Equal("printer.local", header.IPAddress)
        Assert.Equal("00:11:22:33:44:55", header.MacAddress)
        Assert.Equal("admin-pass", header.AdminPassword)
        Assert.Equal("api-pass", header.OpenApiPassword)
        Dim data = container.MfpDataList(0).IntegratedMfpData
        Assert.True(device.Equals(data.Device))
        ' The container holds equal copies of the device and the info, not the caller's instances,
        ' so later edits by the caller do not reach the backup.
        Assert.NotSame(device, data.Device)
        Assert.True(info.Equals(data.DeviceManagementInfo))
        Assert.NotSame(info, data.DeviceManagementInfo)
    End Sub

    <Fact>
    Public Sub EncryptedBackupLoadsBackOnlyWithItsKey()
        Dim file As String = PathOf("local1.bin")
        Dim container As CCommonBackupContainer = NewContainer("Secret-Model")
        Assert.True(CBackupDataFactory.SaveWithCryptoTo(container, file, "key-1"))
        ' Reading the encrypted file as text does not show the model name.
        Assert.DoesNotContain("Secret-Model", IO.File.ReadAllText(file))

        Dim loaded As CCommonBackupContainer = CBackupDataFactory.LoadFromFileWithCrypto(file, "key-1")
        Assert.True(container.MfpDataList(0).IntegratedMfpData.Device.Equals(loaded.MfpDataList(0).IntegratedMfpData.Device))
        Assert.Equal(1, loaded.MfpDataList(0).IntegratedMfpData.Device.GetAbbrCount())
        Assert.True(container.MfpDataList(0).IntegratedMfpData.DeviceManagementInfo.Equals(loaded.MfpDataList(0).IntegratedMfpData.DeviceManagementInfo))
        Assert.Equal("Secret-Model", loaded.FileHeader.ProjectDeviceName)
        ' The backup date, function type and passwords all survive the round trip with the right
        ' key.
        Assert.Equal(container.FileHeader.BackupDate, loaded.FileHeader.BackupDate)
        Assert.Equal(CBackupConst.EFunctionType.ChangeModeWizard, loaded.FileHeader.FunctionType)
        Assert.Equal("admin-pass", loaded.MfpDataList(0).Header.AdminPassword)

        ' A wrong key and a missing file both give Nothing rather than an exception.
        Assert.Null(CBackupDataFactory.LoadFromFileWithCrypto(file, "key-2"))
        Assert.Null(CBackupDataFactory.LoadFromFileWithCrypto(PathOf("none.bin"), "key-1"))
        ' An empty file name makes SaveWithAES return False instead of throwing.
        Assert.False(CBackupDataFactory.SaveWithAES("", container, "key-1"))

        ' Saving again to the same path replaces the old content. The folder then holds only that
        ' one file, so no other file is left beside it.
        Assert.True(CBackupDataFactory.SaveWithCryptoTo(NewContainer("Second-Model"), file, "key-1"))
        Assert.Equal("Second-Model", CBackupDataFactory.LoadFromFileWithCrypto(file, "key-1").FileHeader.ProjectDeviceName)
        Assert.Equal(New String() {file}, IO.Directory.GetFiles(myFolder))
    End Sub

    <Fact>
    Public Sub PlainBackupLoadsBack()
        Dim file As String = PathOf("plain.xml")
        Dim container As CCommonBackupContainer = NewContainer("Plain-Model")
        ' CXmlUtility.Save writes plain XML, which LoadFrom reads without a key. A missing file
        ' gives Nothing.
        CXmlUtility.Save(file, container)
        Dim loaded As CCommonBackupContainer = CBackupDataFactory.LoadFrom(file)
        Assert.Equal("Plain-Model", loaded.FileHeader.ProjectDeviceName)
        Assert.True(container.MfpDataList(0).IntegratedMfpData.Device.Equals(loaded.MfpDataList(0).IntegratedMfpData.Device))
        Assert.Null(CBackupDataFactory.LoadFrom(PathOf("none.xml")))
    End Sub

    <Fact>
    Public Sub DeviceListSavesLoadsAndEditsByKeyIndex()
        Dim file As String = PathOf("devices.xml")
        Dim list As New CBackupDeviceManagementInfoCollection(file)
        list.Add(NewInfo("Shown"))
        Dim hidden As CBackupDeviceManagementInfo = NewInfo("Hidden")
        ' The second entry is hidden from the list and selected, so the shown-only filter and the
        ' selection count each see only one entry.
        hidden.ShowOnList = False
        hidden.IsSelected1 = True
        list.Add(hidden)
        Assert.True(list.Save())
        ' A collection made without a file path has nowhere to save and returns False.
        Assert.False(New CBackupDeviceManagementInfoCollection().Save())

        Dim loaded = CBackupDeviceManagementInfoCollection.CreateTestInstance(file)
        Assert.Equal(2, loaded.Count)
        ' KeyIndex follows the order of adding, starting at 0.
        Assert.Equal(0, loaded(0).KeyIndex)
        Assert.Equal(1, loaded(1).KeyIndex)
        Assert.Equal("Hidden", loaded(1).ModelName)
        Assert.Equal(1, loaded.SelectecCount1())
        ' Passing True keeps only entries with ShowOnList set. A missing file gives an empty
        ' collection.
        Dim shownOnly = CBackupDeviceManagementInfoCollection.CreateTestInstance(file, True)
        Assert.Equal(1, shownOnly.Count)
        Assert.Equal("Shown", shownOnly(0).ModelName)
        Assert.Equal(0, CBackupDeviceManagementInfoCollection.CreateTestInstance(PathOf("none.xml")).Count)

        Dim item As CBackupDeviceManagementInfo = loaded.ItemByKeyIndex(1)
        item.ModelName = "Edited"
        ' ItemByKeyIndex hands out a separate object, so the edit reaches the list only through
        ' Update.
        Assert.Equal("Hidden", loaded(1).ModelName)
        Assert.True(loaded.Update(item))
        Assert.Equal("Edited", loaded(1).ModelName)
        item.IsLocalFileManagement = True
        Assert.True(loaded.Update(item))
        loaded(1).IsLocalFileManagement = False
        Assert.Equal("printer.local", loaded(1).HostAddress)
        item.KeyIndex = 9
        ' Update matches on KeyIndex, and an index that no entry has returns False.
        Assert.False(loaded.Update(item))
        loaded.RemoveByKeyIndex(loaded.ItemByKeyIndex(0))
        Assert.Equal(1, loaded.Count)
        ' Removal leaves the remaining entry's KeyIndex at 1, because indexes are not renumbered.
        Assert.Equal(1, loaded(0).KeyIndex)
    End Sub

    <Fact>
    Public Sub DeviceListCopyKeepsNumbersAndLeavesSource()
        Dim list As New CBackupDeviceManagementInfoCollection()
        For i As Integer = 0 To 5
            list.Add(NewInfo("Model" & i))
        Next
        ' Removing from the higher positions first keeps the lower positions valid. The entries
        ' with KeyIndex 0, 3 and 5 remain.
        list.RemoveAt(4)
        list.RemoveAt(2)
        list.RemoveAt(1)
        Dim copied = list.Copy()
        Assert.True(list.Equals(copied))
        Assert.Equal(New Integer() {0, 3, 5}, New Integer() {list(0).KeyIndex, list(1).KeyIndex, list(2).KeyIndex})
        Assert.Equal("Model3", copied.ItemByKeyIndex(3).ModelName)
        copied(1).ModelName = "Changed"
        ' The copy keeps each KeyIndex and holds separate entries, so renaming in the copy leaves
        ' the source as "Model3".
        Assert.Equal("Model3", list(1).ModelName)
    End Sub

    <Fact>
    Public Sub LoadOptionsAndPermissionsAreFoundByFunction()
        Dim configs As New CLoadConfigCollection()
        configs.Add(New CLoadConfig(ManagementEnum.EFunction.Address))
        configs.Add(New CLoadConfig(ManagementEnum.EFunction.Box))
        ' ItemByFunction returns the stored instance, or Nothing when no config has that function.
        Assert.Same(configs(1), configs.ItemByFunction(ManagementEnum.EFunction.Box))
        Assert.Null(configs.ItemByFunction(ManagementEnum.EFunction.HddBackup))
        Assert.True(configs(0).IsNoAccess())
        ' A config without LastAccessDate counts as no access. The collection reports no access
        ' while none has a date, and one date makes it False.
        Assert.True(configs.IsNoAccess())
        configs(1).LastAccessDate = New DateTime(2026, 1, 2)
        Assert.False(configs(1).IsNoAccess())
        Assert.False(configs.IsNoAccess())

        Dim permissions As New CAccessPermissionCollection()
        Dim permission As New CAccessPermission()
        permission.FunctionKind = ManagementEnum.EFunction.Authentication
        permission.HavePermission = True
        permissions.Add(New CAccessPermission())
        permissions.Add(permission)
        ' The default permission added first does not match Authentication, so the lookup reaches
        ' the second one.
        Assert.Same(permission, permissions.ItemByFunction(ManagementEnum.EFunction.Authentication))
        Assert.Null(permissions.ItemByFunction(ManagementEnum.EFunction.Box))
    End Sub

End Class
