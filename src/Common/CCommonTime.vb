' Records a point in time as six separate text fields plus a CCommonTimeAccessValue for the time
' zone. Nothing parses or range-checks the fields, so any text is kept as given. Copy copies the
' six strings and calls TimeZone2.Copy for a separate zone object. Equals checks the seven members
' in order and returns False at the first one that differs.
Namespace Common

    Public Class CCommonTime

        ''' <summary>
        ''' All six date and time parts start empty, so a new instance equals any other new
        ''' instance.
        ''' </summary>
        Private myYear As String = ""
        Public Property Year() As String
            Get
                Return myYear
            End Get
            Set(ByVal Value As String)
                myYear = Value
            End Set
        End Property

        Private myMonth As String = ""
        Public Property Month() As String
            Get
                Return myMonth
            End Get
            Set(ByVal Value As String)
                myMonth = Value
            End Set
        End Property

        Private myDay As String = ""
        Public Property Day() As String
            Get
                Return myDay
            End Get
            Set(ByVal Value As String)
                myDay = Value
            End Set
        End Property

        Private myHour As String = ""
        Public Property Hour() As String
            Get
                Return myHour
            End Get
            Set(ByVal Value As String)
                myHour = Value
            End Set
        End Property

        Private myMinute As String = ""
        Public Property Minute() As String
            Get
                Return myMinute
            End Get
            Set(ByVal Value As String)
                myMinute = Value
            End Set
        End Property

        Private mySecond As String = ""
        Public Property Second() As String
            Get
                Return mySecond
            End Get
            Set(ByVal Value As String)
                mySecond = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts as a new CCommonTimeAccessValue with that class's own defaults. Copy and Equals
        ''' call into it, so it must not be set to Nothing.
        ''' </summary>
        Private myTimeZone2 As New CCommonTimeAccessValue
        Public Property TimeZone2() As CCommonTimeAccessValue
            Get
                Return myTimeZone2
            End Get
            Set(ByVal value As CCommonTimeAccessValue)
                myTimeZone2 = value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Strings are immutable, so assigning them shares nothing that could later change; only
        ''' the zone needs its own Copy.
        ''' </summary>
        Public Function Copy() As CCommonTime
            Dim buf As New CCommonTime
            With buf
                .Year = Year
                .Month = Month
                .Day = Day
                .Hour = Hour
                .Minute = Minute
                .Second = Second
                .TimeZone2 = TimeZone2.Copy
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equality is textual: Month "1" and "01" differ even though they name the same month. The
        ''' zone part is compared with CCommonTimeAccessValue's field-wise Equals, which includes
        ''' its Enable flag.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonTime) As Boolean
            With objInfo
                If Not Year.Equals(.Year) Then
                    Return False
                ElseIf Not Month.Equals(.Month) Then
                    Return False
                ElseIf Not Day.Equals(.Day) Then
                    Return False
                ElseIf Not Hour.Equals(.Hour) Then
                    Return False
                ElseIf Not Minute.Equals(.Minute) Then
                    Return False
                ElseIf Not Second.Equals(.Second) Then
                    Return False
                ElseIf Not TimeZone2.Equals(.TimeZone2) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
