' Describes one header or footer: a free-text string plus five sub-settings, each a small object
' with its own Enable text. The constructor creates all five parts so that Copy and Equals can
' call into them immediately. Copy builds a new instance and replaces each freshly created part
' with that part's own Copy, which is a new object holding the same Enable text, so the clone
' shares no part with the source. Equals compares the text first, then hands each part to that
' part's typed Equals, and stops at the first mismatch.
Namespace AdminSetting.Permanent.Parameter
    Public Class CHeaderFooter

#Region "Declare Variable"
        ''' <summary>
        ''' Starts empty rather than Nothing because Equals calls StringCharacter.Equals directly.
        ''' </summary>
        Private myStringCharacter As String = ""

        ''' <summary>
        ''' These five parts have no field initializers and stay Nothing until the constructor
        ''' assigns them, so the constructor has to keep creating them.
        ''' </summary>
        Private myDistributionNumber As CHeaderFooterDistributionNumber
        Private myDateTime As CHeaderFooterDateTime
        Private myUserTrackName As CHeaderFooterUserTrackName
        Private mySerialNumber As CHeaderFooterSerialNumber
        Private myJobNumber As CHeaderFooterJobNumber
#End Region

#Region "Properties"
        Public Property StringCharacter() As String
            Get
                Return (myStringCharacter)
            End Get
            Set(ByVal value As String)
                myStringCharacter = value
            End Set
        End Property

        ''' <summary>
        ''' Setters accept Nothing, but Copy and Equals call into every part, so each part must hold
        ''' an object when they run.
        ''' </summary>
        Public Property DistributionNumber() As CHeaderFooterDistributionNumber
            Get
                Return (myDistributionNumber)
            End Get
            Set(ByVal value As CHeaderFooterDistributionNumber)
                myDistributionNumber = value
            End Set
        End Property

        Public Property DateTime() As CHeaderFooterDateTime
            Get
                Return (myDateTime)
            End Get
            Set(ByVal value As CHeaderFooterDateTime)
                myDateTime = value
            End Set
        End Property

        Public Property UserTrackName() As CHeaderFooterUserTrackName
            Get
                Return (myUserTrackName)
            End Get
            Set(ByVal value As CHeaderFooterUserTrackName)
                myUserTrackName = value
            End Set
        End Property

        Public Property SerialNumber() As CHeaderFooterSerialNumber
            Get
                Return (mySerialNumber)
            End Get
            Set(ByVal value As CHeaderFooterSerialNumber)
                mySerialNumber = value
            End Set
        End Property

        Public Property JobNumber() As CHeaderFooterJobNumber
            Get
                Return (myJobNumber)
            End Get
            Set(ByVal value As CHeaderFooterJobNumber)
                myJobNumber = value
            End Set
        End Property
#End Region

#Region "Constructor"
        Public Sub New()
            MyBase.New()

            ' Each new part starts with Enable set to "On" from its own field default.
            myDistributionNumber = New CHeaderFooterDistributionNumber()
            myDateTime = New CHeaderFooterDateTime()
            myUserTrackName = New CHeaderFooterUserTrackName()
            mySerialNumber = New CHeaderFooterSerialNumber()
            myJobNumber = New CHeaderFooterJobNumber()

        End Sub
#End Region


#Region "Method"
        '****************************************************************
        ' Function. Copy Object
        '
        'Output:objectcopy
        '****************************************************************
        Public Function Copy() As CHeaderFooter

            ' New runs the constructor, and the five fresh parts it creates are replaced below.
            Dim temp As New CHeaderFooter
            With temp
                .StringCharacter = Me.StringCharacter
                .DistributionNumber = Me.DistributionNumber.Copy()
                .DateTime = Me.DateTime.Copy()
                .UserTrackName = Me.UserTrackName.Copy()
                .SerialNumber = Me.SerialNumber.Copy()
                .JobNumber = Me.JobNumber.Copy()
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CHeaderFooter) As Boolean

            With objInfo
                If Not Me.StringCharacter.Equals(.StringCharacter) Then Return (False)
                ' Each part's typed Equals compares its Enable text with case-sensitive
                ' String.Equals.
                If Not Me.DistributionNumber.Equals(.DistributionNumber) Then Return (False)
                If Not Me.DateTime.Equals(.DateTime) Then Return (False)
                If Not Me.UserTrackName.Equals(.UserTrackName) Then Return (False)
                If Not Me.SerialNumber.Equals(.SerialNumber) Then Return (False)
                If Not Me.JobNumber.Equals(.JobNumber) Then Return (False)
            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
