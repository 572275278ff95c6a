Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter
Imports DRADEVIO.bt.psa.v2.DataObject

Namespace Address

	''' <summary>Collection class of Device address book information</summary>
	<Serializable()> _
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address")> _
	Public Class CAbbrCollection

		Inherits System.Collections.CollectionBase
		Implements ICopyPastable

		''' <summary>
		''' Add, Insert and the indexer of this class do not check this limit.
		''' </summary>
		Public Const COUNT_MAX As Integer = 2000

		''' <summary>indexer</summary>
		''' <param name="index">indexer value</param>
		''' <value>value to be set</value>
		''' <returns>CAbbr</returns>
		''' <remarks>indexer</remarks>
		Default Public Property Item(ByVal index As Integer) As CAbbr
			Get
				Return CType(List.Item(index), CAbbr)
			End Get
			Set(ByVal Value As CAbbr)
				List.Item(index) = Value
			End Set
		End Property

		''' <summary>Add data to target data name</summary>
		''' <param name="value">Add data</param>
		''' <returns>The index at which the data was added.</returns>
		''' <remarks>Add data to target data name</remarks>
		Public Function Add(ByVal value As CAbbr) As Integer
			Return (List.Add(value))
		End Function

		''' <summary>Declaration to get index of data</summary>
		''' <param name="value">data value</param>
		''' <returns>The index of the data.</returns>
		Public Function IndexOf(ByVal value As CAbbr) As Integer
			Return (List.IndexOf(value))
		End Function

		''' <summary>Declaration to insert data</summary>
		''' <param name="index">index</param>
		''' <param name="value">data value</param>
		Public Sub Insert(ByVal index As Integer, ByVal value As CAbbr)
			List.Insert(index, value)
		End Sub

		''' <summary>Declaration to remove data</summary>
		''' <param name="value">data value</param>
		Public Sub Remove(ByVal value As CAbbr)
			List.Remove(value)
		End Sub

		''' <summary>Declaration to check if contains the designated data or not</summary>
		''' <param name="value">data value</param>
		''' <returns>A Boolean value indicating whether the data is contained.</returns>
		Public Function Contains(ByVal value As CAbbr) As Boolean
			Return (List.Contains(value))
		End Function

		''' <summary>
		''' Requires every member of this class implements deep copy
		''' </summary>
		Public Function Copy() As CAbbrCollection

			Dim objCloneInfo As New CAbbrCollection()

			For i As Integer = 0 To (Me.Count - 1) Step 1
				' Each item is copied with its own Copy, so the new collection shares no CAbbr
				' with this one.
				objCloneInfo.Add(Me(i).Copy)
			Next i

			Return objCloneInfo
		End Function

		''' <summary>
		''' Requires every member of this class implements Equals
		''' </summary>
		Shadows Function Equals(ByVal objInfo As CAbbrCollection) As Boolean

			' Items are compared index by index, so the same items in another order are not equal.
			' Two empty collections are equal.
			If objInfo Is Nothing Then
				Return False
			End If

			If objInfo.Count <> Me.Count Then
				Return False
			End If

			For i As Integer = 0 To (Me.Count - 1) Step 1
				If objInfo(i).Equals(Me(i)) = False Then
					Return False
				End If
			Next i
			Return True
		End Function

