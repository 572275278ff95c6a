' Holds one notification target, made of a host network, a host node and a community name as text,
' plus a CTargetIpxNotifySetting of per-event switches, serialized in the DataObjectV42 parameter
' namespace. It is the element type held by CTargetIpList. Its members match CTargetIpx, including
' the shared notify-setting type.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.Network.Parameter")> _
    Public Class CTargetIp

#Region "Public property"
		Private myHostNetwork As String
		Public Property HostNetwork() As String
			Get
				Return myHostNetwork
			End Get
			Set(ByVal Value As String)
				myHostNetwork = Value
			End Set
		End Property

		Private myHostNode As String
		Public Property HostNode() As String
			Get
				Return myHostNode
			End Get
			Set(ByVal Value As String)
				myHostNode = Value
			End Set
		End Property

		Private myCommunityName As String
		Public Property CommunityName() As String
			Get
				Return myCommunityName
			End Get
			Set(ByVal Value As String)
				myCommunityName = Value
			End Set
		End Property

		Private myNotifySetting As CTargetIpxNotifySetting
		Public Property NotifySetting() As CTargetIpxNotifySetting
			Get
				Return myNotifySetting
			End Get
			Set(ByVal Value As CTargetIpxNotifySetting)
				myNotifySetting = Value
			End Set
		End Property
#End Region

		Public Sub New()
			myHostNetwork = String.Empty
			myHostNode = String.Empty
			myCommunityName = String.Empty
			' Each target gets its own notify-setting object so Copy and Equals can call into it,
			' and Copy builds a separate one rather than sharing the reference.
			myNotifySetting = New CTargetIpxNotifySetting
		End Sub

		Public Function Copy() As CTargetIp
			Dim objInfo As CTargetIp = New CTargetIp
			With objInfo
				.HostNetwork = Me.HostNetwork
				.HostNode = Me.HostNode
				.CommunityName = Me.CommunityName
				.NotifySetting = Me.NotifySetting.Copy
			End With
			Return objInfo
		End Function

		''' <summary>
		''' Strings compare ordinally, the notify settings compare through their own field-by-field
		''' Equals, and the first mismatch returns False.
		''' </summary>
		Public Function Equals(ByVal objInfo As CTargetIp) As Boolean
			With objInfo
				If Me.HostNetwork.Equals(.HostNetwork) = False Then Return False
				If Me.HostNode.Equals(.HostNode) = False Then Return False
				If Me.CommunityName.Equals(.CommunityName) = False Then Return False
				If Me.NotifySetting.Equals(.NotifySetting) = False Then Return False
			End With
			Return True
		End Function

	End Class
End Namespace
