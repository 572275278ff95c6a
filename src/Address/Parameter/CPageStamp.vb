' Describes a page stamp as a set of strings that are stored in XML exactly as set. Named
' constants list the accepted text for type, position, cover, insert, blank page, colour, size and
' typeface. The only nested object is a CPositionAdjust, which Copy duplicates through its own
' Copy and SetDefault resets in place. Field initialisers and SetDefault hold the same defaults,
' so a change to one must be mirrored in the other. Enable is kept as text for serialisation,
' while IsEnable gives the Boolean view that Equals uses.
Option Explicit On
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common


Namespace Address.Parameter
    ''' <summary>
    ''' ページスタンプ情報を管理するクラス
    ''' </summary>
    <XmlType("PageStamp")> Public Class CPageStamp

#Region "定数"
        '種類
        ''' <summary>日付(Page1)</summary>
        Public Const ComDatePage1 As String = "Page1"
        ''' <summary>日付(Page2)</summary>
        Public Const ComDatePage2 As String = "Page2"
        ''' <summary>日付(Page3)</summary>
        Public Const ComDatePage3 As String = "Page3"
        ''' <summary>日付(Page4)</summary>
        Public Const ComDatePage4 As String = "Page4"
        ''' <summary>日付(Page5)</summary>
        Public Const ComDatePage5 As String = "Page5"
        '位置
        ''' <summary>左上</summary>
        Public Const ComPositionLeftTop As String = "LeftTop"
        ''' <summary>中央上</summary>
        Public Const ComPositionCenterTop As String = "CenterTop"
        ''' <summary>右上</summary>
        Public Const ComPositionRightTop As String = "RightTop"
        ''' <summary>左中央</summary>
        Public Const ComPositionLeftCenter As String = "LeftCenter"
        ''' <summary>中央</summary>
        Public Const ComPositionCenterCenter As String = "CenterCenter"
        ''' <summary>右中央</summary>
        Public Const ComPositionRightCenter As String = "RightCenter"
        ''' <summary>左下</summary>
        Public Const ComPositionLeftBottom As String = "LeftBottom"
        ''' <summary>中央下</summary>
        Public Const ComPositionCenterBottom As String = "CenterBottom"
        ''' <summary>右下</summary>
        Public Const ComPositionRightBottom As String = "RightBottom"
        '表紙
        ''' <summary>有り</summary>
        Public Const ComStampCoverOn As String = "On"
        ''' <summary>先頭OFF</summary>
        Public Const ComStampCoverFrontOff As String = "FrontOff"
        ''' <summary>無し</summary>
        Public Const ComStampCoverNone As String = "None"
        '挿入
        ''' <summary>有り</summary>
        Public Const ComStampCopyInsertOn As String = "On"
        ''' <summary>無し</summary>
        Public Const ComStampCopyInsertOff As String = "Off"
        ''' <summary>Skip</summary>
        Public Const ComStampCopyInsertSkip As String = "Skip"
        '白紙
        ''' <summary>有り</summary>
        Public Const ComStampBlankPageInsertOn As String = "On"
        ''' <summary>無し</summary>
        Public Const ComStampBlankPageInsertOff As String = "Off"
        ''' <summary>Skip</summary>
        Public Const ComStampBlankPageInsertSkip As String = "Skip"
        '色
        ''' <summary>赤</summary>
        Public Const ComColorRed As String = "Red"
        ''' <summary>青</summary>
        Public Const ComColorBlue As String = "Blue"
        ''' <summary>緑</summary>
        Public Const ComColorGreen As String = "Green"
        ''' <summary>黄色</summary>
        Public Const ComColorYellow As String = "Yellow"
        ''' <summary>水色</summary>
        Public Const ComColorCyan As String = "Cyan"
        ''' <summary>
        ''' Magenta completes the colour set; like every colour constant, the value is the English
        ''' colour name and is stored as-is in the Color property.
        ''' </summary>
        Public Const ComColorMagenta As String = "Magenta"
        ''' <summary>黒</summary>
        Public Const ComColorBlack As String = "Black"
        'フォントサイズ
        ''' <summary>8=ポイント</summary>
        Public Const ComCharacterSizePoint8 As String = "Point8"
        ''' <summary>10=ポイント</summary>
        Public Const ComCharacterSizePoint10 As String = "Point10"
        ''' <summary>12=ポイント</summary>
        Public Const ComCharacterSizePoint12 As String = "Point12"
        ''' <summary>14=ポイント</summary>
        Public Const ComCharacterSizePoint14 As String = "Point14"

        ''' <summary>
        ''' Typeface values for CharacterType. Serif is the default used by both the field
        ''' initialiser and SetDefault, and these values are written to XML unchanged.
        ''' </summary>
        Public Const CHARACTERTYPE_SERIF As String = "Serif"
        Public Const CHARACTERTYPE_SUNSERIF As String = "SunSerif"