#Region "Flow Methods"

		''' <summary>
		''' Returns the number of entry data
		''' </summary>
		Public Function GetEntryCount() As Integer
			Dim intCount As Integer = 0

			For i As Integer = 0 To Me.Count - 1
				' Only Registered counts. Modified and Appended entries are left out.
				If Me.Item(i).EditFlag = CEnumDefine.EEditFlag.Registered Then
					intCount += 1
				End If
			Next i

			Return intCount
		End Function

		''' <summary>
		''' Returns the number of entry data for one-touch send
		''' </summary>
		Public Function GetEntryCount(ByVal CountSendMode As String) As Integer
			' A missing or empty mode counts nothing, so entries with an empty SendMode are never
			' counted. The match is exact and case-sensitive.
			If CountSendMode Is Nothing OrElse "".Equals(CountSendMode) = True Then
				Return 0
			End If

			Dim intCount As Integer = 0

			For i As Integer = 0 To Me.Count - 1
				If Me.Item(i).EditFlag = CEnumDefine.EEditFlag.Registered AndAlso CountSendMode.Equals(Me.Item(i).SendConfiguration.AddressInfo.SendMode) = True Then
					intCount += 1
				End If
			Next i

			'Total entry number valid for one-touch send
			Return intCount
		End Function

		''' <summary>
		''' To check error condition for all data
		''' </summary>
		Public Function IsError() As Boolean
			Dim i As Integer

			For i = 0 To Me.Count - 1
				If Me.Item(i).IsError = True Then
					Return True
				End If
			Next i

			Return False
		End Function

		''' <summary>
		''' To check if any data is edited
		''' </summary>
		Public Function IsEdited() As Boolean
			Dim i As Integer

			For i = 0 To Me.Count - 1
				If Me.Item(i).IsEdited Then
					Return True
				End If
			Next i

			Return False
		End Function

#End Region

#Region "Accessor"

		''' <summary>
		''' Get address data according to AbbrNo
		''' </summary>
		Public ReadOnly Property ItemByAbbrNo(ByVal key As String) As CAbbr
			Get
				Dim i As Integer

				For i = 0 To Me.Count - 1
					' The first item with an equal AbbrNo wins. key must not be Nothing when the
					' collection has items; an empty collection returns Nothing.
					If key.Equals(Me.Item(i).AbbrNo) Then
						Return Me.Item(i)
					End If
				Next i

				Return Nothing
			End Get
		End Property

#End Region

#Region "Interfase"

#Region "ICopyPastable"
		''' <summary>「VersionKey」</summary>
		''' <returns> "DataObjectV42"</returns>  
		Public Function VersionKey() As String Implements ICopyPastable.VersionKey
			Return "DataObjectV42"
		End Function

#End Region

		''' <summary>
		''' Only ICopyPastable is declared, so that interface includes ICloneable and ISerializable.
		''' Clone returns the same deep copy as Copy.
		''' </summary>
		Public Function Clone() As Object Implements System.ICloneable.Clone
			Return Copy()
		End Function

		Public Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, _
				ByVal context As System.Runtime.Serialization.StreamingContext) Implements System.Runtime.Serialization.ISerializable.GetObjectData
			' Only the type is recorded; no items are written to info.
			info.SetType(Me.GetType())
		End Sub

		''' <summary>
		''' Every item counts here, not only registered ones.
		''' </summary>
		Public Function DataCount() As Integer Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.DataCount
			Return Me.Count
		End Function

		''' <summary>
		''' 登録されているAbbrNoの内でS/MIMEを使用するものの数を取得する
		''' </summary>
		''' <returns>登録されているAbbrNoの内のS/MIMEを使用するものの数</returns>
		Public Function GetSmimeDataCount() As Integer

			Dim intCount As Integer = 0

			' Every item is counted, whatever its EditFlag. An item counts once even if both
			' certificate fields are set, because SmimeSetting.CertData is checked only when
			' CertificationData is empty. SendConfiguration and AddressInfo must be set on every
			' item.
			For Each objAbbr As CAbbr In Me.List
				If Not objAbbr.SendConfiguration.AddressInfo.CertificationData Is Nothing _
						AndAlso objAbbr.SendConfiguration.AddressInfo.CertificationData.Length > 0 Then
					intCount = intCount + 1
				ElseIf Not objAbbr.SendConfiguration.AddressInfo.SmimeSetting.CertData Is Nothing _
					 AndAlso objAbbr.SendConfiguration.AddressInfo.SmimeSetting.CertData.Length > 0 Then
					intCount = intCount + 1
				End If
			Next

			Return intCount
		End Function
#End Region
	End Class

	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address")> _
	Public Class CAddressConfiguration

#Region "Variable Header"
		'-----------------------------------------
		'	Variable
		'-----------------------------------------
		Private mySupport As String = ""
		Private myMaxValue As String = ""
		Private myUserEdit As String = ""
#End Region

