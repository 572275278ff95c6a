' Holds one entry of the abbreviated address list: plain string fields, nested send, fax and
' refer-licence objects, and an edit-state flag that records where the entry stands in editing.
' Copy, Equals and GetKeyString work on the persisted fields and hand nested objects to their own
' Copy, Equals and GetKeyString. For tab-separated export, GetPackageHeader builds its column
' names from a shared list that the shared constructor fills once. GetPackageDataRecord produces
' one row whose values follow the same order, resolving property paths through
' CDataUtility.GetValueByPath. S/MIME certificates and photos have their own header and record
' pairs, and the send-mode, send-group and model strings are mapped to enumerations for callers
' that branch on them.
Imports System.Xml.Serialization
Imports System.Text
Imports System.Collections.Specialized
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter
Imports DRADEVIO.bt.psa.v4.DataObjectUtility

Namespace Address
	''' <summary>
	''' Represents properly speaking an "Abbreviated Address" - an element of the single global address list.
	''' </summary>
	<XmlType("Abbr")> _
	Public Class CAbbr

		'/* **********************************************
		'   Variables 
		'   ********************************************** */
#Region "Variables"
		''' <summary>簡易宛先番号</summary>
		Private myAbbrNo As String = ""

		''' <summary>簡易宛先名称</summary>
		Private myName As String = ""

		''' <summary>簡易宛先検索キー</summary>
		Private mySearchKey As String = ""

		''' <summary>Well-Useフラグ</summary>
		Private myWellUse As String = False

		''' <summary>通信基本設定を使用する設定</summary>
		Private myEnableCommunicationSetting As String = ""

		''' <summary>送信設定</summary>
		Private mySendConfiguration As New CSendConfiguration

		''' <summary>FAX設定</summary>
		Private myFaxConfiguration As New CFaxConfiguration

		''' <summary>編集状態フラグ</summary>
		Private myEditFlag As EEditFlag = EEditFlag.NotRegistered

		''' <summary>参照権限範囲</summary>
		Private myReferLicence As New CReferLicence

		''' <summary>宛先種別</summary>
		Private myAddressKind As String = "Public"

		''' <summary>
		''' Not serialized, because its property carries XmlIgnore. Copy does not carry it over and
		''' Equals does not compare it; SetDefault resets it to empty.
		''' </summary>
		Private myOldAbbrNo As String = ""

		'Length constants
		Public Const LENGTH_NUMBER As Integer = 4

#End Region

		'/* **********************************************
		'   Properties
		'   ********************************************** */
#Region "Properties"
		''' <summary>簡易宛先番号を取得または設定します</summary>
		Public Property AbbrNo() As String
			Get
				Return myAbbrNo
			End Get
			Set(ByVal Value As String)
				myAbbrNo = Value
			End Set
		End Property

		''' <summary>簡易宛先名称を取得または設定します</summary>
		Public Property Name() As String
			Get
				Return myName
			End Get
			Set(ByVal Value As String)
				myName = Value
			End Set
		End Property

		''' <summary>簡易宛先検索キーを取得または設定します</summary>
		Public Property SearchKey() As String
			Get
				Return mySearchKey
			End Get
			Set(ByVal Value As String)
				mySearchKey = Value
			End Set
		End Property

		''' <summary>WellUseフラグを取得または設定します</summary>
		Public Property WellUse() As String
			Get
				' Returns the raw text, which starts as "False" because the Boolean initializer is
				' converted to a string; IsWellUse gives the Boolean view of the same field.
				Return myWellUse
			End Get
			Set(ByVal Value As String)
				myWellUse = Value
			End Set
		End Property

		''' <summary>通信基本設定を使用する設定を取得または設定します</summary>
		Public Property EnableCommunicationSetting() As String
			Get
				Return myEnableCommunicationSetting
			End Get
			Set(ByVal Value As String)
				myEnableCommunicationSetting = Value
			End Set
		End Property

		''' <summary>送信設定を取得または設定します</summary>
		Public Property SendConfiguration() As CSendConfiguration
			Get
				Return mySendConfiguration
			End Get
			Set(ByVal Value As CSendConfiguration)
				mySendConfiguration = Value
			End Set
		End Property

		''' <summary>FAX設定を取得または設定します</summary>
		Public Property FaxConfiguration() As CFaxConfiguration
			Get
				Return myFaxConfiguration
			End Get
			Set(ByVal Value As CFaxConfiguration)
				myFaxConfiguration = Value
			End Set
		End Property

		''' <summary>編集状態フラグを取得または設定します</summary>
		Public Property EditFlag() As EEditFlag
			Get
				Return myEditFlag
			End Get
			Set(ByVal Value As EEditFlag)
				myEditFlag = Value
			End Set
		End Property

		''' <summary>参照権限範囲を取得または設定します</summary>
		Public Property ReferLicence() As CReferLicence
			Get
				Return myReferLicence
			End Get
			Set(ByVal Value As CReferLicence)
				myReferLicence = Value
			End Set
		End Property


