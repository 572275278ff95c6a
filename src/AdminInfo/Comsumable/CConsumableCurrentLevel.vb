' Records a consumable's current level as two strings, LevelPer and LevelState, with
' field-by-field Copy and Equals.
Namespace AdminInfo.Comsumable
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Comsumable")> _
	Public Class CConsumableCurrentLevel

		''' <summary>
		''' Kept as text, not a number, so "50" and "50.0" count as different levels in Equals.
		''' </summary>
		Private myLevelPer As String = String.Empty
		Public Property LevelPer() As String
			Get
				Return myLevelPer
			End Get
			Set(ByVal value As String)
				myLevelPer = value
			End Set
		End Property

		Private myLevelState As String = String.Empty
		Public Property LevelState() As String
			Get
				Return myLevelState
			End Get
			Set(ByVal value As String)
				myLevelState = value
			End Set
		End Property

		Public Function Copy() As CConsumableCurrentLevel
			Dim objInfo As New CConsumableCurrentLevel
			With objInfo
				.LevelPer = Me.LevelPer
				.LevelState = Me.LevelState
			End With
			Copy = objInfo
		End Function

		''' <summary>
		''' Compares LevelPer before LevelState, ordinally, and returns False at the first
		''' difference.
		''' </summary>
		Public Function Equals(ByVal objInfo As CConsumableCurrentLevel) As Boolean
			With objInfo
				If Not (Me.LevelPer.Equals(.LevelPer)) Then
					Return False
				End If
				If Not (Me.LevelState.Equals(.LevelState)) Then
					Return False
				End If
			End With
			Return True
		End Function

	End Class
End Namespace