#Region "Property Header"
		'-----------------------------------------
		'	Property
		'-----------------------------------------
		Public Property Support() As String
			Get
				Return mySupport
			End Get
			Set(ByVal value As String)
				mySupport = value
			End Set
		End Property

		Public Property MaxValue() As String
			Get
				Return myMaxValue
			End Get
			Set(ByVal value As String)
				myMaxValue = value
			End Set
		End Property

		Public Property UserEdit() As String
			Get
				Return myUserEdit
			End Get
			Set(ByVal value As String)
				myUserEdit = value
			End Set
		End Property
#End Region

#Region "Constructor"
		'-----------------------------------------
		'	Constructor
		'-----------------------------------------
#End Region

#Region "Methods Header"
		'-----------------------------------------
		'	Methods
		'-----------------------------------------
#End Region

#Region "Methods"

		''' <summary>
		''' Method to execute deep copy
		''' </summary>
		Public Function Copy() As CAddressConfiguration
			' Strings are immutable, so copying the references gives an independent copy.
			Dim objCloneInfo As New CAddressConfiguration

			With objCloneInfo
				.Support = mySupport
				.MaxValue = myMaxValue
				.UserEdit = myUserEdit
			End With

			Return objCloneInfo

		End Function

		''' <summary>
		''' Method to compare itself with target instance member by member
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CAddressConfiguration) As Boolean

			' objInfo must not be Nothing, and no field on this side may be Nothing; there is no
			' null check here.
			With objInfo
				If mySupport.Equals(.Support) = False Then
					Return False
				End If
				If myMaxValue.Equals(.MaxValue) = False Then
					Return False
				End If
				If myUserEdit.Equals(.UserEdit) = False Then
					Return False
				End If
			End With

			Return True

		End Function

#End Region

	End Class

	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address")> _
	Public Class CCopyConfiguration

#Region "Variable Header"
		'-----------------------------------------
		'	Variable
		'-----------------------------------------
		Private mySupport As String = ""
		Private myMaxValue As String = ""
#End Region

#Region "Property Header"
		'-----------------------------------------
		'	Property
		'-----------------------------------------
		Public Property Support() As String
			Get
				Return mySupport
			End Get
			Set(ByVal value As String)
				mySupport = value
			End Set
		End Property

		Public Property MaxValue() As String
			Get
				Return myMaxValue
			End Get
			Set(ByVal value As String)
				myMaxValue = value
			End Set
		End Property
#End Region

#Region "Constructor"
		'-----------------------------------------
		'	Constructor
		'-----------------------------------------
#End Region

#Region "Methods Header"
		'-----------------------------------------
		'	Methods
		'-----------------------------------------
#End Region

#Region "Methods"

		''' <summary>
		''' Method to execute deep copy
		''' </summary>
		Public Function Copy() As CCopyConfiguration
			Dim objCloneInfo As New CCopyConfiguration

			With objCloneInfo
				.Support = mySupport
				.MaxValue = myMaxValue
			End With

			Return objCloneInfo

		End Function

		''' <summary>
		''' Method to compare itself with target instance member by member
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CCopyConfiguration) As Boolean

			With objInfo
				' objInfo must not be Nothing, and no field on this side may be Nothing; there is
				' no null check here.
				If mySupport.Equals(.Support) = False Then
					Return False
				End If
				If myMaxValue.Equals(.MaxValue) = False Then
					Return False
				End If
			End With

			Return True

		End Function

#End Region

	End Class

	'=============================================================================
	'	Default addresses 
	'=============================================================================
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address")> _
	Public Class CDefulatAddressSetting

#Region "Variables Header"
		'-----------------------------------------
		'	Variable
		'-----------------------------------------
#End Region

#Region "Property Header"
		'-----------------------------------------
		'	Property
		'-----------------------------------------
		Public Property DefaultScanJob() As CProgramKey
			Get
				Return myDefaultScanJob
			End Get
			Set(ByVal value As CProgramKey)
				myDefaultScanJob = value
			End Set
		End Property


		Public Property DefaultFaxJob() As CProgramKey
			Get
				Return myDefaultFaxJob
			End Get
			Set(ByVal value As CProgramKey)
				myDefaultFaxJob = value
			End Set
		End Property


		Public Property DefaultSendJob() As CSendJobInf
			Get
				Return myDefaultSendJob
			End Get
			Set(ByVal value As CSendJobInf)
				myDefaultSendJob = value
			End Set
		End Property
