' Holds eight fax display switches, and stores each one as the text "On" or "Off". Each switch has
' two views over one backing field: a public string property and an XmlIgnore'd Boolean property.
' The XML serializer therefore reads and writes only the strings, while code can flip a switch
' through its Boolean view. Setting IsRelay to True is seen as Relay = "On", and the reverse also
' holds. Copy and Equals walk all eight string properties, so callers can take a snapshot and
' later test it for changes.
Option Explicit On 
Option Strict On

Namespace AdminSetting.Permanent
Public Class CFaxDisplaySetting

#Region "Constant"
	''' <summary>
	''' These are the canonical values that the Boolean setters write. The Boolean getters compare
	''' against COM_ON without regard to case, so any other text reads as off.
	''' </summary>
	Private Const COM_ON As String = "On"
	Private Const COM_OFF As String = "Off"
#End Region

#Region "Variable"
	''' <summary>
	''' Every switch starts as "Off". A new instance therefore reads False on every Is* property
	''' until something is set.
	''' </summary>
	Private myClosedAreaRX As String = COM_OFF
	Private myForcedMemoryReceived As String = COM_OFF
	Private myRejectCalls As String = COM_OFF
	Private myRelay As String = COM_OFF
	Private myReTransmission As String = COM_OFF
	Private myDialIn As String = COM_OFF
	Private myRemoteRX As String = COM_OFF
	Private myNumberDisplay As String = COM_OFF
#End Region

#Region "Property"
	''' <summary>
	''' The string setters store any text without checking it, including Nothing or values other
	''' than "On" and "Off". Only the Is* properties normalize the stored value.
	''' </summary>
	Public Property ClosedAreaRX() As String
		Get
            Return myClosedAreaRX
        End Get
        Set(ByVal Value As String)
			myClosedAreaRX = Value
		End Set
	End Property

	Public Property ForcedMemoryReceived() As String
		Get
            Return myForcedMemoryReceived
        End Get
        Set(ByVal Value As String)
			myForcedMemoryReceived = Value
		End Set
	End Property

	Public Property RejectCalls() As String
		Get
            Return myRejectCalls
        End Get
        Set(ByVal Value As String)
			myRejectCalls = Value
		End Set
	End Property

	Public Property Relay() As String
		Get
            Return myRelay
        End Get
        Set(ByVal Value As String)
			myRelay = Value
		End Set
	End Property

	Public Property ReTransmission() As String
		Get
            Return myReTransmission
        End Get
        Set(ByVal Value As String)
			myReTransmission = Value
		End Set
	End Property

	Public Property DialIn() As String
		Get
            Return myDialIn
        End Get
        Set(ByVal Value As String)
			myDialIn = Value
		End Set
	End Property

	Public Property RemoteRX() As String
		Get
            Return myRemoteRX
        End Get
        Set(ByVal Value As String)
			myRemoteRX = Value
		End Set
	End Property

	Public Property NumberDisplay() As String
		Get
            Return myNumberDisplay
        End Get
        Set(ByVal Value As String)
			myNumberDisplay = Value
		End Set
	End Property
#End Region

#Region "Constructor"
	Public Sub New()
	End Sub
#End Region

#Region "Methods"
	''' <summary>
	''' Copies field by field through the properties. Strings are immutable, so sharing the
	''' references still gives an instance that is independent of this one.
	''' </summary>
	Public Function Copy() As CFaxDisplaySetting
        Dim obj As New CFaxDisplaySetting()
        With obj
			.ClosedAreaRX = ClosedAreaRX
			.ForcedMemoryReceived = ForcedMemoryReceived
			.RejectCalls = RejectCalls
			.Relay = Relay
			.ReTransmission = ReTransmission
			.DialIn = DialIn
			.RemoteRX = RemoteRX
			.NumberDisplay = NumberDisplay
		End With
        Return obj
    End Function

	''' <summary>
	''' Uses String.Equals, which is ordinal and case-sensitive. So "on" and "On" differ here, even
	''' though the Is* getters read both as True. Returns False at the first switch that differs.
	''' </summary>
	Public Function Equals(ByVal objInfo As CFaxDisplaySetting) As Boolean
		With objInfo
			If Not ClosedAreaRX.Equals(.ClosedAreaRX) Then Return False
			If Not ForcedMemoryReceived.Equals(.ForcedMemoryReceived) Then Return False
			If Not RejectCalls.Equals(.RejectCalls) Then Return False
			If Not Relay.Equals(.Relay) Then Return False
			If Not ReTransmission.Equals(.ReTransmission) Then Return False
			If Not DialIn.Equals(.DialIn) Then Return False
			If Not RemoteRX.Equals(.RemoteRX) Then Return False
			If Not NumberDisplay.Equals(.NumberDisplay) Then Return False
			Return True
		End With
	End Function

#End Region

