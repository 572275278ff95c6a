' Stores eight string fields, all starting as empty strings, serialized under the XML type name
' DefaultSearchCondition. The properties are plain getters and setters with no validation. Copy
' duplicates every field into a new instance and Equals compares every field, so a field added
' here needs a matching line in both methods.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="DefaultSearchCondition")> _
    Public Class CDefaultSearchCondition

#Region "Attributes"

        ''' <summary>
        ''' Each backing field starts as an empty string rather than Nothing, which lets Equals call
        ''' String.Equals on this instance's values without a null check.
        ''' </summary>
        Private myName As String = ""
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        Private myMailAddress As String = ""
        Public Property MailAddress() As String
            Get
                Return myMailAddress
            End Get
            Set(ByVal Value As String)
                myMailAddress = Value
            End Set
        End Property

        Private myFaxNo As String = ""
        Public Property FaxNo() As String
            Get
                Return myFaxNo
            End Get
            Set(ByVal Value As String)
                myFaxNo = Value
            End Set
        End Property

        Private myLastName As String = ""
        Public Property LastName() As String
            Get
                Return myLastName
            End Get
            Set(ByVal Value As String)
                myLastName = Value
            End Set
        End Property

        Private myFirstName As String = ""
        Public Property FirstName() As String
            Get
                Return myFirstName
            End Get
            Set(ByVal Value As String)
                myFirstName = Value
            End Set
        End Property

        Private myCityName As String = ""
        Public Property CityName() As String
            Get
                Return myCityName
            End Get
            Set(ByVal Value As String)
                myCityName = Value
            End Set
        End Property

        Private myOrganization As String = ""
        Public Property Organization() As String
            Get
                Return myOrganization
            End Get
            Set(ByVal Value As String)
                myOrganization = Value
            End Set
        End Property

        Private myOrganizationUnit As String = ""
        Public Property OrganizationUnit() As String
            Get
                Return myOrganizationUnit
            End Get
            Set(ByVal Value As String)
                myOrganizationUnit = Value
            End Set
        End Property

#End Region

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Copies all eight strings. Because .NET strings are immutable, changing a property on the
        ''' copy never affects this instance.
        ''' </summary>
        Public Function Copy() As CDefaultSearchCondition
            Dim dst As New CDefaultSearchCondition

            With dst
                .Name = Me.Name
                .MailAddress = Me.MailAddress
                .FaxNo = Me.FaxNo
                .LastName = Me.LastName
                .FirstName = Me.FirstName
                .CityName = Me.CityName
                .Organization = Me.Organization
                .OrganizationUnit = Me.OrganizationUnit
            End With
            Return dst
        End Function

        ''' <summary>
        ''' Returns at the first differing field. String.Equals compares ordinally and
        ''' case-sensitively, so "Sales" and "sales" make two conditions unequal. Each of this
        ''' instance's properties must hold a string, not Nothing, for its comparison to run.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDefaultSearchCondition) As Boolean
            With objInfo
                If Me.Name.Equals(.Name) = False Then Return False
                If Me.MailAddress.Equals(.MailAddress) = False Then Return False
                If Me.FaxNo.Equals(.FaxNo) = False Then Return False
                If Me.LastName.Equals(.LastName) = False Then Return False
                If Me.FirstName.Equals(.FirstName) = False Then Return False
                If Me.CityName.Equals(.CityName) = False Then Return False
                If Me.Organization.Equals(.Organization) = False Then Return False
                If Me.OrganizationUnit.Equals(.OrganizationUnit) = False Then Return False

            End With

            Return True
        End Function

    End Class
End Namespace