#End Region

#Region "プロパティ"
        ''' <summary>
        ''' CStr(False) yields the text "False", so a new stamp starts disabled; IsEnable reads this
        ''' text back with CBool.
        ''' </summary>
        Private myEnable As String = CStr(False)
        ''' <summary>有効、無効を取得または設定します</summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property


        ''' <summary>
        ''' Default type, also restored by SetDefault. Values are meant to be one of the ComDatePage
        ''' constants, though the setter accepts any text.
        ''' </summary>
        Private myType As String = CPageStamp.ComDatePage1
        ''' <summary>種類を取得または設定します</summary>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property


        ''' <summary>
        ''' Start page and chapter are numbers kept as text and default to "1"; nothing in this
        ''' class parses or range-checks them.
        ''' </summary>
        Private myStartPage As String = "1"
        ''' <summary>開始頁を取得または設定しします</summary>
        Public Property StartPage() As String
            Get
                Return myStartPage
            End Get
            Set(ByVal Value As String)
                myStartPage = Value
            End Set
        End Property


        Private myStartChapter As String = "1"
        ''' <summary>開始章を取得または設定します</summary>
        Public Property StartChapter() As String
            Get
                Return myStartChapter
            End Get
            Set(ByVal Value As String)
                myStartChapter = Value
            End Set
        End Property


        ''' <summary>
        ''' Defaults to bottom centre, one of the nine ComPosition constants.
        ''' </summary>
        Private myPosition As String = CPageStamp.ComPositionCenterBottom
        ''' <summary>位置を取得または設定します</summary>
        Public Property Position() As String
            Get
                Return myPosition
            End Get
            Set(ByVal Value As String)
                myPosition = Value
            End Set
        End Property


        ''' <summary>
        ''' Created together with the stamp, so PositionAdjust is not Nothing by default. Copy,
        ''' Equals and SetDefault all dereference it, so assigning Nothing makes them throw a
        ''' NullReferenceException.
        ''' </summary>
        Private myPositionAdjust As New CPositionAdjust
        ''' <summary>位置微調整を取得または設定します</summary>
        Public Property PositionAdjust() As CPositionAdjust
            Get
                Return myPositionAdjust
            End Get
            Set(ByVal Value As CPositionAdjust)
                myPositionAdjust = Value
            End Set
        End Property


        ''' <summary>
        ''' Cover, copy insert and blank page insert all default to "On". Their On, Off and Skip
        ''' constants share the same text across groups, so a stored value does not show which group
        ''' it belongs to.
        ''' </summary>
        Private myStampCover As String = CPageStamp.ComStampCoverOn
        ''' <summary>表紙スタンプを取得または設定します</summary>
        Public Property StampCover() As String
            Get
                Return myStampCover
            End Get
            Set(ByVal Value As String)
                myStampCover = Value
            End Set
        End Property


        Private myStampCopyInsert As String = CPageStamp.ComStampCopyInsertOn
        ''' <summary>挿入時スタンプを取得または設定します</summary>
        Public Property StampCopyInsert() As String
            Get
                Return myStampCopyInsert
            End Get
            Set(ByVal Value As String)
                myStampCopyInsert = Value
            End Set
        End Property


        Private myStampBlankPageInsert As String = CPageStamp.ComStampBlankPageInsertOn
        ''' <summary>白紙時スタンプを取得または設定します</summary>
        Public Property StampBlankPageInsert() As String
            Get
                Return myStampBlankPageInsert
            End Get
            Set(ByVal Value As String)
                myStampBlankPageInsert = Value
            End Set
        End Property


        ''' <summary>
        ''' Black is the default colour, matching SetDefault.
        ''' </summary>
        Private myColor As String = CPageStamp.ComColorBlack
        ''' <summary>色を取得または設定します</summary>
        Public Property Color() As String
            Get
                Return myColor
            End Get
            Set(ByVal Value As String)
                myColor = Value
            End Set
        End Property


        ''' <summary>
        ''' Size is one of the ComCharacterSizePoint names rather than a number; "Point10" is the
        ''' default here and in SetDefault.
        ''' </summary>
        Private myCharacterPoint As String = CPageStamp.ComCharacterSizePoint10
        ''' <summary>フォント(ポイント)を取得または設定します</summary>
        Public Property CharacterPoint() As String
            Get
                Return myCharacterPoint
            End Get
            Set(ByVal Value As String)
                myCharacterPoint = Value
            End Set
        End Property

        Private myCharacterType As String = CPageStamp.CHARACTERTYPE_SERIF
        ''' <summary>文字書体を取得または設定します.</summary>
        Public Property CharacterType() As String
            Get
                Return myCharacterType
            End Get
            Set(ByVal Value As String)
                myCharacterType = Value
            End Set
        End Property

