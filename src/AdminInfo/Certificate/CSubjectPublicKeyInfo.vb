' Carries a certificate's public-key algorithm and key, the issuer and subject unique IDs and an
' extension field, all as strings, for XML serialization. Copy duplicates all five fields, and
' Equals compares them in declaration order.
Namespace AdminInfo.Certificate
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Certificate")> _
	Public Class CSubjectPublicKeyInfo
		''' <summary>
		''' Every field starts as an empty string. A new instance therefore compares equal to
		''' another new instance, and Equals can call String.Equals on its own values without a
		''' Nothing check.
		''' </summary>
		Private myAlgorithm As String = String.Empty
		Public Property Algorithm() As String
			Get
				Return myAlgorithm
			End Get
			Set(ByVal Value As String)
				myAlgorithm = Value
			End Set
		End Property

		Private mySubjectPublicKey As String = String.Empty
		Public Property SubjectPublicKey() As String
			Get
				Return mySubjectPublicKey
			End Get
			Set(ByVal Value As String)
				mySubjectPublicKey = Value
			End Set
		End Property

		Private myIssuerUniqueID As String = String.Empty
		Public Property IssuerUniqueID() As String
			Get
				Return myIssuerUniqueID
			End Get
			Set(ByVal Value As String)
				myIssuerUniqueID = Value
			End Set
		End Property

		Private mySubjectUniqueID As String = String.Empty
		Public Property SubjectUniqueID() As String
			Get
				Return mySubjectUniqueID
			End Get
			Set(ByVal Value As String)
				mySubjectUniqueID = Value
			End Set
		End Property

		Private myExtension As String = String.Empty
		Public Property Extension() As String
			Get
				Return myExtension
			End Get
			Set(ByVal Value As String)
				myExtension = Value
			End Set
		End Property

		Public Function Copy() As CSubjectPublicKeyInfo
			Dim objInfo As New CSubjectPublicKeyInfo
			With objInfo
				.Algorithm = Me.Algorithm
				.SubjectPublicKey = Me.SubjectPublicKey
				.IssuerUniqueID = Me.IssuerUniqueID
				.SubjectUniqueID = Me.SubjectUniqueID
				.Extension = Me.Extension
			End With
			Copy = objInfo
		End Function

		''' <summary>
		''' Each field uses ordinal, case-sensitive String.Equals, so the same key text in upper and
		''' lower case counts as different. The first mismatch returns False.
		''' </summary>
		Public Function Equals(ByVal objInfo As CSubjectPublicKeyInfo) As Boolean
			With objInfo
				If Not (Me.Algorithm.Equals(.Algorithm)) Then Return False
				If Not (Me.SubjectPublicKey.Equals(.SubjectPublicKey)) Then Return False
				If Not (Me.IssuerUniqueID.Equals(.IssuerUniqueID)) Then Return False
				If Not (Me.SubjectUniqueID.Equals(.SubjectUniqueID)) Then Return False
				If Not (Me.Extension.Equals(.Extension)) Then Return False
			End With
			Return True
		End Function

	End Class
End Namespace
