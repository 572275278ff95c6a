Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Binary, Page and MaxSize are text and are not parsed here. Equals compares them ordinally,
    ''' so "10" and "010" differ.
    ''' </summary>
    Public Class CSplitFile

        ''' <summary>
        ''' Empty string, not Nothing, is the default for all three fields, so Equals on fresh
        ''' instances returns True instead of throwing.
        ''' </summary>
        Private myBinary As String = ""
        Public Property Binary() As String
            Get
                Return Me.myBinary
            End Get
            Set(ByVal Value As String)
                Me.myBinary = Value
            End Set
        End Property

        Private myPage As String = ""
        Public Property Page() As String
            Get
                Return Me.myPage
            End Get
            Set(ByVal Value As String)
                Me.myPage = Value
            End Set
        End Property

        Private myMaxSize As String = ""
        Public Property MaxSize() As String
            Get
                Return Me.myMaxSize
            End Get
            Set(ByVal Value As String)
                Me.myMaxSize = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Each string is copied by reference. Since strings are immutable, changing a property on
        ''' the copy later leaves this object untouched.
        ''' </summary>
        Public Function Copy() As CSplitFile
            Dim tmp As New CSplitFile

            With tmp
                .Binary = Me.Binary
                .Page = Me.Page
                .MaxSize = Me.MaxSize
            End With

            Copy = tmp
        End Function

        ''' <summary>
        ''' objInfo and this object's three properties must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSplitFile) As Boolean
            ' Checks stop at the first mismatch. If Binary differs, Page and MaxSize are never
            ' read, so a Nothing Page on this side causes no exception in that case.
            With objInfo
                If Not Me.Binary.Equals(.Binary) Then Return False
                If Not Me.Page.Equals(.Page) Then Return False
                If Not Me.MaxSize.Equals(.MaxSize) Then Return False
            End With

            ' True only after Binary, Page and MaxSize have all matched.
            Return True
        End Function

    End Class

End Namespace
