' Holds whether a reference level applies, as "On"/"Off" text, together with the level itself as
' text, and serializes to XML as ReferLevelSetting. IsEnableReferLevel is a Boolean view of the
' flag and is excluded from XML. Equals compares both strings exactly.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Namespace UserAuth.Parameter
	<System.Xml.Serialization.XmlType(TypeName:="ReferLevelSetting")> _
	Public Class CUserReferLevelSetting
		Private myEnableReferLevel As String
		Private myReferLevel As String

#Region "Property"
		Public Property EnableReferLevel() As String
			Get
				Return myEnableReferLevel
			End Get
			Set(ByVal Value As String)
				myEnableReferLevel = Value
			End Set
		End Property

		''' <summary>
		''' The level is kept only as text, with no numeric view; its default is "0".
		''' </summary>
		Public Property ReferLevel() As String
			Get
				Return myReferLevel
			End Get
			Set(ByVal Value As String)
				myReferLevel = Value
			End Set
		End Property
#End Region

#Region "Constructor"
		Public Sub New()
			' A new object starts disabled, as SetDefault leaves it.
			Me.myEnableReferLevel = "Off"
			Me.myReferLevel = "0"
		End Sub
#End Region

#Region "Copy"
		Public Function Copy() As CUserReferLevelSetting
			Dim obj As New CUserReferLevelSetting
			With obj
				.EnableReferLevel = Me.EnableReferLevel
				.ReferLevel = Me.ReferLevel
			End With
			Copy = obj
		End Function
#End Region

#Region "Equals"
		Public Function Equals(ByVal objInfo As CUserReferLevelSetting) As Boolean
			Dim wObj As CUserReferLevelSetting = objInfo
			' Both comparisons are exact text, so "On" and "ON" differ here even though
			' IsEnableReferLevel reads both as enabled; objInfo must not be Nothing.
			If Me.EnableReferLevel.Equals(wObj.EnableReferLevel) = False Then
				Equals = False
			ElseIf Me.ReferLevel.Equals(wObj.ReferLevel) = False Then
				Equals = False
			Else
				wObj = Nothing
				Equals = True
			End If
		End Function
#End Region

#Region "SetDefault"
		Public Sub SetDefault()
			Me.myEnableReferLevel = "Off"
			Me.myReferLevel = "0"
		End Sub
#End Region

#Region " Addition Property "
		<System.Xml.Serialization.XmlIgnore()> _
		Public Property IsEnableReferLevel() As Boolean
			Get
				' Only "Off" disables; any other text reads as enabled.
				If Me.myEnableReferLevel = "Off" Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal Value As Boolean)
				' Writes "On" or "Off", so values set through this property compare equal in
				' Equals.
				If Value = True Then
					Me.myEnableReferLevel = "On"
				Else
					Me.myEnableReferLevel = "Off"
				End If
			End Set
		End Property

#End Region

	End Class
End Namespace
