' Holds the switch and retention period for deleting stored box documents as strings, with named
' constants for the accepted texts. Enable uses COMMON_ON/COMMON_OFF and is read and written as a
' Boolean through IsEnable, which XmlSerializer skips. LifeTime takes one of the LIFETIME_* texts,
' and AnyValue holds a separate day value. Copy and Equals duplicate and compare the three
' strings.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' 削除 ボックスに格納されたドキュメント
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CDeleteBoxDocument

        ''' <summary>有効(On/Off)</summary>
        Private myEnable As String
        ''' <summary>期限</summary>
        Private myLifeTime As String
        ''' <summary>任意の日数</summary>
        Private myAnyValue As String

        ''' <summary>有効(On)</summary>
        Public Const COMMON_ON As String = "On"
        ''' <summary>有効(Off)</summary>
        Public Const COMMON_OFF As String = "Off"
        ''' <summary>期限(Off)</summary>
        Public Const LIFETIME_OFF As String = "Off"
        ''' <summary>期限(1日)</summary>
        Public Const LIFETIME_DAY1 As String = "Day1"
        ''' <summary>期限(2日)</summary>
        Public Const LIFETIME_DAY2 As String = "Day2"
        ''' <summary>期限(3日)</summary>
        Public Const LIFETIME_DAY3 As String = "Day3"
        ''' <summary>期限(1週間)</summary>
        Public Const LIFETIME_DAY7 As String = "Day7"
        ''' <summary>期限(1ヶ月)</summary>
        Public Const LIFETIME_DAY30 As String = "Day30"
        ''' <summary>期限(任意の日数)</summary>
        Public Const LIFETIME_ANYVALUE As String = "AnyValue"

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
        Public Property LifeTime() As String
            Set(ByVal value As String)
                Me.myLifeTime = value
            End Set
            Get
                Return Me.myLifeTime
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
            ' Starts switched off with no period chosen; the empty LifeTime matches none of the
            ' LIFETIME_* constants.
            Me.myEnable = COMMON_OFF
            Me.myLifeTime = ""
            Me.myAnyValue = ""
        End Sub
        ''' <summary>
        ''' コピー
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CDeleteBoxDocument
            ' Field-by-field duplicate; strings are immutable, so the two objects stay
            ' independent.
            Dim mySelf As CDeleteBoxDocument
            mySelf = New CDeleteBoxDocument

            With mySelf
                .Enable = Me.Enable
                .LifeTime = Me.LifeTime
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
        Public Function Equals(ByVal objInfo As CDeleteBoxDocument) As Boolean

            ' Ordinal, case-sensitive comparison that returns False at the first mismatch, e.g.
            ' LifeTime "Day7" and "day7" differ. objInfo and all three fields must be non-Nothing.
            With objInfo
                If (Me.Enable.Equals(.Enable) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.LifeTime.Equals(.LifeTime) = False) Then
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
                ' A Nothing or empty Enable is rewritten on read, so the getter can change the
                ' stored field. The text comes from CDeleteTouchAndPrint.COMMON_OFF, which holds
                ' the same "Off" as this class's COMMON_OFF.
                If (Me.myEnable Is Nothing OrElse Me.myEnable.Length = 0) Then
                    Me.myEnable = CDeleteTouchAndPrint.COMMON_OFF
                End If
                ' Case-sensitive: only the exact text "On" reads as enabled.
                If (Me.myEnable.Equals(CDeleteBoxDocument.COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Writes only the two constants, keeping Enable in the form the getter and Equals
                ' expect.
                If (value) Then
                    Me.myEnable = CDeleteBoxDocument.COMMON_ON
                Else
                    Me.myEnable = CDeleteBoxDocument.COMMON_OFF
                End If
            End Set
        End Property
    End Class

End Namespace
