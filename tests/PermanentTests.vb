Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter

''' <summary>
''' Permanent settings: card types, fax routing links, calendars and timers, and small checks.
''' </summary>
Public Class PermanentTests

    ''' <summary>
    ''' Builds a working day from raw text parts; the text is kept as given, so a month written as
    ''' "04" stays distinct from "4" in the lookups below.
    ''' </summary>
    Private Shared Function NewWorkingDay(ByVal year As String, ByVal month As String, ByVal day As String) As CWorkingDay
        Dim workingDay As New CWorkingDay()
        workingDay.Year = year
        workingDay.Month = month
        workingDay.Day = day
        Return workingDay
    End Function

    ''' <summary>
    ''' AuthDataType follows DeviceAuthMethod first: a card type alone leaves it None, card auth
    ''' maps CardType and CardType2 each to its own value, and biometric auth reports Biometric for
    ''' both slots whatever the card types hold.
    ''' </summary>
    <Fact>
    Public Sub AuthDeviceReportsItsCardTypes()
        Dim setting As New CAuthDeviceSetting()
        Assert.Equal(CAuthDeviceSetting.AuthDataTypeEnum.None, setting.AuthDataType)
        setting.CardAuthSetting.CardType = CAuthDeviceSetting.CardType_Hid
        Assert.Equal(CAuthDeviceSetting.AuthDataTypeEnum.None, setting.AuthDataType)
        setting.DeviceAuthMethod = CAuthDeviceSetting.DeviceAuthMethod_CardAuth
        setting.CardAuthSetting.CardType = "Felica"
        Assert.Equal(CAuthDeviceSetting.AuthDataTypeEnum.Felica, setting.AuthDataType)
        ' CardType2 has its own reading and stays None while only the first card type is set.
        Assert.Equal(CAuthDeviceSetting.AuthDataTypeEnum.None, setting.AuthDataCardType2)
        setting.CardAuthSetting.CardType2 = "Mifare"
        Assert.Equal(CAuthDeviceSetting.AuthDataTypeEnum.Mifare, setting.AuthDataCardType2)
        setting.DeviceAuthMethod = CAuthDeviceSetting.DeviceAuthMethod_BiometricAuth
        Assert.Equal(CAuthDeviceSetting.AuthDataTypeEnum.Biometric, setting.AuthDataType)
        Assert.Equal(CAuthDeviceSetting.AuthDataTypeEnum.Biometric, setting.AuthDataCardType2)
    End Sub

    ''' <summary>
    ''' Each routing entry gets the same number in all three fields, so the asserts show that only
    ''' the field named by Destination is matched: the Abbr entry holds GroupAbbrNo "1", yet
    ''' IsLinkedToGroupAbbr("1") is False.
    ''' </summary>
    <Fact>
    Public Sub FaxRoutingKnowsWhatItIsLinkedTo()
        Dim tsi As New CTsi()
        Assert.False(tsi.IsLinkedToAbbr("1"))
        For Each pair In New Dictionary(Of String, String) From {{CTsiSetting.Destination_Abbr, "1"}, {CTsiSetting.Destination_GroupAbbr, "2"}, {CTsiSetting.Destination_Box, "3"}}
            Dim setting As New CTsiSetting()
            setting.Destination = pair.Key
            setting.AbbrNo = pair.Value
            setting.GroupAbbrNo = pair.Value
            setting.BoxNo = pair.Value
            tsi.TsiList.Add(setting)
        Next
        ' Numbers are compared as text, so "01" does not find the entry stored as "1".
        Assert.Equal({True, False, False}, {tsi.IsLinkedToAbbr("1"), tsi.IsLinkedToAbbr("2"), tsi.IsLinkedToAbbr("01")})
        Assert.Equal({True, False}, {tsi.IsLinkedToGroupAbbr("2"), tsi.IsLinkedToGroupAbbr("1")})
        Assert.Equal({True, False}, {tsi.IsLinkedToBox("3"), tsi.IsLinkedToBox("1")})

        ' CForwarding has a single TargetNo; Kind decides which lookup may match it, and an empty
        ' Kind matches neither.
        Dim forwarding As New CForwarding()
        forwarding.Kind = CForwarding.Kind_Abbr
        forwarding.TargetNo = "5"
        Assert.Equal({True, False, False}, {forwarding.IsLinkedToAbbr("5"), forwarding.IsLinkedToAbbr("6"), forwarding.IsLinkedToGroupAbbr("5")})
        forwarding.Kind = CForwarding.Kind_Group
        Assert.Equal({False, True}, {forwarding.IsLinkedToAbbr("5"), forwarding.IsLinkedToGroupAbbr("5")})
        forwarding.Kind = ""
        Assert.False(forwarding.IsLinkedToGroupAbbr("5"))
    End Sub

    <Fact>
    Public Sub CalendarsAndTimersAreReadByMonthAndWeek()
        Dim days As New CWorkingDaySettingCollection()
        ' With no entries the collection reports the default span from January 1990 to December
        ' 2089.
        Assert.Equal({1990, 1, 2089, 12}, {days.GetStartYear(), days.GetStartMonth(), days.GetEndYear(), days.GetEndMonth()})
        days.Add(NewWorkingDay("2024", "3", "1"))
        days.Add(NewWorkingDay("2024", "3", "2"))
        days.Add(NewWorkingDay("2024", "04", "1"))
        days.Add(NewWorkingDay("2025", "6", "1"))
        ' Once filled, the span runs from the earliest entry (2024, month 3) to the latest (2025,
        ' month 6).
        Assert.Equal({2024, 3, 2025, 6}, {days.GetStartYear(), days.GetStartMonth(), days.GetEndYear(), days.GetEndMonth()})
        Dim march As CWorkingDaySettingCollection = days.GetMonthlySetting(2024, 3)
        Assert.Equal(2, march.Count)
        ' GetMonthlySetting returns copies, unlike GetItemByWeek below, which hands back the
        ' stored instance.
        Assert.NotSame(days(0), march(0))
        ' The day added with month "04" is not found for month 4, so monthly matching goes by the
        ' stored text.
        Assert.Equal(0, days.GetMonthlySetting(2024, 4).Count)
        Assert.False(march(0).IsEnable)

        Dim timers As New CWeeklyTimerSettingCollection()
        For Each week As String In {CWeeklyTimerSetting.Week_Monday, CWeeklyTimerSetting.Week_Friday}
            Dim timer As New CWeeklyTimerSetting()
            timer.Week = week
            timers.Add(timer)
        Next
        ' The Week_Friday constant is looked up as "Fri"; a weekday with no entry gives Nothing.
        Assert.Same(timers(1), timers.GetItemByWeek("Fri"))
        Assert.Null(timers.GetItemByWeek("Sun"))
        Assert.False(timers(0).IsEnable)
    End Sub

    <Fact>
    Public Sub SmallSettingChecksReadTheirText()
        Dim dateTime As New CDateTimeSetting()
        ' Update splits the DateTime into text parts with no leading zeros: March stays "3" and
        ' minute 7 stays "7".
        dateTime.Update(New DateTime(2026, 3, 5, 9, 7, 0))
        Dim time = dateTime.ComDateTime
        Assert.Equal({"2026", "3", "5", "9", "7"}, {time.Year, time.Month, time.Day, time.Hour, time.Minute})

        Dim lowPower As New CLowPower()
        ' Text that is not a number is shown as "0"; a numeric value is shown unchanged.
        lowPower.Value = "abc"
        Assert.Equal("0", lowPower.DispValue())
        lowPower.Value = "15"
        Assert.Equal("15", lowPower.DispValue())

        Dim security As New CSecurity()
        ' A new CSecurity is not high, but an empty SecurityLevel counts as high just like "High".
        Assert.False(security.IsSerurityLevelHigh())
        security.SecurityLevel = "High"
        Assert.True(security.IsSerurityLevelHigh())
        security.SecurityLevel = ""
        Assert.True(security.IsSerurityLevelHigh())

        Dim ifax As New CPermanentIfax()
        Assert.Equal({CPermanentIfax.CharSet_us_ascii, CPermanentIfax.MaxResolutionSetting_SuperFine}, {ifax.CharSet, ifax.MaxResolutionSetting})

        Dim pcFax As New CPCFaxSetting()
        Dim memoryReceive As CPCFaxSetting = pcFax.Copy()
        memoryReceive.ReceivingBoxDestination = CPCFaxSetting.RECEIVINGBOXDESTINATION_MEMORYRECEIVE
        ' Equals compares ReceivingBoxDestination, and the default differs from memory receive, so
        ' the changed copy no longer matches.
        Assert.False(pcFax.Equals(memoryReceive))
    End Sub

End Class
