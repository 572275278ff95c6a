' Stores a consumable's forecast end date as separate year, month and day strings. Copy duplicates
' all three, and Equals compares them in that order.
Namespace AdminInfo.Comsumable
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Comsumable")> _
	Public Class CEndForecast

		''' <summary>
		''' No parsing or range check is done, so "05" and "5" for the same month make two forecasts
		''' unequal.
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

		Public Function Copy() As CEndForecast
			Dim objInfo As New CEndForecast
			With objInfo
				.Year = Me.Year
				.Month = Me.Month
				.Day = Me.Day
			End With
			Copy = objInfo
		End Function

		''' <summary>
		''' objInfo must not be Nothing. The first differing part returns False.
		''' </summary>
		Public Function Equals(ByVal objInfo As CEndForecast) As Boolean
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
