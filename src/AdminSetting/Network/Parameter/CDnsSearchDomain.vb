' Represents one search-domain entry of CDnsSearchDomainList, holding an index and a domain name
' as strings, serialized as DnsSearchDomain, with Copy and Equals covering both fields.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="DnsSearchDomain")> _
    Public Class CDnsSearchDomain

#Region "Attributes"
        ''' <summary>
        ''' Index is kept as text; nothing in the list classes compares it with the entry's actual
        ''' position.
        ''' </summary>
        Private myIndex As String = ""
        Private myDomainName As String = ""
#End Region

        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        Public Property DomainName() As String
            Get
                Return myDomainName
            End Get
            Set(ByVal Value As String)
                myDomainName = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks>初期化</remarks>
        Public Sub New()

        End Sub

        Public Function Copy() As CDnsSearchDomain
            Dim dst As New CDnsSearchDomain

            With dst
                .Index = Me.Index
                .DomainName = Me.DomainName
            End With

            Return dst
        End Function

        ''' <summary>
        ''' Both fields must match ordinally; an entry with the same domain name but different index
        ''' text is unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDnsSearchDomain) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.DomainName.Equals(.DomainName) = False Then Return False
            End With

            Return True
        End Function
    End Class
End Namespace
