' Holds a time zone's hour and minute as text for CDateAndTime. The constructor starts both empty,
' Copy duplicates them into a new instance, and Equals compares them in order.
Imports System.Xml.Serialization

Namespace UserAuth.Parameter
    ''' <summary>
    ''' タイムゾーンを管理するクラス
    ''' </summary>
    ''' <remarks>user_authの日付時間設定に使用される</remarks>
    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CDateAndTimeZone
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
        ''' 時間プロパティ
        ''' </summary>
        ''' <remarks>時間</remarks>
        Public Property Hour() As String
            Get
                ' Kept as text exactly as given; no sign or range is checked, so "9" and "09" stay
                ' distinct.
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
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            ' Both fields start empty rather than Nothing, which lets Equals call String.Equals on
            ' a new instance.
            Me.myHour = ""
            Me.myMinute = ""
        End Sub

        ''' <summary>
        ''' コピー処理
        ''' </summary>
        Public Function Copy() As CDateAndTimeZone
            ' Both fields are immutable strings, so the copy shares no mutable state with the
            ' original.
            Dim copyData As New CDateAndTimeZone
            With copyData
                .Hour = Me.Hour
                .Minute = Me.Minute
            End With
            Return copyData
        End Function

        ''' <summary>
        ''' 等質性判定処理
        ''' </summary>
        ''' <param name="objInfo">比較対象CDateAndTimeZone</param>
        ''' <returns>判定結果</returns>
        ''' <remarks>同じ場合、True</remarks>
        Public Function Equals(ByVal objInfo As CDateAndTimeZone) As Boolean
            ' Ordinal, case-sensitive comparison of Hour then Minute; objInfo must be non-Nothing.
            With objInfo
                If Not Me.Hour.Equals(.Hour) Then
                    Return False
                End If
                If Not Me.Minute.Equals(.Minute) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class

End Namespace
