' Holds a date, a time and a time zone as free-form strings, all starting empty. Copy duplicates
' them field by field, and Equals compares the three values ordinally.
Namespace AdminSetting.Permanent.Parameter
    Public Class CDateTime
        ''' <summary>日付情報</summary>
        Private myDate As String
        ''' <summary>時間</summary>
        Private myTime As String
        ''' <summary>タイムゾーン</summary>
        Private myTimeZone As String

        ''' <summary>日付情報</summary>
        Public Property DateInfo() As String
            Set(ByVal value As String)
                Me.myDate = value
            End Set
            Get
                Return Me.myDate
            End Get
        End Property
        ''' <summary>時間</summary>
        Public Property Time() As String
            Set(ByVal value As String)
                Me.myTime = value
            End Set
            Get
                Return Me.myTime
            End Get
        End Property
        ''' <summary>タイムゾーン</summary>
        Public Property TimeZone() As String
            Set(ByVal value As String)
                Me.myTimeZone = value
            End Set
            Get
                Return Me.myTimeZone
            End Get
        End Property

        Public Sub New()
            Me.myDate = ""
            Me.myTime = ""
            Me.myTimeZone = ""
        End Sub

        ''' <summary>
        ''' Strings are immutable, so the copy shares nothing that either object can change.
        ''' </summary>
        Public Function Copy() As CDateTime
            Dim mySelf As CDateTime
            mySelf = New CDateTime

            With mySelf
                .DateInfo = Me.DateInfo
                .Time = Me.Time
                .TimeZone = Me.TimeZone
            End With

            Copy = mySelf
        End Function

        ''' <summary>
        ''' Returns False at the first differing field. The comparison is ordinal, so "+09:00" and
        ''' "+9:00" differ. A field set to Nothing, or a Nothing objInfo, raises
        ''' NullReferenceException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CDateTime) As Boolean

            With objInfo
                If (Me.DateInfo.Equals(.DateInfo) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Time.Equals(.Time) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.TimeZone.Equals(.TimeZone) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With

            Equals = True
        End Function
    End Class

End Namespace
