' Keeps a date and time as six separate text fields, year through second, without parsing them
' into a DateTime. CExternalCertificateInfo holds two of these for the start and end of validity
' and relies on Copy and Equals here. The class carries no XmlType attribute, so XML serialization
' uses the class name as the type name.
Namespace AdminInfo.ExternalCertificateInfo

    ' ==============================================================================================
    '    CValidDate
    ' ==============================================================================================
    Public Class CValidDate

        Private myYear As String = ""
        Private myMonth As String = ""
        Private myDay As String = ""
        Private myHour As String = ""
        Private myMinute As String = ""
        ''' <summary>
        ''' All parts start empty, so a fresh object equals any other fresh object and implies no
        ''' date.
        ''' </summary>
        Private mySecond As String = ""

        '---------------------------------------------------------------
        ' $Zm[gi>FEKEnable/Disable=p
        '---------------------------------------------------------------
        Public Function Copy() As CValidDate
            ' Copies the six strings. Because strings are immutable, the result shares nothing
            ' mutable with this object.
            Dim objInfo As CValidDate = New CValidDate
            With objInfo
                .Year = Year
                .Month = Month
                .Day = Day
                .Hour = Hour
                .Minute = Minute
                .Second = Second
            End With
            Return objInfo
        End Function

        '---------------------------------------------------------------
        ' @\:1[gi>$ZR[hg
        '---------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CValidDate) As Boolean
            ' objInfo must not be Nothing. Parts are compared as text, so month values "05" and
            ' "5" differ even though they name the same month. The first differing part returns
            ' False.
            With objInfo
                If Not Year.Equals(.Year) Then Return False
                If Not Month.Equals(.Month) Then Return False
                If Not Day.Equals(.Day) Then Return False
                If Not Hour.Equals(.Hour) Then Return False
                If Not Minute.Equals(.Minute) Then Return False
                If Not Second.Equals(.Second) Then Return False
            End With
            Return True
        End Function


#Region "Property"

        Public Property Year() As String
            Get
                Return myYear
            End Get
            Set(ByVal Value As String)
                myYear = Value
            End Set
        End Property

        Public Property Month() As String
            Get
                Return myMonth
            End Get
            Set(ByVal Value As String)
                myMonth = Value
            End Set
        End Property

        Public Property Day() As String
            Get
                Return myDay
            End Get
            Set(ByVal Value As String)
                myDay = Value
            End Set
        End Property

        Public Property Hour() As String
            Get
                Return myHour
            End Get
            Set(ByVal Value As String)
                myHour = Value
            End Set
        End Property

        Public Property Minute() As String
            Get
                Return myMinute
            End Get
            Set(ByVal Value As String)
                myMinute = Value
            End Set
        End Property

        Public Property Second() As String
            Get
                Return mySecond
            End Get
            Set(ByVal Value As String)
                mySecond = Value
            End Set
        End Property

#End Region

    End Class
End Namespace
