' Groups a user's reference level setting and reference group setting into one object. Copy,
' Equals and SetDefault each pass through to both parts in turn. The constructor creates both
' parts, and each of these methods relies on them not being Nothing.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Namespace UserAuth.Parameter
	Public Class CUserReferLicence
		Private myReferLevelSetting As CUserReferLevelSetting
		Private myReferGroupSetting As CUserReferGroupSetting

		Public Property ReferLevelSetting() As CUserReferLevelSetting
			Get
				Return myReferLevelSetting
			End Get
			Set(ByVal Value As CUserReferLevelSetting)
				myReferLevelSetting = Value
			End Set
		End Property

		Public Property ReferGroupSetting() As CUserReferGroupSetting
			Get
				Return myReferGroupSetting
			End Get
			Set(ByVal Value As CUserReferGroupSetting)
				myReferGroupSetting = Value
			End Set
		End Property

#Region "Constructor"
		''' <summary>
		''' Both parts are created here so Copy, Equals and SetDefault can use them; setting either
		''' property to Nothing makes those methods throw.
		''' </summary>
		Public Sub New()
			myReferLevelSetting = New CUserReferLevelSetting()
			myReferGroupSetting = New CUserReferGroupSetting()
		End Sub
#End Region

#Region "Copy"
		Public Function Copy() As CUserReferLicence
			Dim obj As New CUserReferLicence
			With obj
				' Each part copies itself, which includes a deep copy of the group list.
				.ReferLevelSetting = Me.ReferLevelSetting.Copy()
				.ReferGroupSetting = Me.ReferGroupSetting.Copy()
			End With
			Copy = obj
		End Function
#End Region

#Region "Equals"
		Public Function Equals(ByVal objInfo As CUserReferLicence) As Boolean
			Dim wObj As CUserReferLicence = objInfo
			' The level setting is compared first; the group list is checked only when the levels
			' match.
			If Me.ReferLevelSetting.Equals(wObj.ReferLevelSetting) = False Then
				Equals = False
			ElseIf Me.ReferGroupSetting.Equals(wObj.ReferGroupSetting) = False Then
				Equals = False
			Else
				wObj = Nothing
				Equals = True
			End If
		End Function
#End Region

#Region "SetDefault"
		Public Sub SetDefault()
			myReferLevelSetting.SetDefault()
			' This appends 20 groups to the existing list each time it is called.
			myReferGroupSetting.SetDefault()
		End Sub
#End Region

	End Class
End Namespace
