' Describes the platen with three text fields: paper presence, open state and temporary rescue
' flag. Copy and Equals cover all three fields and do not interpret the values. The XmlType
' attribute places it in the same XML namespace as most of the other PartStatus classes.
Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' Plateng
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CPlaten

        Private myPaperExist As String = ""
        Private myOpen As String = ""
        ''' <summary>
        ''' Fields start empty, so Copy and Equals work on a new object.
        ''' </summary>
        Private myTemporaryRescue As String = ""

        ''' <summary>
        '''  Plateng paper exist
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
        ''' Plateng 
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
        ''' Whether it can be rescued or not .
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

        Public Function Copy() As CPlaten

            ' Code Start 
            Dim objCPlaten As New CPlaten()

            ' Copying the three strings is enough for an independent copy, since strings are
            ' immutable.
            With objCPlaten
                .PaperExist = Me.PaperExist
                .Open = Me.Open
                .TemporaryRescue = Me.TemporaryRescue
            End With

            Return objCPlaten

        End Function

        Public Function Equals(ByVal objInfo As CPlaten) As Boolean

            ' objInfo must not be Nothing. PaperExist, Open and TemporaryRescue are compared
            ' ordinally in that order, and the first mismatch returns False.
            With objInfo
                If Not Me.PaperExist.Equals(.PaperExist) Then Return False
                If Not Me.Open.Equals(.Open) Then Return False
                If Not Me.TemporaryRescue.Equals(.TemporaryRescue) Then Return False
            End With

            Return True

        End Function
    End Class
End Namespace
