' Describes one consumable: name, type and colour as strings, plus current level, start date and
' end forecast as nested objects. Copy assigns the strings directly and calls Copy on the three
' nested objects, each of which builds a new instance. Equals runs through the fields in
' declaration order, uses each nested type's own Equals, and returns False at the first
' difference.
Namespace AdminInfo.Comsumable
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Comsumable")> _
	Public Class CConsumable

		Private myName As String = String.Empty
		Public Property Name() As String
			Get
				Return myName
			End Get
			Set(ByVal value As String)
				myName = value
			End Set
		End Property

		''' <summary>
		''' The nested objects are created with New so a fresh consumable can be read, copied and
		''' compared without assigning them first.
		''' </summary>
		Private myCurrentLevel As New CConsumableCurrentLevel
		Public Property CurrentLevel() As CConsumableCurrentLevel
			Get
				Return myCurrentLevel
			End Get
			Set(ByVal value As CConsumableCurrentLevel)
				myCurrentLevel = value
			End Set
		End Property

		Private myStartDate As New CStartDate
		Public Property StartDate() As CStartDate
			Get
				Return myStartDate
			End Get
			Set(ByVal value As CStartDate)
				myStartDate = value
			End Set
		End Property

		Private myEndForecast As New CEndForecast
		Public Property EndForecast() As CEndForecast
			Get
				Return myEndForecast
			End Get
			Set(ByVal value As CEndForecast)
				myEndForecast = value
			End Set
		End Property

		Private myType As String = String.Empty
		Public Property Type() As String
			Get
				Return myType
			End Get
			Set(ByVal value As String)
				myType = value
			End Set
		End Property

		Private myColor As String = String.Empty
		Public Property Color() As String
			Get
				Return myColor
			End Get
			Set(ByVal value As String)
				myColor = value
			End Set
		End Property

		Public Function Copy() As CConsumable
			Dim objInfo As New CConsumable

			With objInfo
				.Name = Me.Name
				.CurrentLevel = Me.CurrentLevel.Copy
				.StartDate = Me.StartDate.Copy
				.EndForecast = Me.EndForecast.Copy
				.Type = Me.Type
				.Color = Me.Color
			End With

			Copy = objInfo
		End Function

		''' <summary>
		''' objInfo must not be Nothing, because its members are read without a check.
		''' </summary>
		Public Function Equals(ByVal objInfo As CConsumable) As Boolean
			With objInfo
				If Not (Me.Name.Equals(.Name)) Then
					Return False
				End If
				If Not (Me.CurrentLevel.Equals(.CurrentLevel)) Then
					Return False
				End If
				If Not (Me.StartDate.Equals(.StartDate)) Then
					Return False
				End If
				If Not (Me.EndForecast.Equals(.EndForecast)) Then
					Return False
				End If
				If Not (Me.Type.Equals(.Type)) Then
					Return False
				End If
				If Not (Me.Color.Equals(.Color)) Then
					Return False
				End If
			End With

			Return True
		End Function

	End Class
End Namespace
