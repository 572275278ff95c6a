' Holds a notification target with the same members as CTargetIp: host network, host node,
' community name and a CTargetIpxNotifySetting, serialized in the DataObjectV42 parameter
' namespace. The two types are separate, so neither one's Copy or Equals works with the other.
' Copy clones the notify settings, and Equals compares the four properties in order.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.Network.Parameter")> _
    Public Class CTargetIpx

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
			' Created here so Copy and Equals can call into the notify settings; setting
			' NotifySetting to Nothing makes both throw NullReferenceException.
			myNotifySetting = New CTargetIpxNotifySetting
		End Sub

		''' <summary>
		''' The notify settings are cloned through their own Copy, so editing the copy's event
		''' switches leaves this target unchanged.
		''' </summary>
		Public Function Copy() As CTargetIpx
			Dim objInfo As CTargetIpx = New CTargetIpx
			With objInfo
				.HostNetwork = Me.HostNetwork
				.HostNode = Me.HostNode
				.CommunityName = Me.CommunityName
				.NotifySetting = Me.NotifySetting.Copy
			End With
			Return objInfo
		End Function

		''' <summary>
		''' Strings compare ordinally and case-sensitively, the notify settings compare field by
		''' field, and the first mismatch returns False.
		''' </summary>
		Public Function Equals(ByVal objInfo As CTargetIpx) As Boolean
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