#End Region

#Region "Const Header"
		'-----------------------------------------
		'	Constant
		'-----------------------------------------
#End Region

#Region "Variables"
		'-----------------------------------------
		' Variables
		'-----------------------------------------
		Private myDefaultScanJob As New CProgramKey
		Private myDefaultFaxJob As New CProgramKey
		Private myDefaultSendJob As New CSendJobInf
#End Region

#Region "Constructor"
		'-----------------------------------------
		'	Constructor
		'-----------------------------------------
#End Region

#Region "Methods Header"
		'-----------------------------------------
		'	Methods
		'-----------------------------------------
#End Region

#Region "Methods"

		''' <summary>
		''' Method to execute deep copy
		''' </summary>
		Public Function Copy() As CDefulatAddressSetting
			Dim objCloneInfo As New CDefulatAddressSetting

			With objCloneInfo
				' Each property must not be Nothing, since Copy and Equals call methods on it.
				.DefaultScanJob = myDefaultScanJob.Copy()
				.DefaultFaxJob = myDefaultFaxJob.Copy()
				.DefaultSendJob = myDefaultSendJob.Copy()
			End With

			Return objCloneInfo
		End Function

		''' <summary>
		''' Method to compare itself with target instance member by member
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CDefulatAddressSetting) As Boolean

			With objInfo
				' objInfo and all three properties on this side must not be Nothing.
				If myDefaultScanJob.Equals(.DefaultScanJob) = False Then
					Return False
				End If

				If myDefaultFaxJob.Equals(.DefaultFaxJob) = False Then
					Return False
				End If

				If myDefaultSendJob.Equals(.DefaultSendJob) = False Then
					Return False
				End If
			End With

			Return True
		End Function

#End Region


	End Class


	<System.Xml.Serialization.XmlType("GroupAbbr")> _
	Public Class CGroupAbbr

#Region "Property"
		Public Property GroupAbbrNo() As String
			Get
				Return myGroupAbbrNo
			End Get
			Set(ByVal value As String)
				myGroupAbbrNo = value
			End Set
		End Property
		Private myGroupAbbrNo As String = ""

		Public Property Name() As String
			Get
				Return myName
			End Get
			Set(ByVal value As String)
				myName = value
			End Set
		End Property
		Private myName As String = ""

		Public Property SendGroup() As String
			Get
				Return mySendGroup
			End Get
			Set(ByVal value As String)
				mySendGroup = value
			End Set
		End Property
		Private mySendGroup As String = ""

		''' <summary>
		''' Each list element is serialized as an &lt;AbbrNo&gt; element.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItem("AbbrNo")> _
		Public Property AbbrNoList() As CAbbrNoList
			Get
				Return myAbbrNoList
			End Get
			Set(ByVal value As CAbbrNoList)
				myAbbrNoList = value
			End Set
		End Property
		Private myAbbrNoList As New CAbbrNoList

		Public Property EditFlag() As CEnumDefine.EEditFlag
			Get
				Return myEditFlag
			End Get
			Set(ByVal value As CEnumDefine.EEditFlag)
				myEditFlag = value
			End Set
		End Property
		Private myEditFlag As CEnumDefine.EEditFlag = CEnumDefine.EEditFlag.NotRegistered

		Public Property Model() As String
			Get
				Return myModel
			End Get
			Set(ByVal value As String)
				myModel = value
			End Set
		End Property
		Public Const Model_Monochrome As String = "Monochrome"
		Public Const Model_Color As String = "Color"
		Private myModel As String = Model_Monochrome

		Public Property ReferLicence() As CReferLicence
			Get
				Return myReferLicence
			End Get
			Set(ByVal value As CReferLicence)
				myReferLicence = value
			End Set
		End Property
		Private myReferLicence As New CReferLicence

		Public Property AddressKind() As String
			Get
				Return myAddressKind
			End Get
			Set(ByVal value As String)
				myAddressKind = value
			End Set
		End Property
		Private myAddressKind As String = ""
#End Region

		Public Property ImageType() As String
			Get
				Return _ImageType
			End Get
			Set(ByVal value As String)
				_ImageType = value
			End Set
		End Property
		Private _ImageType As String = IMAGE_ICON

		Public Property IconID() As String
			Get
				Return _IconID
			End Get
			Set(ByVal value As String)
				_IconID = value
			End Set
		End Property
		Private _IconID As String = "1"

#Region "Define Const Value"
		''' <summary>Send as Scan</summary>
		Public Const SEND_GROUP_SCAN As String = "Scan"
		''' <summary>Send as Fax</summary>
		Public Const SEND_GROUP_FAX As String = "Fax"

		''' <summary>Length of abbreviation number</summary>
		Public Const LENGTH_NUMBER As Integer = 3
		''' <summary>Image type not set</summary>
		Public Const IMAGE_NOTSET As String = "NotSet"

		Public Const IMAGE_ICON As String = "Icon"
#End Region

#Region "Constructor"
		Public Sub New()
			MyBase.New()
		End Sub
#End Region

#Region "Methods"
		''' <summary>
		''' Method to execute deep copy
		''' </summary>
		Public Function Copy() As CGroupAbbr
			Dim objCloneInfo As New CGroupAbbr()

			With objCloneInfo
				.GroupAbbrNo = GroupAbbrNo
				.Name = Name
				.EditFlag = EditFlag
				.SendGroup = SendGroup
				' AbbrNoList and ReferLicence are copied with their own Copy, so the clone shares
				' neither with this entry. Strings are shared, which is enough since they are
				' immutable.
				.AbbrNoList = AbbrNoList.Copy
				.Model = Model
				.ReferLicence = ReferLicence.Copy()
				.AddressKind = AddressKind
				.ImageType = ImageType
				.IconID = IconID
			End With

			Return objCloneInfo
		End Function

		''' <summary>
		''' Method to compare itself with target instance member by member
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CGroupAbbr) As Boolean
			' EditFlag is copied by Copy but not compared here, so two entries that differ only in
			' edit state are equal. objInfo and every string property on both sides must not be
			' Nothing.
			With objInfo

				If GroupAbbrNo.Equals(.GroupAbbrNo) = False Then
					Return False
				End If
				If Name.Equals(.Name) = False Then
					Return False
				End If
				If SendGroup.Equals(.SendGroup) = False Then
					Return False
				End If
				If AbbrNoList.Equals(.AbbrNoList) = False Then
					Return False
				End If
				If Model.Equals(.Model) = False Then
					Return False
				End If
				If ReferLicence.Equals(.ReferLicence) = False Then
					Return False
				End If
				If AddressKind.Equals(.AddressKind) = False Then
					Return False
				End If
				If ImageType.Equals(.ImageType) = False Then
					Return False
				End If
				If IconID.Equals(.IconID) = False Then
					Return False
				End If
			End With
			Return True
		End Function

