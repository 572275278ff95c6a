' Carries the fields of a certificate's to-be-signed part, mostly as strings plus two nested
' objects for the validity period and the subject public key data. Every string field starts as an
' empty string and each nested object is created with the instance, so a new instance can be
' copied or compared at once. Copy builds a new instance field by field and duplicates the nested
' objects through their own Copy. Equals walks the same nine members in the same order and stops
' at the first difference, so adding a field means updating the field list, a property, Copy and
' Equals together.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Certificate

Namespace AdminInfo
    ''' <summary>
    ''' TBS
    ''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo")> _
        Public Class CTbsCertificateInf
#Region "Private Member"
        ''' <summary>
        ''' The string defaults keep every receiver of the String.Equals calls in Equals non-Nothing
        ''' until a setter assigns Nothing.
        ''' </summary>
        Private myVersion As String = ""
        Private mySerialNumber As String = ""
        Private mySignature As String = ""
        Private myIssuer As String = ""
        ''' <summary>
        ''' Created eagerly so that Copy can call Validity.Copy and Equals can call Validity.Equals
        ''' on an instance that was never filled in.
        ''' </summary>
        Private myValidity As CCertificateInfValidity = New CCertificateInfValidity
        Private mySubject As String = ""
        ''' <summary>
        ''' Created eagerly for the same reason as myValidity: Copy and Equals call into it without
        ''' checking for Nothing.
        ''' </summary>
        Private mySubjectPublicKeyInfo As CSubjectPublicKeyInfo = New CSubjectPublicKeyInfo
        Private mySignatureAlgorithm As String = ""
        Private mySignatureValue As String = ""
#End Region
#Region "Property"
        ''' <summary>
        ''' [Wd
        ''' </summary>
        Public Property Version() As String
            Get
                Return myVersion
            End Get
            Set(ByVal value As String)
                ' Setters store values as given, with no checks. Assigning Nothing to any string
                ' property makes Equals throw when this instance is the receiver. On the argument
                ' side, String.Equals simply returns False for Nothing.
                myVersion = value
            End Set
        End Property
        ''' <summary>
        ''' AQ
        ''' </summary>
        Public Property SerialNumber() As String
            Get
                Return mySerialNumber
            End Get
            Set(ByVal value As String)
                mySerialNumber = value
            End Set
        End Property
        ''' <summary>
        ''' iRY(OID)
        ''' </summary>
        Public Property Signature() As String
            Get
                Return mySignature
            End Get
            Set(ByVal value As String)
                mySignature = value
            End Set
        End Property
        ''' <summary>
        ''' |sAv
        ''' </summary>
        Public Property Issuer() As String
            Get
                Return myIssuer
            End Get
            Set(ByVal value As String)
                myIssuer = value
            End Set
        End Property
        ''' <summary>
        ''' Lvʊ
        ''' </summary>
        Public Property Validity() As CCertificateInfValidity
            Get
                Return myValidity
            End Get
            Set(ByVal value As CCertificateInfValidity)
                myValidity = value
            End Set
        End Property
        ''' <summary>
        ''' vwNgoX
        ''' </summary>
        Public Property Subject() As String
            Get
                Return mySubject
            End Get
            Set(ByVal value As String)
                mySubject = value
            End Set
        End Property
        ''' <summary>
        ''' vwNgoX
        ''' </summary>
        Public Property SubjectPublicKeyInfo() As CSubjectPublicKeyInfo
            Get
                Return mySubjectPublicKeyInfo
            End Get
            Set(ByVal value As CSubjectPublicKeyInfo)
                mySubjectPublicKeyInfo = value
            End Set
        End Property
        ''' <summary>
        ''' Ai
        ''' </summary>
        Public Property SignatureAlgorithm() As String
            Get
                Return mySignatureAlgorithm
            End Get
            Set(ByVal value As String)
                mySignatureAlgorithm = value
            End Set
        End Property
        ''' <summary>
        ''' sIWiAlgorithmIdentifierj
        ''' </summary>
        Public Property SignatureValue() As String
            Get
                Return mySignatureValue
            End Get
            Set(ByVal value As String)
                mySignatureValue = value
            End Set
        End Property
#End Region
#Region "Constructor"
        ''' <summary>
        ''' constructor
        ''' </summary>
        Public Sub New()
            ' do nothing
        End Sub
#End Region
#Region "Method"
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <returns>Rs[</returns>
        Public Function Copy() As CTbsCertificateInf
            Dim pInfo As CTbsCertificateInf
            pInfo = New CTbsCertificateInf
            With pInfo
                ' String properties are assigned directly because .NET strings are immutable, so
                ' sharing them cannot carry a later change from one instance to the other. Only
                ' Validity and SubjectPublicKeyInfo need their own Copy.
                .Version = Me.Version
                .SerialNumber = Me.SerialNumber
                .Signature = Me.Signature
                .Issuer = Me.Issuer
                .Validity = Me.Validity.Copy
                .Subject = Me.Subject
                ' If SubjectPublicKeyInfo or Validity was set to Nothing, the Copy call on it
                ' throws NullReferenceException.
                .SubjectPublicKeyInfo = Me.SubjectPublicKeyInfo.Copy
                .SignatureAlgorithm = Me.SignatureAlgorithm
                .SignatureValue = Me.SignatureValue
            End With
            Return pInfo
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CTbsCertificateInf) As Boolean
            With objInfo
                ' String.Equals is ordinal and case-sensitive, so "abc" and "ABC" count as
                ' different. A Nothing argument throws NullReferenceException at this first member
                ' access.
                If Me.Version.Equals(.Version) = False Then Return False
                If Me.SerialNumber.Equals(.SerialNumber) = False Then Return False
                If Me.Signature.Equals(.Signature) = False Then Return False
                If Me.Issuer.Equals(.Issuer) = False Then Return False
                ' Nested objects are compared through their own Equals, so the result here is only
                ' as deep as those methods.
                If Me.Validity.Equals(.Validity) = False Then Return False
                If Me.Subject.Equals(.Subject) = False Then Return False
                If Me.SubjectPublicKeyInfo.Equals(.SubjectPublicKeyInfo) = False Then Return False
                If Me.SignatureAlgorithm.Equals(.SignatureAlgorithm) = False Then Return False
                If Me.SignatureValue.Equals(.SignatureValue) = False Then Return False
            End With
            ' Reached only when all nine members matched.
            Return True
        End Function
#End Region
    End Class
End Namespace
