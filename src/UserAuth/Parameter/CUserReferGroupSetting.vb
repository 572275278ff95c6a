' Holds whether reference groups are enabled, as "On"/"Off" text, together with the list of
' groups, and serializes to XML as ReferGroupSetting. Copy and Equals pass through to the list's
' own Copy and Equals. The constructor leaves the list empty and SetDefault fills it.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Namespace UserAuth.Parameter
	<System.Xml.Serialization.XmlType(TypeName:="ReferGroupSetting")> _
	Public Class CUserReferGroupSetting
		Private myEnableReferGroup As String
		Private myReferGroupList As CUserReferGroupCollection
		Public Const MAX_COUNT As Integer = 20

#Region "Property"
		Public Property EnableReferGroup() As String
			Get
				Return myEnableReferGroup
			End Get
			Set(ByVal Value As String)
				myEnableReferGroup = Value
			End Set
		End Property

		Public Property ReferGroupList() As CUserReferGroupCollection
			Get
				Return myReferGroupList
			End Get
			Set(ByVal Value As CUserReferGroupCollection)
				myReferGroupList = Value
			End Set
		End Property
#End Region

#Region "Constructor"
		Public Sub New()
			Me.myEnableReferGroup = "Off"
			' The list starts empty; it holds groups only after SetDefault or a caller adds them.
			myReferGroupList = New CUserReferGroupCollection()

		End Sub
#End Region

#Region "Copy"
		Public Function Copy() As CUserReferGroupSetting
			Dim obj As New CUserReferGroupSetting
			With obj
				.EnableReferGroup = Me.EnableReferGroup
				' Copies the list deeply, so changing a group in the copy leaves this object
				' unchanged.
				.ReferGroupList = Me.ReferGroupList.Copy()
			End With
			Copy = obj
		End Function
#End Region

#Region "Equals"
		Public Function Equals(ByVal objInfo As CUserReferGroupSetting) As Boolean
			Dim wObj As CUserReferGroupSetting = objInfo
			' The flag is compared as exact text; objInfo must not be Nothing, since it is used
			' before the list comparison.
			If Me.EnableReferGroup.Equals(wObj.EnableReferGroup) = False Then
				Equals = False
			ElseIf Me.ReferGroupList.Equals(wObj.ReferGroupList) = False Then
				Equals = False
			Else
				wObj = Nothing
				Equals = True
			End If
		End Function
#End Region

#Region "SetDefault"
		Public Sub SetDefault()
			Me.myEnableReferGroup = "Off"
			' The list is not cleared first: a new object reaches 20 groups after one call and 40
			' after a second.
			Me.myReferGroupList.SetDefault()
		End Sub
#End Region

#Region " Addition Property"
		<System.Xml.Serialization.XmlIgnore()> _
		Public Property IsEnableReferGroup() As Boolean
			Get
				' Any text other than "Off", including an empty string, reads as enabled.
				If Me.myEnableReferGroup = "Off" Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal Value As Boolean)
				If Value = True Then
					Me.myEnableReferGroup = "On"
				Else
					Me.myEnableReferGroup = "Off"
				End If
			End Set
		End Property
#End Region

    End Class
End Namespace
