' Holds one device's identity strings, its three device-data sets, and its admin, version and
' constraint objects, and exposes them through the v2 device interface. The constructor gives
' every field an empty string or a new object. Copy and Equals rely on that, because they
' dereference each member without checks. Copy builds a deep copy through each nested object's own
' Copy, and Clone forwards to it. The WhatIsMy functions read the general-info section of
' DeviceData and turn its text codes into enum values, with a fixed default for unknown text; the
' count functions read only DeviceDataB02.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device
Imports DRADEVIO.bt.psa.v2.DataObject

Namespace Global.DRADEVIO.bt.psa.v4.DataObjectV42
    <System.Xml.Serialization.XmlType(Namespace:="DataObject")> _
    Public Class CDevice
        Implements IDevice

        ' FaxMarketArea初期化
        Dim FaxMarketAreaTbl() As String = New String() _
            {"AR", "AT", "AU", "BE", "BR", "CA", "CH", "CN", "DE", "DK", _
             "ES", "EU", "FI", "FR", "GB", "HK", "IE", "IT", "JP", "KR", _
             "MY", "NL", "NO", "NZ", "OT", "PL", "PT", "SA", "SE", "SG", _
             "TW", "US", "ZA"}

        ''' <summary>
        ''' Identity strings start as empty strings, never Nothing, so Equals can call String.Equals
        ''' on them directly; a setter that stores Nothing makes Copy pass it on and Equals throw.
        ''' </summary>
        Dim myModelName As String
        Dim myHostAddress As String
        Dim myMacAddress As String
        Dim mySysObjectId As String
        Dim mySysName As String
        Dim myFWVersion As String
        ''' <summary>
        ''' Three separate CDeviceData sets; the market-area functions read only the first one, and
        ''' the abbreviation and program-key counts read only the B02 set.
        ''' </summary>
        Dim myDeviceData As DataObjectV42.Device.CDeviceData
        Dim myDeviceDataB01 As DataObjectV42.Device.CDeviceData
        Dim myDeviceDataB02 As DataObjectV42.Device.CDeviceData

        Dim myAdminDeviceInfo As DataObjectV42.Device.CDeviceAdminInfo
        Dim myDeviceVersionInf As DataObjectV42.Device.CDeviceVersionInf
        Dim myConstraintsDataList As DataObjectV42.Device.CConstraintsDataList

