' Defines the permanent administrator settings for fax, internet fax, image adjustment, network
' fax and power as XML-serializable object trees. Each class exposes its settings as read/write
' properties over private fields, and the fields get default objects or strings at construction,
' so a new instance already has every nested settings object in place. Each class's Copy builds a
' new instance by calling Copy on each nested object and assigning strings directly, and Equals
' compares the same members in the same order, returning False at the first mismatch. Boolean
' properties marked XmlIgnore present the "On"/"Off" or "True"/"False" strings as flags without
' changing the serialized form.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter


Namespace AdminSetting.Permanent
    ''' <summary>
    ''' Serialized under the XML type name "Fax" rather than the class name. Copy and Equals
    ''' dereference every object-valued property, so none of them may be set to Nothing before
    ''' either method is called.
    ''' </summary>
    <XmlType(TypeName:="Fax")> Public Class CPermanentFax

        Public Property FaxID() As CFaxID
            Get
                Return myFaxID
            End Get
            Set(ByVal value As CFaxID)
                myFaxID = value
            End Set
        End Property
        ''' <summary>
        ''' Like every object-valued field in this class, it is created with the instance, so a new
        ''' CPermanentFax can be copied, compared or serialized without any property being assigned
        ''' first.
        ''' </summary>
        Private myFaxID As CFaxID = New CFaxID()

        Public Property Information() As CInformation
            Get
                Return myInformation
            End Get
            Set(ByVal value As CInformation)
                myInformation = value
            End Set
        End Property
        Private myInformation As CInformation = New CInformation()

        Public Property CircuitParameter() As CCircuitParameter
            Get
                Return myCircuitParameter
            End Get
            Set(ByVal value As CCircuitParameter)
                myCircuitParameter = value
            End Set
        End Property
        Private myCircuitParameter As CCircuitParameter = New CCircuitParameter()

        Public Property SendReceiveMode() As CSendReceiveMode
            Get
                Return mySendReceiveMode
            End Get
            Set(ByVal value As CSendReceiveMode)
                mySendReceiveMode = value
            End Set
        End Property
        Private mySendReceiveMode As CSendReceiveMode = New CSendReceiveMode()

        Public Property Pbx() As CPbx
            Get
                Return myPbx
            End Get
            Set(ByVal value As CPbx)
                myPbx = value
            End Set
        End Property
        Private myPbx As CPbx = New CPbx()

        Public Property Report() As CFaxPermanentReport
            Get
                Return myReport
            End Get
            Set(ByVal value As CFaxPermanentReport)
                myReport = value
            End Set
        End Property
        Private myReport As CFaxPermanentReport = New CFaxPermanentReport()

        ''' <summary>
        ''' The XmlElement attribute makes this property read and write as an element named
        ''' "Function", while code refers to it as FunctionInfo.
        ''' </summary>
        <XmlElement(ElementName:="Function")> Public Property FunctionInfo() As CFaxPermanentFunction
            Get
                Return myFunction
            End Get
            Set(ByVal value As CFaxPermanentFunction)
                myFunction = value
            End Set
        End Property
        Private myFunction As CFaxPermanentFunction = New CFaxPermanentFunction()

        Public Property Forwarding() As CForwarding
            Get
                Return myForwarding
            End Get
            Set(ByVal value As CForwarding)
                myForwarding = value
            End Set
        End Property
        Private myForwarding As CForwarding = New CForwarding()

        Public Property DialIn() As CDialIn
            Get
                Return myDialIn
            End Get
            Set(ByVal value As CDialIn)
                myDialIn = value
            End Set
        End Property
        Private myDialIn As CDialIn = New CDialIn()

        Public Property RemoteOn() As CRemoteOn
            Get
                Return myRemoteOn
            End Get
            Set(ByVal value As CRemoteOn)
                myRemoteOn = value
            End Set
        End Property
        Private myRemoteOn As CRemoteOn = New CRemoteOn()

        Public Property MemoryReceive() As CMemoryReceive
            Get
                Return myMemoryReceive
            End Get
            Set(ByVal value As CMemoryReceive)
                myMemoryReceive = value
            End Set
        End Property
        Private myMemoryReceive As CMemoryReceive = New CMemoryReceive()

        Public Property Resend() As CResend
            Get
                Return myResend
            End Get
            Set(ByVal value As CResend)
                myResend = value
            End Set
        End Property
        Private myResend As CResend = New CResend()

        Public Property CloseReceive() As CCloseReceive
            Get
                Return myCloseReceive
            End Get
            Set(ByVal value As CCloseReceive)
                myCloseReceive = value
            End Set
        End Property
        Private myCloseReceive As CCloseReceive = New CCloseReceive()

        Public Property MultiLinesSetting() As CMultiLinesSetting
            Get
                Return myMultiLinesSetting
            End Get
            Set(ByVal value As CMultiLinesSetting)
                myMultiLinesSetting = value
            End Set
        End Property
        Private myMultiLinesSetting As CMultiLinesSetting = New CMultiLinesSetting()

        Public Property NightTime() As CNightTime
            Get
                Return myNightTime
            End Get
            Set(ByVal value As CNightTime)
                myNightTime = value
            End Set
        End Property
        Private myNightTime As CNightTime = New CNightTime()

        Public Property FaxSender() As CFaxSender
            Get
                Return myFaxSender
            End Get
            Set(ByVal value As CFaxSender)
                myFaxSender = value
            End Set
        End Property
        Private myFaxSender As CFaxSender = New CFaxSender()

        Public Property PCFaxSetting() As CPCFaxSetting
            Get
                Return myPCFaxSetting
            End Get
            Set(ByVal value As CPCFaxSetting)
                myPCFaxSetting = value
            End Set
        End Property
        Private myPCFaxSetting As CPCFaxSetting = New CPCFaxSetting()

        Public Property ReceiveInfoApportion() As String
            Get
                Return myReceiveInfoApportion
            End Get
            Set(ByVal value As String)
                myReceiveInfoApportion = value
            End Set
        End Property
        ''' <summary>
        ''' Starts as "Off", so a default instance passes the instance-level Equals call used on
        ''' this string. Only "On" counts as enabled through EnableReceiveInfoApportion.
        ''' </summary>
        Private myReceiveInfoApportion As String = COMMON_OFF

        Public Property SenderInfoApportion() As String
            Get
                Return mySenderInfoApportion
            End Get
            Set(ByVal value As String)
                mySenderInfoApportion = value
            End Set
        End Property
        ''' <summary>
        ''' This field has no initializer and starts as Nothing. Because of that, Equals compares it
        ''' with the shared String.Equals, and EnableSenderInfoApportion treats Nothing as disabled.
        ''' </summary>
        Private mySenderInfoApportion As String

        ''' <summary>
        ''' Uses the same type as Forwarding but holds its own instance. Copy and Equals handle it
        ''' separately, and a change to one does not touch the other.
        ''' </summary>
        Public Property Forwarding2() As CForwarding
            Get
                Return myForwarding2
            End Get
            Set(ByVal value As CForwarding)
                myForwarding2 = value
            End Set
        End Property
        Private myForwarding2 As CForwarding = New CForwarding()

        Public Property PCFaxSetting2() As CPCFaxSetting
            Get
                Return myPCFaxSetting2
            End Get
            Set(ByVal value As CPCFaxSetting)
                myPCFaxSetting2 = value
            End Set
        End Property
        Private myPCFaxSetting2 As CPCFaxSetting = New CPCFaxSetting()

        ''' <summary>
        ''' Private to this class. CPermanentIfax declares its own public constants with the same
        ''' values, and the boolean wrappers below compare against these exact, case-sensitive
        ''' strings.
        ''' </summary>
        Private Const COMMON_ON As String = "On"
        Private Const COMMON_OFF As String = "Off"


        ''' <summary>
        ''' Builds a new instance whose nested objects come from each member's own Copy, so how deep
        ''' the result goes depends on those Copy methods. The defaults that the constructor creates
        ''' are replaced one by one. Throws if any object-valued property is Nothing.
        ''' </summary>
        Public Function Copy() As CPermanentFax
            Dim info As CPermanentFax = New CPermanentFax()
            With info
                .FaxID = FaxID.Copy()
                .Information = Information.Copy()
                .CircuitParameter = CircuitParameter.Copy()
                .SendReceiveMode = SendReceiveMode.Copy()
                .Pbx = Pbx.Copy()
                .Report = Report.Copy()
                .FunctionInfo = FunctionInfo.Copy()
                .Forwarding = Forwarding.Copy()
                .DialIn = DialIn.Copy()
                .RemoteOn = RemoteOn.Copy()
                .MemoryReceive = MemoryReceive.Copy()
                .Resend = Resend.Copy()
                .CloseReceive = CloseReceive.Copy()
                .MultiLinesSetting = MultiLinesSetting.Copy()
                .NightTime = NightTime.Copy()
                .FaxSender = FaxSender.Copy()
                .PCFaxSetting = PCFaxSetting.Copy()
                ' Strings are immutable, so assigning the reference is enough. If
                ' SenderInfoApportion is Nothing, the copy also holds Nothing.
                .ReceiveInfoApportion = ReceiveInfoApportion
                .SenderInfoApportion = SenderInfoApportion
                .Forwarding2 = Forwarding2.Copy()
                .PCFaxSetting2 = PCFaxSetting2.Copy()
            End With
            Return info
        End Function

        ''' <summary>
        ''' Compares member by member in declaration order and returns False at the first
        ''' difference, so later comparisons do not run. objInfo must not be Nothing, because the
        ''' first test already reads objInfo.FaxID.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPermanentFax) As Boolean
            With objInfo
                If Not FaxID.Equals(.FaxID) Then
                    Return False
                ElseIf Not Information.Equals(.Information) Then
                    Return False
                ElseIf Not CircuitParameter.Equals(.CircuitParameter) Then
                    Return False
                ElseIf Not SendReceiveMode.Equals(.SendReceiveMode) Then
                    Return False
                ElseIf Not Pbx.Equals(.Pbx) Then
                    Return False
                ElseIf Not Report.Equals(.Report) Then
                    Return False
                ElseIf Not FunctionInfo.Equals(.FunctionInfo) Then
                    Return False
                ElseIf Not Forwarding.Equals(.Forwarding) Then
                    Return False
                ElseIf Not DialIn.Equals(.DialIn) Then
                    Return False
                ElseIf Not RemoteOn.Equals(.RemoteOn) Then
                    Return False
                ElseIf Not MemoryReceive.Equals(.MemoryReceive) Then
                    Return False
                ElseIf Not Resend.Equals(.Resend) Then
                    Return False
                ElseIf Not CloseReceive.Equals(.CloseReceive) Then
                    Return False
                ElseIf Not MultiLinesSetting.Equals(.MultiLinesSetting) Then
                    Return False
                ElseIf Not NightTime.Equals(.NightTime) Then
                    Return False
                ElseIf Not FaxSender.Equals(.FaxSender) Then
                    Return False
                ElseIf Not PCFaxSetting.Equals(.PCFaxSetting) Then
                    Return False
                ElseIf Not ReceiveInfoApportion.Equals(.ReceiveInfoApportion) Then
                    Return False
                ElseIf Not String.Equals(SenderInfoApportion, .SenderInfoApportion) Then
                    Return False
                ElseIf Not Forwarding2.Equals(.Forwarding2) Then
                    Return False
                ElseIf Not PCFaxSetting2.Equals(.PCFaxSetting2) Then
                    Return False
                End If
            End With
            Return True
        End Function

