Imports System
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter

    ''' <summary> Low Power Mode Night Rules </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2006/08/08	</Created>
    '''--------------------------------------------------------------------------------
	<XmlType(TypeName:="LowPower")> _
	Public Class CLowPower

		''' <summary>Value[time]</summary>
		Private myValue As String = ""

		''' <summary>
		''' XmlType makes the serializer use LowPower as this type's XML name instead of CLowPower.
		''' Value starts empty.
		''' </summary>
		Public Sub New()
		End Sub

		''' <summary>
		''' create this clone
		''' </summary>
		Public Function Copy() As CLowPower
			Dim objCopyto As New CLowPower

			' assign values
			With objCopyto
				.Value = Me.Value
			End With

			' return value
			Return objCopyto
		End Function

		''' <summary>
		''' compare all values
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CLowPower) As Boolean
			With objInfo
				If Not Me.Value.Equals(.Value) Then
					Return False
				End If
			End With
			Return True
		End Function

		' class properties
		'---------------------------------------------------------------------------------------------------------
		''' <summary> Value[min : 1 msec] </summary>
		Public Property Value() As String
			Get
				Return myValue
			End Get
			Set(ByVal value As String)
				myValue = value
			End Set
		End Property

		Public Function DispValue() As String
			' Empty, Nothing or non-numeric text displays as "0". Numeric text is returned as
			' stored, without trimming or reformatting.
			If IsNumeric(myValue) = False Then
				Return "0"
			Else
				Return myValue.ToString
			End If
		End Function

    End Class
End Namespace