#End Region

		'/* **********************************************
		'   Public Property
		'   ********************************************** */
#Region "Public Property"
		''' <summary>コピー（オブジェクトのディープコピー）を行います</summary>
		''' <returns>コピーしたオブジェクト</returns>
		Public Function Copy() As CAbbr
			' Every persisted field is carried over, and the nested configuration objects are
			' duplicated through their own Copy methods instead of being assigned. OldAbbrNo and
			' the two link flags keep their defaults on the new object.
			Dim objCopy As New CAbbr

			With objCopy
				.AbbrNo = Me.AbbrNo
				.EditFlag = Me.EditFlag
				.Name = Me.Name
				.SearchKey = Me.SearchKey
				.WellUse = Me.WellUse
				.EnableCommunicationSetting = Me.EnableCommunicationSetting
				.SendConfiguration = Me.SendConfiguration.Copy
				.FaxConfiguration = Me.FaxConfiguration.Copy
				.ReferLicence = Me.ReferLicence.Copy
				.AddressKind = Me.AddressKind
			End With

			Return objCopy
		End Function

		''' <summary>オブジェクトの内容を比較します</summary>
		''' <param name="objInfo">比較対象のオブジェクト</param>
		''' <returns>True:一致 / False:不一致</returns>
		Public Function Equals(ByVal objInfo As CAbbr) As Boolean
			' objInfo must not be Nothing, and this object must not hold a Nothing string in any
			' compared field, because each comparison calls Equals on this object's value.
			' EditFlag, OldAbbrNo and the link flags are not compared, so two entries in different
			' edit states can still be equal.
			With objInfo
				If Not Me.AbbrNo.Equals(.AbbrNo) Then Return False
				If Not Me.Name.Equals(.Name) Then Return False
				If Not Me.SearchKey.Equals(.SearchKey) Then Return False
				' WellUse alone is compared ignoring case, so "true" and "True" match, while every
				' other string must match exactly.
				If Not Me.WellUse.ToUpper.Equals(.WellUse.ToUpper) Then Return False
				If Not EnableCommunicationSetting.Equals(.EnableCommunicationSetting) Then Return False
				If Not Me.SendConfiguration.Equals(.SendConfiguration) Then Return False
				If Not Me.FaxConfiguration.Equals(.FaxConfiguration) Then Return False
				If Not Me.ReferLicence.Equals(.ReferLicence) Then Return False
				If Not Me.AddressKind.Equals(.AddressKind) Then Return False
			End With

			Return True
		End Function

		''' <summary>すべてのプロパティ内容をString化して１つのStringとして返します。</summary>
		''' <returns>表示キーとする内容</returns>
		Public Function GetKeyString() As String

			Dim strBuffer As New System.Text.StringBuilder

			' The key joins Name, SearchKey, WellUse and the address-info key with CRLF. AbbrNo is
			' not part of it, so two entries that differ only in number produce the same key.
			strBuffer.Append(Name)
			strBuffer.Append(Constants.vbCrLf)
			strBuffer.Append(SearchKey)
			strBuffer.Append(Constants.vbCrLf)
			strBuffer.Append(WellUse)
			strBuffer.Append(Constants.vbCrLf)
			strBuffer.Append(SendConfiguration.AddressInfo.GetKeyString)

			Return strBuffer.ToString
		End Function

#End Region

		'/* **********************************************
		'   Private Property
		'   ********************************************** */
#Region "Private Property"
		''' <summary>
		''' Column names for the main export, filled once in the shared constructor. Their order and
		''' count (60) must stay in step with the property paths in GetPackageDataRecord, because
		''' header column n labels value n of every row.
		''' </summary>
		Shared m_PackageDataName As New StringCollection
		Shared Sub New()
			m_PackageDataName.Add("AbbrNo")
			m_PackageDataName.Add("Name")
			m_PackageDataName.Add("SearchKey")
			m_PackageDataName.Add("WellUse")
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
			m_PackageDataName.Add("WebDavUser")
			m_PackageDataName.Add("WebDavPassword")
			m_PackageDataName.Add("WebDavFolder")
			m_PackageDataName.Add("WebDavAddress")
			m_PackageDataName.Add("WebDavPortNo")
			m_PackageDataName.Add("WebDavProxy")
			m_PackageDataName.Add("WebDavSsl")
			m_PackageDataName.Add("AddressKind")
			m_PackageDataName.Add("ImageType")
			m_PackageDataName.Add("IconID")
			m_PackageDataName.Add("Compression_JpegColor")
			m_PackageDataName.Add("Compression_JpegGray")
		End Sub

		Public Shared Function GetPackageHeader() As String
			Dim strBuffer As New System.Text.StringBuilder
			Dim i As Integer
			' Appends every name but the last with a tab after it, then appends the last one
			' alone, so the header has no trailing separator. The shared constructor fills the
			' list before any call, so it is never empty here.
			For i = 0 To m_PackageDataName.Count - 2
				strBuffer.Append(m_PackageDataName(i) + vbTab)
			Next
			strBuffer.Append(m_PackageDataName(m_PackageDataName.Count - 1))

			Return strBuffer.ToString
		End Function

		Public Shared Function GetSmimePackageHeader() As String
			Dim strBuffer As New System.Text.StringBuilder
			strBuffer.Append("AddressType" & vbTab & "AddressNo" & vbTab & "CertSize" & vbTab & "CertData")
			Return strBuffer.ToString
		End Function

		Public Shared Function GetPhotoPackageHeader() As String
			Dim strBuffer As New System.Text.StringBuilder
			strBuffer.Append("AddressType" & vbTab & "AddressKind" & vbTab & "AddressNo" & vbTab & "PhotoSize" & vbTab & "PhotoData")
			Return strBuffer.ToString
		End Function

		Public Function GetSmimePackageDataRecord() As String
			' CertificationData is held as hex text, two characters per byte, so the size column
			' is its length halved: "0A1B2C" gives 3. Convert.ToInt32 rounds a half to even, so an
			' odd length of 5 gives 2 and 7 gives 4. Without certificate data the size stays 0.
			Dim CertSize As Integer = 0
			Dim CertData As String = SendConfiguration.AddressInfo.CertificationData
			If Not SendConfiguration.AddressInfo.CertificationData Is Nothing Then
				CertSize = Convert.ToInt32(CertData.Length / 2)
			End If
			' Fields follow GetSmimePackageHeader: the fixed type "Abbr", the entry number, the
			' byte count, then the hex data converted by CDataUtility.ConvertHexDataToMimeData.
			Return "Abbr" & vbTab & _
				  Me.AbbrNo & vbTab & _
				  CertSize & vbTab & _
				  CDataUtility.ConvertHexDataToMimeData(CertData)
		End Function

		''' <summary>
		''' Works like GetSmimePackageDataRecord, but on the photo hex data, with the byte count
		''' derived the same way (length halved).
		''' </summary>
		Public Function GetPhotoPackageDataRecord() As String
			Dim PhotoSize As Integer = 0
			Dim PhotoData As String = SendConfiguration.AddressInfo.PhotoData
			If Not SendConfiguration.AddressInfo.PhotoData Is Nothing Then
				PhotoSize = Convert.ToInt32(PhotoData.Length / 2)
			End If

			' Columns follow GetPhotoPackageHeader. The AddressKind column is written as the
			' literal "Public", whatever this entry's AddressKind holds.
			Return "Abbr" & vbTab & "Public" & vbTab & _
				   Me.AbbrNo & vbTab & _
				  PhotoSize & vbTab & _
				   CDataUtility.ConvertHexDataToMimeData(PhotoData)
		End Function

		''' <summary>
		''' Builds one tab-separated row for the main export. Each path is resolved against this
		''' object by CDataUtility.GetValueByPath, in the same order as the shared column names.
		''' Adding a column therefore needs an entry in both lists at the same position.
		''' </summary>
		Public Function GetPackageDataRecord() As String
			Dim strBuffer As New System.Text.StringBuilder
			'プロパティのリスト
			Dim pArray As String() = New String() { _
				"AbbrNo", _
				"Name", _
				"SearchKey", _
				"WellUse", _
				"SendConfiguration.AddressInfo.SendMode", _
				"ReferLicence.UseReferLicence", _
				"ReferLicence.ReferPossibleLevel", _
				"ReferLicence.ReferGroupNo", _
				"SendConfiguration.AddressInfo.EmailMode.ToInfo", _
				"SendConfiguration.AddressInfo.FtpServerMode.User", _
				"SendConfiguration.AddressInfo.FtpServerMode.Password", _
				"SendConfiguration.AddressInfo.FtpServerMode.Folder", _
				"SendConfiguration.AddressInfo.FtpServerMode.Address", _
				"SendConfiguration.AddressInfo.FtpServerMode.PortNo", _
				"SendConfiguration.AddressInfo.FtpServerMode.Proxy", _
				"SendConfiguration.AddressInfo.FtpServerMode.Anonymous", _
				"SendConfiguration.AddressInfo.FtpServerMode.Passive", _
				"SendConfiguration.AddressInfo.SmbMode.Host", _
				"SendConfiguration.AddressInfo.SmbMode.User", _
				"SendConfiguration.AddressInfo.SmbMode.Password", _
				"SendConfiguration.AddressInfo.SmbMode.Folder", _
				"SendConfiguration.AddressInfo.BoxMode.Name", _
				"SendConfiguration.AddressInfo.BoxMode.BoxID", _
				"SendConfiguration.AddressInfo.FaxMode.PhoneNumber", _
				"SendConfiguration.AddressInfo.IfaxMode.ToInfo", _
				"SendConfiguration.AddressInfo.SipFaxMode.PhoneNumber", _
				"SendConfiguration.AddressInfo.IPAddressFaxMode.Host", _
				"SendConfiguration.AddressInfo.IPAddressFaxMode.PortNo", _
				"SendConfiguration.AddressInfo.SmimeData", _
				"FaxConfiguration.FaxCommonMode.FaxCapability", _
				"FaxConfiguration.FaxCommonMode.CommLine.AutoInfo", _
				"FaxConfiguration.FaxCommonMode.CommLine.CommLine", _
				"FaxConfiguration.FaxCommonMode.Overseas", _
				"FaxConfiguration.FaxCommonMode.Ecm", _
				"FaxConfiguration.FaxCommonMode.V34Modem", _
				"FaxConfiguration.FaxCommonMode.Check", _
				"FaxConfiguration.NetworkFaxMode.Model", _
				"FaxConfiguration.IfaxMode.Capability.IfaxCapability", _
				"FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol200_100", _
				"FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol200_200", _
				"FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol400_400", _
				"FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol600_600", _
				"FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth1", _
				"FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth2", _
				"FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth3", _
				"FaxConfiguration.IfaxMode.Capability.Compression.Mh", _
				"FaxConfiguration.IfaxMode.Capability.Compression.Mr", _
				"FaxConfiguration.IfaxMode.Capability.Compression.Mmr", _
				"SendConfiguration.AddressInfo.WebDavMode.User", _
				"SendConfiguration.AddressInfo.WebDavMode.Password", _
				"SendConfiguration.AddressInfo.WebDavMode.Folder", _
				"SendConfiguration.AddressInfo.WebDavMode.Address", _
				"SendConfiguration.AddressInfo.WebDavMode.PortNo", _
				"SendConfiguration.AddressInfo.WebDavMode.Proxy", _
				"SendConfiguration.AddressInfo.WebDavMode.Ssl", _
				"AddressKind", _
				"SendConfiguration.AddressInfo.ImageType", _
				"SendConfiguration.AddressInfo.IconID", _
				"FaxConfiguration.IfaxMode.Capability.Compression.JpegColor", _
				"FaxConfiguration.IfaxMode.Capability.Compression.JpegGray" _
			}

			' AddressKind is "Public" only while the record is built, so the exported
			' AddressKind column is always "Public" and the entry keeps its own.
			Dim strOldAddressKind As String = AddressKind
			AddressKind = "Public"

			Dim i As Integer
			For i = 0 To pArray.Length - 1
				Dim path As String = pArray(i)
				' Values are appended as GetValueByPath returns them. A tab follows every value
				' except the last, which matches the header layout.
				strBuffer.Append(CDataUtility.GetValueByPath(Me, path))

				If i <> pArray.Length - 1 Then
					strBuffer.Append(vbTab)
				End If
			Next
			AddressKind = strOldAddressKind

			Return strBuffer.ToString
		End Function

		''' <summary>各プロパティ値をデフォルトにします</summary>
		''' <param name="_DoInit">AbbrNo(宛先No)とEditFlag(編集フラグ)も含めて初期化する場合、True</param>
		Public Sub SetDefault(ByVal _DoInit As Boolean)
			' With _DoInit False the entry keeps its number and edit state, so only its content is
			' reset and it keeps its slot and status.
			If _DoInit Then
				Me.AbbrNo = ""
				Me.EditFlag = EEditFlag.NotRegistered
			End If

			Me.Name = ""
			' A cleared entry gets the search key "Other", not an empty key.
			Me.SearchKey = "Other"
			' Boolean False is stored as the text "False", the same form that IsWellUse's setter
			' writes.
			Me.WellUse = False
			Me.EnableCommunicationSetting = ""

			Me.SendConfiguration.SetDefault()
			Me.FaxConfiguration.SetDefault()
			Me.ReferLicence.SetDefault()
			Me.AddressKind = "Public"
			Me.OldAbbrNo = ""
		End Sub

		<XmlIgnore()> _
		Public Property OldAbbrNo() As String
			Get
				Return myOldAbbrNo
			End Get
			Set(ByVal Value As String)
				myOldAbbrNo = Value
			End Set
		End Property

		<XmlIgnore()> _
		Public ReadOnly Property DispAbbrNo() As String
			Get
				' IsNumeric decides whether padding applies. "7" becomes "0007", "12345" stays as
				' it is because PadLeft never truncates, and an empty or non-numeric number shows
				' as an empty string.
				If IsNumeric(myAbbrNo) Then
					Return myAbbrNo.PadLeft(LENGTH_NUMBER, "0"c)
				Else
					Return ""
				End If
			End Get
		End Property

		<XmlIgnore()> _
		Public Property IsWellUse() As Boolean
			Get
				' Nothing and empty text both read as False. Any other text goes through CBool:
				' "True" or "false" convert, numeric text is true when nonzero, and other text
				' throws InvalidCastException.
				If myWellUse Is Nothing Then Return False
				If "".Equals(myWellUse) Then Return False
				Return CBool(myWellUse)
			End Get
			Set(ByVal Value As Boolean)
				' Stores Boolean.ToString, which is always "True" or "False".
				myWellUse = Value.ToString
			End Set
		End Property

		''' <summary>データとして有効かどうか返します</summary>
		Public Function IsEntry() As Boolean
			' Only Modified, Appended and Registered count as live data. Deleted, NotRegistered,
			' the error states and any other flag give False.
			Select Case EditFlag
				Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Registered
					IsEntry = True
				Case EEditFlag.Deleted
					IsEntry = False
				Case Else
					IsEntry = False
			End Select
		End Function

		''' <summary>編集されたかどうか返します</summary>
		Public Function IsEdited() As Boolean
			' Any pending change counts, deletion included. Registered and NotRegistered entries
			' are unedited.
			Select Case EditFlag
				Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted
					IsEdited = True
				Case Else
					IsEdited = False
			End Select
		End Function

		''' <summary>
		''' True only for the two error states, OnError and OnErrorDuplicate.
		''' </summary>
		Public Function IsError() As Boolean
			Select Case EditFlag
				Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate
					IsError = True
				Case Else
					IsError = False
			End Select
		End Function

		''' <summary>
		''' An entry exists when it is live data or in an error state, so Deleted and NotRegistered
		''' entries do not exist. Both checks always run, because Or does not short-circuit.
		''' </summary>
		Public Function IsExist() As Boolean
			Return (Me.IsEntry Or Me.IsError)
		End Function

		''' <summary>
		''' Covers the three box send modes: plain box, BoxBody and BoxFiery.
		''' </summary>
		Public Function IsSendModeTypeBox() As Boolean
			Select Case WhatIsMySendMode()
				Case SendModeType.Box, SendModeType.BoxBody, SendModeType.BoxFiery
					Return True
				Case Else
					Return False
			End Select
		End Function

		Public Function WhatIsMySendMode() As SendModeType
			' Matches the stored send-mode text exactly against each known name. A string that
			' matches none of them falls out of the Select, and the function then returns the
			' default value of SendModeType.
			Select Case mySendConfiguration.AddressInfo.SendMode
				Case "Email"
					Return SendModeType.Email
				Case "Ftp"
					Return SendModeType.Ftp
				Case "Smb"
					Return SendModeType.Smb
				Case "Fax"
					Return SendModeType.Fax
				Case "Box"
					Return SendModeType.Box
				Case "Ifax"
					Return SendModeType.Ifax
				Case "Abbr"
					Return SendModeType.Abbr
				Case "GroupAbbr"
					Return SendModeType.GroupAbbr
				Case "UniversalSend"
					Return SendModeType.UniversalSend
				Case "None"
					Return SendModeType.None
				' An empty send mode maps to NotRegistered. A Nothing send mode does too, because
				' Visual Basic string comparison treats Nothing as empty.
				Case ""
					Return SendModeType.NotRegistered
				Case "BoxBody"
					Return SendModeType.BoxBody
				Case "BoxFiery"
					Return SendModeType.BoxFiery
				Case "SipFax"
					Return SendModeType.SipFax
				Case "IPAddressFax"
					Return SendModeType.IPAddressFax
				Case "WebDav"
					Return SendModeType.WebDav
			End Select
		End Function

		Public Function WhatIsMySendGroup() As SendGroupType
			' Any send group other than "Scan" or "Fax", empty included, is reported as DoNotCare.
			Select Case mySendConfiguration.SendGroup
				Case "Scan"
					Return SendGroupType.Scan
				Case "Fax"
					Return SendGroupType.Fax
				Case Else
					Return SendGroupType.DoNotCare
			End Select
		End Function

		''' <summary>
		''' This and IsSendGroupFax both go through WhatIsMySendGroup, so an unrecognised group is
		''' neither Scan nor Fax.
		''' </summary>
		Public Function IsSendGroupScan() As Boolean
			If WhatIsMySendGroup() = SendGroupType.Scan Then
				Return True
			Else
				Return False
			End If
		End Function

		Public Function IsSendGroupFax() As Boolean
			If WhatIsMySendGroup() = SendGroupType.Fax Then
				Return True
			Else
				Return False
			End If
		End Function

		Public Function WhatIsMyTargetModel() As CEnumDefine.TargetModelType
			' Only "Monochrome" and "Color" are recognised; any other model text returns the
			' default value of TargetModelType.
			Select Case myFaxConfiguration.NetworkFaxMode.Model
				Case "Monochrome"
					Return TargetModelType.Monochrome
				Case "Color"
					Return TargetModelType.Color
			End Select
		End Function

		''' <summary>
		''' Defaults to "Public", and SetDefault resets it to that value. GetPackageDataRecord sets
		''' it to "Public" while it builds a row and puts the previous value back afterwards.
		''' </summary>
		Public Property AddressKind() As String
			Get
				Return myAddressKind
			End Get
			Set(ByVal Value As String)
				myAddressKind = Value
			End Set
		End Property

		''' <summary>
		''' The link flags exist only at runtime: they are not serialized, copied or compared, and
		''' they start as False.
		''' </summary>
		Private m_IsLinkedToTsi As Boolean
		''' <summary>
		''' Gets or sets the value indicating if the address this object represents is added to the TSI flow items.
		''' </summary>
		<XmlIgnore()> _
		Public Property IsLinkedToTsi() As Boolean
			Get
				Return m_IsLinkedToTsi
			End Get
			Set(ByVal value As Boolean)
				m_IsLinkedToTsi = value
			End Set
		End Property

		Private m_IsLinkedToForward As Boolean
		''' <summary>
		''' Gets or sets the value indicating if the address this object represents is added to the Forwarding flow items.
		''' </summary>
		<XmlIgnore()> _
		Public Property IsLinkedToForward() As Boolean
			Get
				Return m_IsLinkedToForward
			End Get
			Set(ByVal value As Boolean)
				m_IsLinkedToForward = value
			End Set
		End Property

#End Region


	End Class

End Namespace
