' Holds eleven per-event notification switches for a target, each kept as text and serialized in
' the DataObjectV42 parameter namespace. No set of allowed values is enforced: every field starts
' empty and the setters store any text. Copy and Equals both cover all eleven fields in
' declaration order. CTargetIp and CTargetIpx each own one instance through their NotifySetting
' property.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter

    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.Network.Parameter")> _
    Public Class CTargetIpxNotifySetting
#Region "Public property"
		Private myServiceCall As String
		Public Property ServiceCall() As String
			Get
				Return myServiceCall
			End Get
			Set(ByVal Value As String)
				myServiceCall = Value
			End Set
		End Property

		Private myJam As String
		Public Property Jam() As String
			Get
				Return myJam
			End Get
			Set(ByVal Value As String)
				myJam = Value
			End Set
		End Property

		Private mySupplyPaper As String
		Public Property SupplyPaper() As String
			Get
				Return mySupplyPaper
			End Get
			Set(ByVal Value As String)
				mySupplyPaper = Value
			End Set
		End Property

		Private mySupplyToner As String
		Public Property SupplyToner() As String
			Get
				Return mySupplyToner
			End Get
			Set(ByVal Value As String)
				mySupplyToner = Value
			End Set
		End Property

		Private myPmCall As String
		Public Property PmCall() As String
			Get
				Return myPmCall
			End Get
			Set(ByVal Value As String)
				myPmCall = Value
			End Set
		End Property

		Private myJobEnd As String
		Public Property JobEnd() As String
			Get
				Return myJobEnd
			End Get
			Set(ByVal Value As String)
				myJobEnd = Value
			End Set
		End Property

		Private mySupplyStaple As String
		Public Property SupplyStaple() As String
			Get
				Return mySupplyStaple
			End Get
			Set(ByVal Value As String)
				mySupplyStaple = Value
			End Set
		End Property

		Private myFinisherOver As String
		Public Property FinisherOver() As String
			Get
				Return myFinisherOver
			End Get
			Set(ByVal Value As String)
				myFinisherOver = Value
			End Set
		End Property

		Private myPunchDustRemove As String
		Public Property PunchDustRemove() As String
			Get
				Return myPunchDustRemove
			End Get
			Set(ByVal Value As String)
				myPunchDustRemove = Value
			End Set
		End Property

		Private myColdStart As String
		Public Property ColdStart() As String
			Get
				Return myColdStart
			End Get
			Set(ByVal Value As String)
				myColdStart = Value
			End Set
		End Property

		''' <summary>
		''' The property name also serves as the XML element name, so renaming it changes the
		''' serialized form.
		''' </summary>
		Private myAuthenticationfailuer As String
		Public Property Authenticationfailuer() As String
			Get
				Return myAuthenticationfailuer
			End Get
			Set(ByVal Value As String)
				myAuthenticationfailuer = Value
			End Set
		End Property
#End Region

		''' <summary>
		''' Every switch starts as an empty string rather than Nothing, so two new instances compare
		''' equal and Equals can call String.Equals on each field.
		''' </summary>
		Public Sub New()
			myServiceCall = String.Empty
			myJam = String.Empty
			mySupplyPaper = String.Empty
			mySupplyToner = String.Empty
			myPmCall = String.Empty
			myJobEnd = String.Empty
			mySupplyStaple = String.Empty
			myFinisherOver = String.Empty
			myPunchDustRemove = String.Empty
			myColdStart = String.Empty
			myAuthenticationfailuer = String.Empty
		End Sub

		''' <summary>
		''' Strings are immutable, so assigning the fields alone yields an independent copy.
		''' </summary>
		Public Function Copy() As CTargetIpxNotifySetting
			Dim objInfo As CTargetIpxNotifySetting = New CTargetIpxNotifySetting
			With objInfo
				.ServiceCall = Me.ServiceCall
				.Jam = Me.Jam
				.SupplyPaper = Me.SupplyPaper
				.SupplyToner = Me.SupplyToner
				.PmCall = Me.PmCall
				.JobEnd = Me.JobEnd
				.SupplyStaple = Me.SupplyStaple
				.FinisherOver = Me.FinisherOver
				.PunchDustRemove = Me.PunchDustRemove
				.ColdStart = Me.ColdStart
				.Authenticationfailuer = Me.Authenticationfailuer
			End With
			Return objInfo
		End Function

		''' <summary>
		''' Checks run in declaration order and stop at the first mismatch; two settings that differ
		''' only in Jam return False right after ServiceCall matches. The comparison is ordinal and
		''' case-sensitive, and a Nothing argument or field raises NullReferenceException.
		''' </summary>
		Public Function Equals(ByVal objInfo As CTargetIpxNotifySetting) As Boolean
			With objInfo
				If Me.ServiceCall.Equals(.ServiceCall) = False Then Return False
				If Me.Jam.Equals(.Jam) = False Then Return False
				If Me.SupplyPaper.Equals(.SupplyPaper) = False Then Return False
				If Me.SupplyToner.Equals(.SupplyToner) = False Then Return False
				If Me.PmCall.Equals(.PmCall) = False Then Return False
				If Me.JobEnd.Equals(.JobEnd) = False Then Return False
				If Me.SupplyStaple.Equals(.SupplyStaple) = False Then Return False
				If Me.FinisherOver.Equals(.FinisherOver) = False Then Return False
				If Me.PunchDustRemove.Equals(.PunchDustRemove) = False Then Return False
				If Me.ColdStart.Equals(.ColdStart) = False Then Return False
				If Me.Authenticationfailuer.Equals(.Authenticationfailuer) = False Then Return False
			End With

			Return True
		End Function
	End Class
End Namespace
