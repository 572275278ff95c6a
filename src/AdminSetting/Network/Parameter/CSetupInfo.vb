' Holds six free-text fields, Country, Organization, Branch, Building, Floor and Block, serialized
' under the XML type name SetupInfo. Every field starts as an empty string, and the setters accept
' any value, including Nothing. Copy builds a new object and assigns the six strings across; since
' strings are immutable, the copy shares no mutable state with the source. Equals compares the six
' fields ordinally in declaration order and returns False at the first difference.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CSetupInfo Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="SetupInfo")> _
  Public Class CSetupInfo
#Region "Property"
#Region "Member Variable"
        Private myCountry As String
        Private myOrganization As String
    Private myBranch As String
        Private myBuilding As String
    Private myFloor As String
    Private myBlock As String
#End Region

#Region "Country Property"
    ''' <summary> Country Property </summary> 
    Public Property Country() As String
        Get
            Return myCountry
        End Get
        Set(ByVal value As String)

            myCountry = value
        End Set
    End Property
#End Region
#Region "Organization Property"
    ''' <summary> Organization Property </summary> 
    Public Property Organization() As String
        Get
            Return myOrganization
        End Get
        Set(ByVal value As String)

            myOrganization = value
        End Set
    End Property
#End Region
#Region "Branch Property"
    ''' <summary> Branch Property </summary> 
    Public Property Branch() As String
        Get
            Return myBranch
        End Get
        Set(ByVal value As String)

            myBranch = value
        End Set
    End Property
#End Region
#Region "Building Property"
    ''' <summary> Building Property </summary> 
    Public Property Building() As String
        Get
            Return myBuilding
        End Get
        Set(ByVal value As String)

            myBuilding = value
        End Set
    End Property
#End Region
#Region "Floor Property"
    ''' <summary> Floor Property </summary> 
    Public Property Floor() As String
        Get
            Return myFloor
        End Get
        Set(ByVal value As String)

            myFloor = value
        End Set
    End Property
#End Region
#Region "Block Property"
    ''' <summary> Block Property </summary> 
    Public Property Block() As String
        Get
            Return myBlock
        End Get
        Set(ByVal value As String)

            myBlock = value
        End Set
    End Property
#End Region

#End Region
    ''' <summary>
    ''' Starting every field at String.Empty is what lets Equals call String.Equals on each field of
    ''' a new object.
    ''' </summary>
    Public Sub New()
        Me.myCountry = String.Empty
        Me.myOrganization = String.Empty
        Me.myBranch = String.Empty
        Me.myBuilding = String.Empty
        Me.myFloor = String.Empty
        Me.myBlock = String.Empty
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CSetupInfo
        Dim returnObj As New CSetupInfo
        With returnObj
            .Country = Me.Country
            .Organization = Me.Organization
            .Branch = Me.Branch
            .Building = Me.Building
            .Floor = Me.Floor
            .Block = Me.Block
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CSetupInfo) As Boolean

        ' Raises NullReferenceException if objInfo is Nothing or if this object has a field set to
        ' Nothing. A Nothing field on objInfo simply compares unequal.
        With objInfo
            If Not (Me.Country.Equals(.Country)) Then
                Return False
            End If

            If Not (Me.Organization.Equals(.Organization)) Then
                Return False
            End If

            If Not (Me.Branch.Equals(.Branch)) Then
                Return False
            End If

            If Not (Me.Building.Equals(.Building)) Then
                Return False
            End If

            If Not (Me.Floor.Equals(.Floor)) Then
                Return False
            End If

            If Not (Me.Block.Equals(.Block)) Then
                Return False
            End If

            Return True
        End With
    End Function

End Class
End Namespace
