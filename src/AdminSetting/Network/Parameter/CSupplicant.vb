' Holds 802.1X supplicant settings: credentials, EAP method, server ID and encryption strength,
' plus three nested objects for TTLS options and the client and server certificates. The type has
' no XML attributes, so a serializer would use its class and property names. Copy and Equals walk
' the same eight properties and hand the nested objects to their own Copy and Equals, so a new
' property means updating the constructor, Copy and Equals together.
Namespace AdminSetting.Network.Parameter
	Public Class CSupplicant
#Region "Public property"
		Public Const COMMON_ON As String = "On"
		Public Const COMMON_OFF As String = "Off"

		''' <summary>
		''' EapType and EncryptionStrength are plain strings. These constants name the expected
		''' values, but the setters accept any text, and the constructor leaves both empty rather
		''' than choosing one.
		''' </summary>
		Public Const EAPTYPE_NONE As String = "None"
		Public Const EAPTYPE_EAPMD5 As String = "EapMd5"
		Public Const EAPTYPE_EAPTLS As String = "EapTls"
		Public Const EAPTYPE_EAPTTLS As String = "EapTtls"
		Public Const EAPTYPE_PEAP As String = "Peap"
		Public Const EAPTYPE_LEAP As String = "Leap"
		Public Const EAPTYPE_SERVERSPEC As String = "ServerSpec"

		Public Const ENCRYPTIONSTRENGTH_LOW As String = "Low"
		Public Const ENCRYPTIONSTRENGTH_MID As String = "Mid"
		Public Const ENCRYPTIONSTRENGTH_HIGH As String = "High"

		Private myUserID As String
		Public Property UserID() As String
			Get
				Return myUserID
			End Get
			Set(ByVal Value As String)
				myUserID = Value
			End Set
		End Property

		Private myPassword As String
		Public Property Password() As String
			Get
				Return myPassword
			End Get
			Set(ByVal Value As String)
				myPassword = Value
			End Set
		End Property

		Private myEapType As String
		Public Property EapType() As String
			Get
				Return myEapType
			End Get
			Set(ByVal Value As String)
				myEapType = Value
			End Set
		End Property

		Private myEapTtls As CEapTtls
		Public Property EapTtls() As CEapTtls
			Get
				Return myEapTtls
			End Get
			Set(ByVal Value As CEapTtls)
				myEapTtls = Value
			End Set
		End Property

		Private myServerID As String
		Public Property ServerID() As String
			Get
				Return myServerID
			End Get
			Set(ByVal Value As String)
				myServerID = Value
			End Set
		End Property

		Private myClientCertificate As CClientCertificate
		Public Property ClientCertificate() As CClientCertificate
			Get
				Return myClientCertificate
			End Get
			Set(ByVal Value As CClientCertificate)
				myClientCertificate = Value
			End Set
		End Property

		Private myEncryptionStrength As String
		Public Property EncryptionStrength() As String
			Get
				Return myEncryptionStrength
			End Get
			Set(ByVal Value As String)
				myEncryptionStrength = Value
			End Set
		End Property

		Private myServerCertificate As CServerCertificate
		Public Property ServerCertificate() As CServerCertificate
			Get
				Return myServerCertificate
			End Get
			Set(ByVal Value As CServerCertificate)
				myServerCertificate = Value
			End Set
		End Property

#End Region

		''' <summary>
		''' The nested objects are created here so Copy and Equals can call into them without a null
		''' check. Replacing one with Nothing through its setter makes both methods throw
		''' NullReferenceException.
		''' </summary>
		Public Sub New()
			myUserID = String.Empty
			myPassword = String.Empty
			myEapType = String.Empty
			myEapTtls = New CEapTtls
			myServerID = String.Empty
			myClientCertificate = New CClientCertificate
			myEncryptionStrength = String.Empty
			myServerCertificate = New CServerCertificate
		End Sub

		''' <summary>
		''' Nested objects are duplicated through their own Copy rather than by sharing the
		''' reference, so editing the copy's certificates or TTLS settings does not reach this
		''' instance.
		''' </summary>
		Public Function Copy() As CSupplicant
			Dim objInfo As CSupplicant = New CSupplicant
			With objInfo
				.UserID = Me.UserID
				.Password = Me.Password
				.EapType =  Me.EapType
				.EapTtls = Me.EapTtls.Copy
				.ServerID = Me.ServerID
				.ClientCertificate = Me.ClientCertificate.Copy
				.EncryptionStrength = Me.EncryptionStrength
				.ServerCertificate = Me.ServerCertificate.Copy
			End With
			Return objInfo
		End Function

		''' <summary>
		''' Strings compare ordinally, nested objects use whatever Equals their own types provide,
		''' and the first mismatch returns False.
		''' </summary>
		Public Function Equals(ByVal objInfo As CSupplicant) As Boolean
			With objInfo
				If Me.UserID.Equals(.UserID) = False Then Return False
				If Me.Password.Equals(.Password) = False Then Return False
				If Me.EapType.Equals(.EapType) = False Then Return False
				If Me.EapTtls.Equals(.EapTtls) = False Then Return False
				If Me.ServerID.Equals(.ServerID) = False Then Return False
				If Me.ClientCertificate.Equals(.ClientCertificate) = False Then Return False
				If Me.EncryptionStrength.Equals(.EncryptionStrength) = False Then Return False
				If Me.ServerCertificate.Equals(.ServerCertificate) = False Then Return False
			End With
			Return True
		End Function

	End Class
End Namespace
