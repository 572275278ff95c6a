' Uses the same year, month and day string layout as CEndForecast, here for a consumable's start
' date. Copy and Equals behave the same way.
Namespace AdminInfo.Comsumable
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Comsumable")> _
	Public Class CStartDate

		''' <summary>
		''' Strings are stored without validation. An empty string is the unset value and equals
		''' only another empty string.
		''' </summary>
		Private myYear As String = String.Empty
		Public Property Year() As String
			Get
				Return myYear
			End Get
			Set(ByVal value As String)
				myYear = value
			End Set
		End Property

		Private myMonth As String = String.Empty
		Public Property Month() As String
			Get
				Return myMonth
			End Get
			Set(ByVal value As String)
				myMonth = value
			End Set
		End Property

		Private myDay As String = String.Empty
		Public Property Day() As String
			Get
				Return myDay
			End Get
			Set(ByVal value As String)
				myDay = value
			End Set
		End Property

		Public Function Copy() As CStartDate
			Dim objInfo As New CStartDate
			With objInfo
				.Year = Me.Year
				.Month = Me.Month
				.Day = Me.Day
			End With
			Copy = objInfo
		End Function

		''' <summary>
		''' Compares year, then month, then day ordinally, and stops at the first mismatch.
		''' </summary>
		Public Function Equals(ByVal objInfo As CStartDate) As Boolean
			With objInfo
				If Not (Me.Year.Equals(.Year)) Then
					Return False
				End If
				If Not (Me.Month.Equals(.Month)) Then
					Return False
				End If
				If Not (Me.Day.Equals(.Day)) Then
					Return False
				End If
			End With
			Return True
		End Function
	End Class
End Namespace
