' Groups the device's counter lists and its detail counter into one object serialized under the
' AdminInfo XML namespace. Copy builds the result through each member's own Copy, and Equals
' compares member by member. Every member is created at its declaration, so a new instance never
' holds Nothing until a setter assigns it. This includes the instance XmlSerializer creates before
' filling it.
Option Strict On

Imports System
Imports System.Xml.Serialization

Namespace AdminInfo

	<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV42.Device.AdminInfo")> _
	Public Class CDeviceCounterInfo
		Public Sub New()
		End Sub

		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CDeviceCounterInfo
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CDeviceCounterInfo()

			' プロパティの設定
			With ret
				' Each member is replaced by the result of its own Copy rather than by the same
				' reference, so how deep the copy goes depends on those types.
				.TotalCounterInfoList = TotalCounterInfoList.Copy()
				.CopyCounterInfoList = CopyCounterInfoList.Copy()
				.PrintCounterInfoList = PrintCounterInfoList.Copy()
				.ScanFaxCounterInfoList = ScanFaxCounterInfoList.Copy()
				.DetailCounterInfo = DetailCounterInfo.Copy()
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		''' <summary>
		''' Checks the five members in a fixed order and returns False at the first one whose Equals
		''' reports a difference. A Nothing argument raises NullReferenceException at the first
		''' member access, as does a member set to Nothing on this instance.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CDeviceCounterInfo) As Boolean
			With objInfo
				If Me.TotalCounterInfoList.Equals(.TotalCounterInfoList) = False Then
					Return False
				ElseIf Me.CopyCounterInfoList.Equals(.CopyCounterInfoList) = False Then
					Return False
				ElseIf Me.PrintCounterInfoList.Equals(.PrintCounterInfoList) = False Then
					Return False
				ElseIf Me.ScanFaxCounterInfoList.Equals(.ScanFaxCounterInfoList) = False Then
					Return False
				ElseIf Me.DetailCounterInfo.Equals(.DetailCounterInfo) = False Then
					Return False
				End If

			End With

			Return True
		End Function

		''' <summary>
		''' Created with New at its declaration rather than in the empty constructor, so Copy and
		''' Equals can call into it on any fresh instance.
		''' </summary>
		Private myTotalCounterInfoList As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CTotalCounterInfoList
		Public Property TotalCounterInfoList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CTotalCounterInfoList
			Get
				Return myTotalCounterInfoList
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CTotalCounterInfoList)
				myTotalCounterInfoList = Value
			End Set
		End Property
		Private myCopyCounterInfoList As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CCopyCounterInfoList
		Public Property CopyCounterInfoList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CCopyCounterInfoList
			Get
				Return myCopyCounterInfoList
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CCopyCounterInfoList)
				myCopyCounterInfoList = Value
			End Set
		End Property
		Private myPrintCounterInfoList As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CPrintCounterInfoList
		Public Property PrintCounterInfoList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CPrintCounterInfoList
			Get
				Return myPrintCounterInfoList
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CPrintCounterInfoList)
				myPrintCounterInfoList = Value
			End Set
		End Property
		Private myScanFaxCounterInfoList As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CScanFaxCounterInfoList
		Public Property ScanFaxCounterInfoList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CScanFaxCounterInfoList
			Get
				Return myScanFaxCounterInfoList
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CScanFaxCounterInfoList)
				myScanFaxCounterInfoList = Value
			End Set
		End Property
		Private myDetailCounterInfo As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CDetailCounterInfo
		Public Property DetailCounterInfo() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CDetailCounterInfo
			Get
				Return myDetailCounterInfo
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.CDetailCounterInfo)
				myDetailCounterInfo = Value
			End Set
		End Property

	End Class

End Namespace
