Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.Parameter
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Status
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.EnableFunctionInfo
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Certificate
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo

''' <summary>
''' Device information: counters by type, status text, function bits, time zones and validity.
''' </summary>
Public Class DeviceInfoTests

    <Fact>
    Public Sub CounterListsAreReadByType()
        Dim total As New CTotalCounterInfoList()
        Dim totalItem As New CTotalCounterInfo()
        totalItem.Type = "DuplexTotal"
        totalItem.Count = "800"
        total.Add(totalItem)
        ' GetByType reads the Count text of the item of that type as a Long, and gives -1 when no
        ' item has the type.
        Assert.Equal(800L, total.GetByType(CTotalCounterInfoList.ETotalCounterType2.DuplexTotal))
        Assert.Equal(-1L, total.GetByType(CTotalCounterInfoList.ETotalCounterType2.Paper))

        Dim copy As New CCopyCounterInfoList()
        Dim copyItem As New CCopyCounterInfo()
        copyItem.Type = "BwLarge"
        copyItem.Count = "12"
        copy.Add(copyItem)
        Assert.Equal(12L, copy.GetByType(CCopyCounterInfoList.ETotalCopyCounterType.BwLarge))
        Assert.Equal(-1L, copy.GetByType(CCopyCounterInfoList.ETotalCopyCounterType.BwTotal))

        Dim print As New CPrintCounterInfoList()
        Dim printItem As New CPrintCounterInfo()
        printItem.Type = "FullColorTotal"
        printItem.Count = "34"
        print.Add(printItem)
        Assert.Equal(34L, print.GetByType(CPrintCounterInfoList.ETotalPrintCounterType.FullColorTotal))
        Assert.Equal(-1L, print.GetByType(CPrintCounterInfoList.ETotalPrintCounterType.BwTotal))

        Dim scanFax As New CScanFaxCounterInfoList()
        Dim scanFaxItem As New CScanFaxCounterInfo()
        scanFaxItem.Type = "FaxSend"
        scanFaxItem.Count = "5"
        scanFax.Add(scanFaxItem)
        Assert.Equal(5L, scanFax.GetByType(CScanFaxCounterInfoList.ETotalScanFaxCounterType.FaxSend))
        Assert.Equal(-1L, scanFax.GetByType(CScanFaxCounterInfoList.ETotalScanFaxCounterType.FaxReceive))
    End Sub

    <Fact>
    Public Sub StatusFunctionBitsTimeZoneAndTermAreReadFromText()
        Dim printer As New CPrinterStatus()
        printer.State = "Error1"
        printer.Detail = "Jam"
        ' An error state shows its detail in parentheses. Ready shows the state alone, even though
        ' Detail still holds "Jam".
        Assert.Equal("Error1(Jam)", printer.GetStatusDisplayString())
        printer.State = "Ready"
        Assert.Equal("Ready", printer.GetStatusDisplayString())

        Dim bits As New CFunctionBitStatus()
        bits.FunctionCode = "100000100000"
        ' Both flags are read from positions in the FunctionCode text.
        Assert.True(bits.IsFEK)
        Assert.True(bits.IsSEARCHABLE_PDF)
        ' Empty, all-zero and too-short codes all leave every flag False rather than throwing.
        bits.FunctionCode = ""
        Assert.False(bits.IsFEK)
        bits.FunctionCode = "000000000000"
        Assert.False(bits.IsFEK)
        bits.FunctionCode = "1"
        Assert.False(bits.IsFEK)
        Assert.False(bits.IsSEARCHABLE_PDF)
        ' A new CSupportFunction reports no support for copy.
        Assert.False(New CSupportFunction().IsSupportCopy)

        Dim zone As New CCommonTimeAccessValue()
        zone.GmtDirection = "East"
        zone.Hour = "9"
        zone.Minute = "5"
        ' The time zone text is the direction's first letter, the hour, an underscore and a
        ' two-digit minute: East, "9" and "5" give "E9_05".
        Assert.Equal("E9_05", zone.GetTimeZoneString())
        ' CreateTimeZone2 parses that form back, with W mapping to West. Passing a string it
        ' produced returns the same direction.
        Dim west As CCommonTimeAccessValue = CCommonTimeAccessValue.CreateTimeZone2("W10_30")
        Assert.Equal({"West", "10", "30"}, {west.GmtDirection, west.Hour, west.Minute})
        Assert.Equal("East", CCommonTimeAccessValue.CreateTimeZone2(zone.GetTimeZoneString()).GmtDirection)

        Dim validity As New CCertificateInfValidity()
        validity.notBefore = "A"
        validity.notAfter = "B"
        ' The term joins notBefore and notAfter with " - ".
        Assert.Equal("A - B", validity.GetTerm())
    End Sub

End Class
