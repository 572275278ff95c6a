' Holds one program key, a numbered and named set of job, scan, print, send and fax settings
' together with licence and authority data, and turns it into the forms the rest of the program
' uses. Instances start from defaults, are filled through properties or XML serialization,
' duplicated with Copy and compared field by field with Equals. The edit flag sorts each key into
' states read by IsEntry, IsEdited, IsError and IsExist. Export uses two tab-separated formats: a
' header built from the shared column-name list paired with GetPackageDataRecord, and a
' certificate line from GetSmimePackageHeader paired with GetSmimePackageDataRecord.
Option Strict On

Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine
Imports System.Xml.Serialization

Namespace Address

    ''' <summary>
    ''' XmlSerializer writes this class under the element name ProgramKey; public read-write
    ''' properties are serialized, while the Boolean and display views marked XmlIgnore below are
    ''' left out so that only their string fields travel.
    ''' </summary>
    <XmlType(TypeName:="ProgramKey")> _
    Public Class CProgramKey

        ''' <summary>
        ''' Key number kept as text; DispKeyNo pads it for display only when it is numeric, and
        ''' Equals compares it case-sensitively.
        ''' </summary>
        Private myKeyNo As String = ""
        Private myName As String = ""
        ''' <summary>
        ''' Has no initializer; the instance constructor sets it to REFERAUTHORITY_ON, and
        ''' IsEnableReferAuthority reads it by exact match against the two constants below.
        ''' </summary>
        Private myReferAuthority As String

        'Program Key の Setting の状態を表す文字列
        '(SPEC 4.2 P741'Communication Setting Configuration Status' セクションにて定義された XML 要素 
        'についてのみ .Net でアクセスできない為、それらの値を文字列で保持するもの
        Private myEnableScanSetting As String = ""
        ''' <summary>
        ''' Written by SetDefault as CStr(False), so a fresh key holds the text False here and in
        ''' the scan setting, which the Boolean wrappers can parse back.
        ''' </summary>
        Private myEnableCommunicationSetting As String = ""

        'Program Key の各種設定情報
        Private myJobCommonConfiguration As New CJobCommonConfiguration
        ''' <summary>
        ''' These configuration objects are created when the fields initialize, before any
        ''' constructor body runs, so SetDefault, Copy and Equals can call into them without a
        ''' Nothing check unless a caller assigns Nothing through a setter.
        ''' </summary>
        Private myScanConfiguration As New CScanConfiguration
        Private myPrintConfiguration As New CPrintConfiguration
        Private mySendConfiguration As New CSendConfiguration
        Private myFaxConfiguration As New CFaxConfiguration

        ''' <summary>
        ''' Starts as NotRegistered; every state test (IsEntry, IsEdited, IsError) is a switch on
        ''' this one value.
        ''' </summary>
        Private myEditFlag As EEditFlag = EEditFlag.NotRegistered
        Private myReferLicence As CReferLicence
        ''' <summary>
        ''' Minimum width DispKeyNo pads a numeric key number to with leading zeros.
        ''' </summary>
        Public Const LENGTH_NUMBER As Integer = 3
        Public Const REFERAUTHORITY_ON As String = "On"
        Public Const REFERAUTHORITY_OFF As String = "Off"

        ''' <summary>
        ''' Ordered list of export column names, filled once by the shared constructor and read by
        ''' GetPackageHeader for every instance.
        ''' </summary>
        Private Shared m_PackageDataName As Collections.Specialized.StringCollection
        ''' <summary>
        ''' Field initializers have already run here, so SetDefault(False) can reset the five
        ''' configuration objects while leaving KeyNo empty and the flag NotRegistered; the licence
        ''' object and the On authority are set afterwards because SetDefault touches neither.
        ''' </summary>
        Sub New()
            Me.SetDefault(False)
            Me.myReferLicence = New CReferLicence
            Me.myReferAuthority = REFERAUTHORITY_ON
        End Sub
 
        Public Property KeyNo() As String
            Get
                Return Me.myKeyNo
            End Get
            Set(ByVal value As String)
                Me.myKeyNo = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.myName
            End Get
            Set(ByVal value As String)
                Me.myName = value
            End Set
        End Property

        Public Property ReferAuthority() As String
            Get
                Return Me.myReferAuthority
            End Get
            Set(ByVal value As String)
                Me.myReferAuthority = value
            End Set
        End Property

        Public Property EnableScanSetting() As String
            Get
                Return Me.myEnableScanSetting
            End Get
            Set(ByVal value As String)
                Me.myEnableScanSetting = value
            End Set
        End Property

        Public Property EnableCommunicationSetting() As String
            Get
                Return Me.myEnableCommunicationSetting
            End Get
            Set(ByVal value As String)
                Me.myEnableCommunicationSetting = value
            End Set
        End Property

        Public Property JobCommonConfiguration() As CJobCommonConfiguration
            Get
                Return Me.myJobCommonConfiguration
            End Get
            Set(ByVal value As CJobCommonConfiguration)
                Me.myJobCommonConfiguration = value
            End Set
        End Property

        Public Property ScanConfiguration() As CScanConfiguration
            Get
                Return Me.myScanConfiguration
            End Get
            Set(ByVal value As CScanConfiguration)
                Me.myScanConfiguration = value
            End Set
        End Property

        Public Property PrintConfiguration() As CPrintConfiguration
            Get
                Return Me.myPrintConfiguration
            End Get
            Set(ByVal value As CPrintConfiguration)
                Me.myPrintConfiguration = value
            End Set
        End Property

        Public Property SendConfiguration() As CSendConfiguration
            Get
                Return Me.mySendConfiguration
            End Get
            Set(ByVal value As CSendConfiguration)
                Me.mySendConfiguration = value
            End Set
        End Property

        Public Property FaxConfiguration() As CFaxConfiguration
            Get
                Return Me.myFaxConfiguration
            End Get
            Set(ByVal value As CFaxConfiguration)
                Me.myFaxConfiguration = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this changes what IsEntry, IsEdited, IsError and IsExist report; Copy carries it
        ''' over but Equals does not compare it.
        ''' </summary>
        Public Property EditFlag() As EEditFlag
            Get
                Return Me.myEditFlag
            End Get
            Set(ByVal value As EEditFlag)
                Me.myEditFlag = value
            End Set
        End Property

        Public Property ReferLicence() As CReferLicence
            Get
                Return Me.myReferLicence
            End Get
            Set(ByVal value As CReferLicence)
                Me.myReferLicence = value
            End Set
        End Property

        ''' <summary>
        ''' Builds a new key and copies each member onto it; the configuration and licence members
        ''' go through their own Copy methods rather than being assigned as the same objects, so
        ''' editing the copy's settings leaves this key's settings untouched.
        ''' </summary>
        Public Function Copy() As CProgramKey
            ' The new instance runs the normal constructor first, so its default configuration
            ' objects are created and then replaced by the copies assigned below.
            Dim Cp As New CProgramKey
            With Cp
                .KeyNo = Me.KeyNo
                .Name = Me.Name
                ' The edit state is duplicated too, so a copy of a Deleted or OnError key reports
                ' the same IsEdited and IsError results as the source.
                .EditFlag = Me.EditFlag

                '各種設定情報
                .EnableScanSetting = Me.EnableScanSetting
                .EnableCommunicationSetting = Me.EnableCommunicationSetting
                .JobCommonConfiguration = Me.JobCommonConfiguration.Copy
                .ScanConfiguration = Me.ScanConfiguration.Copy
                .PrintConfiguration = Me.PrintConfiguration.Copy
                .SendConfiguration = Me.SendConfiguration.Copy
                .FaxConfiguration = Me.FaxConfiguration.Copy

                ' ReferLicence must not be Nothing here, since Copy is called on it directly.
                .ReferLicence = Me.ReferLicence.Copy()
                .ReferAuthority = Me.ReferAuthority
            End With
            Return Cp
        End Function

        ''' <summary>
        ''' Returns False at the first member that differs and True only when all of them match; the
        ''' edit flag is not part of the comparison. objInfo and the string members on both sides
        ''' must not be Nothing, because Equals and ToLower are called on them directly.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CProgramKey) As Boolean
            With objInfo
                ' Key number and name compare case-sensitively, so keys 1 and 001 are different.
                If Me.KeyNo.Equals(.KeyNo) = False Then Return False
                If Me.Name.Equals(.Name) = False Then Return False

                ' True/false是不区分大小写的
                If Me.EnableScanSetting.ToLower.Equals(.EnableScanSetting.ToLower) = False Then Return False
                ' With both sides lowered, False and false count as equal, matching the text
                ' written by CStr and the setter of the Boolean views.
                If Me.EnableCommunicationSetting.ToLower.Equals(.EnableCommunicationSetting.ToLower) = False Then Return False
            End With

            '各種設定情報
            If Me.JobCommonConfiguration.Equals(objInfo.JobCommonConfiguration) = False Then Return False
            ' Each configuration decides equality through its own Equals, so how deep the
            ' comparison goes depends on those classes.
            If Me.ScanConfiguration.Equals(objInfo.ScanConfiguration) = False Then Return False
            If Me.PrintConfiguration.Equals(objInfo.PrintConfiguration) = False Then Return False
            If Me.SendConfiguration.Equals(objInfo.SendConfiguration) = False Then Return False
            If Me.FaxConfiguration.Equals(objInfo.FaxConfiguration) = False Then Return False

            If Me.ReferLicence.Equals(objInfo.ReferLicence) = False Then Return False
            ' Unlike the enable settings, authority text is compared without lowering case, so On
            ' and on differ here.
            If Me.ReferAuthority.Equals(objInfo.ReferAuthority) = False Then Return False

            Return True
        End Function

        ''' <summary>
        ''' Resets the name, the two enable settings and the five configuration objects; with
        ''' _DoInit True it also clears the key number and returns the flag to NotRegistered.
        ''' ReferLicence and ReferAuthority are not reset in either mode.
        ''' </summary>
        Public Sub SetDefault(ByVal _DoInit As Boolean)
            ' The constructor passes False because the field initializers already gave these two
            ' their starting values; callers pass True to wipe a key back to an unregistered,
            ' unnumbered state.
            If _DoInit Then
                Me.myKeyNo = ""
                Me.myEditFlag = EEditFlag.NotRegistered
            End If

            Me.myName = ""
            '各種設定情報
            Me.myEnableScanSetting = CStr(False)
            Me.myEnableCommunicationSetting = CStr(False)

            ' The configuration objects are reset in place rather than replaced, so any outside
            ' reference to them keeps pointing at the same, now-default objects.
            Me.myJobCommonConfiguration.SetDefault()
            Me.myScanConfiguration.SetDefault()
            Me.mySendConfiguration.SetDefault()
            Me.myFaxConfiguration.SetDefault()
            Me.myPrintConfiguration.SetDefault()
        End Sub
         
        ''' <summary>
        ''' Display form of the key number. For example 7 becomes 007 and 42 becomes 042, while 1234
        ''' stays 1234 because PadLeft never shortens text; an empty or non-numeric key number
        ''' yields an empty string.
        ''' </summary>
        <XmlIgnore()> Public ReadOnly Property DispKeyNo() As String
            Get
                If IsNumeric(Me.myKeyNo) = True Then
                    Return Me.myKeyNo.PadLeft(LENGTH_NUMBER, CChar("0"))
                Else
                    Return ""
                End If
            End Get
        End Property

        <XmlIgnore()> Public Property IsEnableCommunicationSetting() As Boolean
            Get
                ' CBool accepts the texts True and False in any case; text it cannot parse, such
                ' as an empty string, raises InvalidCastException instead of returning False.
                Return CBool(Me.myEnableCommunicationSetting)
            End Get
            Set(ByVal value As Boolean)
                ' Writes the text True or False, which the XML serializer then saves through
                ' EnableCommunicationSetting.
                Me.myEnableCommunicationSetting = CStr(value)
            End Set
        End Property

        <XmlIgnore()> Public Property IsEnableScanSetting() As Boolean
            Get
                ' Same parsing as IsEnableCommunicationSetting: text CBool cannot read raises an
                ' exception instead of returning False.
                Return CBool(Me.myEnableScanSetting)
            End Get
            Set(ByVal value As Boolean)
                Me.myEnableScanSetting = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' True for Registered, Appended and Modified, so a Registered key counts as present even
        ''' though IsEdited reports it unchanged.
        ''' </summary>
        Public Function IsEntry() As Boolean
            Select Case Me.myEditFlag
                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Registered
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' True for Modified, Appended and Deleted. A Deleted key is therefore edited but not an
        ''' entry, and a Registered key is an entry but not edited.
        ''' </summary>
        Public Function IsEdited() As Boolean
            Select Case Me.myEditFlag
                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Only the two error states count; a key in error is neither an entry nor edited by the
        ''' other tests.
        ''' </summary>
        Public Function IsError() As Boolean
            Select Case Me.myEditFlag
                Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        '''  Return whether is new new data.
        ''' </summary>
        ''' <returns>TRUE:        dataが存在しています </br>
        '''          FALSE :       dataが存在していません</br>
        ''' </returns>
        Public Function IsExist() As Boolean
            Dim bRet As Boolean = False
            ' A key exists when it is an entry or in error, so only states outside both groups,
            ' such as NotRegistered and Deleted, report False. Or evaluates both calls, which is
            ' harmless since neither changes state.
            bRet = Me.IsEntry Or Me.IsError
            Return bRet
        End Function

        ''' <summary>
        ''' Boolean view over the On/Off authority text, excluded from XML so that only
        ''' ReferAuthority is serialized.
        ''' </summary>
        <XmlIgnore()> Public Property IsEnableReferAuthority() As Boolean
            Get
                ' Only the exact text On reads as True; Off, an empty string or a different casing
                ' such as ON all read as False.
                If Me.myReferAuthority = REFERAUTHORITY_ON Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter only ever writes one of the two constants, so text set through this
                ' view always passes the exact match above.
                If value Then
                    Me.myReferAuthority = REFERAUTHORITY_ON
                Else
                    Me.myReferAuthority = REFERAUTHORITY_OFF
                End If

            End Set
        End Property

        ''' <summary>
        ''' Maps the send mode text under SendConfiguration.AddressInfo to its enum value by exact,
        ''' case-sensitive match; the address information must not be Nothing because its SendMode
        ''' is read directly.
        ''' </summary>
        Public Function WhatIsMySendMode() As CEnumDefine.SendModeType
            Select Case Me.mySendConfiguration.AddressInfo.SendMode
                Case "Email"
                    Return CEnumDefine.SendModeType.Email
                Case "Ftp"
                    Return CEnumDefine.SendModeType.Ftp
                Case "Smb"
                    Return CEnumDefine.SendModeType.Smb
                Case "Fax"
                    Return CEnumDefine.SendModeType.Fax
                Case "Box"
                    Return CEnumDefine.SendModeType.Box
                Case "Ifax"
                    Return CEnumDefine.SendModeType.Ifax
                Case "Abbr"
                    Return CEnumDefine.SendModeType.Abbr
                Case "GroupAbbr"
                    Return CEnumDefine.SendModeType.GroupAbbr
                Case "UniversalSend"
                    Return CEnumDefine.SendModeType.UniversalSend
                Case "None"
                    Return CEnumDefine.SendModeType.None
                ' An empty mode string means no destination type has been chosen, which maps to
                ' NotRegistered rather than to None.
                Case ""
                    Return CEnumDefine.SendModeType.NotRegistered
                Case "SipFax"
                    Return CEnumDefine.SendModeType.SipFax
                Case "IPAddressFax"
                    Return CEnumDefine.SendModeType.IPAddressFax
                Case "WebDav"
                    Return CEnumDefine.SendModeType.WebDav
            End Select
        End Function

        ''' <summary>
        ''' Exact, case-sensitive match on SendConfiguration.SendGroup; the two Is helpers below are
        ''' built on this result.
        ''' </summary>
        Public Function WhatIsMySendGroup() As CEnumDefine.SendGroupType
            Select Case Me.mySendConfiguration.SendGroup
                Case "Scan"
                    Return CEnumDefine.SendGroupType.Scan
                Case "Fax"
                    Return CEnumDefine.SendGroupType.Fax
                ' Any other text, including an empty string or a different casing such as scan,
                ' maps to DoNotCare.
                Case Else
                    Return CEnumDefine.SendGroupType.DoNotCare
            End Select
        End Function

        ''' <summary>
        ''' True only when the group text is exactly Scan.
        ''' </summary>
        Public Function IsSendGroupScan() As Boolean
            If Me.WhatIsMySendGroup = CEnumDefine.SendGroupType.Scan Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' True only when the group text is exactly Fax.
        ''' </summary>
        Public Function IsSendGroupFax() As Boolean
            If Me.WhatIsMySendGroup = CEnumDefine.SendGroupType.Fax Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Matches the network fax model text exactly; the NetworkFaxMode object must not be
        ''' Nothing because its Model is read directly.
        ''' </summary>
        Public Function WhatIsMyTargetModel() As CEnumDefine.TargetModelType
            Select Case Me.myFaxConfiguration.NetworkFaxMode.Model
                Case "Monochrome"
                    Return CEnumDefine.TargetModelType.Monochrome
                Case "Color"
                    Return CEnumDefine.TargetModelType.Color
            End Select
        End Function

        ''' <summary>
        ''' Runs once, before the class is first used, and fixes the export column order. Each name
        ''' must stay at the same index as its path in GetPackageDataRecord's array, because the
        ''' header and the data lines are matched by column position; adding a field means adding
        ''' both entries at the same place.
        ''' </summary>
        Shared Sub New()
            m_PackageDataName = New Collections.Specialized.StringCollection
            m_PackageDataName.Add("ProgramKeyNo")
            m_PackageDataName.Add("Name")
            m_PackageDataName.Add("SendGroup")
            m_PackageDataName.Add("SendMode")
            m_PackageDataName.Add("UseReferLicence")
            m_PackageDataName.Add("ReferPossibleLevel")
            m_PackageDataName.Add("ReferGroupNo")
            m_PackageDataName.Add("EMailTo")
            m_PackageDataName.Add("FTPUser")
            m_PackageDataName.Add("FTPPassword")
            m_PackageDataName.Add("FTPFolder")
            m_PackageDataName.Add("FTPAddress")
            m_PackageDataName.Add("FTPPortNo")
            m_PackageDataName.Add("FTPProxy")
            m_PackageDataName.Add("FTPAnonymous")
            m_PackageDataName.Add("FTPPassive")
            m_PackageDataName.Add("SMBHost")
            m_PackageDataName.Add("SMBUser")
            m_PackageDataName.Add("SMBPassword")
            m_PackageDataName.Add("SMBFolder")
            m_PackageDataName.Add("BoxName")
            m_PackageDataName.Add("BoxID")
            m_PackageDataName.Add("FaxPhoneNumber")
            m_PackageDataName.Add("IfaxTo")
            m_PackageDataName.Add("SipFaxPhoneNumber")
            m_PackageDataName.Add("IPAddressFaxHost")
            m_PackageDataName.Add("IPAddressFax PortNo")
            m_PackageDataName.Add("AbbrNo")
            m_PackageDataName.Add("GroupAbbrNo")
            m_PackageDataName.Add("SmimeData")
            m_PackageDataName.Add("FaxCapability")
            m_PackageDataName.Add("FaxCommLineAuto")
            m_PackageDataName.Add("FaxCommLineLine")
            m_PackageDataName.Add("FaxOverseas")
            m_PackageDataName.Add("FaxECM")
            m_PackageDataName.Add("FaxV34Modem")
            m_PackageDataName.Add("FaxCheck")
            m_PackageDataName.Add("NetworkFaxModel")
            m_PackageDataName.Add("IfaxCapability")
            m_PackageDataName.Add("Resol200_100")
            m_PackageDataName.Add("Resol200_200")
            m_PackageDataName.Add("Resol400_400")
            m_PackageDataName.Add("Resol600_600")
            m_PackageDataName.Add("FaxOriginalWidth1")
            m_PackageDataName.Add("FaxOriginalWidth2")
            m_PackageDataName.Add("FaxOriginalWidth3")
            m_PackageDataName.Add("Compression_Mh")
            m_PackageDataName.Add("Compression_Mr")
            m_PackageDataName.Add("Compression_Mmr")
            m_PackageDataName.Add("EnableScanSetting")
            m_PackageDataName.Add("EnableCommunicationSetting")
            m_PackageDataName.Add("JobName")
            m_PackageDataName.Add("ColorInfoAuto")
            m_PackageDataName.Add("ColorInfoMode")
            m_PackageDataName.Add("AutoExpo")
            m_PackageDataName.Add("Brightness")
            m_PackageDataName.Add("Density")
            m_PackageDataName.Add("MonochromeDensity")
            m_PackageDataName.Add("BackGroundDensity")
            m_PackageDataName.Add("DuplexMode")
            m_PackageDataName.Add("CoverAndDuplex")
            m_PackageDataName.Add("DividedReading")
            m_PackageDataName.Add("Thick")
            m_PackageDataName.Add("NoImageAreaErase")
            m_PackageDataName.Add("FullRangeImage")
            m_PackageDataName.Add("DoneStamp")
            m_PackageDataName.Add("OriginalOrientation")
            m_PackageDataName.Add("OriginalImage")
            m_PackageDataName.Add("OriginalSize_Auto")
            m_PackageDataName.Add("OriginalSize_SizeCode")
            m_PackageDataName.Add("OriginalSize_Dimension_X")
            m_PackageDataName.Add("OriginalSize_Dimension_Y")
            m_PackageDataName.Add("OriginalSize_FeedDirection")
            m_PackageDataName.Add("SpecialOriginModeType")
            m_PackageDataName.Add("Resolution")
            m_PackageDataName.Add("FileFormat")
            m_PackageDataName.Add("PdfMergeType")
            m_PackageDataName.Add("OutputPageMode")
            m_PackageDataName.Add("Zoom_Auto")
            m_PackageDataName.Add("Zoom_X")
            m_PackageDataName.Add("Zoom_Y")
            m_PackageDataName.Add("OriginalErase_FrameErase")
            m_PackageDataName.Add("OriginalErase_Center")
            m_PackageDataName.Add("OriginalErase_Top")
            m_PackageDataName.Add("OriginalErase_Bottom")
            m_PackageDataName.Add("OriginalErase_Right")
            m_PackageDataName.Add("OriginalErase_Left")
            m_PackageDataName.Add("Bind_Auto")
            m_PackageDataName.Add("Bind_Direction")
            m_PackageDataName.Add("BookCopy_Enable")
            m_PackageDataName.Add("BookCopy_BookCopyType")
            m_PackageDataName.Add("BookCopy_Bind")
            m_PackageDataName.Add("Stamp_Enable")
            m_PackageDataName.Add("Stamp_Only1stPage")
            m_PackageDataName.Add("Stamp_TypeSelect")
            m_PackageDataName.Add("Stamp_Type")
            m_PackageDataName.Add("Stamp_DownloadFileID")
            m_PackageDataName.Add("Stamp_Position")
            m_PackageDataName.Add("Stamp_Horizontal_Enable")
            m_PackageDataName.Add("Stamp_Horizontal_Direction")
            m_PackageDataName.Add("Stamp_Horizontal_Value")
            m_PackageDataName.Add("Stamp_Vertical_Enable")
            m_PackageDataName.Add("Stamp_Vertical_Direction")
            m_PackageDataName.Add("Stamp_Vertical_Value")
            m_PackageDataName.Add("Stamp_CharacterSize")
            m_PackageDataName.Add("Stamp_Color")
            m_PackageDataName.Add("DateStamp_Enable")
            m_PackageDataName.Add("DateStamp_Only1stPage")
            m_PackageDataName.Add("DateStamp_DateType")
            m_PackageDataName.Add("DateStamp_TimeType")
            m_PackageDataName.Add("DateStamp_CharacterPoint")
            m_PackageDataName.Add("DateStamp_Position")
            m_PackageDataName.Add("DateStamp_Horizontal_Enable")
            m_PackageDataName.Add("DateStamp_Horizontal_Direction")
            m_PackageDataName.Add("DateStamp_Horizontal_Value")
            m_PackageDataName.Add("DateStamp_Vertical_Enable")
            m_PackageDataName.Add("DateStamp_Vertical_Direction")
            m_PackageDataName.Add("DateStamp_Vertical_Value")
            m_PackageDataName.Add("DateStamp_Color")
            m_PackageDataName.Add("PageStamp_Enable")
            m_PackageDataName.Add("PageStamp_Type")
            m_PackageDataName.Add("PageStamp_StartPage")
            m_PackageDataName.Add("PageStamp_StartChapter")
            m_PackageDataName.Add("PageStamp_Position")
            m_PackageDataName.Add("PageStamp_Horizontal_Enable")
            m_PackageDataName.Add("PageStamp_Horizontal_Direction")
            m_PackageDataName.Add("PageStamp_Horizontal_Value")
            m_PackageDataName.Add("PageStamp_Vertical_Enable")
            m_PackageDataName.Add("PageStamp_Vertical_Direction")
            m_PackageDataName.Add("PageStamp_Vertical_Value")
            m_PackageDataName.Add("PageStamp_Color")
            m_PackageDataName.Add("PageStamp_CharacterPoint")
            m_PackageDataName.Add("HeaderFooterStamp_Enable")
            m_PackageDataName.Add("HeaderFooterStamp_HeaderFooterID")

            ' Names from here on follow the send, fax and WebDAV paths that appear in the same
            ' order in the data array.
            m_PackageDataName.Add("Notification")
            m_PackageDataName.Add("EmailModeTo")
            m_PackageDataName.Add("EmailInfoSubjectNo")
            m_PackageDataName.Add("EmailInfoContentsNo")
            m_PackageDataName.Add("Fcode")
            m_PackageDataName.Add("TxSUB")
            m_PackageDataName.Add("PasswordSend")
            m_PackageDataName.Add("TxPWD")
            m_PackageDataName.Add("Timer_Enable")
            m_PackageDataName.Add("TimeAccessValue_Hour")
            m_PackageDataName.Add("TimeAccessValue_Minute")
            m_PackageDataName.Add("WebDavUser")
            m_PackageDataName.Add("WebDavPassword")
            m_PackageDataName.Add("WebDavFolder")
            m_PackageDataName.Add("WebDavAddress")
            m_PackageDataName.Add("WebDavPortNo")
            m_PackageDataName.Add("WebDavProxy")
            m_PackageDataName.Add("WebDavSsl")

            ' IFAX Capability
            m_PackageDataName.Add("Compression_JpegColor")
            m_PackageDataName.Add("Compression_JpegGray")

            ' Background Adjustment
            m_PackageDataName.Add("GroundAdjustmentMode")

            ' Unit
            m_PackageDataName.Add("PageUnit")
            m_PackageDataName.Add("DateStamp_CharacterType")
            m_PackageDataName.Add("PageStamp_CharacterType")
            'Searchable PDF
            m_PackageDataName.Add("SearchablePdf_Enable")
            m_PackageDataName.Add("SearchablePdf_SelectLanguage")
            m_PackageDataName.Add("SearchablePdf_DirectionCorrectionSetting")

            'Outline PDF
            m_PackageDataName.Add("OutlinePdf")

            'Attachment Setting
            m_PackageDataName.Add("EmailInfoAttachmentFileSetting")
        End Sub

 
        ''' <summary>
        ''' Get package header data (Program Key info File.)
        ''' </summary>
        ''' <returns>Package's header data</returns>
        ''' <remarks></remarks>
        Public Shared Function GetPackageHeader() As String
            ' With names A, B and C, the loop appends A and B each followed by a tab and the last
            ' line appends C alone, giving A, tab, B, tab, C with no trailing tab. This relies on
            ' the shared constructor having filled the list, so it is never empty.
            Dim sb As New System.Text.StringBuilder

            '先頭から項目数－２個目までをヘッダファイルに追加する	
            For i As Integer = 0 To m_PackageDataName.Count - 2
                ' The loop stops one short of the end so that the final name can be added without
                ' a separator.
                sb.Append(m_PackageDataName(i) + vbTab)
            Next

            '項目数－1個目のデータをヘッダファイルに追加する
            sb.Append(m_PackageDataName(m_PackageDataName.Count - 1))
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Get package data.
        ''' </summary>
        ''' <returns>Package's  data</returns>
        ''' <remarks></remarks>
        Public Function GetPackageDataRecord() As String
            ' Produces one tab-separated data line whose columns line up, by index, with the names
            ' from GetPackageHeader.
            Dim sb As New System.Text.StringBuilder
            ' Dotted member paths read from this key, one per export column; each path's position
            ' must match the column name at the same index in the shared list, so the two lists
            ' are edited together.
            Dim packagePath() As String = { _
                "KeyNo", "Name", "SendConfiguration.SendGroup", "SendConfiguration.AddressInfo.SendMode", "ReferLicence.UseReferLicence", "ReferLicence.ReferPossibleLevel", _
                "ReferLicence.ReferGroupNo", "SendConfiguration.AddressInfo.EmailMode.ToInfo", "SendConfiguration.AddressInfo.FtpServerMode.User", "SendConfiguration.AddressInfo.FtpServerMode.Password", _
                "SendConfiguration.AddressInfo.FtpServerMode.Folder", "SendConfiguration.AddressInfo.FtpServerMode.Address", "SendConfiguration.AddressInfo.FtpServerMode.PortNo", "SendConfiguration.AddressInfo.FtpServerMode.Proxy", _
                "SendConfiguration.AddressInfo.FtpServerMode.Anonymous", "SendConfiguration.AddressInfo.FtpServerMode.Passive", "SendConfiguration.AddressInfo.SmbMode.Host", "SendConfiguration.AddressInfo.SmbMode.User", _
                "SendConfiguration.AddressInfo.SmbMode.Password", "SendConfiguration.AddressInfo.SmbMode.Folder", "SendConfiguration.AddressInfo.BoxMode.Name", "SendConfiguration.AddressInfo.BoxMode.BoxID", _
                "SendConfiguration.AddressInfo.FaxMode.PhoneNumber", "SendConfiguration.AddressInfo.IfaxMode.ToInfo", "SendConfiguration.AddressInfo.SipFaxMode.PhoneNumber", "SendConfiguration.AddressInfo.IPAddressFaxMode.Host", _
                "SendConfiguration.AddressInfo.IPAddressFaxMode.PortNo", "SendConfiguration.AddressInfo.AbbrNo", "SendConfiguration.AddressInfo.GroupAbbrNo", "SendConfiguration.AddressInfo.SmimeData", _
                "FaxConfiguration.FaxCommonMode.FaxCapability", "FaxConfiguration.FaxCommonMode.CommLine.AutoInfo", "FaxConfiguration.FaxCommonMode.CommLine.CommLine", "FaxConfiguration.FaxCommonMode.Overseas", _
                "FaxConfiguration.FaxCommonMode.Ecm", "FaxConfiguration.FaxCommonMode.V34Modem", "FaxConfiguration.FaxCommonMode.Check", "FaxConfiguration.NetworkFaxMode.Model", _
                "FaxConfiguration.IfaxMode.Capability.IfaxCapability", "FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol200_100", "FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol200_200", "FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol400_400", _
                "FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol600_600", "FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth1", "FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth2", "FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth3", _
                "FaxConfiguration.IfaxMode.Capability.Compression.Mh", "FaxConfiguration.IfaxMode.Capability.Compression.Mr", "FaxConfiguration.IfaxMode.Capability.Compression.Mmr", "EnableScanSetting", _
                "EnableCommunicationSetting", "JobCommonConfiguration.JobInfo.JobName", "JobCommonConfiguration.ColorInfo.AutoInfo", "JobCommonConfiguration.ColorInfo.Mode", _
                "JobCommonConfiguration.ImageAdjust.AutoExpo", "JobCommonConfiguration.ImageAdjust.Brightness", "JobCommonConfiguration.ImageAdjust.Density", "JobCommonConfiguration.ImageAdjust.MonochromeDensity", _
                "JobCommonConfiguration.ImageAdjust.BackGroundDensity", "ScanConfiguration.DuplexMode", "ScanConfiguration.CoverAndDuplex", "ScanConfiguration.DividedReading", _
                "ScanConfiguration.Thick", "ScanConfiguration.NoImageAreaErase", "ScanConfiguration.FullRangeImage", "ScanConfiguration.DoneStamp", _
                "ScanConfiguration.OriginalOrientation.Direction", "ScanConfiguration.OriginalImage.Type", "ScanConfiguration.OriginalSize.AutoInfo", "ScanConfiguration.OriginalSize.SizeCode", _
                "ScanConfiguration.OriginalSize.Dimension.X", "ScanConfiguration.OriginalSize.Dimension.Y", "ScanConfiguration.OriginalSize.FeedDirection", "ScanConfiguration.SpecialOriginModeType", _
                "ScanConfiguration.Resolution.Type", "ScanConfiguration.FileFormat", "ScanConfiguration.PdfMergeType", "ScanConfiguration.OutputPageMode", _
                "ScanConfiguration.Zoom.AutoInfo", "ScanConfiguration.Zoom.XYZoom.X", "ScanConfiguration.Zoom.XYZoom.Y", "ScanConfiguration.OriginalErase.FrameErase", _
                "ScanConfiguration.OriginalErase.Center", "ScanConfiguration.OriginalErase.Top", "ScanConfiguration.OriginalErase.Bottom", "ScanConfiguration.OriginalErase.Right", _
                "ScanConfiguration.OriginalErase.Left", "ScanConfiguration.Bind.AutoInfo", "ScanConfiguration.Bind.Direction", "ScanConfiguration.BookCopy.Enable", _
                "ScanConfiguration.BookCopy.BookCopyType", "ScanConfiguration.BookCopy.Bind", "PrintConfiguration.TextPrintInfo.Stamp.Enable", "PrintConfiguration.TextPrintInfo.Stamp.Only1stPage", _
                "PrintConfiguration.TextPrintInfo.Stamp.TypeSelect", "PrintConfiguration.TextPrintInfo.Stamp.Type", "PrintConfiguration.TextPrintInfo.Stamp.DownloadFileID", "PrintConfiguration.TextPrintInfo.Stamp.Position", _
                "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Horizontal.Enable", "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Horizontal.Direction", "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Horizontal.Value", "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Vertical.Enable", _
                "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Vertical.Direction", "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Vertical.Value", "PrintConfiguration.TextPrintInfo.Stamp.CharacterSize", "PrintConfiguration.TextPrintInfo.Stamp.Color", _
                "PrintConfiguration.TextPrintInfo.DateStamp.Enable", "PrintConfiguration.TextPrintInfo.DateStamp.Only1stPage", "PrintConfiguration.TextPrintInfo.DateStamp.DateType", "PrintConfiguration.TextPrintInfo.DateStamp.TimeType", _
                "PrintConfiguration.TextPrintInfo.DateStamp.CharacterPoint", "PrintConfiguration.TextPrintInfo.DateStamp.Position", "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Horizontal.Enable", "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Horizontal.Direction", _
                "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Horizontal.Value", "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Vertical.Enable", "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Vertical.Direction", "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Vertical.Value", _
                "PrintConfiguration.TextPrintInfo.DateStamp.Color", "PrintConfiguration.TextPrintInfo.PageStamp.Enable", "PrintConfiguration.TextPrintInfo.PageStamp.Type", "PrintConfiguration.TextPrintInfo.PageStamp.StartPage", _
                "PrintConfiguration.TextPrintInfo.PageStamp.StartChapter", "PrintConfiguration.TextPrintInfo.PageStamp.Position", "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Horizontal.Enable", "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Horizontal.Direction", _
                "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Horizontal.Value", "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Vertical.Enable", "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Vertical.Direction", "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Vertical.Value", _
                "PrintConfiguration.TextPrintInfo.PageStamp.Color", "PrintConfiguration.TextPrintInfo.PageStamp.CharacterPoint", "PrintConfiguration.TextPrintInfo.HeaderFooterStamp.Enable", "PrintConfiguration.TextPrintInfo.HeaderFooterStamp.HeaderFooterID", _
                "SendConfiguration.NotificationMode.Notification", "SendConfiguration.NotificationMode.EmailMode.ToInfo", "SendConfiguration.EmailInfo.SubjectNo", "SendConfiguration.EmailInfo.ContentsNo", _
                "FaxConfiguration.FaxSendMode.FCode", "FaxConfiguration.FaxSendMode.TxSUB", "FaxConfiguration.FaxSendMode.PasswordSend", "FaxConfiguration.FaxSendMode.TxPWD", _
                "FaxConfiguration.FaxSendMode.Timer.Enable", "FaxConfiguration.FaxSendMode.Timer.TimeAccessValue.Hour", "FaxConfiguration.FaxSendMode.Timer.TimeAccessValue.Minute", "SendConfiguration.AddressInfo.WebDavMode.User", _
                "SendConfiguration.AddressInfo.WebDavMode.Password", "SendConfiguration.AddressInfo.WebDavMode.Folder", "SendConfiguration.AddressInfo.WebDavMode.Address", "SendConfiguration.AddressInfo.WebDavMode.PortNo", _
                "SendConfiguration.AddressInfo.WebDavMode.Proxy", "SendConfiguration.AddressInfo.WebDavMode.Ssl", "FaxConfiguration.IfaxMode.Capability.Compression.JpegColor", "FaxConfiguration.IfaxMode.Capability.Compression.JpegGray", _
                "JobCommonConfiguration.ImageAdjust.GroundAdjustmentMode", "ScanConfiguration.PageUnit", "PrintConfiguration.TextPrintInfo.DateStamp.CharacterType", "PrintConfiguration.TextPrintInfo.PageStamp.CharacterType", _
                "ScanConfiguration.SearchablePdf.Enable", "ScanConfiguration.SearchablePdf.SelectLanguage", "ScanConfiguration.SearchablePdf.DirectionCorrectionSetting", "ScanConfiguration.OutlinePdf", _
                "SendConfiguration.EmailInfo.AttachmentFileSetting" _
            }

            For i As Integer = 0 To packagePath.Length - 1
                Dim strPath As String = packagePath(i)
                ' The value is looked up from this key by following the dotted path through the
                ' nested members and appended as text.
                sb.Append(DRADEVIO.bt.psa.v4.DataObjectUtility.CDataUtility.GetValueByPath(Me, strPath))
                ' A tab goes between values but not after the last one, matching the header's
                ' layout so that both lines have the same number of columns.
                If i <> packagePath.Length - 1 Then
                    sb.Append(vbTab)
                End If
            Next
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Get Smime package header data (Program Key info File.).
        ''' </summary>
        ''' <returns>Package's header data</returns>
        ''' <remarks></remarks>
        Public Shared Function GetSmimePackageHeader() As String
            ' Four columns: the record type, the key number, the certificate size and the
            ' certificate body, in the order GetSmimePackageDataRecord writes them.
            Const PKG_HEADER_CERTBODY_SMIME_PROGRAM As String = "AddressType" + vbTab + "AddressNo" + vbTab + "CertSize" + vbTab + "CertData"

            Return PKG_HEADER_CERTBODY_SMIME_PROGRAM

        End Function

        ''' <summary>
        ''' Get Smime package data (Program Key info File.)
        ''' </summary>
        ''' <returns>Smime package's  data</returns>
        ''' <remarks></remarks>
        Public Function GetSmimePackageDataRecord() As String

            ' The certificate size column; it stays 0 when the key has no certificate.
            Dim length As Integer = 0
            Dim recordData As String 'フィールドデータを保持する為の変数 

            Dim Certificate As String

            ' The certificate is held as text with two characters per byte, which is why its
            ' length is halved below.
            Certificate = SendConfiguration.AddressInfo.CertificationData
            ' With no certificate the size is 0, but the Nothing value is still passed to the
            ' converter when the record is built.
            If SendConfiguration.AddressInfo.CertificationData Is Nothing Then
                length = 0
            Else
                ' Length / 2 is floating-point division and Convert.ToInt32 rounds to the nearest
                ' even integer, so 8 characters give 4, while an odd length such as 5 gives 2 and
                ' 7 gives 4.
                length = Convert.ToInt32(Certificate.Length / 2)
            End If

            ' Builds the line ProgramKey, key number, size and converted certificate, separated by
            ' tabs. The key number is written as stored, not padded as in DispKeyNo.
            recordData = "ProgramKey" + vbTab + Me.KeyNo + vbTab + CStr(length) + vbTab + DRADEVIO.bt.psa.v4.DataObjectUtility.CDataUtility.ConvertHexDataToMimeData(Certificate)

            Return recordData

        End Function


    End Class


End Namespace
