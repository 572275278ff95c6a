' Keeps a certificate's validity bounds, notBefore and notAfter, as plain strings for XML
' serialization. Copy and Equals work on both fields, and GetTerm joins them into one display
' string.
Namespace AdminInfo.Certificate
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Certificate")> _
	Public Class CCertificateInfValidity

		Private mynotBefore As String = String.Empty
		Public Property notBefore() As String
			Get
				Return mynotBefore
			End Get
			Set(ByVal Value As String)
				mynotBefore = Value
			End Set
		End Property

		Private mynotAfter As String = String.Empty
		Public Property notAfter() As String
			Get
				Return mynotAfter
			End Get
			Set(ByVal Value As String)
				mynotAfter = Value
			End Set
		End Property

		Public Function Copy() As CCertificateInfValidity
			Dim objInfo As New CCertificateInfValidity
			With objInfo
				.notBefore = Me.notBefore
				.notAfter = Me.notAfter
			End With
			Copy = objInfo
		End Function

		Public Function Equals(ByVal objInfo As CCertificateInfValidity) As Boolean
			With objInfo
				If Not (Me.notBefore.Equals(.notBefore)) Then Return False
				If Not (Me.notAfter.Equals(.notAfter)) Then Return False
			End With
			Return True
		End Function

		''' <summary>
		''' Joins the bounds with " - ": notBefore "A" and notAfter "B" give "A - B", and two empty
		''' bounds give " - ".
		''' </summary>
		Public Function GetTerm() As String
			Return mynotBefore & " - " & mynotAfter
		End Function

	End Class
End Namespace
