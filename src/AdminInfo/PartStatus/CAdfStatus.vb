' Holds four text fields describing an automatic document feeder: its type, paper presence, open
' state and temporary rescue flag. Values are kept exactly as assigned, and nothing here parses or
' checks them. Copy and Equals handle all four fields. The XmlType attribute places the type in
' the same XML namespace that most of the other PartStatus classes use.
Imports System.Xml.Serialization

Namespace AdminInfo.PartStatus
    ''' <summary>
    '''  ADF
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CAdfStatus

        ''' <summary>
        ''' Every field starts empty, so Copy and Equals can run on a fresh object without prior
        ''' assignments.
        ''' </summary>
        Private myType As String = ""
        Private myPaperExist As String = ""
        Private myOpen As String = ""
        Private myTemporaryRescue As String = ""

        ''' <summary>
        '''  ADF
        ''' </summary>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        ''' <summary>
        '''  ADF paper exist
        ''' </summary>
        Public Property PaperExist() As String
            Get
                Return myPaperExist
            End Get
            Set(ByVal Value As String)
                myPaperExist = Value
            End Set
        End Property

        ''' <summary>
        '''  ADF 
        ''' </summary>
        Public Property Open() As String
            Get
                Return myOpen
            End Get
            Set(ByVal Value As String)
                myOpen = Value
            End Set
        End Property

        ''' <summary>
        '''   ADF 
        ''' </summary>
        Public Property TemporaryRescue() As String
            Get
                Return myTemporaryRescue
            End Get
            Set(ByVal Value As String)
                myTemporaryRescue = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        Public Function Copy() As CAdfStatus

            ' Code Start 
            Dim objCAdfStatus As New CAdfStatus()

            ' Strings are copied by reference, which is enough for an independent copy because
            ' they are immutable.
            With objCAdfStatus
                .Type = Me.Type
                .PaperExist = Me.PaperExist
                .Open = Me.Open
                .TemporaryRescue = Me.TemporaryRescue
            End With

            Return objCAdfStatus

        End Function

        Public Function Equals(ByVal objInfo As CAdfStatus) As Boolean

            ' objInfo must not be Nothing. Fields are compared with ordinal, case-sensitive
            ' String.Equals in declaration order, returning False at the first difference.
            With objInfo
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.PaperExist.Equals(.PaperExist) Then Return False
                If Not Me.Open.Equals(.Open) Then Return False
                If Not Me.TemporaryRescue.Equals(.TemporaryRescue) Then Return False
            End With

            Return True

        End Function
    End Class
End Namespace
