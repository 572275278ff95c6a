' Same shape as the list-based EnableFunctionInfo record, but the function states come in a single
' CFunctionBitStatus object, serialized under the type name EnableFunctionInfo2.
Namespace AdminInfo
	<System.Xml.Serialization.XmlType(TypeName:="EnableFunctionInfo2")> _
	Public Class CEnableFunctionInfo2

		Private myDeviceSerialNumber As String = String.Empty
		Public Property DeviceSerialNumber() As String
			Get
				Return myDeviceSerialNumber
			End Get
			Set(ByVal value As String)
				myDeviceSerialNumber = value
			End Set
		End Property

		Private myFunctionBitStatus As New EnableFunctionInfo.CFunctionBitStatus
		Public Property FunctionBitStatus() As EnableFunctionInfo.CFunctionBitStatus
			Get
				Return myFunctionBitStatus
			End Get
			Set(ByVal value As EnableFunctionInfo.CFunctionBitStatus)
				myFunctionBitStatus = value
			End Set
		End Property

		''' <summary>
		''' The serial string is assigned directly because strings are immutable. The bit status
		''' gets its own Copy.
		''' </summary>
		Public Function Copy() As CEnableFunctionInfo2
			Dim objInfo As New CEnableFunctionInfo2

			With objInfo
				.DeviceSerialNumber = Me.DeviceSerialNumber
				.FunctionBitStatus = Me.FunctionBitStatus.Copy
			End With

			Copy = objInfo
		End Function

		''' <summary>
		''' Checks the serial number ordinally before the bit status and returns False at the first
		''' mismatch. objInfo must not be Nothing.
		''' </summary>
		Public Function Equals(ByVal objInfo As CEnableFunctionInfo2) As Boolean
			With objInfo
				If Not (Me.DeviceSerialNumber.Equals(.DeviceSerialNumber)) Then
					Return False
				End If
				If Not (Me.FunctionBitStatus.Equals(.FunctionBitStatus)) Then
					Return False
				End If
			End With

			Return True
		End Function

	End Class
End Namespace
