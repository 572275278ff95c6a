''' <summary>
''' Plays the caller of the library: a device with one address entry is copied and compared,
''' backed up encrypted and loaded back, and listed in a saved device list.
''' </summary>
Module Program

    Sub Main()
        ' Builds a device whose address book holds one entry in DeviceDataB02, the part that
        ' GetAbbrCount reads.
        Dim device As New CDevice()
        device.ModelName = "Example-MFP"
        device.HostAddress = "printer.local"
        Dim abbr As New CAbbr()
        abbr.AbbrNo = "1"
        abbr.Name = "Sales"
        ' Registered is the flag that GetAbbrCount counts, so the loaded device reports one entry.
        abbr.EditFlag = DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.Registered
        device.DeviceDataB02.Address.AbbrCollection.Add(abbr)

        ' Copy gives an independent deep copy. Equals is True here, and a later edit to one side
        ' leaves the other unchanged.
        Dim copied As CDevice = device.Copy()
        Console.WriteLine("Copy equals original: " & device.Equals(copied))

        ' A fresh temporary folder holds both files, and the Finally block removes it with its
        ' contents even when a step throws.
        Dim folder As String = IO.Directory.CreateTempSubdirectory("example").FullName
        Try
            Dim info As New CBackupDeviceManagementInfo()
            info.ModelName = device.ModelName
            info.HostAddress = device.HostAddress
            Dim container As CCommonBackupContainer = CBackupDataFactory.CreateSystemBackupContainer(info, device, CBackupConst.EFunctionType.Backup)
            Dim backupFile As String = IO.Path.Combine(folder, CBackupConst.GetBackupFileName(device.ModelName, CBackupConst.EFunctionType.Backup))
            ' The same key string must be passed to LoadFromFileWithCrypto. With another key the
            ' load returns Nothing.
            Console.WriteLine("Encrypted backup saved: " & CBackupDataFactory.SaveWithCryptoTo(container, backupFile, "example-key"))
            Dim loaded As CCommonBackupContainer = CBackupDataFactory.LoadFromFileWithCrypto(backupFile, "example-key")
            ' A system backup container holds one MFP entry, so index 0 is the device saved above.
            Dim loadedDevice As CDevice = loaded.MfpDataList(0).IntegratedMfpData.Device
            Console.WriteLine("Loaded model name: " & loadedDevice.ModelName)
            Console.WriteLine("Loaded address entries: " & loadedDevice.GetAbbrCount())

            Dim listFile As String = IO.Path.Combine(folder, "devices.xml")
            ' Save writes to the path given here. A list made without a path returns False from
            ' Save.
            Dim list As New CBackupDeviceManagementInfoCollection(listFile)
            list.Add(info)
            Console.WriteLine("Device list saved: " & list.Save())
            Dim reloaded = CBackupDeviceManagementInfoCollection.CreateTestInstance(listFile)
            Console.WriteLine("Device list entries: " & reloaded.Count & " (" & reloaded(0).ModelName & ")")
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

End Module
