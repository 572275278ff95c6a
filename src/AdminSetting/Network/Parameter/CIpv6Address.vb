' Holds one IPv6 interface setting as text so XmlSerializer can read and write it under the type
' name Ipv6Address, with the Auto flag in an element named Auto. The two on/off switches are kept
' as the strings "On" and "Off". IsAuto and IsDhcp turn them into Booleans for callers and are
' kept out of XML, so only the string forms are serialized. Copy and Equals both walk the same six
' fields, so a new field has to be added to the constructor, Copy and Equals together.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="Ipv6Address")> _
    Public Class CIpv6Address

#Region "Public property"
        ''' <summary>
        ''' The Boolean setters below only ever write these two spellings, but XML input may carry
        ''' any text, and the two getters treat unknown text differently.
        ''' </summary>
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        Private myAuto As String
        <XmlElement(ElementName:="Auto")> Public Property AutoInfo() As String
            Get
                Return myAuto
            End Get
            Set(ByVal Value As String)
                myAuto = Value
            End Set
        End Property

        Private myGlobalAddress As String
        Public Property GlobalAddress() As String
            Get
                Return myGlobalAddress
            End Get
            Set(ByVal Value As String)
                myGlobalAddress = Value
            End Set
        End Property


        Private myDhcp As String
        Public Property Dhcp() As String
            Get
                Return myDhcp
            End Get
            Set(ByVal Value As String)
                myDhcp = Value
            End Set
        End Property

        Private myPrefixLength As String
        Public Property PrefixLength() As String
            Get
                Return myPrefixLength
            End Get
            Set(ByVal Value As String)
                myPrefixLength = Value
            End Set
        End Property

        Private myLinkLocalAddress As String
        Public Property LinkLocalAddress() As String
            Get
                Return myLinkLocalAddress
            End Get
            Set(ByVal Value As String)
                myLinkLocalAddress = Value
            End Set
        End Property

        Private myGatewayAddress As String
        Public Property GatewayAddress() As String
            Get
                Return myGatewayAddress
            End Get
            Set(ByVal Value As String)
                myGatewayAddress = Value
            End Set
        End Property
#End Region
        ''' <summary>
        ''' A new object has automatic addressing on and DHCP off. Every address field starts empty
        ''' rather than Nothing, so Equals can call String.Equals on each one without a null check.
        ''' </summary>
        Public Sub New()
            myAuto = CIpv6Address.COMMON_ON
			myDhcp = CIpv6Address.COMMON_OFF
            myGlobalAddress = String.Empty
            myPrefixLength = String.Empty
            myLinkLocalAddress = String.Empty
            myGatewayAddress = String.Empty
        End Sub

        ''' <summary>
        ''' Strings are immutable, so assigning each field gives an independent copy: later changes
        ''' to one object's properties never show in the other.
        ''' </summary>
        Public Function Copy() As CIpv6Address
            Dim objInfo As CIpv6Address = New CIpv6Address

            With objInfo
                .AutoInfo = Me.AutoInfo
                .Dhcp = Me.Dhcp
                .GlobalAddress = Me.GlobalAddress
                .PrefixLength = Me.PrefixLength
                .LinkLocalAddress = Me.LinkLocalAddress
                .GatewayAddress = Me.GatewayAddress
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' The comparison is ordinal and case-sensitive and stops at the first field that differs;
        ''' for example, AutoInfo "On" against "on" returns False. A Nothing argument, or a field on
        ''' this instance set to Nothing, raises NullReferenceException instead of returning False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CIpv6Address) As Boolean
            With objInfo
                If Me.AutoInfo.Equals(.AutoInfo) = False Then Return False
                If Me.Dhcp.Equals(.Dhcp) = False Then Return False
                If Me.GlobalAddress.Equals(.GlobalAddress) = False Then Return False
                If Me.PrefixLength.Equals(.PrefixLength) = False Then Return False
                If Me.LinkLocalAddress.Equals(.LinkLocalAddress) = False Then Return False
                If Me.GatewayAddress.Equals(.GatewayAddress) = False Then Return False
            End With

            Return True
        End Function
    
<XmlIgnore()> _
Public Property IsAuto() As Boolean
	Get
        ' Only the exact text "Off" counts as false. "On", "", Nothing and "off" all read as True,
        ' so unknown values lean toward automatic.
        If myAuto = CIpv6Address.COMMON_OFF Then
				Return False
			End If

			Return True

	End Get
	Set(ByVal value As Boolean)
        If value Then
            myAuto = CIpv6Address.COMMON_ON
        Else
            myAuto = CIpv6Address.COMMON_OFF
        End If
End Set
End Property
<XmlIgnore()> _
Public Property IsDhcp() As Boolean
		Get
			' Unlike IsAuto, a missing value is normalized to "Off" and written back. Reading this
			' property can therefore change Dhcp and what Equals and serialization see afterwards.
			If myDhcp = Nothing OrElse myDhcp.Length = 0 Then myDhcp = CIpv6Address.COMMON_OFF

			' Only the exact text "On" is true; "ON" or "Yes" returns False and leaves the field
			' as it was.
			If myDhcp = CIpv6Address.COMMON_ON Then
				Return True
            End If
            Return False
		End Get
		Set(ByVal value As Boolean)
			If value Then
				myDhcp = CIpv6Address.COMMON_ON
			Else
				myDhcp = CIpv6Address.COMMON_OFF
			End If
		End Set
	End Property
	End Class
End Namespace