#Region " For CarbonCode API "
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML, so only the ReceiveInfoApportion string is
        ''' serialized. Reading and writing the flag goes through the same field.
        ''' </summary>
        <XmlIgnore()> Public Property EnableReceiveInfoApportion() As Boolean
            Get
                ' Nothing and the empty string read as False. After that, only the exact string
                ' "On" returns True. For example, "on" or "ON" fail the ordinal, case-sensitive
                ' Equals and fall through to False.
                If myReceiveInfoApportion Is Nothing OrElse myReceiveInfoApportion.Length = 0 Then
                    Return False
                ElseIf myReceiveInfoApportion.Equals(COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get

            Set(ByVal value As Boolean)
                ' Always writes one of the two constants. After any assignment through this
                ' property, the field is never Nothing or empty.
                If value Then
                    myReceiveInfoApportion = COMMON_ON
                Else
                    myReceiveInfoApportion = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same mapping as EnableReceiveInfoApportion, but over SenderInfoApportion. Setting it
        ''' replaces an initial Nothing with "On" or "Off", which then changes the result of Equals
        ''' against an untouched instance.
        ''' </summary>
        <XmlIgnore()> Public Property EnableSenderInfoApportion() As Boolean
            Get
                If mySenderInfoApportion Is Nothing OrElse mySenderInfoApportion.Length = 0 Then
                    Return False
                ElseIf mySenderInfoApportion.Equals(COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get

            Set(ByVal value As Boolean)
                If value Then
                    mySenderInfoApportion = COMMON_ON
                Else
                    mySenderInfoApportion = COMMON_OFF
                End If
            End Set
        End Property
#End Region

    End Class

    ''' <summary>
    ''' Internet fax settings, serialized under the XML type name "Ifax". Text settings are stored
    ''' as strings and exposed again as flags through IsEnable and IsContentTypeAddition.
    ''' </summary>
    <XmlType(TypeName:="Ifax")> Public Class CPermanentIfax

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property
        ''' <summary>
        ''' Holds a Boolean as text. IsEnable reads it through a VB Boolean conversion and writes it
        ''' back with CStr, which produces "True" or "False".
        ''' </summary>
        Private myEnable As String = "False"

        Public Property CharSet() As String
            Get
                Return myCharSet
            End Get
            Set(ByVal value As String)
                myCharSet = value
            End Set
        End Property
        ''' <summary>
        ''' Defaults to the CharSet_us_ascii constant below. The setter accepts any string, and the
        ''' constants only list the expected values.
        ''' </summary>
        Private myCharSet As String = CharSet_us_ascii

        Public Property MaxResolutionSetting() As String
            Get
                Return myMaxResolutionSetting
            End Get
            Set(ByVal value As String)
                myMaxResolutionSetting = value
            End Set
        End Property
        Private myMaxResolutionSetting As String = MaxResolutionSetting_SuperFine

        Public Property MdnDsn() As CMdnDsn
            Get
                Return myMdnDsn
            End Get
            Set(ByVal value As CMdnDsn)
                myMdnDsn = value
            End Set
        End Property
        Private myMdnDsn As CMdnDsn = New CMdnDsn()

        Public Property FileSize() As String
            Get
                Return myFileSize
            End Get
            Set(ByVal value As String)
                myFileSize = value
            End Set
        End Property
        ''' <summary>
        ''' A number held as text and compared as a string in Equals, so "0" and "00" count as
        ''' different.
        ''' </summary>
        Private myFileSize As String = "0"

        Public Property Report() As CIfaxPermanentReport
            Get
                Return myReport
            End Get
            Set(ByVal value As CIfaxPermanentReport)
                myReport = value
            End Set
        End Property
        Private myReport As CIfaxPermanentReport = New CIfaxPermanentReport()

        Public Property MachineReceptionAbility() As CIfaxModeCapability
            Get
                Return myMachineReceptionAbility
            End Get
            Set(ByVal value As CIfaxModeCapability)
                myMachineReceptionAbility = value
            End Set
        End Property
        Private myMachineReceptionAbility As CIfaxModeCapability = New CIfaxModeCapability()

        Public Property ContentTypeAddition() As String
            Get
                Return myContentTypeAddition
            End Get
            Set(ByVal value As String)
                myContentTypeAddition = value
            End Set
        End Property
        ''' <summary>
        ''' Defaults to "Off", the public COMMON_OFF of this class. IsContentTypeAddition maps it to
        ''' a flag and may rewrite it when read.
        ''' </summary>
        Private myContentTypeAddition As String = COMMON_OFF

        ''' <summary>
        ''' Named values for the CharSet property. Nothing in this class checks that CharSet holds
        ''' one of them.
        ''' </summary>
        Public Const CharSet_us_ascii As String = "us_ascii"
        Public Const CharSet_iso_2022_jp As String = "iso_2022_jp"
        Public Const CharSet_iso_8859_1 As String = "iso_8859_1"

        ''' <summary>
        ''' Named values for MaxResolutionSetting. The default field value uses SuperFine.
        ''' </summary>
        Public Const MaxResolutionSetting_SuperFine As String = "SuperFine"
        Public Const MaxResolutionSetting_UltraSuperFine As String = "UltraSuperFine"

        ''' <summary>
        ''' Public here, unlike the private pair in CPermanentFax. They are the only values
        ''' IsContentTypeAddition ever writes.
        ''' </summary>
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        ''' <summary>
        ''' Creates a new instance, calls Copy on MdnDsn, Report and MachineReceptionAbility, and
        ''' assigns the string settings directly. Throws if any of those three objects is Nothing.
        ''' </summary>
        Public Function Copy() As CPermanentIfax
            Dim info As CPermanentIfax = New CPermanentIfax()
            With info
                .Enable = Enable
                .CharSet = CharSet
                .MaxResolutionSetting = MaxResolutionSetting
                .MdnDsn = MdnDsn.Copy()
                .FileSize = FileSize
                .Report = Report.Copy()
                .MachineReceptionAbility = MachineReceptionAbility.Copy()
                .ContentTypeAddition = ContentTypeAddition
            End With
            Return info
        End Function

        ''' <summary>
        ''' Compares in declaration order and stops at the first mismatch. Every string comparison
        ''' here is an instance Equals call, so a Nothing string on this side throws, while a
        ''' Nothing on objInfo's side just gives False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPermanentIfax) As Boolean
            With objInfo
                If Not Enable.Equals(.Enable) Then
                    Return False
                ElseIf Not CharSet.Equals(.CharSet) Then
                    Return False
                ElseIf Not MaxResolutionSetting.Equals(.MaxResolutionSetting) Then
                    Return False
                ElseIf Not MdnDsn.Equals(.MdnDsn) Then
                    Return False
                ElseIf Not FileSize.Equals(.FileSize) Then
                    Return False
                ElseIf Not Report.Equals(.Report) Then
                    Return False
                ElseIf Not MachineReceptionAbility.Equals(.MachineReceptionAbility) Then
                    Return False
                ElseIf Not ContentTypeAddition.Equals(.ContentTypeAddition) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' XmlIgnore leaves only the Enable string in the XML. This flag is a converted view of
        ''' that string.
        ''' </summary>
        <XmlIgnore()> Public Property IsEnable() As Boolean
            Get
                ' Uses VB's string-to-Boolean conversion. "False", the default, gives False,
                ' "True" in any letter case gives True, and text the conversion cannot parse
                ' raises InvalidCastException.
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myEnable = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' Maps ContentTypeAddition to a flag, with "On" as True and anything else as False. Unlike
        ''' EnableReceiveInfoApportion, the getter can change the stored value.
        ''' </summary>
        <XmlIgnore()> Public Property IsContentTypeAddition() As Boolean
            Get
                ' Reading the flag replaces Nothing or an empty string with "Off" in the field. A
                ' plain read can therefore change what is serialized and what Equals later sees.
                ' For example, "" turns into "Off", after which this instance no longer equals one
                ' still holding "".
                If myContentTypeAddition Is Nothing OrElse myContentTypeAddition.Length = 0 Then
                    myContentTypeAddition = COMMON_OFF
                End If
                If myContentTypeAddition.Equals(COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get

            Set(ByVal value As Boolean)
                If value Then
                    myContentTypeAddition = COMMON_ON
                Else
                    myContentTypeAddition = COMMON_OFF
                End If
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Image adjustment settings: one nested DensityShift object and three level strings. There is
    ''' no XmlType attribute, so the XML type name is the class name.
    ''' </summary>
    Public Class CPermanentImageAdjust

        Public Property DensityShift() As CDensityShift
            Get
                Return myDensityShift
            End Get
            Set(ByVal value As CDensityShift)
                myDensityShift = value
            End Set
        End Property
        Private myDensityShift As CDensityShift = New CDensityShift()

        Public Property LevelType() As String
            Get
                Return myLevelType
            End Get
            Set(ByVal value As String)
                myLevelType = value
            End Set
        End Property
        ''' <summary>
        ''' The level strings start empty, not Nothing, so the instance Equals calls in Equals do
        ''' not throw on a default instance.
        ''' </summary>
        Private myLevelType As String = ""

        Public Property AeLevel() As String
            Get
                Return myAeLevel
            End Get
            Set(ByVal value As String)
                myAeLevel = value
            End Set
        End Property
        Private myAeLevel As String = ""

        Public Property AcsLevel() As String
            Get
                Return myAcsLevel
            End Get
            Set(ByVal value As String)
                myAcsLevel = value
            End Set
        End Property
        Private myAcsLevel As String = ""

        ''' <summary>
        ''' Calls Copy on DensityShift and shares the immutable level strings with the new instance.
        ''' </summary>
        Public Function Copy() As CPermanentImageAdjust
            Dim info As CPermanentImageAdjust = New CPermanentImageAdjust()
            With info
                .DensityShift = DensityShift.Copy()
                .LevelType = LevelType
                .AeLevel = AeLevel
                .AcsLevel = AcsLevel
            End With
            Return info
        End Function

        ''' <summary>
        ''' Returns False at the first differing member, checking DensityShift first and then
        ''' LevelType, AeLevel and AcsLevel. objInfo must not be Nothing, and neither may this
        ''' instance's strings.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPermanentImageAdjust) As Boolean
            With objInfo
                If Not DensityShift.Equals(.DensityShift) Then
                    Return False
                ElseIf Not LevelType.Equals(.LevelType) Then
                    Return False
                ElseIf Not AeLevel.Equals(.AeLevel) Then
                    Return False
                ElseIf Not AcsLevel.Equals(.AcsLevel) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class

    ''' <summary>
    ''' Network fax settings: a report object and a settings object, each created at construction.
    ''' </summary>
    Public Class CPermanentNetworkFax

        Public Property NetworkFaxReport() As CNetworkFaxReport
            Get
                Return myNetworkFaxReport
            End Get
            Set(ByVal value As CNetworkFaxReport)
                myNetworkFaxReport = value
            End Set
        End Property
        Private myNetworkFaxReport As CNetworkFaxReport = New CNetworkFaxReport()

        Public Property NetworkFaxSetting() As CNetworkFaxSetting
            Get
                Return myNetworkFaxSetting
            End Get
            Set(ByVal value As CNetworkFaxSetting)
                myNetworkFaxSetting = value
            End Set
        End Property
        Private myNetworkFaxSetting As CNetworkFaxSetting = New CNetworkFaxSetting()

        ''' <summary>
        ''' The result gets copies from NetworkFaxReport.Copy and NetworkFaxSetting.Copy, so both
        ''' properties must be non-Nothing.
        ''' </summary>
        Public Function Copy() As CPermanentNetworkFax
            Dim info As CPermanentNetworkFax = New CPermanentNetworkFax()
            With info
                .NetworkFaxReport = NetworkFaxReport.Copy()
                .NetworkFaxSetting = NetworkFaxSetting.Copy()
            End With
            Return info
        End Function

        ''' <summary>
        ''' True only when both nested objects report equality through their own Equals. The report
        ''' is checked first.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPermanentNetworkFax) As Boolean
            With objInfo
                If Not NetworkFaxReport.Equals(.NetworkFaxReport) Then
                    Return False
                ElseIf Not NetworkFaxSetting.Equals(.NetworkFaxSetting) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class


    ''' <summary>
    ''' Power-saving settings, serialized under the XML type name "Power". SavePowerKey selects
    ''' between the LowPower and SleepMode settings by name.
    ''' </summary>
    <XmlType(TypeName:="Power")> Public Class CPower

        Public Property LowPower() As CLowPower
            Get
                Return myLowPower
            End Get
            Set(ByVal value As CLowPower)
                myLowPower = value
            End Set
        End Property
        Private myLowPower As CLowPower = New CLowPower()

        Public Property SleepMode() As CSleepMode
            Get
                Return mySleepMode
            End Get
            Set(ByVal value As CSleepMode)
                mySleepMode = value
            End Set
        End Property
        Private mySleepMode As CSleepMode = New CSleepMode()

        Public Property SavePowerKey() As String
            Get
                Return mySavePowerKey
            End Get
            Set(ByVal value As String)
                mySavePowerKey = value
            End Set
        End Property
        ''' <summary>
        ''' Defaults to "LowPower". The setter accepts any string, and SavePowerKey_LowPower and
        ''' SavePowerKey_SleepMode are the named choices.
        ''' </summary>
        Private mySavePowerKey As String = SavePowerKey_LowPower


        Public Const SavePowerKey_LowPower As String = "LowPower"
        Public Const SavePowerKey_SleepMode As String = "SleepMode"

        ''' <summary>
        ''' Calls Copy on both nested power settings and assigns the SavePowerKey string directly.
        ''' </summary>
        Public Function Copy() As CPower
            Dim info As CPower = New CPower()
            With info
                .LowPower = LowPower.Copy()
                .SleepMode = SleepMode.Copy()
                .SavePowerKey = SavePowerKey
            End With
            Return info
        End Function

        ''' <summary>
        ''' Checks LowPower, then SleepMode, then SavePowerKey, and stops at the first difference.
        ''' SavePowerKey is compared with an instance Equals call, so it must not be Nothing on this
        ''' side.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPower) As Boolean
            With objInfo
                If Not LowPower.Equals(.LowPower) Then
                    Return False
                ElseIf Not SleepMode.Equals(.SleepMode) Then
                    Return False
                ElseIf Not SavePowerKey.Equals(.SavePowerKey) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class
End Namespace
