' Holds a validity window: a start time and an end time, both CCommonTime objects from the device
' common namespace, plus a Period string, serialized in the DataObjectV42 parameter namespace.
' Copy clones both times through CCommonTime.Copy, and Equals compares the start, then the end,
' then the period.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.Network.Parameter")> _
    Public Class CValidity


#Region "Public property"
		Private myStartDateTime As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
		Public Property StartDateTime() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
			Get
				Return myStartDateTime
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime)
				myStartDateTime = Value
			End Set
		End Property

		Private myEndDateTime As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
		Public Property EndDateTime() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
			Get
				Return myEndDateTime
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime)
				myEndDateTime = Value
			End Set
		End Property

		Private myPeriod As String
		Public Property Period() As String
			Get
				Return myPeriod
			End Get
			Set(ByVal Value As String)
				myPeriod = Value
			End Set
		End Property
#End Region

		Public Sub New()
			' Both times are created here so Copy and Equals can call into them; a time set to
			' Nothing makes either method throw NullReferenceException.
			myStartDateTime = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
			myEndDateTime = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
			myPeriod = String.Empty
		End Sub

		Public Function Copy() As CValidity
			Dim objInfo As CValidity = New CValidity
			With objInfo
				.StartDateTime = Me.StartDateTime.Copy
				.EndDateTime = Me.EndDateTime.Copy
				.Period = Me.Period
			End With
			Return objInfo
		End Function

		''' <summary>
		''' The times are compared with CCommonTime's own Equals and Period is compared ordinally;
		''' the first mismatch returns False.
		''' </summary>
		Public Function Equals(ByVal objInfo As CValidity) As Boolean
			With objInfo
				If Me.StartDateTime.Equals(.StartDateTime) = False Then Return False
				If Me.EndDateTime.Equals(.EndDateTime) = False Then Return False
				If Me.Period.Equals(.Period) = False Then Return False
			End With
			Return True
		End Function

	End Class
End Namespace