#Region "Xml only"
	''' <summary>
	''' XmlIgnore keeps the serializer from writing this Boolean next to ClosedAreaRX, so each
	''' switch appears only once in the XML.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> Public Property IsClosedAreaRX() As [Boolean]
		Get
			' Reading has a side effect. Nothing or an empty string is rewritten to "Off" in the
			' field, so afterwards ClosedAreaRX returns "Off" instead of the empty value.
			If myClosedAreaRX Is Nothing OrElse myClosedAreaRX.Length = 0 Then myClosedAreaRX = COM_OFF
			' Example: "on" upper-cases to "ON", matches COM_ON upper-cased, and gives True. "Yes"
			' or "1" gives False.
			If myClosedAreaRX.ToUpper.Equals(COM_ON.ToUpper) Then Return True
			Return False
		End Get
		Set(ByVal Value As [Boolean])
			' Always stores the canonical text. A field holding "on" becomes "On" once
			' IsClosedAreaRX is set to True.
			If Value Then
				myClosedAreaRX = COM_ON
			Else
				myClosedAreaRX = COM_OFF
			End If
		End Set
	End Property

	''' <summary>
	''' Follows the same rules as IsClosedAreaRX: an empty or Nothing field is normalized to "Off"
	''' on read, and only a case-insensitive "On" yields True.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> Public Property IsForcedMemoryReceived() As [Boolean]
		Get
			If myForcedMemoryReceived Is Nothing OrElse myForcedMemoryReceived.Length = 0 Then myForcedMemoryReceived = COM_OFF
			If myForcedMemoryReceived.ToUpper.Equals(COM_ON.ToUpper) Then Return True
			Return False
		End Get
		Set(ByVal Value As [Boolean])
			If Value Then
				myForcedMemoryReceived = COM_ON
			Else
				myForcedMemoryReceived = COM_OFF
			End If
		End Set
	End Property

	''' <summary>
	''' On read, an empty RejectCalls field is normalized to "Off". A write stores only "On" or
	''' "Off".
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> Public Property IsRejectCalls() As [Boolean]
		Get
			If myRejectCalls Is Nothing OrElse myRejectCalls.Length = 0 Then myRejectCalls = COM_OFF
			If myRejectCalls.ToUpper.Equals(COM_ON.ToUpper) Then Return True
			Return False
		End Get
		Set(ByVal Value As [Boolean])
			If Value Then
				myRejectCalls = COM_ON
			Else
				myRejectCalls = COM_OFF
			End If
		End Set
	End Property

	''' <summary>
	''' Works like the other Is* views, here applied to the ReTransmission string.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> Public Property IsReTransmission() As [Boolean]
		Get
			If myReTransmission Is Nothing OrElse myReTransmission.Length = 0 Then myReTransmission = COM_OFF
			If myReTransmission.ToUpper.Equals(COM_ON.ToUpper) Then Return True
			Return False
		End Get
		Set(ByVal Value As [Boolean])
			If Value Then
				myReTransmission = COM_ON
			Else
				myReTransmission = COM_OFF
			End If
		End Set
	End Property

	<System.Xml.Serialization.XmlIgnore()> Public Property IsRelay() As [Boolean]
		Get
			If myRelay Is Nothing OrElse myRelay.Length = 0 Then myRelay = COM_OFF
			If myRelay.ToUpper.Equals(COM_ON.ToUpper) Then Return True
			Return False
		End Get
		Set(ByVal Value As [Boolean])
			If Value Then
				myRelay = COM_ON
			Else
				myRelay = COM_OFF
			End If
		End Set
	End Property

	<System.Xml.Serialization.XmlIgnore()> Public Property IsDialIn() As [Boolean]
		Get
			If myDialIn Is Nothing OrElse myDialIn.Length = 0 Then myDialIn = COM_OFF
			If myDialIn.ToUpper.Equals(COM_ON.ToUpper) Then Return True
			Return False
		End Get
		Set(ByVal Value As [Boolean])
			If Value Then
				myDialIn = COM_ON
			Else
				myDialIn = COM_OFF
			End If
		End Set
	End Property

	''' <summary>
	''' Also normalizes an empty field on read, so reading IsRemoteRX may change what RemoteRX
	''' returns.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> Public Property IsRemoteRX() As [Boolean]
		Get
			If myRemoteRX Is Nothing OrElse myRemoteRX.Length = 0 Then myRemoteRX = COM_OFF
			If myRemoteRX.ToUpper.Equals(COM_ON.ToUpper) Then Return True
			Return False
		End Get
		Set(ByVal Value As [Boolean])
			If Value Then
				myRemoteRX = COM_ON
			Else
				myRemoteRX = COM_OFF
			End If
		End Set
	End Property

	<System.Xml.Serialization.XmlIgnore()> Public Property IsNumberDisplay() As [Boolean]
		Get
			If myNumberDisplay Is Nothing OrElse myNumberDisplay.Length = 0 Then myNumberDisplay = COM_OFF
			If myNumberDisplay.ToUpper.Equals(COM_ON.ToUpper) Then Return True
			Return False
		End Get
		Set(ByVal Value As [Boolean])
			If Value Then
				myNumberDisplay = COM_ON
			Else
				myNumberDisplay = COM_OFF
			End If
		End Set
	End Property
#End Region

End Class
End Namespace
