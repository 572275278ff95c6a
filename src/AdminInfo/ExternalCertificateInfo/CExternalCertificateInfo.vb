' Describes a certificate by identifier, issuer and subject text, with a validity range held as
' two CValidDate parts. Copy duplicates the strings and asks each CValidDate for its own copy.
' Equals checks the three strings and then both dates, stopping at the first difference. Unlike
' CExternalCertificateDetails, the issuer here is one plain string rather than a CIssuer.
Namespace AdminInfo.ExternalCertificateInfo

    ' ==============================================================================================
    '    CExternalCertificateInfo
    ' ==============================================================================================
    <System.Xml.Serialization.XmlType("ExternalCertificateInfo")> _
    Public Class CExternalCertificateInfo

        Private myCertId As String = ""
        Private myIssuer As String = ""
        Private mySubject As String = ""
        ''' <summary>
        ''' Both dates start as empty CValidDate objects, so Copy and Equals can call into them
        ''' without any prior assignment.
        ''' </summary>
        Private myValidStart As CValidDate = New CValidDate
        Private myValidEnd As CValidDate = New CValidDate


        '---------------------------------------------------------------
        ' @\:p
        '---------------------------------------------------------------
        Public Function Copy() As CExternalCertificateInfo
            Dim objInfo As CExternalCertificateInfo = New CExternalCertificateInfo
            With objInfo
                .CertId = CertId
                .Issuer = Issuer
                .Subject = Subject
                ' The dates go through CValidDate.Copy, so changing a date part on the copy leaves
                ' this object unchanged.
                .ValidStart = ValidStart.Copy
                .ValidEnd = ValidEnd.Copy
            End With
            Return objInfo
        End Function

        '---------------------------------------------------------------
        ' @\:1[gi>$ZR[hg
        '---------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CExternalCertificateInfo) As Boolean
            ' objInfo must not be Nothing. Checks run in property order and return on the first
            ' mismatch. Dates are compared part by part as text, not as points in time.
            With objInfo
                If Not CertId.Equals(.CertId) Then Return False
                If Not Issuer.Equals(.Issuer) Then Return False
                If Not Subject.Equals(.Subject) Then Return False
                If Not ValidStart.Equals(.ValidStart) Then Return False
                If Not ValidEnd.Equals(.ValidEnd) Then Return False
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

        Public Property Issuer() As String
            Get
                Return myIssuer
            End Get
            Set(ByVal Value As String)
                myIssuer = Value
            End Set
        End Property

        Public Property Subject() As String
            Get
                Return mySubject
            End Get
            Set(ByVal Value As String)
                mySubject = Value
            End Set
        End Property

        ''' <summary>
        ''' The XML element name is fixed to ValidStart, whatever the property or type is later
        ''' called; ValidEnd below does the same.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="ValidStart")> _
        Public Property ValidStart() As CValidDate
            Get
                Return myValidStart
            End Get
            Set(ByVal Value As CValidDate)
                myValidStart = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(ElementName:="ValidEnd")> _
        Public Property ValidEnd() As CValidDate
            Get
                Return myValidEnd
            End Get
            Set(ByVal Value As CValidDate)
                myValidEnd = Value
            End Set
        End Property

    End Class
End Namespace
