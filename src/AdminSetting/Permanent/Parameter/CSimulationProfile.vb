Namespace AdminSetting.Permanent.Parameter
	Public Class CSimulationProfile

		''' <summary>
		''' Starts empty rather than Nothing, so Equals works on a new instance. The setter accepts
		''' Nothing, which then makes Equals throw.
		''' </summary>
		Private myProfileID As String = ""
		Public Property ProfileID() As String
			Get
				Return Me.myProfileID
			End Get
			Set(ByVal Value As String)
				Me.myProfileID = Value
			End Set
		End Property

		Public Sub New()

		End Sub

		''' <summary>
		''' The new instance shares the ProfileID string, which is harmless because strings are
		''' immutable.
		''' </summary>
		Public Function Copy() As CSimulationProfile
			Dim tmp As New CSimulationProfile

			With tmp
				.ProfileID = Me.ProfileID
			End With

			Copy = tmp
		End Function

		''' <summary>
		''' Compares ProfileID ordinally. objInfo and this ProfileID must not be Nothing.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CSimulationProfile) As Boolean
			With objInfo
				If Not Me.ProfileID.Equals(.ProfileID) Then Return False
			End With

			Return True
		End Function

	End Class

End Namespace