#Region "Property"
        Public Property ModelName() As String Implements IDevice.ModelName
            Get
                Return myModelName
            End Get
            Set(ByVal Value As String)
                myModelName = Value
            End Set
        End Property

        Public Property HostAddress() As String Implements IDevice.HostAddress
            Get
                Return myHostAddress
            End Get
            Set(ByVal Value As String)
                myHostAddress = Value
            End Set
        End Property

        Public Property MacAddress() As String Implements IDevice.MacAddress
            Get
                Return myMacAddress
            End Get
            Set(ByVal Value As String)
                myMacAddress = Value
            End Set
        End Property

        ''' <summary>
        ''' SysObjectId, SysName and FWVersion carry no Implements clause, so callers that hold only
        ''' the interface cannot reach them, although Copy and Equals still include them.
        ''' </summary>
        Public Property SysObjectId() As String
            Get
                Return mySysObjectId
            End Get
            Set(ByVal Value As String)
                mySysObjectId = Value
            End Set
        End Property

        Public Property SysName() As String
            Get
                Return mySysName
            End Get
            Set(ByVal Value As String)
                mySysName = Value
            End Set
        End Property

        Public Property FWVersion() As String
            Get
                Return myFWVersion
            End Get
            Set(ByVal Value As String)
                myFWVersion = Value
            End Set
        End Property

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Property DeviceData
        ''' </summary>
        ''' <value>DeviceData</value>
        ''' <returns>DeviceData</returns>
        ''' <remarks>DeviceData</remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Property DeviceData() As DataObjectV42.Device.CDeviceData
            Get
                Return myDeviceData
            End Get
            Set(ByVal Value As DataObjectV42.Device.CDeviceData)
                myDeviceData = Value
            End Set
        End Property

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Property DeviceDataB01
        ''' </summary>
        ''' <value>DeviceDataB01</value>
        ''' <returns>DeviceDataB01</returns>
        ''' <remarks>DeviceDataB01</remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Property DeviceDataB01() As DataObjectV42.Device.CDeviceData
            Get
                Return myDeviceDataB01
            End Get
            Set(ByVal Value As DataObjectV42.Device.CDeviceData)
                myDeviceDataB01 = Value
            End Set
        End Property

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Property DeviceDataB02
        ''' </summary>
        ''' <value>DeviceDataB02</value>
        ''' <returns>DeviceDataB02</returns>
        ''' <remarks>DeviceDataB02</remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Property DeviceDataB02() As DataObjectV42.Device.CDeviceData
            Get
                Return myDeviceDataB02
            End Get
            Set(ByVal Value As DataObjectV42.Device.CDeviceData)
                myDeviceDataB02 = Value
            End Set
        End Property

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Property AdminDeviceInfo
        ''' </summary>
        ''' <value>AdminDeviceInfo</value>
        ''' <returns>AdminDeviceInfo</returns>
        ''' <remarks>AdminDeviceInfo</remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Property AdminDeviceInfo() As DataObjectV42.Device.CDeviceAdminInfo
            Get
                Return myAdminDeviceInfo
            End Get
            Set(ByVal Value As DataObjectV42.Device.CDeviceAdminInfo)
                myAdminDeviceInfo = Value
            End Set
        End Property

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Property DeviceVersionInf
        ''' </summary>
        ''' <value>DeviceVersionInf</value>
        ''' <returns>DeviceVersionInf</returns>
        ''' <remarks>DeviceVersionInf</remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Property DeviceVersionInf() As DataObjectV42.Device.CDeviceVersionInf
            Get
                Return myDeviceVersionInf
            End Get
            Set(ByVal Value As DataObjectV42.Device.CDeviceVersionInf)
                myDeviceVersionInf = Value
            End Set
        End Property

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Property ConstraintsDataList
        ''' </summary>
        ''' <value>ConstraintsDataList</value>
        ''' <returns>ConstraintsDataList</returns>
        ''' <remarks>ConstraintsDataList</remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Property ConstraintsDataList() As DataObjectV42.Device.CConstraintsDataList
            Get
                Return myConstraintsDataList
            End Get
            Set(ByVal Value As DataObjectV42.Device.CConstraintsDataList)
                myConstraintsDataList = Value
            End Set
        End Property