#Region "Set Default Values"
		''' <summary>
		''' Set Default value
		''' </summary>
		Public Sub SetDefault(ByVal _DoInit As Boolean)

			' With _DoInit False, GroupAbbrNo and EditFlag are kept and only the content is reset.
			If _DoInit = True Then
				'Do Initialize
				myGroupAbbrNo = ""
				myEditFlag = CEnumDefine.EEditFlag.NotRegistered
			End If
			'Do reset
			myName = ""
			mySendGroup = ""
			myAbbrNoList = New CAbbrNoList
			myModel = Model_Monochrome
			' ReferLicence is reset in place, so any holder of this instance's ReferLicence sees
			' the change. AbbrNoList is instead replaced by a new list.
			myReferLicence.SetDefault()
			' AddressKind resets to "Public", while a new instance starts with "", so a reset
			' entry does not equal a fresh one.
			myAddressKind = "Public"
			_ImageType = IMAGE_ICON
			_IconID = "1"
		End Sub

		''' <summary>
		''' to get group account number for display
		''' </summary>
		<System.Xml.Serialization.XmlIgnore()> _
		Public ReadOnly Property DispGroupAbbrNo() As String
			Get
				' Only numeric values are padded: "7" gives "007", "42" gives "042", "1234" stays
				' "1234". An empty or non-numeric value gives "".
				If IsNumeric(myGroupAbbrNo) = True Then
					Return myGroupAbbrNo.PadLeft(LENGTH_NUMBER, "0"c)
				Else
					Return ""
				End If
			End Get
		End Property
