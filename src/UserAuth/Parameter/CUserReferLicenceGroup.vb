' Holds one reference group entry: its number as text and an "On"/"Off" enable flag. It serializes
' to XML as ReferLicenceGroup. IsEnable is a Boolean view of the flag and is excluded from XML.
' Equals compares both strings exactly.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Namespace UserAuth.Parameter
	<System.Xml.Serialization.XmlType(TypeName:="ReferLicenceGroup")> _
	Public Class CUserReferLicenceGroup
		Private myReferGroupNo As String
		Private myEnable As String
#Region "Property"
		Public Property ReferGroupNo() As String
			Get
				Return myReferGroupNo
			End Get
			Set(ByVal Value As String)
				myReferGroupNo = Value
			End Set
		End Property

		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal Value As String)
				myEnable = Value
			End Set
		End Property
#End Region

#Region "Constructor"
		Public Sub New()
			' Every new group is numbered "1"; the collection's SetDefault renumbers each group
			' after resetting it.
			Me.myReferGroupNo = "1"
			Me.myEnable = "Off"
		End Sub
#End Region

#Region "Copy"
		Public Function Copy() As CUserReferLicenceGroup
			Dim obj As New CUserReferLicenceGroup
			With obj
				.ReferGroupNo = Me.ReferGroupNo
				.Enable = Me.Enable
			End With
			Copy = obj
		End Function
#End Region

#Region "Equals"
		Public Function Equals(ByVal objInfo As CUserReferLicenceGroup) As Boolean
			Dim wObj As CUserReferLicenceGroup = objInfo
			' Exact text comparison: "1" and "01" are different groups here; objInfo must not be
			' Nothing.
			If (Me.ReferGroupNo.Equals(wObj.ReferGroupNo)) = False Then
				Equals = False
			ElseIf (Me.Enable.Equals(wObj.Enable)) = False Then
				Equals = False
			Else
				wObj = Nothing
				Equals = True
			End If
		End Function
#End Region

#Region "SetDefault"
		Public Sub SetDefault()
			' The number is reset to "1" as well, so a caller that needs another number must set
			' it afterwards.
			Me.myReferGroupNo = "1"
			Me.myEnable = "Off"
		End Sub
#End Region

#Region " Addition Property "
		<System.Xml.Serialization.XmlIgnore()> _
		Public Property IsEnable() As Boolean
			Get
				' Only "Off" disables; any other text, such as "" or "1", reads as enabled.
				If Me.myEnable = "Off" Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal Value As Boolean)
				If Value = True Then
					Me.myEnable = "On"
				Else
					Me.myEnable = "Off"
				End If
			End Set
		End Property
#End Region

	End Class
End Namespace