#End Region

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Constructor
        ''' </summary>
        ''' <remarks>
        ''' </remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Sub New()

            ' Empty strings rather than Nothing keep Equals from throwing on a freshly built
            ' device.
            myModelName = ""
            myHostAddress = ""
            myMacAddress = ""
            mySysObjectId = ""
            mySysName = ""
            myFWVersion = ""

            ' Every nested object is created here so that Copy, Equals and the WhatIsMy functions
            ' can dereference them without a null check.
            myDeviceData = New DataObjectV42.Device.CDeviceData
            myDeviceDataB01 = New DataObjectV42.Device.CDeviceData
            myDeviceDataB02 = New DataObjectV42.Device.CDeviceData
            myAdminDeviceInfo = New DataObjectV42.Device.CDeviceAdminInfo
            myDeviceVersionInf = New DataObjectV42.Device.CDeviceVersionInf
            myConstraintsDataList = New DataObjectV42.Device.CConstraintsDataList

        End Sub

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Copy Function
        ''' </summary>
        ''' <returns>Copy Object</returns>
        ''' <remarks>
        ''' </remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Function Copy() As CDevice
            ' Strings are immutable, so assigning them shares nothing mutable; the nested objects
            ' below are duplicated through their own Copy so that changing the copy never changes
            ' this device.
            Copy = New CDevice
            With Copy
                .ModelName = Me.ModelName
                .HostAddress = Me.HostAddress
                .MacAddress = Me.MacAddress
                .SysObjectId = Me.SysObjectId
                .SysName = Me.SysName
                .FWVersion = Me.FWVersion
                ' Each nested Copy call needs its source to be non-Nothing; a property set to
                ' Nothing makes this line throw.
                .DeviceData = Me.DeviceData.Copy
                .DeviceDataB01 = Me.DeviceDataB01.Copy
                .DeviceDataB02 = Me.DeviceDataB02.Copy
                .AdminDeviceInfo = Me.AdminDeviceInfo.Copy
                .DeviceVersionInf = Me.DeviceVersionInf.Copy
                .ConstraintsDataList = Me.ConstraintsDataList.Copy()
            End With
        End Function

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Equals Function
        ''' </summary>
        ''' <param name="objInfo">CDevice</param>
        ''' <returns>Equals</returns>
        ''' <remarks>
        ''' </remarks>
        ''' <history>
        ''' 2005/09/11
        ''' </history>
        ''' -----------------------------------------------------------
        Public Function Equals(ByVal objInfo As CDevice) As Boolean
            ' objInfo must not be Nothing, since the With block reads its members at once; a null
            ' argument throws instead of returning False.
            With objInfo
                If Me.ModelName.Equals(.ModelName) = False Then Return False
                If Me.HostAddress.Equals(.HostAddress) = False Then Return False
                If Me.MacAddress.Equals(.MacAddress) = False Then Return False
                If Me.SysObjectId.Equals(.SysObjectId) = False Then Return False
                If Me.SysName.Equals(.SysName) = False Then Return False
                If Me.FWVersion.Equals(.FWVersion) = False Then Return False
                ' Nested objects are compared through their own Equals, so how deep the comparison
                ' goes depends on each of those types.
                If Me.DeviceData.Equals(.DeviceData) = False Then Return False
                If Me.DeviceDataB01.Equals(.DeviceDataB01) = False Then Return False
                If Me.DeviceDataB02.Equals(.DeviceDataB02) = False Then Return False
                If Me.AdminDeviceInfo.Equals(.AdminDeviceInfo) = False Then Return False
                If Me.DeviceVersionInf.Equals(.DeviceVersionInf) = False Then Return False
                If Me.ConstraintsDataList.Equals(.ConstraintsDataList) = False Then Return False
            End With

            ' Reached only when all twelve members matched; the first mismatch returns False
            ' without checking the rest.
            Return True
        End Function

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' どこの国コード?
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 2005/11/16
        ''' </history>
        ''' -----------------------------------------------------------
        Public Function WhatIsMyMarketArea() As DataObjectV42.Device.Common.CEnumDefine.MarketAreaType
            ' Reads through DeviceAdminSetting, DeviceDetailInfo and DeviceGeneralInfo of
            ' DeviceData, so each link in that chain must be non-Nothing.
            With Me.myDeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo
                Select Case .MarketArea
                    Case "Japan"
                        Return DataObjectV42.Device.Common.CEnumDefine.MarketAreaType.Japan
                    Case "NorthAmerica"
                        Return DataObjectV42.Device.Common.CEnumDefine.MarketAreaType.NorthAmerica
                    Case "Europe"
                        Return DataObjectV42.Device.Common.CEnumDefine.MarketAreaType.Europe
                    Case Else
                        ' Any text other than the three known names, including an empty string, is
                        ' treated as NorthAmerica.
                        Return DataObjectV42.Device.Common.CEnumDefine.MarketAreaType.NorthAmerica
                End Select
            End With
        End Function

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' P size
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 2005/11/16
        ''' </history>
        ''' -----------------------------------------------------------
        Public Function WhatIsMyFoolsCap() As DataObjectV42.Device.Common.CEnumDefine.FoolsCapType
            ' Maps the Fls text from the same general-info section onto FoolsCapType.
            With Me.myDeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo
                Select Case .Fls
                    Case "Fls1"
                        Return DataObjectV42.Device.Common.CEnumDefine.FoolsCapType.Fls1
                    Case "Fls2"
                        Return DataObjectV42.Device.Common.CEnumDefine.FoolsCapType.Fls2
                    Case "Fls3"
                        Return DataObjectV42.Device.Common.CEnumDefine.FoolsCapType.Fls3
                    Case "Fls4"
                        Return DataObjectV42.Device.Common.CEnumDefine.FoolsCapType.Fls4
                    Case "Fls5"
                        Return DataObjectV42.Device.Common.CEnumDefine.FoolsCapType.Fls5
                    Case "Fls6"
                        Return DataObjectV42.Device.Common.CEnumDefine.FoolsCapType.Fls6
                    Case Else
                        ' Unknown or empty text falls back to Fls1, the same value as an explicit
                        ' "Fls1".
                        Return DataObjectV42.Device.Common.CEnumDefine.FoolsCapType.Fls1
                End Select
            End With
        End Function

        ''' <summary>
        ''' Binary search over FaxMarketAreaTbl that returns the index of key, or -1 when it is
        ''' absent. The table must stay sorted in the order String.Compare gives, which for these
        ''' uppercase codes is alphabetical.
        ''' </summary>
        Private Function FaxMarketArea_BSearch(ByVal key As String) As Integer
            Dim left As Integer = 0
            Dim right As Integer = Me.FaxMarketAreaTbl.Length - 1

            ' Nothing or an empty string is reported as not found before any comparison is made.
            If key Is Nothing OrElse key = "" Then Return -1

            While left <= right
                ' VB's / gives a Double and CInt rounds half to even, so the midpoint can round
                ' up. For example, left 17 and right 32 give 24.5, which becomes 24, while 1 and 2
                ' give 1.5, which becomes 2. The result always stays between left and right.
                Dim cur As Integer = CInt((right + left) / 2)
                ' A positive result means key sorts after the probed entry, so the search
                ' continues in the upper half.
                Dim result As Integer = [String].Compare(key, Me.FaxMarketAreaTbl(cur))
                If result = 0 Then
                    Return cur
                End If
                If result > 0 Then
                    left = cur + 1
                Else
                    right = cur - 1
                End If
            End While
            ' The bounds crossed without a match.
            Return -1
        End Function

        ''' <summary>
        ''' (MV module)
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>FaxMarketArea用</remarks>
        Public Function WhatIsMyFaxMarketArea() As DataObjectV42.Device.Common.CEnumDefine.FaxMarketAreaType
            ' Reads FaxMarketArea from the same general-info chain used by the other WhatIsMy
            ' functions.
            Dim MyDataAdminSetting As DataObjectV42.Device.AdminSetting.DetailInfo.CDeviceGeneralInfo = _
                Me.myDeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo
            Dim findID As Integer
            Dim ret As DataObjectV42.Device.Common.CEnumDefine.FaxMarketAreaType
            ' Trace for "JP": probes index 16 ("IE") and moves up, then 24 ("OT") and moves down,
            ' then 20 ("MY") and moves down, then 18, which matches and returns 18.
            findID = FaxMarketArea_BSearch(MyDataAdminSetting.FaxMarketArea)

            If findID <> -1 Then
                ' The table position is converted directly into the enum, so the order of
                ' FaxMarketAreaTbl decides which value is returned; inserting a code shifts every
                ' later mapping.
                ret = CType(findID, DataObjectV42.Device.Common.CEnumDefine.FaxMarketAreaType)
            Else
                ' Codes not in the table, and empty or Nothing text, default to JP.
                ret = DataObjectV42.Device.Common.CEnumDefine.FaxMarketAreaType.JP
            End If
            Return ret
        End Function

#Region "Add for V2.0 Interface Start"

        ''' <summary>
        ''' ICloneable support; returns the same deep copy as Copy, typed as Object.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone

            Clone = Copy()

        End Function

        Public Function Key() As String Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.Key

            ' A fixed identifier for this data-object layout, the same for every instance.
            Key = "DataObjectV42"

        End Function

        Public Function GetAbbrCount() As Integer Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.GetAbbrCount

            GetAbbrCount = 0
            ' Each link is checked, so a missing B02 data set, address or collection yields 0
            ' instead of an exception.
            If DeviceDataB02 IsNot Nothing AndAlso DeviceDataB02.Address IsNot Nothing AndAlso _
                DeviceDataB02.Address.AbbrCollection IsNot Nothing Then
                GetAbbrCount = DeviceDataB02.Address.AbbrCollection.GetEntryCount()
            End If

        End Function

        ''' <summary>
        ''' Same guarded pattern as GetAbbrCount, applied to the group collection under
        ''' DeviceDataB02.Address.
        ''' </summary>
        Public Function GetGroupAbbrCount() As Integer Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.GetGroupAbbrCount

            GetGroupAbbrCount = 0
            If DeviceDataB02 IsNot Nothing AndAlso DeviceDataB02.Address IsNot Nothing AndAlso _
                DeviceDataB02.Address.GroupAbbrCollection IsNot Nothing Then
                GetGroupAbbrCount = DeviceDataB02.Address.GroupAbbrCollection.GetEntryCount()
            End If

        End Function

        ''' <summary>
        ''' Same guarded pattern, applied to the program-key collection; the result is 0 when any
        ''' link is missing.
        ''' </summary>
        Public Function GetProgramKeyCount() As Integer Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.GetProgramKeyCount

            GetProgramKeyCount = 0
            If DeviceDataB02 IsNot Nothing AndAlso DeviceDataB02.Address IsNot Nothing AndAlso _
                DeviceDataB02.Address.ProgramKeyCollection IsNot Nothing Then
                GetProgramKeyCount = DeviceDataB02.Address.ProgramKeyCollection.GetEntryCount()
            End If

        End Function

#End Region

    End Class

End Namespace
