Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth

''' <summary>
''' Copies that lost or shared data, and lookups that missed, each through the job that showed it.
''' </summary>
Public Class SlipTests

    ''' <summary>
    ''' Copying the collection keeps the S/MIME certificate data, so the copy still counts one
    ''' S/MIME entry.
    ''' </summary>
    <Fact>
    Public Sub AddressBookCopyKeepsSmimeCertificates()
        Dim abbrs As New CAbbrCollection()
        Dim abbr As CAbbr = DeviceTests.NewAbbr("5", CEnumDefine.EEditFlag.Registered)
        abbr.SendConfiguration.AddressInfo.CertificationData = "12345678"
        abbrs.Add(abbr)
        Dim copied As CAbbrCollection = abbrs.Copy()
        Assert.Equal(1, abbrs.GetSmimeDataCount())
        Assert.Equal(1, copied.GetSmimeDataCount())
        ' The S/MIME record is tab-separated: "Abbr", the number, "4", then the certificate data
        ' in its encoded form.
        Assert.Equal("Abbr" & vbTab & "5" & vbTab & "4" & vbTab & "EjRWeA==", copied(0).GetSmimePackageDataRecord())
    End Sub

    <Fact>
    Public Sub DeviceSensorIsCreatedCopiedAndCompared()
        ' A new device already has a Sensor that reports color; ColorSpace "Mono" turns IsColor
        ' off, Copy keeps it, and Equals compares ColorSpace.
        Dim device As New CDevice()
        Dim detail = device.DeviceData.DeviceAdminSetting.DeviceDetailInfo
        Assert.True(detail.Sensor.IsColor)
        detail.Sensor.ColorSpace = "Mono"
        Dim copied As CDevice = device.Copy()
        Assert.Equal("Mono", copied.DeviceData.DeviceAdminSetting.DeviceDetailInfo.Sensor.ColorSpace)
        Assert.False(copied.DeviceData.DeviceAdminSetting.DeviceDetailInfo.Sensor.IsColor)
        Assert.True(device.Equals(copied))
        copied.DeviceData.DeviceAdminSetting.DeviceDetailInfo.Sensor.ColorSpace = "FullColor"
        Assert.False(device.Equals(copied))
    End Sub

    <Fact>
    Public Sub FaxCopyKeepsSenderInfoApportion()
        ' Equals and Copy both include EnableSenderInfoApportion: the copy made after turning it
        ' on matches, the one made before does not.
        Dim fax = New CDevice().DeviceData.DeviceAdminSetting.PermanentSetting.Fax
        Assert.True(fax.Equals(fax.Copy()))
        Dim fresh = fax.Copy()
        fax.EnableSenderInfoApportion = True
        Dim copied = fax.Copy()
        Assert.True(copied.EnableSenderInfoApportion)
        Assert.True(fax.Equals(copied))
        Assert.False(fax.Equals(fresh))
    End Sub

    <Fact>
    Public Sub SecurityComparesSslCertificateAndCopiesDeleteBoxDocument()
        Dim security = New CDevice().DeviceData.DeviceAdminSetting.PermanentSetting.Security
        Dim copied = security.Copy()
        copied.IsSslCertificate = True
        ' Equals includes IsSslCertificate.
        Assert.False(security.Equals(copied))

        ' Copy gives the copy its own DeleteBoxDocument: changing it leaves the original
        ' untouched, and Equals then sees the difference.
        copied = security.Copy()
        Dim before As Boolean = security.DeleteBoxDocument.IsEnable
        copied.DeleteBoxDocument.IsEnable = Not before
        Assert.Equal(before, security.DeleteBoxDocument.IsEnable)
        Assert.False(security.Equals(copied))
    End Sub

    <Fact>
    Public Sub TsiStoresOffLikeTheOtherFaxSettings()
        ' IsPrintAfterReceived is stored as the text "On" or "Off"; a copy whose text is set to
        ' "Off" directly still equals the original.
        Dim tsi = New CDevice().DeviceData.DeviceAdminSetting.PermanentSetting.Tsi
        tsi.IsPrintAfterReceived = False
        Assert.Equal("Off", tsi.PrintAfterReceived)
        Dim read = tsi.Copy()
        read.PrintAfterReceived = "Off"
        Assert.True(tsi.Equals(read))
        tsi.IsPrintAfterReceived = True
        Assert.Equal("On", tsi.PrintAfterReceived)
    End Sub

    <Fact>
    Public Sub UserDefaultsNumberTheReferGroups()
        Dim user As New CUserInfo()
        ' SetDefault fills 20 refer groups in order, indexed "1" to "20".
        user.SetDefault()
        Dim groups = user.AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList
        Assert.Equal(20, groups.Count)
        Assert.Same(groups(1), groups.GetItemByIndex("2"))
        Assert.Same(groups(19), groups.GetItemByIndex("20"))
        ' The ReferGroupNoList column joins the group indices with colons: "1:2:...:20".
        Dim column As Integer = Array.IndexOf(CUserInfo.GetPackageHeader().Split(vbTab), "ReferGroupNoList")
        Dim expected As String = String.Join(":", Enumerable.Range(1, 20))
        Assert.Equal(expected, user.GetPackageDataRecord().Split(vbTab)(column))
    End Sub

    <Fact>
    Public Sub ProgramKeyExportsFullRangeImage()
        Dim key As New CProgramKey()
        key.ScanConfiguration.FullRangeImage = "On"
        ' FullRangeImage is exported under its own header column and survives Copy.
        Dim column As Integer = Array.IndexOf(CProgramKey.GetPackageHeader().Split(vbTab), "FullRangeImage")
        Assert.Equal("On", key.GetPackageDataRecord().Split(vbTab)(column))
        Assert.Equal("On", key.Copy().ScanConfiguration.FullRangeImage)
    End Sub

End Class