#End Region

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します.
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します.
        ''' </summary>
        ''' <returns>新しいページスタンプ情報を管理するクラスのインスタンス</returns>
        Public Function Copy() As CPageStamp
            ' Each string is assigned directly, which is enough because strings are immutable.
            ' Only PositionAdjust needs its own Copy, so that editing the copy's adjustment leaves
            ' this stamp unchanged.
            Dim wkObj As New CPageStamp

            With wkObj
                .Enable = Enable
                .Type = Type
                .StartPage = StartPage
                .StartChapter = StartChapter
                .Position = Position
                .PositionAdjust = PositionAdjust.Copy
                .StampCover = StampCover
                .StampCopyInsert = StampCopyInsert
                .StampBlankPageInsert = StampBlankPageInsert
                .Color = Color
                .CharacterPoint = CharacterPoint
                .CharacterType = CharacterType
            End With

            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します.
        ''' </summary>
        ''' <param name="objInfo">ページスタンプ情報を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CPageStamp) As Boolean
            With objInfo
                ' Enable is compared through IsEnable, so "True" and "true" count as equal. Text
                ' that CBool cannot convert, such as "On", raises an InvalidCastException.
                If Not IsEnable.Equals(.IsEnable) Then Return False
                ' The remaining fields use ordinal, case-sensitive String.Equals, and the
                ' comparison stops at the first difference. objInfo and every string field must be
                ' non-Nothing.
                If Not Type.Equals(.Type) Then Return False
                If Not StartPage.Equals(.StartPage) Then Return False
                If Not StartChapter.Equals(.StartChapter) Then Return False
                If Not Position.Equals(.Position) Then Return False
                ' Delegates to CPositionAdjust.Equals, which compares the horizontal and vertical
                ' parts.
                If Not PositionAdjust.Equals(.PositionAdjust) Then Return False
                If Not StampCover.Equals(.StampCover) Then Return False
                If Not StampCopyInsert.Equals(.StampCopyInsert) Then Return False
                If Not StampBlankPageInsert.Equals(.StampBlankPageInsert) Then Return False
                If Not Color.Equals(.Color) Then Return False
                If Not CharacterPoint.Equals(.CharacterPoint) Then Return False
                If Not CharacterType.Equals(.CharacterType) Then Return False
            End With
            Return True
        End Function
#End Region

#Region "SetDefault"
        ''' <summary>
        ''' デフォルト設定を行います.
        ''' </summary>
        Public Sub SetDefault()
            ' Writes the backing fields directly, using the same values as the field initialisers.
            myEnable = CStr(False)
            myType = CPageStamp.ComDatePage1
            myStartPage = "1"
            myStartChapter = "1"
            myPosition = CPageStamp.ComPositionCenterBottom
            ' Resets the existing adjustment object in place instead of replacing it, so any
            ' caller holding a reference to PositionAdjust sees the reset values.
            myPositionAdjust.SetDefault()
            myStampCover = CPageStamp.ComStampCoverOn
            myStampCopyInsert = CPageStamp.ComStampCopyInsertOn
            myStampBlankPageInsert = CPageStamp.ComStampBlankPageInsertOn
            myColor = CPageStamp.ComColorBlack
            myCharacterPoint = CPageStamp.ComCharacterSizePoint10
            myCharacterType = CPageStamp.CHARACTERTYPE_SERIF
        End Sub
#End Region

#Region "IsEnable"
        ''' <summary>有効、無効を判定し、有効な場合はtrue、無効な場合はfalseを返します</summary>
        <XmlIgnore()> Public Property IsEnable() As Boolean
            Get
                ' CBool accepts "True" and "False" in any letter case, and also numeric text,
                ' where zero gives False and any other number True; any other text throws
                ' InvalidCastException.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr of a Boolean writes "True" or "False", so after this setter Enable holds
                ' one of those two strings.
                myEnable = CStr(Value)
            End Set
        End Property
#End Region

    End Class
End Namespace
