Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Address, Port and Timeout are text, and no format or range is checked here.
    ''' </summary>
    Public Class CSmtp

        ''' <summary>
        ''' All three fields start empty rather than Nothing, so two newly created CSmtp objects
        ''' compare equal instead of throwing.
        ''' </summary>
        Private myAddress As String = ""
        Public Property Address() As String
            Get
                Return Me.myAddress
            End Get
            Set(ByVal Value As String)
                Me.myAddress = Value
            End Set
        End Property

        Private myPort As String = ""
        Public Property Port() As String
            Get
                Return Me.myPort
            End Get
            Set(ByVal Value As String)
                Me.myPort = Value
            End Set
        End Property

        Private myTimeout As String = ""
        Public Property Timeout() As String
            Get
                Return Me.myTimeout
            End Get
            Set(ByVal Value As String)
                Me.myTimeout = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Copies the three strings one by one. A property added to the class must also be added
        ''' here and in Equals, or it is lost when copying and ignored when comparing.
        ''' </summary>
        Public Function Copy() As CSmtp
            Dim tmp As New CSmtp

            With tmp
                .Address = Me.Address
                .Port = Me.Port
                .Timeout = Me.Timeout
            End With

            Copy = tmp
        End Function

        ''' <summary>
        ''' Ordinal comparison, so "25" and "025" differ. objInfo and this object's properties must
        ''' not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSmtp) As Boolean
            ' Address is compared case-sensitively too, so two values that differ only in letter
            ' case count as different settings.
            With objInfo
                If Not Me.Address.Equals(.Address) Then Return False
                If Not Me.Port.Equals(.Port) Then Return False
                If Not Me.Timeout.Equals(.Timeout) Then Return False
            End With

            ' Reached only when Address, Port and Timeout all match exactly.
            Return True
        End Function

    End Class

End Namespace
