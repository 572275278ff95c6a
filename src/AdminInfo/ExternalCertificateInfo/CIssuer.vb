' Holds an issuer's name parts as six separate strings: common name, organization, unit, city,
' state and country code. Copy and Equals treat all six fields alike. CExternalCertificateDetails
' relies on both methods to copy and compare its issuer. No field is validated or parsed; each
' keeps whatever text was assigned, and each starts empty.
Namespace AdminInfo.ExternalCertificateInfo

    ' ==============================================================================================
    '    CIssuer
    ' ==============================================================================================
    <System.Xml.Serialization.XmlType("Issuer")> _
    Public Class CIssuer

        Private myCommonName As String = ""
        Private myOrganization As String = ""
        Private myOrganizationUnit As String = ""
        Private myCityName As String = ""
        Private myStateName As String = ""
        ''' <summary>
        ''' Each field starts as an empty string, so Copy and Equals can call string methods on it
        ''' before anything is assigned.
        ''' </summary>
        Private myCountryCode As String = ""

        '---------------------------------------------------------------
        ' $Zm[gi>FEKEnable/Disable=p
        '---------------------------------------------------------------
        Public Function Copy() As CIssuer
            ' Strings are immutable, so copying them field by field is enough to make the new
            ' object independent.
            Dim objInfo As CIssuer = New CIssuer
            With objInfo
                .CommonName = CommonName
                .Organization = Organization
                .OrganizationUnit = OrganizationUnit
                .CityName = CityName
                .StateName = StateName
                .CountryCode = CountryCode
            End With
            Return objInfo
        End Function

        '---------------------------------------------------------------
        ' @\:1[gi>$ZR[hg
        '---------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CIssuer) As Boolean
            ' objInfo must not be Nothing. Each field is compared ordinally and case-sensitively
            ' in turn, so country codes "JP" and "jp" differ. The first mismatch returns False
            ' without checking later fields.
            With objInfo
                If Not CommonName.Equals(.CommonName) Then Return False
                If Not Organization.Equals(.Organization) Then Return False
                If Not OrganizationUnit.Equals(.OrganizationUnit) Then Return False
                If Not CityName.Equals(.CityName) Then Return False
                If Not StateName.Equals(.StateName) Then Return False
                If Not CountryCode.Equals(.CountryCode) Then Return False
            End With
            Return True
        End Function


#Region "Property"

        Public Property CommonName() As String
            Get
                Return myCommonName
            End Get
            Set(ByVal Value As String)
                myCommonName = Value
            End Set
        End Property

        Public Property Organization() As String
            Get
                Return myOrganization
            End Get
            Set(ByVal Value As String)
                myOrganization = Value
            End Set
        End Property

        Public Property OrganizationUnit() As String
            Get
                Return myOrganizationUnit
            End Get
            Set(ByVal Value As String)
                myOrganizationUnit = Value
            End Set
        End Property

        Public Property CityName() As String
            Get
                Return myCityName
            End Get
            Set(ByVal Value As String)
                myCityName = Value
            End Set
        End Property

        Public Property StateName() As String
            Get
                Return myStateName
            End Get
            Set(ByVal Value As String)
                myStateName = Value
            End Set
        End Property

        Public Property CountryCode() As String
            Get
                Return myCountryCode
            End Get
            Set(ByVal Value As String)
                myCountryCode = Value
            End Set
        End Property

#End Region

    End Class
End Namespace
