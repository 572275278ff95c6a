' Holds the switch and interval for deleting documents uploaded by touch-and-print, as strings
' with named constants for the accepted texts. Enable uses COMMON_ON/COMMON_OFF and is handled as
' a Boolean through IsEnable, which XmlSerializer skips. Interval takes one of the INTERVAL_*
' texts, and AnyValue holds a separate day value. Copy and Equals duplicate and compare the three
' strings.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' 削除  タッチアンドプリントでアップロードされたドキュメント
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CDeleteTouchAndPrint

        ''' <summary>有効(On/Off)</summary>
        Private myEnable As String
        ''' <summary>期限</summary>
        Private myInterval As String
        ''' <summary>任意の日数</summary>
        Private myAnyValue As String

        ''' <summary>有効(On)</summary>
        Public Const COMMON_ON As String = "On"
        ''' <summary>有効(Off)</summary>
        Public Const COMMON_OFF As String = "Off"
        ''' <summary>期限(1日)</summary>
        Public Const INTERVAL_DAY1 As String = "Day1"
        ''' <summary>期限(2日)</summary>
        Public Const INTERVAL_DAY2 As String = "Day2"
        ''' <summary>期限(3日)</summary>
        Public Const INTERVAL_DAY3 As String = "Day3"
        ''' <summary>期限(1週間)</summary>
        Public Const INTERVAL_DAY7 As String = "Day7"
        ''' <summary>期限(1ヶ月)</summary>
        Public Const INTERVAL_DAY30 As String = "Day30"
        ''' <summary>期限(任意の日数)</summary>
        Public Const INTERVAL_ANYVALUE As String = "AnyValue"

        ''' <summary>
        ''' 有効(On/Off)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Set(ByVal value As String)
                Me.myEnable = value
            End Set
            Get
                Return Me.myEnable
            End Get
        End Property
        ''' <summary>
        ''' 期限
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Interval() As String
            Set(ByVal value As String)
                Me.myInterval = value
            End Set
            Get
                Return Me.myInterval
            End Get
        End Property
        ''' <summary>
        ''' 任意の日数
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AnyValue() As String
            Set(ByVal value As String)
                Me.myAnyValue = value
            End Set
            Get
                Return Me.myAnyValue
            End Get
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Starts switched off with Interval and AnyValue empty; no INTERVAL_* constant matches
            ' the empty Interval.
            Me.myEnable = COMMON_OFF
            Me.myInterval = ""
            Me.myAnyValue = ""
        End Sub

        ''' <summary>
        ''' コピー
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CDeleteTouchAndPrint
            ' Field-by-field duplicate; strings are immutable, so the objects do not affect each
            ' other afterwards.
            Dim mySelf As CDeleteTouchAndPrint
            mySelf = New CDeleteTouchAndPrint

            With mySelf
                .Enable = Me.Enable
                .Interval = Me.Interval
                .AnyValue = Me.AnyValue
            End With

            Copy = mySelf
        End Function

        ''' <summary>
        ''' 等価
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CDeleteTouchAndPrint) As Boolean
            ' Ordinal, case-sensitive comparison that returns False at the first mismatch, e.g.
            ' Interval "Day30" and "day30" differ. objInfo and all three fields must be
            ' non-Nothing.
            With objInfo
                If (Me.Enable.Equals(.Enable) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Interval.Equals(.Interval) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.AnyValue.Equals(.AnyValue) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With
            Equals = True
        End Function


        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsEnable() As Boolean
            Get
                ' A missing or empty Enable is rewritten to "Off" on read, so reading the property
                ' can change the stored field.
                If (Me.myEnable Is Nothing OrElse Me.myEnable.Length = 0) Then
                    Me.myEnable = CDeleteTouchAndPrint.COMMON_OFF
                End If
                ' Case-sensitive: "on" or "ON" read as disabled; only the exact text "On" enables.
                If (Me.myEnable.Equals(CDeleteTouchAndPrint.COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Writes only COMMON_ON or COMMON_OFF, so Enable always holds a text the getter
                ' recognises.
                If (value) Then
                    Me.myEnable = CDeleteTouchAndPrint.COMMON_ON
                Else
                    Me.myEnable = CDeleteTouchAndPrint.COMMON_OFF
                End If
            End Set
        End Property
    End Class
End Namespace
