' Holds seven string attributes of a font, all starting empty, and provides field-by-field cloning
' and comparison. CPclSetting keeps one instance of this class and uses its Copy and Equals when
' cloning and comparing itself. A field added here must join both methods to keep that outer class
' correct.
Namespace AdminSetting.Permanent.Parameter
    Public Class CPclFont
        Private myFontType As String = ""
        ''' <summary>
        ''' Values that look numeric, such as Point and Pitch, are stored as text, so no range or
        ''' format is enforced.
        ''' </summary>
        Private myPoint As String = ""
        Private myPitch As String = ""
        Private myUnit As String = ""
        Private mySymbol As String = ""
        Private myTypeface As String = ""
        Private myDownloadFontID As String = ""

        Public Property FontType() As String
            Get
                Return Me.myFontType
            End Get
            Set(ByVal Value As String)
                Me.myFontType = Value
            End Set
        End Property

        Public Property Point() As String
            Get
                Return Me.myPoint
            End Get
            Set(ByVal Value As String)
                Me.myPoint = Value
            End Set
        End Property

        Public Property Pitch() As String
            Get
                Return Me.myPitch
            End Get
            Set(ByVal Value As String)
                Me.myPitch = Value
            End Set
        End Property

        Public Property Unit() As String
            Get
                Return Me.myUnit
            End Get
            Set(ByVal Value As String)
                Me.myUnit = Value
            End Set
        End Property

        Public Property Symbol() As String
            Get
                Return Me.mySymbol
            End Get
            Set(ByVal Value As String)
                Me.mySymbol = Value
            End Set
        End Property

        Public Property Typeface() As String
            Get
                Return Me.myTypeface
            End Get
            Set(ByVal Value As String)
                Me.myTypeface = Value
            End Set
        End Property

        ''' <summary>
        ''' Takes part in Copy and Equals like the other six attributes.
        ''' </summary>
        Public Property DownloadFontID() As String
            Get
                Return Me.myDownloadFontID
            End Get
            Set(ByVal Value As String)
                Me.myDownloadFontID = Value
            End Set
        End Property

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' コピー生成
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPclFont
            ' All seven values are strings, so this produces an independent clone with no shared
            ' mutable state.
            Dim objInfo As New CPclFont
            With objInfo
                .FontType = Me.FontType
                .Point = Me.Point
                .Pitch = Me.Pitch
                .Unit = Me.Unit
                .Symbol = Me.Symbol
                .Typeface = Me.Typeface
                .DownloadFontID = Me.DownloadFontID
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPclFont) As Boolean
            With objInfo
                ' Checks fields in declaration order and returns False at the first ordinal
                ' mismatch. For example, Point "10" against "10.0" is unequal even if both mean
                ' the same size. A Nothing argument throws NullReferenceException at the first
                ' member access.
                If Me.FontType.Equals(.FontType) = False Then Return False
                If Me.Point.Equals(.Point) = False Then Return False
                If Me.Pitch.Equals(.Pitch) = False Then Return False
                If Me.Unit.Equals(.Unit) = False Then Return False
                If Me.Symbol.Equals(.Symbol) = False Then Return False
                If Me.Typeface.Equals(.Typeface) = False Then Return False
                If Me.DownloadFontID.Equals(.DownloadFontID) = False Then Return False
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
