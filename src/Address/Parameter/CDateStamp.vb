' Holds the settings for a date stamp placed on pages: on/off and first-page-only flags kept as
' text, date and time formats, character size, point and type, position and its nested adjustment,
' and color. The public constants name the allowed values for each setting. The constructor and
' SetDefault write the same defaults, but SetDefault resets the nested adjustment in place. Copy
' duplicates that adjustment through its Copy. Equals compares the two flags as parsed Booleans
' and every other field exactly.
Namespace Address.Parameter
    ''' <summary>
    ''' [ファイル挿入] DateStampを表現する
    ''' </summary>
    <System.Xml.Serialization.XmlType("DateStamp")> _
    Public Class CDateStamp

        ''' <summary>
        ''' Values for DateType. The default is Date1.
        ''' </summary>
        Public Const ComDateType1 As String = "Date1"
        Public Const ComDateType2 As String = "Date2"
        Public Const ComDateType3 As String = "Date3"
        Public Const ComDateType4 As String = "Date4"
        Public Const ComDateType5 As String = "Date5"

        ''' <summary>
        ''' Values for TimeType, where Off means no time is printed with the date. Off is the
        ''' default.
        ''' </summary>
        Public Const ComTimeTypeOff As String = "Off"
        Public Const ComTimeType1 As String = "Time1"
        Public Const ComTimeType2 As String = "Time2"

        ''' <summary>
        ''' These size constants are assigned to CharacterPoint, not CharacterSize, which defaults
        ''' to empty.
        ''' </summary>
        Public Const ComCharacterSizePoint8 As String = "Point8"
        Public Const ComCharacterSizePoint10 As String = "Point10"
        Public Const ComCharacterSizePoint12 As String = "Point12"
        Public Const ComCharacterSizePoint14 As String = "Point14"

        ''' <summary>
        ''' Nine positions forming a 3×3 grid, from the top-left corner to the bottom-right. LeftTop
        ''' is the default.
        ''' </summary>
        Public Const ComPositionLeftTop As String = "LeftTop"
        Public Const ComPositionCenterTop As String = "CenterTop"
        Public Const ComPositionRightTop As String = "RightTop"

        Public Const ComPositionLeftCenter As String = "LeftCenter"
        Public Const ComPositionCenterCenter As String = "CenterCenter"
        Public Const ComPositionRightCenter As String = "RightCenter"

        Public Const ComPositionLeftBottom As String = "LeftBottom"
        Public Const ComPositionCenterBottom As String = "CenterBottom"
        Public Const ComPositionRightBottom As String = "RightBottom"

        ''' <summary>
        ''' Values for Color. Black is the default.
        ''' </summary>
        Public Const ComColorRed As String = "Red"
        Public Const ComColorBlue As String = "Blue"
        Public Const ComColorGreen As String = "Green"
        Public Const ComColorYellow As String = "Yellow"
        Public Const ComColorCyan As String = "Cyan"
        Public Const ComColorMagenta As String = "Magenta"
        Public Const ComColorBlack As String = "Black"

        ''' <summary>
        ''' Values for CharacterType, used as given. Serif is the default.
        ''' </summary>
        Public Const CHARACTERTYPE_SERIF = "Serif"
        Public Const CHARACTERTYPE_SUNSERIF = "SunSerif"
        ''' <summary>[定義]有効、無効を意味する値</summary>
        Private myEnable As String

        ''' <summary>[定義] </summary>
        ''' <remarks>1st Pageのみ原稿にスタンプを押印するか否かを決定する</remarks>
        Private myOnly1stPage As String

        ''' <summary>[定義] </summary>
        Private myDateType As String

        ''' <summary>[定義]時間タイプを意味する値</summary>
        ''' <remarks>方式増設で有効</remarks>
        Private myTimeType As String


        ''' <summary>[定義]サイズタイプを意味する値</summary>
        Private myCharacterSize As String

        ''' <summary>[定義] </summary>
        Private myCharacterPoint As String

        ''' <summary>[定義]  CharacterType</summary>
        ''' <remarks>2.5.4.ここから追加</remarks>
        Private myCharacterType As String

        ''' <summary>[定義] </summary>
        Private myPosition As String

        ''' <summary>[定義] </summary>
        Private myPositionAdjust As CPositionAdjust

        ''' <summary>[定義] </summary>
        Private myColor As String

        ''' <summary>[取得/設定]有効、無効を意味する値</summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>[1st Pageのみ原稿にスタンプを押印するか否かを決定する</summary>
        Public Property Only1stPage() As String
            Get
                Return Me.myOnly1stPage
            End Get
            Set(ByVal Value As String)
                Me.myOnly1stPage = Value
            End Set
        End Property


        ''' <summary>[取得/設定] Pearlは2桁の日付を想定</summary>	
        Public Property DateType() As String
            Get
                Return Me.myDateType
            End Get
            Set(ByVal Value As String)
                Me.myDateType = Value
            End Set
        End Property

        ''' <summary>[取得/設定]時間タイプを意味する値</summary>
        Public Property TimeType() As String
            Get
                Return Me.myTimeType
            End Get
            Set(ByVal Value As String)
                myTimeType = Value
            End Set
        End Property

        ''' <summary>[取得/設定]サイズタイプを意味する値</summary>
        Public Property CharacterSize() As String
            Get
                Return Me.myCharacterSize
            End Get
            Set(ByVal Value As String)
                Me.myCharacterSize = Value
            End Set
        End Property

        ''' <summary>[取得/設定] </summary>
        Public Property CharacterPoint() As String
            Get
                Return Me.myCharacterPoint
            End Get
            Set(ByVal Value As String)
                Me.myCharacterPoint = Value
            End Set
        End Property


        ''' <summary>[取得/設定] Characterタイプを意味する値</summary>
        Public Property CharacterType() As String
            Get
                Return Me.myCharacterType
            End Get
            Set(ByVal Value As String)
                Me.myCharacterType = Value
            End Set
        End Property

        ''' <summary>[取得/設定] </summary>
        Public Property Position() As String
            Get
                Return Me.myPosition
            End Get
            Set(ByVal Value As String)
                Me.myPosition = Value
            End Set
        End Property


        ''' <summary>[取得/設定] </summary>
        Public Property PositionAdjust() As CPositionAdjust
            Get
                Return Me.myPositionAdjust
            End Get
            Set(ByVal Value As CPositionAdjust)
                Me.myPositionAdjust = Value
            End Set
        End Property

        ''' <summary>[取得/設定] </summary>
        Public Property Color() As String
            Get
                Return Me.myColor
            End Get
            Set(ByVal Value As String)
                Me.myColor = Value
            End Set
        End Property

        ''' <summary>[コンストラクタ]</summary>
        Public Sub New()
            ' The Boolean False is stored as the text "False", which IsEnable and
            ' IsEnableOnly1stPage parse back.
            Me.myEnable = False
            Me.myOnly1stPage = False
            Me.myDateType = ComDateType1
            Me.myTimeType = ComTimeTypeOff
            ' The point size is set from the size constants, while CharacterSize below is left as
            ' an empty string.
            Me.myCharacterPoint = ComCharacterSizePoint10
            Me.myPosition = ComPositionLeftTop
            Me.myColor = ComColorBlack

            '2.5.4.ここから追加
            Me.myCharacterSize = ""
            ' Every field, including CharacterSize, gets a non-null value so that Equals on a new
            ' instance does not throw.
            Me.myCharacterType = CHARACTERTYPE_SERIF
            '-2.5.4
            Me.myPositionAdjust = New CPositionAdjust
        End Sub

        ''' <summary>[複製] パラメータインスタンスを複製する</summary>
        Public Function Copy() As CDateStamp
            Dim objInfo As New CDateStamp
            With objInfo
                .Enable = Me.Enable
                .Only1stPage = Me.Only1stPage
                .DateType = Me.DateType
                .TimeType = Me.TimeType
                .CharacterSize = Me.CharacterSize
                .CharacterPoint = Me.CharacterPoint
                .CharacterType = Me.CharacterType
                .Position = Me.Position
                ' The position adjustment is duplicated, not shared, so changing the copy leaves
                ' the source alone.
                .PositionAdjust = Me.PositionAdjust.Copy
                .Color = Me.Color
            End With
            Return objInfo
        End Function

        ''' <summary>[比較] パラメータインスタンスが一致するか検証する</summary>
        Public Overloads Function Equals(ByVal objInfo As CDateStamp) As Boolean
            With objInfo
                ' The two flags are compared after parsing, so letter case does not matter.
                ' Non-Boolean text throws InvalidCastException.
                If Not Me.IsEnable.Equals(.IsEnable) Then Return False
                If Not Me.IsEnableOnly1stPage.Equals(.IsEnableOnly1stPage) Then Return False
                If Not Me.DateType.Equals(.DateType) Then Return False
                If Not Me.TimeType.Equals(.TimeType) Then Return False
                ' An empty CharacterSize matches only another empty value. The comparison is
                ' exact.
                If Not Me.CharacterSize.Equals(.CharacterSize) Then Return False
                If Not Me.CharacterPoint.Equals(.CharacterPoint) Then Return False
                If Not Me.CharacterType.Equals(.CharacterType) Then Return False
                If Not Me.Position.Equals(.Position) Then Return False
                If Not Me.PositionAdjust.Equals(.PositionAdjust) Then Return False
                If Not Me.Color.Equals(.Color) Then Return False
            End With
            Return True
        End Function


        ''' <summary>[既定値を設定] </summary>
        Public Overloads Sub SetDefault()
            ' Must stay in step with the constructor, which sets the same values.
            Me.myEnable = False
            Me.myOnly1stPage = False
            Me.myDateType = ComDateType1
            Me.myTimeType = ComTimeTypeOff
            Me.myCharacterPoint = ComCharacterSizePoint10
            Me.myCharacterSize = ""
            Me.myCharacterType = CHARACTERTYPE_SERIF
            Me.myPosition = ComPositionLeftTop
            Me.myColor = ComColorBlack

            ' Resets the existing adjustment object rather than replacing it, so it must not be
            ' Nothing.
            Me.myPositionAdjust.SetDefault()
        End Sub

        ''' <summary>[取得/設定]有効、無効を意味する値</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CType accepts "True" or "False" in any letter case, or numeric text; anything
                ' else throws. The setter stores "True" or "False".
                Return CType(Me.myEnable, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>[1st Pageのみ原稿にスタンプを押印するか否かを決定する</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnableOnly1stPage() As Boolean
            Get
                ' Parsed in the same way as IsEnable. The setter writes "True" or "False", which
                ' is serialized through Only1stPage.
                Return CType(Me.myOnly1stPage, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myOnly1stPage = Value
            End Set
        End Property

    End Class
End Namespace
