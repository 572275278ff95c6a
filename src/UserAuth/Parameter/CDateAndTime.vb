' Holds a date and time as separate year, month, day, hour and minute strings plus a nested
' CDateAndTimeZone, serialized under the XML namespace given in its XmlType attribute. The
' constructor starts each text field empty and creates the zone object. Copy builds an independent
' instance by copying the strings and calling the zone's Copy. Equals compares each part in order
' and hands the zone to its own Equals. No parsing or range checking happens here; values stay as
' the text supplied.
Imports System.Xml.Serialization

Namespace UserAuth.Parameter
    ''' <summary>
    ''' 日付時間設定を管理するクラス
    ''' </summary>
    ''' <remarks>user_authの日付時間設定に使用される</remarks>
    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CDateAndTime
        ''' <summary>
        ''' 年
        ''' </summary>
        ''' <remarks>年を示す</remarks>
        Private myYear As String

        ''' <summary>
        ''' 月
        ''' </summary>
        ''' <remarks>月を示す</remarks>
        Private myMonth As String

        ''' <summary>
        ''' 日
        ''' </summary>
        ''' <remarks>日を示す</remarks>
        Private myDay As String

        ''' <summary>
        ''' 時間
        ''' </summary>
        ''' <remarks>時間を示す</remarks>
        Private myHour As String

        ''' <summary>
        ''' 分
        ''' </summary>
        ''' <remarks>分を示す</remarks>
        Private myMinute As String

        ''' <summary>
        ''' タイムゾーン
        ''' </summary>
        ''' <remarks>タイムゾーン(UT)を示す</remarks>
        Private myTimeZone As CDateAndTimeZone

        ''' <summary>
        ''' 年プロパティ
        ''' </summary>
        ''' <remarks>年</remarks>
        Public Property Year() As String
            Get
                ' Year is kept as text exactly as given; nothing here checks that it is a number
                ' or in range.
                Return Me.myYear
            End Get
            Set(ByVal Value As String)
                Me.myYear = Value
            End Set
        End Property

        ''' <summary>
        ''' 月プロパティ
        ''' </summary>
        ''' <remarks>月</remarks>
        Public Property Month() As String
            Get
                Return Me.myMonth
            End Get
            Set(ByVal Value As String)
                Me.myMonth = Value
            End Set
        End Property

        ''' <summary>
        ''' 日プロパティ
        ''' </summary>
        ''' <remarks>日</remarks>
        Public Property Day() As String
            Get
                Return Me.myDay
            End Get
            Set(ByVal Value As String)
                Me.myDay = Value
            End Set
        End Property

        ''' <summary>
        ''' 時間プロパティ
        ''' </summary>
        ''' <remarks>時間</remarks>
        Public Property Hour() As String
            Get
                Return Me.myHour
            End Get
            Set(ByVal Value As String)
                Me.myHour = Value
            End Set
        End Property

        ''' <summary>
        ''' 分プロパティ
        ''' </summary>
        ''' <remarks>分</remarks>
        Public Property Minute() As String
            Get
                Return Me.myMinute
            End Get
            Set(ByVal Value As String)
                Me.myMinute = Value
            End Set
        End Property

        ''' <summary>
        ''' タイムゾーンプロパティ
        ''' </summary>
        ''' <remarks>タイムゾーン</remarks>
        Public Property TimeZone() As CDateAndTimeZone
            Get
                Return Me.myTimeZone
            End Get
            Set(ByVal Value As CDateAndTimeZone)
                Me.myTimeZone = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            ' Starting fields as empty rather than Nothing lets Equals call String.Equals on a new
            ' instance without a NullReferenceException; the zone object is created here for the
            ' same reason.
            Me.myYear = ""
            Me.myMonth = ""
            Me.myDay = ""
            Me.myHour = ""
            Me.myMinute = ""
            Me.myTimeZone = New CDateAndTimeZone
        End Sub

        ''' <summary>
        ''' コピー処理
        ''' </summary>
        Public Function Copy() As CDateAndTime
            Dim copyData As New CDateAndTime
            With copyData
                .Year = Me.Year
                .Month = Me.Month
                .Day = Me.Day
                .Hour = Me.Hour
                .Minute = Me.Minute
                ' Uses the zone's Copy so the new instance does not share the zone object;
                ' TimeZone must be non-Nothing.
                .TimeZone = Me.TimeZone.Copy
            End With
            Return copyData
        End Function

        ''' <summary>
        ''' 等質性判定処理
        ''' </summary>
        ''' <param name="objInfo">比較対象CDateAndTime</param>
        ''' <returns>判定結果</returns>
        ''' <remarks>同じ場合、True</remarks>
        Public Function Equals(ByVal objInfo As CDateAndTime) As Boolean
            ' Ordinal text comparison that stops at the first mismatch, so "08" and "8" count as
            ' different months; objInfo must be non-Nothing.
            With objInfo
                If Not Me.Year.Equals(.Year) Then
                    Return False
                End If
                If Not Me.Month.Equals(.Month) Then
                    Return False
                End If
                If Not Me.Day.Equals(.Day) Then
                    Return False
                End If
                If Not Me.Hour.Equals(.Hour) Then
                    Return False
                End If
                If Not Me.Minute.Equals(.Minute) Then
                    Return False
                End If
                ' Zone equality compares its Hour and Minute text the same way.
                If Not Me.TimeZone.Equals(.TimeZone) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
