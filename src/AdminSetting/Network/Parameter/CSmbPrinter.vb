' Holds one printer entry with text fields Index and Name, serialized under the XML type name
' SmbPrinter, and both start empty. Copy duplicates the two strings. Equals compares Index and
' then Name ordinally, and it is the per-item test that CSmbPrinterList.Equals applies.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CSmbPrinter Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="SmbPrinter")> _
  Public Class CSmbPrinter
#Region "Property"
#Region "Member Variable"
        Private myIndex As String
        Private myName As String
#End Region

#Region "Index Property"
    ''' <summary> Index Property </summary> 
    Public Property Index() As String
        Get
            Return myIndex
        End Get
        Set(ByVal value As String)

            myIndex = value
        End Set
    End Property
#End Region
#Region "Name Property"
    ''' <summary> Name Property </summary> 
    Public Property Name() As String
        Get
            Return myName
        End Get
        Set(ByVal value As String)

            myName = value
        End Set
    End Property
#End Region
#End Region
    Public Sub New()
        Me.myIndex = String.Empty
        Me.myName = String.Empty
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CSmbPrinter
        Dim returnObj As New CSmbPrinter
        With returnObj
            .Index = Me.Index
            .Name = Me.Name
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CSmbPrinter) As Boolean

        ' objInfo must not be Nothing. The comparison is case-sensitive, so entries named "Lab"
        ' and "lab" are unequal.
        With objInfo
            If Not (Me.Index.Equals(.Index)) Then
                Return False
            End If

            If Not (Me.Name.Equals(.Name)) Then
                Return False
            End If

            Return True
        End With
    End Function
End Class
End Namespace