#End Region

		''' <summary>
		''' To check if it is already registered
		''' </summary>
		Public Function IsEntry() As Boolean
			' Deleted, NotRegistered and the error states are not entries.
			Select Case myEditFlag
				Case CEnumDefine.EEditFlag.Modified, _
					 CEnumDefine.EEditFlag.Appended, _
					 CEnumDefine.EEditFlag.Registered
					Return True
				Case CEnumDefine.EEditFlag.Deleted
					Return False
				Case Else
					Return False
			End Select
		End Function

		''' <summary>
		''' To check if it is edited
		''' </summary>
		Public Function IsEdited() As Boolean
			' Deleted counts as edited though it is not an entry. Registered is not edited.
			Select Case myEditFlag
				Case CEnumDefine.EEditFlag.Modified, _
					 CEnumDefine.EEditFlag.Appended, _
					 CEnumDefine.EEditFlag.Deleted
					Return True
				Case Else
					Return False
			End Select
		End Function

		''' <summary>
		''' To check if it is error condition
		''' </summary>
		Public Function IsError() As Boolean
			Select Case myEditFlag
				Case CEnumDefine.EEditFlag.OnError, _
					 CEnumDefine.EEditFlag.OnErrorDuplicate
					Return True
				Case Else
					Return False
			End Select
		End Function

		''' <summary>
		''' To check if data still exists
		''' </summary>
		Public Function IsExist() As Boolean
			' Or evaluates both calls. The result is true for entries and for entries in error.
			Return (IsEntry() Or IsError())
		End Function

		Public Function WhatIsMySendGroup() As CEnumDefine.SendGroupType
			' The match is exact and case-sensitive. Any other value, including "", gives
			' DoNotCare.
			Select Case mySendGroup
				Case SEND_GROUP_SCAN
					Return CEnumDefine.SendGroupType.Scan
				Case SEND_GROUP_FAX
					Return CEnumDefine.SendGroupType.Fax
				Case Else
					Return CEnumDefine.SendGroupType.DoNotCare
			End Select
		End Function

		''' <summary>
		''' To check if it belongs to Send Group type Scan
		''' </summary>
		Public Function IsSendGroupScan() As Boolean
			If (WhatIsMySendGroup() = CEnumDefine.SendGroupType.Scan) Then
				Return True
			Else
				Return False
			End If
		End Function

		''' <summary>
		''' To check if it is Send Group type Fax
		''' </summary>
		Public Function IsSendGroupFax() As Boolean
			If (WhatIsMySendGroup() = CEnumDefine.SendGroupType.Fax) Then
				Return True
			Else
				Return False
			End If
		End Function

		''' <summary>
		''' To check if the targeted Model is Mono or Color
		''' </summary>
		Public Function WhatIsMyTargetModel() As CEnumDefine.TargetModelType
			' There is no Case Else, so any Model other than the two constants returns the default
			' value of TargetModelType, zero.
			Select Case myModel
				Case Model_Monochrome
					Return CEnumDefine.TargetModelType.Monochrome
				Case Model_Color
					Return CEnumDefine.TargetModelType.Color
			End Select
		End Function


#End Region

#Region "Package"
		Private Shared m_PackageDataName As New System.Collections.Specialized.StringCollection

		''' <summary>Constructor</summary>
		Shared Sub New()
			' The order of these names is the column order of the package data.
			' GetPackageDataRecord writes its fields in the same order, so both must change
			' together; there are 10 columns.
			m_PackageDataName.Add("GroupNo")
			m_PackageDataName.Add("Name")
			m_PackageDataName.Add("SendGroup")
			m_PackageDataName.Add("UseReferLicence")
			m_PackageDataName.Add("ReferGroupNo")
			m_PackageDataName.Add("ReferPossibleLevel")
			m_PackageDataName.Add("AbbrNoList")
			m_PackageDataName.Add("AddressKind")
			m_PackageDataName.Add("ImageType")
			m_PackageDataName.Add("IconID")
		End Sub

		''' <summary>Get a package data header</summary>
		Public Shared Function GetPackageHeader() As String
			Dim sbHeader As New System.Text.StringBuilder
			' Names are joined with tabs and no trailing tab, e.g.
			' "GroupNo<TAB>Name<TAB>...<TAB>IconID". The shared constructor always adds ten names,
			' so the last item exists.
			For iCnt As Integer = 0 To m_PackageDataName.Count - 2
				sbHeader.Append(m_PackageDataName.Item(iCnt) & ControlChars.Tab)
			Next
			sbHeader.Append(m_PackageDataName.Item(m_PackageDataName.Count - 1))
			Return sbHeader.ToString
		End Function

		''' <summary>Get a package data record</summary>
		Public Function GetPackageDataRecord() As String
			Dim sbRecord As New System.Text.StringBuilder

			' GroupAbbrNo is written as stored, without the zero padding of DispGroupAbbrNo. No
			' field is escaped.
			sbRecord.Append(Me.GroupAbbrNo & ControlChars.Tab)

			sbRecord.Append(Me.Name & ControlChars.Tab)

			' The SendGroup column always gets "Send"; the SendGroup property is not written.
			sbRecord.Append("Send" & ControlChars.Tab)

			sbRecord.Append(Me.ReferLicence.UseReferLicence & ControlChars.Tab)

			sbRecord.Append(Me.ReferLicence.ReferGroupNo & ControlChars.Tab)

			sbRecord.Append(Me.ReferLicence.ReferPossibleLevel & ControlChars.Tab)

			Dim strBuff As New System.Text.StringBuilder
			' AbbrNo values are joined with ":", so "001", "005", "120" gives "001:005:120". An
			' empty list gives an empty field, and the tab after it is still written, so the
			' record keeps 10 columns.
			For i As Integer = 0 To Me.AbbrNoList.Count - 2
				strBuff.Append(Me.AbbrNoList.Item(i) & ":")
			Next
			If Me.AbbrNoList.Count > 0 Then
				strBuff.Append(Me.AbbrNoList.Item(Me.AbbrNoList.Count - 1))
			End If
			sbRecord.Append(strBuff.ToString)
			' The AddressKind column that follows is always written as "Public", not taken from
			' the AddressKind property.
			sbRecord.Append(ControlChars.Tab)

			'Do General Address
			sbRecord.Append("Public" & ControlChars.Tab)

			sbRecord.Append(Me.ImageType & ControlChars.Tab)

			sbRecord.Append(Me.IconID)

			Return sbRecord.ToString
		End Function
