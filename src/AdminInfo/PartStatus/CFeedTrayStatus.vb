' Describes one paper feed tray with six text fields and a nested CTrayStatusPaperSize for its
' paper size. Copy and Equals handle the strings here and hand the paper size to that type's own
' Copy and Equals. CFeedTrayStatusList collects these objects and builds its list-wide Copy and
' Equals on the methods here.
Namespace AdminInfo.PartStatus
    ''' <summary>
    '''  FeedTray
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CFeedTrayStatus

        Private myType As String = ""
        Private myName As String = ""
        Private myPaperStatus As String = ""
        ''' <summary>
        ''' Starts with a new CTrayStatusPaperSize so Copy and Equals have an object to call into;
        ''' both methods expect PaperSize to stay set.
        ''' </summary>
        Private myPaperSize As New CTrayStatusPaperSize
        Private myPaperType As String = ""
        Private myRemain As String = ""
        ''' <summary>
        ''' The text fields start empty, so two fresh trays match on all of them.
        ''' </summary>
        Private myTemporaryRescue As String = ""

        ''' <summary>
        '''  FeedTray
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
        '''  FeedTray
        ''' </summary>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        ''' <summary>
        '''  FeedTray 
        ''' </summary>
        Public Property PaperStatus() As String
            Get
                Return myPaperStatus
            End Get
            Set(ByVal Value As String)
                myPaperStatus = Value
            End Set
        End Property

        ''' <summary>
        '''  FeedTray
        ''' </summary>
        Public Property PaperSize() As CTrayStatusPaperSize
            Get
                Return myPaperSize
            End Get
            Set(ByVal Value As CTrayStatusPaperSize)
                myPaperSize = Value
            End Set
        End Property

        ''' <summary>
        '''  FeedTray 
        ''' </summary>
        Public Property PaperType() As String
            Get
                Return myPaperType
            End Get
            Set(ByVal Value As String)
                myPaperType = Value
            End Set
        End Property

        ''' <summary>
        '''  FeedTray 
        ''' </summary>
        Public Property Remain() As String
            Get
                Return myRemain
            End Get
            Set(ByVal Value As String)
                myRemain = Value
            End Set
        End Property

        ''' <summary>
        '''   Whether it can be rescued or not 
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

        Public Function Copy() As CFeedTrayStatus

            ' Code Start 
            Dim objCFeedTrayStatus As New CFeedTrayStatus()

            With objCFeedTrayStatus
                .Type = Me.Type
                .Name = Me.Name
                .PaperStatus = Me.PaperStatus
                ' The paper size goes through CTrayStatusPaperSize.Copy instead of sharing this
                ' object's reference.
                .PaperSize = Me.PaperSize.Copy
                .PaperType = Me.PaperType
                .Remain = Me.Remain
                .TemporaryRescue = Me.TemporaryRescue
            End With

            Return objCFeedTrayStatus

        End Function

        Public Function Equals(ByVal objInfo As CFeedTrayStatus) As Boolean

            ' objInfo must not be Nothing. Strings are compared ordinally, so Remain values "50"
            ' and "050" differ. The paper size comparison is left to CTrayStatusPaperSize.Equals,
            ' and the first mismatch ends the check with False.
            With objInfo
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.Name.Equals(.Name) Then Return False
                If Not Me.PaperStatus.Equals(.PaperStatus) Then Return False
                If Not Me.PaperSize.Equals(.PaperSize) Then Return False
                If Not Me.PaperType.Equals(.PaperType) Then Return False
                If Not Me.Remain.Equals(.Remain) Then Return False
                If Not Me.TemporaryRescue.Equals(.TemporaryRescue) Then Return False
            End With

            Return True

        End Function
    End Class
End Namespace
