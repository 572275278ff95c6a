' Wraps a CDateAndTime value together with a display type and a default type, both kept as text,
' under the same XML namespace. Copy duplicates the wrapped value through CDateAndTime.Copy, which
' in turn copies its zone. Equals chains through CDateAndTime.Equals down to the zone before
' checking the two strings.
Imports System.Xml.Serialization

Namespace UserAuth.Parameter
    ''' <summary>
    ''' 日付時間設定を管理するクラス
    ''' </summary>
    ''' <remarks>user_authの日付時間設定に使用される</remarks>
    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CDateAndTimeControl
        ''' <summary>
        ''' 日付時間設定
        ''' </summary>
        ''' <remarks>日付時間</remarks>
        Private myValue As CDateAndTime

        ''' <summary>
        ''' 表示タイプ
        ''' </summary>
        ''' <remarks>表示タイプを示す</remarks>
        Private myDisplyType As String

        ''' <summary>
        ''' デフォルト時間
        ''' </summary>
        ''' <remarks>デフォルト時間を示す</remarks>
        Private myDefaultType As String

        ''' <summary>
        ''' 日付時間設定プロパティ
        ''' </summary>
        ''' <remarks>日付時間</remarks>
        Public Property Value() As CDateAndTime
            Get
                Return Me.myValue
            End Get
            Set(ByVal Value As CDateAndTime)
                Me.myValue = Value
            End Set
        End Property

        ''' <summary>
        ''' 表示タイププロパティ
        ''' </summary>
        ''' <remarks>表示タイプ</remarks>
        Public Property DisplyType() As String
            Get
                Return Me.myDisplyType
            End Get
            Set(ByVal Value As String)
                Me.myDisplyType = Value
            End Set
        End Property

        ''' <summary>
        ''' デフォルト時間プロパティ
        ''' </summary>
        ''' <remarks>デフォルト時間</remarks>
        Public Property DefaultType() As String
            Get
                Return Me.myDefaultType
            End Get
            Set(ByVal Value As String)
                Me.myDefaultType = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            ' The wrapped value is created here, so Copy and Equals can call into it on a new
            ' instance; the two type strings start empty.
            Me.myValue = New CDateAndTime
            Me.myDisplyType = ""
            Me.myDefaultType = ""
        End Sub

        ''' <summary>
        ''' コピー処理
        ''' </summary>
        Public Function Copy() As CDateAndTimeControl
            Dim copyData As New CDateAndTimeControl
            With copyData
                ' Copying through CDateAndTime.Copy gives the new control its own date and zone
                ' objects.
                .Value = Me.Value.Copy
                .DisplyType = Me.DisplyType
                .DefaultType = Me.DefaultType
            End With
            Return copyData
        End Function

        ''' <summary>
        ''' 等質性判定処理
        ''' </summary>
        ''' <param name="objInfo">比較対象CDateAndTimeControl</param>
        ''' <returns>判定結果</returns>
        ''' <remarks>同じ場合、True</remarks>
        Public Function Equals(ByVal objInfo As CDateAndTimeControl) As Boolean
            ' Returns False at the first mismatch: date parts, then zone, then DisplyType and
            ' DefaultType as ordinal text. objInfo and its Value must be non-Nothing, since
            ' CDateAndTime.Equals reads fields of its argument.
            With objInfo
                If Not Me.Value.Equals(.Value) Then
                    Return False
                End If
                If Not Me.DisplyType.Equals(.DisplyType) Then
                    Return False
                End If
                If Not Me.DefaultType.Equals(.DefaultType) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