#End Region

	End Class


	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address")> _
	Public Class CGroupAbbrCollection

		Inherits System.Collections.CollectionBase

		''' <summary>
		''' Add, Insert and the indexer of this class do not check this limit.
		''' </summary>
		Public Const COUNT_MAX As Integer = 2000

		''' <summary>indexer</summary>
		''' <param name="index">indexer value</param>
		''' <value>value to be set</value>
		''' <returns>CGroupAbbr</returns>
		''' <remarks>indexer</remarks>
		Default Public Property Item(ByVal index As Integer) As CGroupAbbr
			Get
				Return CType(List.Item(index), CGroupAbbr)
			End Get
			Set(ByVal Value As CGroupAbbr)
				List.Item(index) = Value
			End Set
		End Property

		''' <summary>Add data to target data name</summary>
		''' <param name="value">Add data</param>
		''' <returns>The index at which the data was added.</returns>
		''' <remarks>Add data to target data name</remarks>
		Public Function Add(ByVal value As CGroupAbbr) As Integer
			Return (List.Add(value))
		End Function

		''' <summary>Declaration to get index of data</summary>
		''' <param name="value">data value</param>
		''' <returns>The index of the data.</returns>
		Public Function IndexOf(ByVal value As CGroupAbbr) As Integer
			Return (List.IndexOf(value))
		End Function

		''' <summary>Declaration to insert data</summary>
		''' <param name="index">index</param>
		''' <param name="value">data value</param>
		Public Sub Insert(ByVal index As Integer, ByVal value As CGroupAbbr)
			List.Insert(index, value)
		End Sub

		''' <summary>Declaration to remove data</summary>
		''' <param name="value">data value</param>
		Public Sub Remove(ByVal value As CGroupAbbr)
			List.Remove(value)
		End Sub

		''' <summary>Declaration to check if contains the designated data or not</summary>
		''' <param name="value">data value</param>
		''' <returns>A Boolean value indicating whether the data is contained.</returns>
		Public Function Contains(ByVal value As CGroupAbbr) As Boolean
			' CGroupAbbr only overloads Equals for its own type, so List.Contains, IndexOf and
			' Remove compare by reference. A copy of an entry in this collection is not found;
			' ContainsKey matches by GroupAbbrNo instead.
			Return (List.Contains(value))
		End Function

#Region "Methods"
		''' <summary>
		''' Requires every member of this class implements deep copy
		''' </summary>
		Public Function Copy() As CGroupAbbrCollection

			Dim objCloneInfo As New CGroupAbbrCollection()

			For i As Integer = 0 To (Me.Count - 1) Step 1
				' Each item is copied with its own Copy, so the new collection shares no
				' CGroupAbbr with this one.
				objCloneInfo.Add(Me(i).Copy)
			Next i

			Return objCloneInfo
		End Function

		''' <summary>
		''' Requires every member of this class implements Equals
		''' </summary>
		Shadows Function Equals(ByVal objInfo As CGroupAbbrCollection) As Boolean

			' Items are compared index by index, so order matters. Two empty collections are
			' equal.
			If objInfo Is Nothing Then
				Return False
			End If

			If objInfo.Count <> Me.Count Then
				Return False
			End If

			For i As Integer = 0 To (Me.Count - 1) Step 1
				If objInfo(i).Equals(Me(i)) = False Then
					Return False
				End If
			Next i

			Return True
		End Function
#End Region

#Region "Flow Methods"

		''' <summary>
		''' to get the number of entry data
		''' </summary>
		Public Function GetEntryCount() As Integer
			Dim intCount As Integer = 0

			For i As Integer = 0 To Me.Count - 1
				' Only Registered counts. Modified and Appended entries, which IsEntry treats as
				' entries, are not counted.
				If Me.Item(i).EditFlag = CEnumDefine.EEditFlag.Registered Then
					intCount += 1
				End If
			Next i

			Return intCount
		End Function

		''' <summary>
		''' Checks error conditions for all recorded data
		''' </summary>
		Public Function IsError() As Boolean
			Dim i As Integer

			For i = 0 To Me.Count - 1
				If Me.Item(i).IsError = True Then
					Return True
				End If
			Next i

			Return False
		End Function

		''' <summary>
		''' to check whether data is edited
		''' </summary>
		Public Function IsEdited() As Boolean
			Dim i As Integer

			For i = 0 To Me.Count - 1
				If Me.Item(i).IsEdited Then
					Return True
				End If
			Next i

			Return False
		End Function
#End Region

#Region "Accessor"
		Public Function ContainsKey(ByVal target As CGroupAbbr) As Boolean
			If target Is Nothing Then
				Return False
			End If
			' A blank or missing key never matches, even if an item has an empty GroupAbbrNo.
			If target.GroupAbbrNo Is Nothing OrElse target.GroupAbbrNo.Equals("") Then
				Return False
			End If

			For i As Integer = 0 To (Me.Count - 1) Step 1
				' Only GroupAbbrNo is compared, and the first match ends the search.
				If target.GroupAbbrNo.Equals(Me(i).GroupAbbrNo) Then
					Return True
				End If
			Next i

			Return False
		End Function
#End Region

	End Class

End Namespace
