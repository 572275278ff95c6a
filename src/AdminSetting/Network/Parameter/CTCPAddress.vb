' Holds the TCP/IP address settings serialized under the XML type name Address: how the address is
' obtained, an auto-configuration list, and the address, subnet mask and gateway as text. A new
' object is set to automatic with empty addresses. Copy duplicates the auto-configuration list
' through its own Copy, and Equals compares the five properties in order, stopping at the first
' difference.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
	<XmlType(TypeName:="Address")> _
    Public Class CTCPAddress


#Region "Public property"

        Private myIpDefinitionMethod As String
		''' <summary>
		''' The setter does not restrict IpDefinitionMethod to these two values; the constructor
		''' picks Auto.
		''' </summary>
		Public Const IpDefinitionMethod_Direct As String = "Direct"
		Public Const IpDefinitionMethod_Auto As String = "Auto"
		Public Property IpDefinitionMethod() As String
			Get
				Return myIpDefinitionMethod
			End Get
			Set(ByVal Value As String)
				myIpDefinitionMethod = Value
			End Set
		End Property
        Private myAutoConfigList As CAutoConfigList
        Public Property AutoConfigList As CAutoConfigList
            Get
                Return myAutoConfigList
            End Get
            Set(value As CAutoConfigList)
                myAutoConfigList = value
            End Set
        End Property

        Private myIpAddress As String
		Public Property IpAddress() As String
			Get
				Return myIpAddress
			End Get
			Set(ByVal Value As String)
				myIpAddress = Value
			End Set
		End Property

		Private mySubnetmask As String
		Public Property Subnetmask() As String
			Get
				Return mySubnetmask
			End Get
			Set(ByVal Value As String)
				mySubnetmask = Value
			End Set
		End Property

		Private myGateway As String
		Public Property Gateway() As String
			Get
				Return myGateway
			End Get
			Set(ByVal Value As String)
				myGateway = Value
			End Set
		End Property
#End Region

		Public Sub New()
            myIpDefinitionMethod = CTCPAddress.IpDefinitionMethod_Auto
            ' Created here so Copy and Equals can call into the list directly; setting
            ' AutoConfigList to Nothing makes both of them throw.
            myAutoConfigList = New CAutoConfigList
            myIpAddress = String.Empty
			mySubnetmask = String.Empty
			myGateway = String.Empty
		End Sub

		Public Function Copy() As CTCPAddress
            Dim objInfo As CTCPAddress = New CTCPAddress

            With objInfo
                .IpDefinitionMethod = Me.IpDefinitionMethod
                .AutoConfigList = Me.AutoConfigList.Copy
                .IpAddress = Me.IpAddress
                .Subnetmask = Me.Subnetmask
                .Gateway = Me.Gateway
            End With

            Return objInfo
        End Function

		''' <summary>
		''' String properties compare ordinally and case-sensitively, so "Auto" and "auto" differ. A
		''' Nothing argument raises NullReferenceException instead of returning False.
		''' </summary>
		Public Function Equals(ByVal objInfo As CTCPAddress) As Boolean
            With objInfo
                If Me.IpDefinitionMethod.Equals(.IpDefinitionMethod) = False Then Return False
                If Me.AutoConfigList.Equals(.AutoConfigList) = False Then Return False
                If Me.IpAddress.Equals(.IpAddress) = False Then Return False
                If Me.Subnetmask.Equals(.Subnetmask) = False Then Return False
                If Me.Gateway.Equals(.Gateway) = False Then Return False
            End With

            Return True
        End Function

	End Class
End Namespace
