Option Strict On

Imports System
Imports System.Xml.Serialization

Namespace AdminInfo

	''' <summary>
	''' Holds the status of the trays, Adf, Platen, KeyDevice, Hdd, toner and Rds. All members are
	''' created at declaration, so none is Nothing until a setter assigns it.
	''' </summary>
	<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV42.Device.AdminInfo")> _
	Public Class CDevicePartStatus
		''' <summary>
		''' The empty constructor still matters: XmlSerializer needs a public parameterless
		''' constructor, and the field initializers below run before this body, so each of the eight
		''' members already holds a new instance when New returns.
		''' </summary>
		Public Sub New()
		End Sub

		''' <summary>
		''' Builds a fresh instance, then overwrites its eight initializer-created members with each
		''' member's own Copy result, so the objects made by ret's initializers are dropped; how
		''' deep the result goes depends on those member Copy methods.
		''' </summary>
		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CDevicePartStatus
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CDevicePartStatus()

			' プロパティの設定
			With ret
				' Every member goes through its own Copy instead of having its reference assigned.
				' All eight members must be non-Nothing, or Copy throws NullReferenceException.
				.FeedTrayStatusList = FeedTrayStatusList.Copy()
				.OutputTrayStatusList = OutputTrayStatusList.Copy()
				.Adf = Adf.Copy()
				.Platen = Platen.Copy()
				.KeyDevice = KeyDevice.Copy()
				.Hdd = Hdd.Copy()
				.TonerStatusList = TonerStatusList.Copy()
				' Rds comes last, matching declaration order; the order does not change the
				' result, but a member left out here would keep ret's fresh default object instead
				' of this instance's value.
				.Rds = Rds.Copy()
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		''' <summary>
		''' Members are checked in declaration order, and the first mismatch returns False. objInfo
		''' must not be Nothing. A new property must be added here and in Copy, or instances that
		''' differ in it would still compare equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CDevicePartStatus) As Boolean
			' Because this overload takes a CDevicePartStatus, a call whose argument is typed as
			' Object binds to the inherited Object.Equals instead, which this class does not
			' override and which therefore compares references.
			With objInfo
				' Each test hands off to the member's own Equals; for example, two instances that
				' differ only in Rds pass the first seven tests and return False at the last
				' branch. A member set to Nothing on Me throws here.
				If Me.FeedTrayStatusList.Equals(.FeedTrayStatusList) = False Then
					Return False
				ElseIf Me.OutputTrayStatusList.Equals(.OutputTrayStatusList) = False Then
					Return False
				ElseIf Me.Adf.Equals(.Adf) = False Then
					Return False
				ElseIf Me.Platen.Equals(.Platen) = False Then
					Return False
				ElseIf Me.KeyDevice.Equals(.KeyDevice) = False Then
					Return False
				ElseIf Me.Hdd.Equals(.Hdd) = False Then
					Return False
				ElseIf Me.TonerStatusList.Equals(.TonerStatusList) = False Then
					Return False
				ElseIf Me.Rds.Equals(.Rds) = False Then
					Return False
				End If

			End With

			' Reached only when all eight member comparisons reported equality.
			Return True
		End Function

		''' <summary>
		''' Each backing field is created by its initializer; the setter stores the given reference
		''' as is, with no copy and no Nothing check, so a caller that keeps the assigned object
		''' shares it with this instance.
		''' </summary>
		Private myFeedTrayStatusList As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CFeedTrayStatusList
		Public Property FeedTrayStatusList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CFeedTrayStatusList
			Get
				Return myFeedTrayStatusList
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CFeedTrayStatusList)
				myFeedTrayStatusList = Value
			End Set
		End Property
		Private myOutputTrayStatusList As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.COutputTrayStatusList
		Public Property OutputTrayStatusList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.COutputTrayStatusList
			Get
				Return myOutputTrayStatusList
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.COutputTrayStatusList)
				myOutputTrayStatusList = Value
			End Set
		End Property
		Private myAdf As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CAdfStatus
		Public Property Adf() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CAdfStatus
			Get
				Return myAdf
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CAdfStatus)
				myAdf = Value
			End Set
		End Property
		Private myPlaten As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CPlaten
		Public Property Platen() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CPlaten
			Get
				Return myPlaten
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CPlaten)
				myPlaten = Value
			End Set
		End Property
		Private myKeyDevice As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CKeyDevice
		Public Property KeyDevice() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CKeyDevice
			Get
				Return myKeyDevice
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CKeyDevice)
				myKeyDevice = Value
			End Set
		End Property
		Private myHdd As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CHdd
		Public Property Hdd() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CHdd
			Get
				Return myHdd
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CHdd)
				myHdd = Value
			End Set
		End Property
		Private myTonerStatusList As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CTonerStatusList
		Public Property TonerStatusList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CTonerStatusList
			Get
				Return myTonerStatusList
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CTonerStatusList)
				myTonerStatusList = Value
			End Set
		End Property
		Private myRds As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CRds
		''' <summary>
		''' Like the other seven properties, this public read/write property is written and read by
		''' XmlSerializer under its own name by default, while the private field behind it is not
		''' serialized.
		''' </summary>
		Public Property Rds() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CRds
			Get
				Return myRds
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.PartStatus.CRds)
				myRds = Value
			End Set
		End Property

	End Class

End Namespace
