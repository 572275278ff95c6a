Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent

''' <summary>
''' User authentication: modes and capacity, users and tracks with their exports, and counters.
''' </summary>
Public Class UserAuthTests

    ''' <summary>
    ''' Only AuthType and TrackType are set; together they decide the modes read in the tests below.
    ''' </summary>
    Private Shared Function NewAuthentication(ByVal authType As String, ByVal trackType As String) As CAuthentication
        Dim auth As New CAuthentication()
        auth.AuthSetting.AuthMode.AuthType = authType
        auth.AuthSetting.TrackMode.TrackType = trackType
        Return auth
    End Function

    ''' <summary>
    ''' The card id goes into UserAuthData.AuthData and the number into AuthUserSetting.AuthNo.
    ''' </summary>
    Private Shared Function NewUser(ByVal authNo As String, ByVal cardId As String, ByVal flag As CEnumDefine.EEditFlag) As CUserInfo
        Dim user As New CUserInfo()
        user.AuthUserSetting.AuthNo = authNo
        user.UserAuthData.AuthData = cardId
        user.EditFlag = flag
        Return user
    End Function

    <Fact>
    Public Sub AuthenticationModesFollowAuthAndTrackTypes()
        ' Server authentication with user-linked tracking maps to ServerTrackWith, to the simple
        ' mode UserAuthAndTrack and to Account tracking; a new server setting gives empty default
        ' Active Directory domain info.
        Dim setting As CAuthSetting = NewAuthentication("Server", "OnWithUserAuthentication").AuthSetting
        Assert.Equal(CAuthSetting.EAuthMode.ServerTrackWith, setting.AuthenticateMode)
        Assert.Equal(CAuthSetting.EAuthModeSimple.UserAuthAndTrack, setting.SimpleAuthenticateMode)
        Assert.Equal(CAuthSetting.ETrackModeSimple.Account, setting.SimpleTrackMode)
        Assert.Equal("", setting.AuthMode.ServerSetting.DefaultActiveDirectoryDomainInfo())

        ' No auth with password tracking is track-only; device auth with password tracking is an
        ' error; MiddleServer wins whatever the track type; empty types are an error.
        Dim cases As New Dictionary(Of String(), CAuthSetting.EAuthMode) From {
            {{"None", "Password"}, CAuthSetting.EAuthMode.TrackPasswordOnly},
            {{"Device", "Password"}, CAuthSetting.EAuthMode.ErrorMode},
            {{"MiddleServer", "Anything"}, CAuthSetting.EAuthMode.MiddleServer},
            {{"", ""}, CAuthSetting.EAuthMode.ErrorMode}}
        For Each pair In cases
            Dim other As CAuthSetting = NewAuthentication(pair.Key(0), pair.Key(1)).AuthSetting
            Assert.Equal(pair.Value, other.AuthenticateMode)
        Next
        ' Empty types also give the error value in the simple mode, and track-only with password
        ' gives Password as the simple track mode.
        Assert.Equal(CAuthSetting.EAuthModeSimple.ErrorMode, NewAuthentication("", "").AuthSetting.SimpleAuthenticateMode)
        Assert.Equal(CAuthSetting.ETrackModeSimple.Password, NewAuthentication("None", "Password").AuthSetting.SimpleTrackMode)

        ' IsSameAuthMode treats server with user-linked tracking as the same as device with
        ' account-password tracking, but not as no auth; device and server without tracking
        ' differ.
        Assert.True(setting.IsSameAuthMode(NewAuthentication("Device", "AccountPassword").AuthSetting))
        Assert.True(setting.IsSameAuthMode(NewAuthentication("Server", "OnWithUserAuthentication").AuthSetting))
        Assert.False(setting.IsSameAuthMode(NewAuthentication("None", "AccountPassword").AuthSetting))
        Assert.False(NewAuthentication("Device", "None").AuthSetting.IsSameAuthMode(NewAuthentication("Server", "None").AuthSetting))
    End Sub

    <Fact>
    Public Sub EntryCapacitySplitsBetweenUsersAndTracks()
        ' MaxEntry is shared: users get AssignedAuthUser and tracks the rest, so 300 of 1000
        ' leaves 700.
        Dim auth As CAuthentication = NewAuthentication("Device", "OnWithUserAuthentication")
        auth.AuthCapability.MaxEntry = "1000"
        auth.AuthSetting.AuthMode.AssignedAuthUser = "300"
        auth.UpdateAssignedAuthUserCount(0, 1000)
        Assert.Equal(300, auth.GetUserMaxEntryCount())
        Assert.Equal(700, auth.GetTrackMaxEntryCount())
        ' When tracks are also used, UpdateAssignedAuthUserCount(0, 1000) clamps 1500 down to
        ' "1000", leaving no room for tracks.
        auth.AuthSetting.AuthMode.AssignedAuthUser = "1500"
        auth.UpdateAssignedAuthUserCount(0, 1000)
        Assert.Equal("1000", auth.AuthSetting.AuthMode.AssignedAuthUser)
        Assert.Equal(0, auth.GetTrackMaxEntryCount())

        ' Without tracking the stored 1500 is not clamped, but the user maximum is still MaxEntry,
        ' 1000, and tracks get 0.
        Dim userOnly As CAuthentication = NewAuthentication("Server", "None")
        userOnly.AuthCapability.MaxEntry = "1000"
        userOnly.AuthSetting.AuthMode.AssignedAuthUser = "1500"
        userOnly.UpdateAssignedAuthUserCount(0, 1000)
        Assert.Equal("1500", userOnly.AuthSetting.AuthMode.AssignedAuthUser)
        Assert.Equal(1000, userOnly.GetUserMaxEntryCount())
        Assert.Equal(0, userOnly.GetTrackMaxEntryCount())
        ' Track-only mode gives every entry to tracks.
        Dim trackOnly As CAuthentication = NewAuthentication("None", "AccountPassword")
        trackOnly.AuthCapability.MaxEntry = "1000"
        Assert.Equal(0, trackOnly.GetUserMaxEntryCount())
        Assert.Equal(1000, trackOnly.GetTrackMaxEntryCount())
    End Sub

    <Fact>
    Public Sub UsersAndTracksAreFoundAndCardIdsChecked()
        Dim users As New CUserInfoCollection()
        ' The second user's number "x" is not numeric, and the third's "007" also equals 7.
        users.Add(NewUser("7", "A1", CEnumDefine.EEditFlag.Registered))
        users.Add(NewUser("x", "B2", CEnumDefine.EEditFlag.Deleted))
        users.Add(NewUser("007", "C3", CEnumDefine.EEditFlag.Modified))
        ' ItemByAuthNo compares numerically and returns the first match as the stored instance.
        Assert.Same(users(0), users.ItemByAuthNo(7))
        Assert.Null(users.ItemByAuthNo(8))
        ' One registered, one deleted and one modified user give an entry count of 1.
        Assert.Equal(1, users.GetEntryCount())
        Assert.True(users.IsCardIdDuplicate(-1, "D4"))
        Assert.False(users.IsCardIdDuplicate(-1, "A1"))
        Assert.True(users.IsCardIdDuplicate(0, "A1"))
        Assert.True(users.IsCardIdDuplicate(-1, "B2"))

        Dim tracks As New CTrackInfoCollection()
        Dim other As New CTrackInfo()
        other.TrackSetting.TrackID = "abc"
        Dim track As New CTrackInfo()
        track.TrackSetting.TrackID = "007"
        tracks.Add(other)
        tracks.Add(track)
        ' Track ids are compared as numbers too: "007" matches 7 and "abc" is passed over.
        Assert.Same(track, tracks.ItemByTrackID(7))
        Assert.Null(tracks.ItemByTrackID(8))
    End Sub

    <Fact>
    Public Sub AuthDataTypeAndSizeDecideWhetherAUserHasAuthData()
        Dim user As CUserInfo = NewUser("7", "0123456789ABCDEF", CEnumDefine.EEditFlag.Registered)
        ' Setting AuthDataType writes DeviceAuthMethod and CardType, and reading it back decodes
        ' them; None clears both to empty.
        user.UserAuthData.AuthDataType = CUserAuthData.AuthDataTypeEnum.Mifare
        Assert.Equal({"CardAuth", "Mifare"}, {user.UserAuthData.DeviceAuthMethod, user.UserAuthData.CardType})
        Assert.Equal(CUserAuthData.AuthDataTypeEnum.Mifare, user.UserAuthData.AuthDataType)
        user.UserAuthData.AuthDataType = CUserAuthData.AuthDataTypeEnum.Felica
        Assert.Equal(CUserAuthData.AuthDataTypeEnum.Felica, user.UserAuthData.AuthDataType)
        user.UserAuthData.AuthDataType = CUserAuthData.AuthDataTypeEnum.None
        Assert.Equal({"", ""}, {user.UserAuthData.DeviceAuthMethod, user.UserAuthData.CardType})

        ' With AuthDataType None, the result follows the AuthData text for the asked type: 16
        ' characters pass for Felica but not Mifare, 8 pass for Mifare, and empty passes for
        ' neither.
        Assert.True(user.HasAuthData(CAuthDeviceSetting.AuthDataTypeEnum.Felica))
        Assert.False(user.HasAuthData(CAuthDeviceSetting.AuthDataTypeEnum.Mifare))
        user.UserAuthData.AuthData = "01234567"
        Assert.True(user.HasAuthData(CAuthDeviceSetting.AuthDataTypeEnum.Mifare))
        ' Passing a biometric device type stores it in BiometricAuthDeviceType even though the
        ' check returns False.
        Assert.False(user.HasAuthData(CAuthDeviceSetting.AuthDataTypeEnum.Biometric, "Au102"))
        Assert.Equal("Au102", user.UserAuthData.BiometricAuthDeviceType)
        user.UserAuthData.AuthData = ""
        Assert.False(user.HasAuthData(CAuthDeviceSetting.AuthDataTypeEnum.Mifare))
    End Sub

    <Fact>
    Public Sub UserTrackAndAuthDataExportsLineUpWithTheirHeaders()
        Dim user As CUserInfo = NewUser("7", "0123456789ABCDEF", CEnumDefine.EEditFlag.Registered)
        user.AuthUserSetting.UserName = "alice"
        Dim header As String() = CUserInfo.GetPackageHeader().Split(vbTab)
        ' The record must have as many columns as the header; the first column is AuthNo and
        ' CreateConditionAuto reads "True" here.
        Dim record As String() = user.GetPackageDataRecord(True).Split(vbTab)
        Assert.Equal(header.Length, record.Length)
        Assert.Equal({"7", "alice", "True"}, {record(0), record(Array.IndexOf(header, "UserName")), record(Array.IndexOf(header, "CreateConditionAuto"))})

        user.UserAuthData.AuthNo = "7"
        user.UserAuthData.AuthDataType = CUserAuthData.AuthDataTypeEnum.Felica
        Assert.Equal(CUserInfo.GetAuthDataPackageHeader().Split(vbTab).Length, user.GetAuthDataPackageDataRecord().Split(vbTab).Length)
        ' The auth data record is AuthNo, "CardAuth", the card type, "8", the card data in encoded
        ' form and the biometric device type.
        Assert.Equal("7" & vbTab & "CardAuth" & vbTab & "Felica" & vbTab & "8" & vbTab & "ASNFZ4mrze8=" & vbTab & user.UserAuthData.BiometricAuthDeviceType, user.GetAuthDataPackageDataRecord())

        Dim track As New CTrackInfo()
        track.TrackSetting.TrackID = "12"
        track.TrackSetting.TrackName = "Sales"
        ' A Nothing password must still leave the track record as wide as its header; the last
        ' column reads "False".
        track.TrackSetting.TrackPassword = Nothing
        header = CTrackInfo.GetPackageHeader().Split(vbTab)
        record = track.GetPackageDataRecord().Split(vbTab)
        Assert.Equal(header.Length, record.Length)
        Assert.Equal({"12", "Sales", "False", "False"}, {record(0), record(Array.IndexOf(header, "TrackName")), record(Array.IndexOf(header, "CreateConditionAuto")), record(header.Length - 1)})
    End Sub

    <Fact>
    Public Sub CountersSplitColorAndBlackByColorManage()
        Dim counter As New CAuthCounter()
        Dim list As CTypeCounterCollection = counter.TotalCounterList
        ' A counter type that was never set reads "0".
        Assert.Equal("0", list.GetCounterValue("FullColor"))
        For Each pair In New Dictionary(Of String, String) From {{"FullColor", "10"}, {"MonoColor", "3"}, {"BiColor", "2"}, {"Bw", "50"}}
            list.SetCounterValue(pair.Key, pair.Value)
        Next
        ' Setting an existing type again updates it, so the list keeps four entries.
        list.SetCounterValue("Bw", "50")
        Assert.Equal(4, list.Count)
        Dim trackCounter As New CTrackCounter()
        ' CTrackCounter gets a copy of the same list and must give the same split.
        trackCounter.TotalCounterList = list.Copy()

        Dim manage As New CUserAndTrack()
        ' Under "Color" management all three color types count as color (10 + 3 + 2 = 15) and Bw
        ' stays 50.
        manage.ColorManage = "Color"
        Assert.Equal({"15", "50"}, {counter.ColorCounter(manage), counter.BwCounter(manage)})
        Assert.Equal({"15", "50"}, {trackCounter.ColorCounter(manage), trackCounter.BwCounter(manage)})
        ' Under "Black" only FullColor stays color (10); MonoColor and BiColor move to black and
        ' white (50 + 3 + 2 = 55).
        manage.ColorManage = "Black"
        Assert.Equal({"10", "55"}, {counter.ColorCounter(manage), counter.BwCounter(manage)})
        Assert.Equal({"10", "55"}, {trackCounter.ColorCounter(manage), trackCounter.BwCounter(manage)})
    End Sub

End Class
