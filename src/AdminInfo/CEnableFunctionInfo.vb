' Pairs a device serial number with a list of function statuses for XML serialization, written
' under the type name EnableFunctionInfo. Copy and Equals work field by field and hand the list to
' its own Copy and Equals.
Namespace AdminInfo
	<System.Xml.Serialization.XmlType(TypeName:="EnableFunctionInfo")> _
 Public Class CEnableFunctionInfo

		Private myDeviceSerialNumber As String = String.Empty
		Public Property DeviceSerialNumber() As String
			Get
				Return myDeviceSerialNumber
			End Get
			Set(ByVal value As String)
				myDeviceSerialNumber = value
			End Set
		End Property

		Private myFunctionStatusList As New EnableFunctionInfo.CFunctionStatusList()
		''' <summary>
		''' Serializes as an unqualified array whose items are unqualified FunctionStatus elements
		''' of type CFunctionStatus.
		''' </summary>
		<System.Xml.Serialization.XmlArray(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
		System.Xml.Serialization.XmlArrayItem(ElementName:="FunctionStatus", Type:=GetType(EnableFunctionInfo.CFunctionStatus), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
		Public Property FunctionStatusList() As EnableFunctionInfo.CFunctionStatusList
			Get
				Return myFunctionStatusList
			End Get
			Set(ByVal value As EnableFunctionInfo.CFunctionStatusList)
				myFunctionStatusList = value
			End Set
		End Property

		Public Function Copy() As CEnableFunctionInfo
			Dim objInfo As New CEnableFunctionInfo

			With objInfo
				.DeviceSerialNumber = Me.DeviceSerialNumber
				.FunctionStatusList = Me.FunctionStatusList.Copy
			End With

			Copy = objInfo
		End Function

		''' <summary>
		''' Serial numbers are compared with String.Equals, which is ordinal and case-sensitive, so
		''' "ab" and "AB" differ. A Nothing serial number on this instance throws.
		''' </summary>
		Public Function Equals(ByVal objInfo As CEnableFunctionInfo) As Boolean
			With objInfo
				If Not (Me.DeviceSerialNumber.Equals(.DeviceSerialNumber)) Then
					Return False
				End If
				If Not (Me.FunctionStatusList.Equals(.FunctionStatusList)) Then
					Return False
				End If
			End With

			Return True
		End Function

	End Class
End Namespace
