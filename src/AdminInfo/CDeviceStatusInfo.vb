' Holds the device's printer, scanner, system, power and temporary-rescue status objects as one
' XML-serializable snapshot under the DataObjectV42.Device.AdminInfo namespace. Each part starts
' as a fresh instance, so a new snapshot can be used without setup. Copy builds a new snapshot
' from each part's own Copy. Equals compares the parts one by one through their own Equals.
Namespace AdminInfo
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo")> _
	Public Class CDeviceStatusInfo

		''' <summary>
		''' Created with New so the getter returns an object before anything is assigned. The setter
		''' accepts any value, including Nothing, and Copy and Equals would then dereference it.
		''' </summary>
		Private myPrinterStatus As New Status.CPrinterStatus
		Public Property PrinterStatus() As Status.CPrinterStatus
			Get
				Return myPrinterStatus
			End Get
			Set(ByVal value As Status.CPrinterStatus)
				myPrinterStatus = value
			End Set
		End Property

		Private myScannerStatus As New Status.CScannerStatus
		Public Property ScannerStatus() As Status.CScannerStatus
			Get
				Return myScannerStatus
			End Get
			Set(ByVal value As Status.CScannerStatus)
				myScannerStatus = value
			End Set
		End Property

		Private mySystemStatus As New Status.CSystemStatus
		Public Property SystemStatus() As Status.CSystemStatus
			Get
				Return mySystemStatus
			End Get
			Set(ByVal value As Status.CSystemStatus)
				mySystemStatus = value
			End Set
		End Property

		Private myPowerStatus As New Status.CPowerStatus
		Public Property PowerStatus() As Status.CPowerStatus
			Get
				Return myPowerStatus
			End Get
			Set(ByVal value As Status.CPowerStatus)
				myPowerStatus = value
			End Set
		End Property

		Private myTemporaryRescue As New Status.CTemporaryRescue
		Public Property TemporaryRescue() As Status.CTemporaryRescue
			Get
				Return myTemporaryRescue
			End Get
			Set(ByVal value As Status.CTemporaryRescue)
				myTemporaryRescue = value
			End Set
		End Property

		''' <summary>
		''' Each part is replaced through its setter with that part's Copy result, instead of
		''' sharing the original's reference.
		''' </summary>
		Public Function Copy() As CDeviceStatusInfo
			Dim objInfo As New CDeviceStatusInfo

			With objInfo
				.PrinterStatus = Me.PrinterStatus.Copy
				.ScannerStatus = Me.ScannerStatus.Copy
				.SystemStatus = Me.SystemStatus.Copy
				.PowerStatus = Me.PowerStatus.Copy
				.TemporaryRescue = Me.TemporaryRescue.Copy
			End With

			Copy = objInfo
		End Function

		''' <summary>
		''' Stops at the first part that differs. objInfo must not be Nothing, because its members
		''' are read without a check.
		''' </summary>
		Public Function Equals(ByVal objInfo As CDeviceStatusInfo) As Boolean
			With objInfo
				If Not (Me.PrinterStatus.Equals(.PrinterStatus)) Then
					Return False
				End If
				If Not (Me.ScannerStatus.Equals(.ScannerStatus)) Then
					Return False
				End If
				If Not (Me.SystemStatus.Equals(.SystemStatus)) Then
					Return False
				End If
				If Not (Me.PowerStatus.Equals(.PowerStatus)) Then
					Return False
				End If
				If Not (Me.TemporaryRescue.Equals(.TemporaryRescue)) Then
					Return False
				End If
			End With

			Return True
		End Function

	End Class
End Namespace
