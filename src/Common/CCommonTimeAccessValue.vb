' Represents a GMT offset as a direction, an hour and a minute, all stored as strings alongside an
' Enable flag, and converts it to and from a compact text form. HourValue and MinuteValue give
' integer access to the same fields and are skipped by XmlSerializer, so only the string members
' are written. GetTimeZoneString and the shared CreateTimeZone2 work as a pair: the first writes E
' or W, the hour, an underscore and a two-digit minute, and the second reads that layout back.
Imports System.Xml.Serialization

Namespace Common

    Public Class CCommonTimeAccessValue

        ''' <summary>
        ''' A new instance is enabled, with hour and minute at "0" and no direction;
        ''' GetTimeZoneString treats that empty direction as West.
        ''' </summary>
        Private myEnable As String = "True"
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myGmtDirection As String = ""
        Public Property GmtDirection() As String
            Get
                Return myGmtDirection
            End Get
            Set(ByVal Value As String)
                myGmtDirection = Value
            End Set
        End Property

        Private myHour As String = "0"
        Public Property Hour() As String
            Get
                Return myHour
            End Get
            Set(ByVal Value As String)
                myHour = Value
            End Set
        End Property

        Private myMinute As String = "0"
        Public Property Minute() As String
            Get
                Return myMinute
            End Get
            Set(ByVal Value As String)
                myMinute = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonTimeAccessValue
            Dim buf As New CCommonTimeAccessValue
            With buf
                .Enable = Enable
                .GmtDirection = GmtDirection
                .Hour = Hour
                .Minute = Minute
            End With
            Return buf
        End Function

        Public Overloads Function Equals(ByVal objInfo As CCommonTimeAccessValue) As Boolean
            With objInfo
                If Not Enable.Equals(.Enable) Then
                    Return False
                ElseIf Not GmtDirection.Equals(.GmtDirection) Then
                    Return False
                ElseIf Not Hour.Equals(.Hour) Then
                    Return False
                ElseIf Not Minute.Equals(.Minute) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' 時(int)
        ''' </summary>
        ''' <value>時プロパティ</value>
        ''' <returns>時プロパティ</returns>
        <XmlIgnore()> _
        Public Property HourValue() As Integer
            Get
                ' Non-numeric text reads as 0 instead of throwing. Numeric text is converted by VB
                ' rules, so a fractional value is rounded and one beyond Integer range throws.
                If Not IsNumeric(myHour) Then
                    Return 0
                End If
                Return CType(myHour, Integer)
            End Get
            Set(ByVal value As Integer)
                ' Stores plain decimal text, so setting 5 gives "5" with no padding.
                myHour = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' 分(int)
        ''' </summary>
        ''' <value>分プロパティ</value>
        ''' <returns>分プロパティ</returns>
        <XmlIgnore()> _
        Public Property MinuteValue() As Integer
            Get
                If Not IsNumeric(myMinute) Then
                    Return 0
                End If
                Return CType(myMinute, Integer)
            End Get
            Set(ByVal value As Integer)
                myMinute = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' タイムゾーン文字列を返す
        ''' </summary>
        ''' <returns>タイムゾーン文字列</returns>
        Public Function GetTimeZoneString() As String
            Dim buf As String
            ' Only the exact, case-sensitive text "East" gives E; any other direction, including
            ' empty, gives W.
            If myGmtDirection.Equals("East") Then
                buf = "E"
            Else
                buf = "W"
            End If
            buf &= Me.myHour
            buf &= "_"
            ' The minute is left-padded to two digits but the hour is not, and longer text is
            ' never cut. For example, East with hour "9" and minute "5" gives "E9_05".
            buf &= Me.myMinute.PadLeft(2, "0"c)
            Return buf
        End Function

        ''' <summary>
        ''' タイムゾーンオブジェクトの生成
        ''' </summary>
        ''' <param name="sTimeZone">タイムゾーン文字列</param>
        ''' <returns>タイムゾーンオブジェクト</returns>
        Public Shared Function CreateTimeZone2(ByVal sTimeZone As String) As CCommonTimeAccessValue
            Dim obj As New CCommonTimeAccessValue()
            ' Anything that does not start with W, including empty text, is read as East.
            If sTimeZone.StartsWith("W") Then
                obj.GmtDirection = "West"
            Else
                obj.GmtDirection = "East"
            End If
            ' The hour is everything between the first character and the first underscore. For
            ' "E9_05", IndexOf gives 2, so Substring(1, 1) yields "9". Input with no underscore,
            ' or with fewer than two characters after it, makes Substring throw.
            obj.Hour = sTimeZone.Substring(1, sTimeZone.IndexOf("_") - 1)
            ' Takes exactly two characters after the underscore, so minute "0" written as "E9_00"
            ' comes back as "00". The round trip keeps MinuteValue, but Equals then sees a
            ' different Minute text. Enable keeps its default.
            obj.Minute = sTimeZone.Substring(sTimeZone.IndexOf("_") + 1, 2)
            Return obj
        End Function

    End Class

End Namespace
