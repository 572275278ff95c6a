' Pairs a certificate identifier with a structured CIssuer record. Copy and Equals handle the
' identifier here and pass the issuer to CIssuer's own Copy and Equals. As a result, a copy gets
' its own issuer object, and equality depends on every issuer field.
Namespace AdminInfo.ExternalCertificateInfo

    ' ==============================================================================================
    '    CExternalCertificateDetails
    ' ==============================================================================================
    <System.Xml.Serialization.XmlType("ExternalCertificateDetails")> _
    Public Class CExternalCertificateDetails

        Private myCertId As String = ""
        ''' <summary>
        ''' Starts as an empty CIssuer so Copy and Equals have an object to call into; both methods
        ''' expect Issuer to stay set.
        ''' </summary>
        Private myIssuer As CIssuer = New CIssuer

        '---------------------------------------------------------------
        ' $Zm[gi>FEKEnable/Disable=p
        '---------------------------------------------------------------
        Public Function Copy() As CExternalCertificateDetails
            Dim objInfo As CExternalCertificateDetails = New CExternalCertificateDetails
            With objInfo
                .CertId = CertId
                ' Issuer.Copy gives the new object its own CIssuer rather than a shared reference,
                ' so editing one issuer leaves the other unchanged.
                .Issuer = Issuer.Copy
            End With
            Return objInfo
        End Function

        '---------------------------------------------------------------
        ' @\:1[gi>$ZR[hg
        '---------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CExternalCertificateDetails) As Boolean
            With objInfo
                ' objInfo must not be Nothing. The CertId text comparison is ordinal and
                ' case-sensitive, and the issuer comparison runs field by field in CIssuer.Equals.
                If Not CertId.Equals(.CertId) Then Return False
                If Not Issuer.Equals(.Issuer) Then Return False
            End With
            Return True
        End Function

        Public Property CertId() As String
            Get
                Return myCertId
            End Get
            Set(ByVal Value As String)
                myCertId = Value
            End Set
        End Property

        Public Property Issuer() As CIssuer
            Get
                Return myIssuer
            End Get
            Set(ByVal Value As CIssuer)
                myIssuer = Value
            End Set
        End Property

    End Class
End Namespace
