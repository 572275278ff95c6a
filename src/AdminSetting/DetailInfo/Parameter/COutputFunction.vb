' Records, as one string per output feature, whether each of 21 shifting, stapling, punching,
' folding, binding and finishing options is in use. Every field starts as "" and is exposed
' through a plain string property. The class has no Boolean view, no "On"/"Off" constants and no
' normalization, so the text is whatever the caller or XmlSerializer stores. Copy duplicates every
' string into a new instance. Equals walks the same list in the same order and returns False at
' the first field whose text differs. COutputUnit embeds an instance of this class under the
' element name Function.
Namespace AdminSetting.DetailInfo.Parameter

    ''' <summary>
    ''' Carries no XmlType attribute, so XmlSerializer uses the class name as the type name. When
    ''' embedded in COutputUnit, the element name comes from that class's XmlElement attribute.
    ''' </summary>
    Public Class COutputFunction

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' シフトの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myShift As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' メールビンの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myMailBin As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コーナーステイプルの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myCornerStaple As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' サイドステイプルの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private mySideStaple As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' センターステイプルの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myCenterStaple As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 2穴パンチの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myPunch2Point As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 3穴パンチの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myPunch3Point As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 4穴パンチの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myPunch4Point As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' センターフォルドの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myCenterFold As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' Multiシートセンターフォルドの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myMultiCenterFold As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' Zフォルドの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myZFold As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' ジグザグフォルドの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myZigzagFold As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' レターフォルドの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myLetterFold As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' Multiレターフォルドの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myMultiLetterFold As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' ダブルパラレルフォルドの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myDoubleParallelFold As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' マガジンフォルディングの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myMagazineFolding As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' ゲートフォルドの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myGateFold As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 中とじホチキスの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private mySaddleStich As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 中綴じ製本の使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myPerfectBinding As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 表紙つけ加えの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myCoverInsert As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 裁ち落としの使用有無
        ''' </summary>      
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myTrimming As String = ""

        '/*************************************************
        '* シフトの使用有無 プロパティ
        '*************************************************/
        Public Property Shift() As String
            Get
                ' Returns the stored text unchanged. The initial "" serializes as an empty element
                ' rather than being left out.
                Return myShift
            End Get
            Set(ByVal value As String)
                ' Any string is accepted. A Nothing value is left out of the serialized XML and
                ' makes Equals throw when this object is the left side, because Equals calls
                ' Shift.Equals.
                myShift = value
            End Set
        End Property

        '/*************************************************
        '* メールビンの使用有無 プロパティ
        '*************************************************/
        Public Property MailBin() As String
            Get
                ' Like every getter here, this hands back the raw text. Callers decide what counts
                ' as in use, since the class defines no enabled value.
                Return myMailBin
            End Get
            Set(ByVal value As String)
                myMailBin = value
            End Set
        End Property

        '/*************************************************
        '* コーナーステイプルの使用有無 プロパティ
        '*************************************************/
        Public Property CornerStaple() As String
            Get
                ' The stapling options are independent fields. Setting CornerStaple does not
                ' change SideStaple or CenterStaple, and each is copied and compared separately.
                Return myCornerStaple
            End Get
            Set(ByVal value As String)
                myCornerStaple = value
            End Set
        End Property

        '/*************************************************
        '* サイドステイプルの使用有無 プロパティ
        '*************************************************/
        Public Property SideStaple() As String
            Get
                Return mySideStaple
            End Get
            Set(ByVal value As String)
                mySideStaple = value
            End Set
        End Property

        '/*************************************************
        '* センターステイプルの使用有無 プロパティ
        '*************************************************/
        Public Property CenterStaple() As String
            Get
                Return myCenterStaple
            End Get
            Set(ByVal value As String)
                myCenterStaple = value
            End Set
        End Property

        '/*************************************************
        '* 2穴パンチの使用有無 プロパティ
        '*************************************************/
        Public Property Punch2Point() As String
            Get
                ' Each punch variant has its own field. Text stored for Punch2Point has no effect
                ' on Punch3Point or Punch4Point.
                Return myPunch2Point
            End Get
            Set(ByVal value As String)
                myPunch2Point = value
            End Set
        End Property

        '/*************************************************
        '* 3穴パンチの使用有無 プロパティ
        '*************************************************/
        Public Property Punch3Point() As String
            Get
                Return myPunch3Point
            End Get
            Set(ByVal value As String)
                myPunch3Point = value
            End Set
        End Property

        '/*************************************************
        '* 4穴パンチの使用有無 プロパティ
        '*************************************************/
        Public Property Punch4Point() As String
            Get
                Return myPunch4Point
            End Get
            Set(ByVal value As String)
                myPunch4Point = value
            End Set
        End Property

        '/*************************************************
        '* センターフォルドの使用有無 プロパティ
        '*************************************************/
        Public Property CenterFold() As String
            Get
                ' A fresh instance returns "" here, which differs from any explicit value in
                ' Equals, including one that the caller means as "not used".
                Return myCenterFold
            End Get
            Set(ByVal value As String)
                myCenterFold = value
            End Set
        End Property

        '/*************************************************
        '* Multiシートセンターフォルドの使用有無 プロパティ
        '*************************************************/
        Public Property MultiCenterFold() As String
            Get
                Return myMultiCenterFold
            End Get
            Set(ByVal value As String)
                myMultiCenterFold = value
            End Set
        End Property

        '/*************************************************
        '* Zフォルドの使用有無 プロパティ
        '*************************************************/
        Public Property ZFold() As String
            Get
                Return myZFold
            End Get
            Set(ByVal value As String)
                myZFold = value
            End Set
        End Property

        '/*************************************************
        '* ジグザグフォルドの使用有無 プロパティ
        '*************************************************/
        Public Property ZigzagFold() As String
            Get
                Return myZigzagFold
            End Get
            Set(ByVal value As String)
                myZigzagFold = value
            End Set
        End Property

        '/*************************************************
        '* レターフォルドの使用有無 プロパティ
        '*************************************************/
        Public Property LetterFold() As String
            Get
                Return myLetterFold
            End Get
            Set(ByVal value As String)
                myLetterFold = value
            End Set
        End Property

        '/*************************************************
        '* Multiレターフォルドの使用有無 プロパティ
        '*************************************************/
        Public Property MultiLetterFold() As String
            Get
                Return myMultiLetterFold
            End Get
            Set(ByVal value As String)
                myMultiLetterFold = value
            End Set
        End Property

        '/*************************************************
        '* ダブルパラレルフォルドの使用有無 プロパティ
        '*************************************************/
        Public Property DoubleParallelFold() As String
            Get
                ' Returns the raw text for this fold. Nothing else in the class reads it except
                ' Copy and Equals.
                Return myDoubleParallelFold
            End Get
            Set(ByVal value As String)
                myDoubleParallelFold = value
            End Set
        End Property

        '/*************************************************
        '* マガジンフォルディングの使用有無 プロパティ
        '*************************************************/
        Public Property MagazineFolding() As String
            Get
                Return myMagazineFolding
            End Get
            Set(ByVal value As String)
                myMagazineFolding = value
            End Set
        End Property

        '/*************************************************
        '* ゲートフォルドの使用有無 プロパティ
        '*************************************************/
        Public Property GateFold() As String
            Get
                Return myGateFold
            End Get
            Set(ByVal value As String)
                myGateFold = value
            End Set
        End Property

        '/*************************************************
        '* 中とじホチキスの使用有無 プロパティ
        '*************************************************/
        Public Property SaddleStich() As String
            Get
                Return mySaddleStich
            End Get
            Set(ByVal value As String)
                mySaddleStich = value
            End Set
        End Property

        '/*************************************************
        '* 中綴じ製本の使用有無 プロパティ
        '*************************************************/
        Public Property PerfectBinding() As String
            Get
                ' The serialized name is PerfectBinding, whatever the field's documentation says.
                ' Code that matches on XML element names must use this spelling.
                Return myPerfectBinding
            End Get
            Set(ByVal value As String)
                myPerfectBinding = value
            End Set
        End Property

        '/*************************************************
        '* 表紙つけ加えの使用有無 プロパティ
        '*************************************************/
        Public Property CoverInsert() As String
            Get
                Return myCoverInsert
            End Get
            Set(ByVal value As String)
                myCoverInsert = value
            End Set
        End Property

        '/*************************************************
        '* 裁ち落としの使用有無 プロパティ
        '*************************************************/
        Public Property Trimming() As String
            Get
                Return myTrimming
            End Get
            Set(ByVal value As String)
                ' Adding a feature means a new field, a property here, and a matching line in both
                ' Copy and Equals. A field left out of Copy keeps its "" default in clones, and
                ' one left out of Equals makes changes to it invisible to comparisons.
                myTrimming = value
            End Set
        End Property

        '/****************************************************************
        '* コンストラクタ
        '****************************************************************/
        Public Sub New()
        End Sub

        '/****************************************************************
        '* 複製処理
        '* 
        '* return : 複製したクラス
        '****************************************************************/
        Public Function Copy() As COutputFunction
            ' Every property is copied through its public setter in declaration order. Strings are
            ' immutable, so the clone shares no mutable state with this instance.
            Dim myData As New COutputFunction

            With myData
                ' Values are copied as they are, so a Nothing stays Nothing in the clone instead
                ' of becoming "".
                .Shift = Shift
                .MailBin = MailBin
                .CornerStaple = CornerStaple
                .SideStaple = SideStaple
                .CenterStaple = CenterStaple
                .Punch2Point = Punch2Point
                .Punch3Point = Punch3Point
                .Punch4Point = Punch4Point
                .CenterFold = CenterFold
                .MultiCenterFold = MultiCenterFold
                .ZFold = ZFold
                .ZigzagFold = ZigzagFold
                .LetterFold = LetterFold
                .MultiLetterFold = MultiLetterFold
                .DoubleParallelFold = DoubleParallelFold
                .MagazineFolding = MagazineFolding
                .GateFold = GateFold
                .SaddleStich = SaddleStich
                .PerfectBinding = PerfectBinding
                .CoverInsert = CoverInsert
                .Trimming = Trimming
            End With

            Return myData
        End Function

        '/****************************************************************
        '* オブジェクト情報比較処理
        '* 
        '* param  : objInfo 比較対象オブジェクト
        '* return : True=一致 ／ False=不一致
        '****************************************************************/
        Public Function Equals(ByVal objInfo As COutputFunction) As Boolean

            'シフトの使用有無 比較
            If Not Shift.Equals(objInfo.Shift) Then
                ' String.Equals is ordinal and case-sensitive, so "On" against "on", or "" against
                ' "Off", ends the comparison with False. objInfo must not be Nothing. A Nothing
                ' Shift on this side throws NullReferenceException, while a Nothing on the other
                ' side just yields False.
                Return False
            End If

            'メールビンの使用有無 比較
            If Not MailBin.Equals(objInfo.MailBin) Then
                Return False
            End If

            'コーナーステイプルの使用有無 比較
            If Not CornerStaple.Equals(objInfo.CornerStaple) Then
                Return False
            End If

            'サイドステイプルの使用有無 比較
            If Not SideStaple.Equals(objInfo.SideStaple) Then
                Return False
            End If

            'センターステイプルの使用有無 比較
            If Not CenterStaple.Equals(objInfo.CenterStaple) Then
                Return False
            End If

            '2穴パンチの使用有無 比較
            If Not Punch2Point.Equals(objInfo.Punch2Point) Then
                ' The three punch checks are separate. An instance with Punch2Point "On" and
                ' another with Punch3Point "On" differ at this first punch check.
                Return False
            End If

            '3穴パンチの使用有無 比較
            If Not Punch3Point.Equals(objInfo.Punch3Point) Then
                Return False
            End If

            '4穴パンチの使用有無 比較
            If Not Punch4Point.Equals(objInfo.Punch4Point) Then
                Return False
            End If

            'センターフォルドの使用有無 比較
            If Not CenterFold.Equals(objInfo.CenterFold) Then
                ' The fold checks follow the field order. The first differing fold returns at
                ' once, and later folds are not examined.
                Return False
            End If

            'Multiシートセンターフォルドの使用有無 比較
            If Not MultiCenterFold.Equals(objInfo.MultiCenterFold) Then
                Return False
            End If

            'Zフォルドの使用有無 比較
            If Not ZFold.Equals(objInfo.ZFold) Then
                Return False
            End If

            'ジグザグフォルドの使用有無 比較
            If Not ZigzagFold.Equals(objInfo.ZigzagFold) Then
                Return False
            End If

            'レターフォルドの使用有無 比較
            If Not LetterFold.Equals(objInfo.LetterFold) Then
                Return False
            End If

            'Multiレターフォルドの使用有無 比較
            If Not MultiLetterFold.Equals(objInfo.MultiLetterFold) Then
                Return False
            End If

            '/*************************************************
            '* ダブルパラレルフォルドの使用有無 比較
            '*************************************************/
            If Not DoubleParallelFold.Equals(objInfo.DoubleParallelFold) Then
                ' Same ordinal rule as the checks above. Trailing spaces count, so "On " differs
                ' from "On".
                Return False
            End If

            '/*************************************************
            '* マガジンフォルディングの使用有無 比較
            '*************************************************/
            If Not MagazineFolding.Equals(objInfo.MagazineFolding) Then
                Return False
            End If

            '/*************************************************
            '* ゲートフォルドの使用有無 比較
            '*************************************************/
            If Not GateFold.Equals(objInfo.GateFold) Then
                Return False
            End If

            '/*************************************************
            '* 中とじホチキスの使用有無 比較
            '*************************************************/
            If Not SaddleStich.Equals(objInfo.SaddleStich) Then
                Return False
            End If

            '/*************************************************
            '* 中綴じ製本の使用有無 比較
            '*************************************************/
            If Not PerfectBinding.Equals(objInfo.PerfectBinding) Then
                Return False
            End If

            '/*************************************************
            '* 表紙つけ加えの使用有無 比較
            '*************************************************/
            If Not CoverInsert.Equals(objInfo.CoverInsert) Then
                Return False
            End If

            '/*************************************************
            '* 裁ち落としの使用有無 比較
            '*************************************************/
            If Not Trimming.Equals(objInfo.Trimming) Then
                ' This is the last of the 21 checks. It is reached only when every earlier field
                ' matched.
                Return False
            End If

            ' The order of the checks does not change the result, only how early a mismatch
            ' returns.
            Return True
        End Function
    End Class
End Namespace
