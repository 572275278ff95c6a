' Defines three admin setting containers for paper handling, copying and counters, each storing
' its values as strings or as parameter objects created at construction. All three follow one
' pattern: properties are plain pass-throughs with no validation, and Copy builds a new instance
' by assigning each string and duplicating each parameter object through its own Copy. Equals
' walks the same members in order and returns False at the first difference. In every class, Copy
' and Equals cover each backing field, so a new field has to be added to both, or copies and
' comparisons will disagree.
Namespace AdminSetting.Permanent


#Region "用紙ハンドリング系"

#Region "COMMON"
    ''' <summary>
    ''' Common paper-handling values: four parameter objects and six strings. All of them are
    ''' non-Nothing after construction, because the strings start empty and the objects are created
    ''' inline.
    ''' </summary>
    Public Class CCommonPaperHandling

        Private myAutoTraySelect As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CAutoTraySelect  ' 自動用紙選択
        ''' <summary>
        ''' The string fields start as an empty string rather than Nothing, so Equals, which calls
        ''' String.Equals on this object's side, does not throw for a new instance.
        ''' </summary>
        Private myTrayUnmatch As String = ""                                                           ' トレイミスマッチ
        Private myListPrintTray As String = ""                                                          ' リスト印刷トレイ設定
        Private myReceivePrint As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CReceivePrint            ' 受信印刷
        Private myJobOffset As String = ""                                                             ' ジョブオフセット
        Private myControlPrintJobWhenCopying As String = ""                                            ' コピー時に出力中のプリントジョブを制御
        Private myOutputTrayPriority As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.COutputTrayPriority          'プリンター出力トレイの優先
        Private myFinisherWaring As String = ""                                                        ' フィニッシャー警告
        Private myPrintBlankPage As String = ""                                                        ' 白紙ページ印刷
        Private myBinSetting As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CBinSetting              ' ビン設定
        '------------------------------------------------------------
        ' AutoTraySelect（Read/Write）
        ' 機能：自動用紙選択を返す
        ' 返り値を設定
        '（返り値,DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CAutoTraySelect, FUNCTION)
        '   [セット値/機能]
        '   '自動用紙選択
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property AutoTraySelect() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CAutoTraySelect
            Get
                Return myAutoTraySelect
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CAutoTraySelect)
                ' The setter stores the reference as given, so the object is shared with the
                ' caller rather than copied, and later changes the caller makes show through here.
                ' Nothing is accepted but makes Copy and Equals throw later.
                myAutoTraySelect = value
            End Set
        End Property

        '------------------------------------------------------------
        ' TrayUnmatch（Read/Write）
        ' 機能：トレイミスマッチを返す
        ' 返り値を設定
        '（返り値,String, FUNCTION)
        '   [セット値/機能]
        '   'トレイミスマッチ
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property TrayUnmatch() As String
            Get
                Return myTrayUnmatch
            End Get
            Set(ByVal value As String)
                ' Any string is stored as given; Equals compares it case-sensitively, so values
                ' that differ only in letter case count as different.
                myTrayUnmatch = value
            End Set
        End Property

        '------------------------------------------------------------
        ' ListPrintTray（Read/Write）
        ' 機能：リスト印刷トレイ設定を返す
        ' 返り値を設定
        '（返り値,String, FUNCTION)
        '   [セット値/機能]
        '   'リスト印刷トレイ設定
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property ListPrintTray() As String
            Get
                Return myListPrintTray
            End Get
            Set(ByVal value As String)
                myListPrintTray = value
            End Set
        End Property


        '------------------------------------------------------------
        ' ReceivePrint（Read/Write）
        ' 機能：受信印刷を返す
        ' 返り値を設定
        '（返り値,DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CReceivePrint, FUNCTION)
        '   [セット値/機能]
        '   '受信印刷
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property ReceivePrint() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CReceivePrint
            Get
                Return myReceivePrint
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CReceivePrint)
                ' Stores the caller's instance; only Copy produces a separate duplicate.
                myReceivePrint = value
            End Set
        End Property

        '------------------------------------------------------------
        ' JobOffset（Read/Write）
        ' 機能：ジョブオフセットを返す
        ' 返り値を設定
        '（返り値,String, FUNCTION)
        '   [セット値/機能]
        '   'ジョブオフセット
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property JobOffset() As String
            Get
                Return myJobOffset
            End Get
            Set(ByVal value As String)
                myJobOffset = value
            End Set
        End Property


        '------------------------------------------------------------
        ' Copy
        ' 機能：同一オブジェクトを作成する
        ' 返り値を設定
        '（返り値,CCommonPaperHandling, FUNCTION)
        '   [セット値/機能]
        ' 備考：
        '------------------------------------------------------------
        Public Function Copy() As CCommonPaperHandling
            ' The new instance starts with its own default parameter objects, which the
            ' assignments below replace with copies of this object's ones.
            Dim temp As New CCommonPaperHandling
            With temp
                ' Unqualified names here read this object's properties, not temp's, because only
                ' the members with a leading dot bind to the With target.
                .AutoTraySelect = AutoTraySelect.Copy
                ' Strings are assigned by reference, which is enough because .NET strings are
                ' immutable.
                .TrayUnmatch = TrayUnmatch
                .ListPrintTray = ListPrintTray
                .ReceivePrint = ReceivePrint.Copy
                .JobOffset = JobOffset
                .ControlPrintJobWhenCopying = ControlPrintJobWhenCopying
                .OutputTrayPriority = OutputTrayPriority.Copy
                .FinisherWaring = FinisherWaring
                .PrintBlankPage = PrintBlankPage
                .BinSetting = BinSetting.Copy
            End With
            Return temp
        End Function

        '------------------------------------------------------------
        ' ControlPrintJobWhenCopying()
        ' 機能：コピー時に出力中のプリントジョブを制御を返す
        ' 返り値を設定
        '（返り値,String, FUNCTION)
        '   [セット値/機能]
        '   'コピー時に出力中のプリントジョブを制御
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property ControlPrintJobWhenCopying() As String
            Get
                ' This property is declared after Copy, but its place in the file has no effect:
                ' Copy and Equals still include it.
                Return myControlPrintJobWhenCopying
            End Get
            Set(ByVal Value As String)
                myControlPrintJobWhenCopying = Value
            End Set
        End Property

        '------------------------------------------------------------
        ' OutputTrayPriority
        ' 機能：プリンター出力トレイの優先を返す
        ' 返り値を設定
        '（返り値,COutputTrayPriority, FUNCTION)
        '   [セット値/機能]
        '   'プリンター出力トレイの優先
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property OutputTrayPriority() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.COutputTrayPriority
            Get
                Return myOutputTrayPriority
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.COutputTrayPriority)
                myOutputTrayPriority = Value
            End Set
        End Property

        '------------------------------------------------------------
        ' FinisherWaring
        ' 機能：フィニッシャー警告を返す
        ' 返り値を設定
        '（返り値,String, FUNCTION)
        '   [セット値/機能]
        '   'フィニッシャー警告 ( 未使用時 = "Off" 、使用時 = "On" )
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property FinisherWaring() As String
            Get
                Return myFinisherWaring
            End Get
            Set(ByVal Value As String)
                ' No check limits the value to "On" or "Off"; any string is kept and compared as
                ' it is.
                myFinisherWaring = Value
            End Set
        End Property

        '------------------------------------------------------------
        ' PrintBlankPage
        ' 機能：白紙ページ印刷を返す
        ' 返り値を設定
        '（返り値,String, FUNCTION)
        '   [セット値/機能]
        '   '白紙ページ印刷 ( 未使用時 = "Off" 、使用時 = "On" )
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property PrintBlankPage() As String
            Get
                Return myPrintBlankPage
            End Get
            Set(ByVal Value As String)
                myPrintBlankPage = Value
            End Set
        End Property

        '------------------------------------------------------------
        ' BinSetting
        ' 機能：ビン設定を返す
        ' 返り値を設定
        '（返り値,CBinSetting, FUNCTION)
        '   [セット値/機能]
        '   'ビン設定
        '
        ' 備考：
        '------------------------------------------------------------
        Public Property BinSetting() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CBinSetting
            Get
                Return myBinSetting
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CBinSetting)
                myBinSetting = Value
            End Set
        End Property


        '------------------------------------------------------------
        ' Equals 
        ' 機能：オブジェクトを比較
        ' 返り値を設定
        '（返り値,Boolean, FUNCTION)
        '   [比較結果]
        ' 備考：
        '------------------------------------------------------------

        Public Function Equals(ByVal objInfo As CCommonPaperHandling) As Boolean

            ' Compares the ten members in declaration order: parameter objects through their own
            ' Equals and strings through ordinal String.Equals, stopping at the first mismatch.
            ' objInfo and this object's members must not be Nothing, since each is dereferenced. A
            ' Nothing string on objInfo's side only yields False.
            With objInfo
                If Me.AutoTraySelect.Equals(.AutoTraySelect) = False Then Return False
                If Me.TrayUnmatch.Equals(.TrayUnmatch) = False Then Return False
                If Me.ListPrintTray.Equals(.ListPrintTray) = False Then Return False

                If Me.ReceivePrint.Equals(.ReceivePrint) = False Then Return False

                If Me.JobOffset.Equals(.JobOffset) = False Then Return False
                If Me.ControlPrintJobWhenCopying.Equals(.ControlPrintJobWhenCopying) = False Then Return False
                If Me.OutputTrayPriority.Equals(.OutputTrayPriority) = False Then Return False

                If Me.FinisherWaring.Equals(.FinisherWaring) = False Then Return False

                If Me.PrintBlankPage.Equals(.PrintBlankPage) = False Then Return False

                If Me.BinSetting.Equals(.BinSetting) = False Then Return False

            End With

            ' Reached only when all ten comparisons matched.
            Return True
        End Function

    End Class
#End Region

#Region "COPY"
    ''' <summary>
    ''' Copy-function settings: thirteen members, twelve strings and one parameter object, following
    ''' the same Copy and Equals pattern as the common paper-handling class.
    ''' </summary>
    Public Class CCopySetting

        ''' <summary>
        ''' The strings start empty for the same reason as in CCommonPaperHandling: Equals calls
        ''' String.Equals on this side.
        ''' </summary>
        Private myAutoSort As String = ""
        Private myMagnification As String = ""                                          ' 倍率
        Private myA6WithPaostCard As String = ""                                        ' A6の下にはがきを組み合わせ可能とする
        Private mySmallSizeCopy As String = ""                                          ' 小サイズコピー
        Private myAutoBooklet As String = ""                                            ' 自動ブックレット
        Private myInterSheetTray As String = ""                                         ' 合紙トレイ
        Private myPriorityBrankSheetTray As String = ""                                 ' 優先連枚用紙トレイ
        ''' <summary>
        ''' The only object-valued member of this class; it is created here and duplicated by Copy
        ''' through its own Copy method.
        ''' </summary>
        Private myAmsSelect As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CAmsSelect              ' AMS(Auto Magnification Selection)選択
        Private myForceTraySelect As String = ""                                        ' 強制トレイ選択
        Private myReversePaper As String = ""                                           ' 逆向き原稿置き台
        Private myPlatenCopyDirection As String = ""                                    ' ブックコピー
        Private myValidDigitShiftValue As String = ""                                   ' 有効桁数シフト値
        Private myThreeFoldingSide As String = ""                                       ' 三つ折りの折り順

        ''' <summary>
        ''' Like every property in this class, AutoSort stores any string without checking it.
        ''' </summary>
        Public Property AutoSort() As String
            Get
                Return myAutoSort
            End Get
            Set(ByVal Value As String)
                myAutoSort = Value
            End Set
        End Property

        ''' <summary>
        ''' 倍率
        ''' </summary>
        ''' <value>倍率[AMS選択(1:AMS1/2:AMS2)]</value>
        Public Property Magnification() As String
            Get
                Return myMagnification
            End Get
            Set(ByVal value As String)
                myMagnification = value
            End Set
        End Property

        Public Property A6WithPaostCard() As String
            Get
                Return myA6WithPaostCard
            End Get
            Set(ByVal Value As String)
                myA6WithPaostCard = Value
            End Set
        End Property

        ''' <summary>
        ''' 小サイズコピー
        ''' </summary>
        ''' <value>小サイズコピー[小サイズコピー(独立/連続)]</value>
        Public Property SmallSizeCopy() As String
            Get
                Return mySmallSizeCopy
            End Get
            Set(ByVal value As String)
                mySmallSizeCopy = value
            End Set
        End Property

        ''' <summary>
        ''' 自動ブックレット
        ''' </summary>
        ''' <value>自動ブックレット[出力中のプリントジョブを制御]</value>
        Public Property AutoBooklet() As String
            Get
                Return myAutoBooklet
            End Get
            Set(ByVal value As String)
                myAutoBooklet = value
            End Set
        End Property

        ''' <summary>
        ''' 合紙トレイ
        ''' </summary>
        ''' <value>合紙トレイ[印刷出力トレイの優先]</value>
        Public Property InterSheetTray() As String
            Get
                Return myInterSheetTray
            End Get
            Set(ByVal value As String)
                myInterSheetTray = value
            End Set
        End Property

        ''' <summary>
        ''' 優先連枚用紙トレイ
        ''' </summary>
        ''' <value>優先連枚用紙トレイ)[出力トレイ使用率+容量考慮∨]</value>
        Public Property PriorityBrankSheetTray() As String
            Get
                Return myPriorityBrankSheetTray
            End Get
            Set(ByVal value As String)
                myPriorityBrankSheetTray = value
            End Set
        End Property

        ''' <summary>
        ''' Setting AmsSelect stores the caller's instance, so the caller and this object share it
        ''' until Copy is used.
        ''' </summary>
        Public Property AmsSelect() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CAmsSelect
            Get
                Return myAmsSelect
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CAmsSelect)
                myAmsSelect = Value
            End Set
        End Property

        Public Property ForceTraySelect() As String
            Get
                Return myForceTraySelect
            End Get
            Set(ByVal Value As String)
                myForceTraySelect = Value
            End Set
        End Property

        ''' <summary>
        ''' 逆向き原稿置き台
        ''' </summary>
        ''' <value>逆向き原稿置き台[有り/無し]</value>
        Public Property ReversePaper() As String
            Get
                Return myReversePaper
            End Get
            Set(ByVal value As String)
                myReversePaper = value
            End Set
        End Property

        ''' <summary>
        ''' ブックコピー
        ''' </summary>
        ''' <value>ブックコピー[左右両開き原稿/上下両開き原稿]</value>
        Public Property PlatenCopyDirection() As String
            Get
                Return myPlatenCopyDirection
            End Get
            Set(ByVal value As String)
                myPlatenCopyDirection = value
            End Set
        End Property

        ''' <summary>
        ''' Held as text like every value here; nothing in this class parses it or checks a range,
        ''' so "3" and "03" compare as different.
        ''' </summary>
        Public Property ValidDigitShiftValue() As String
            Get
                Return myValidDigitShiftValue
            End Get
            Set(ByVal Value As String)
                myValidDigitShiftValue = Value
            End Set
        End Property

        ''' <summary>
        ''' 三つ折りの折り順
        ''' </summary>
        ''' <value>三つ折りの折り順 [短編ガイド側からZ/短編ガイド側からC/長編送り]</value>
        Public Property ThreeFoldingSide() As String
            Get
                Return myThreeFoldingSide
            End Get
            Set(ByVal value As String)
                myThreeFoldingSide = value
            End Set
        End Property

        '------------------------------------------------------------
        ' Copy
        ' 機能：同一オブジェクトを作成する
        ' 返り値を設定
        '（返り値,CCopySetting, FUNCTION)
        '   [セット値/機能]
        ' 備考：
        '------------------------------------------------------------
        Public Function Copy() As CCopySetting
            ' Fills all thirteen members; only AmsSelect is duplicated, and the twelve strings are
            ' assigned directly.
            Dim temp As New CCopySetting
            With temp
                .AutoSort = Me.AutoSort
                .Magnification = Me.Magnification
                .A6WithPaostCard = Me.A6WithPaostCard
                .SmallSizeCopy = Me.SmallSizeCopy
                .AutoBooklet = Me.AutoBooklet
                .InterSheetTray = Me.InterSheetTray
                .PriorityBrankSheetTray = Me.PriorityBrankSheetTray
                ' AmsSelect must not be Nothing here, because its Copy is called without a check.
                .AmsSelect = Me.AmsSelect.Copy
                .ForceTraySelect = Me.ForceTraySelect
                .ReversePaper = Me.ReversePaper
                .PlatenCopyDirection = Me.PlatenCopyDirection
                .ValidDigitShiftValue = Me.ValidDigitShiftValue
                .ThreeFoldingSide = Me.ThreeFoldingSide

            End With
            ' The caller receives a new instance, and this object is left unchanged.
            Return temp
        End Function

        Public Function Equals(ByVal objInfo As CCopySetting) As Boolean

            With objInfo
                ' Uses the same order as Copy; the first differing member ends the comparison with
                ' False, and AmsSelect is compared through its own Equals.
                If Me.AutoSort.Equals(.AutoSort) = False Then Return False
                If Me.Magnification.Equals(.Magnification) = False Then Return False
                If Me.A6WithPaostCard.Equals(.A6WithPaostCard) = False Then Return False
                If Me.SmallSizeCopy.Equals(.SmallSizeCopy) = False Then Return False
                If Me.AutoBooklet.Equals(.AutoBooklet) = False Then Return False
                If Me.InterSheetTray.Equals(.InterSheetTray) = False Then Return False
                If Me.PriorityBrankSheetTray.Equals(.PriorityBrankSheetTray) = False Then Return False
                If Me.AmsSelect.Equals(.AmsSelect) = False Then Return False
                If Me.ForceTraySelect.Equals(.ForceTraySelect) = False Then Return False
                If Me.ReversePaper.Equals(.ReversePaper) = False Then Return False
                If Me.PlatenCopyDirection.Equals(.PlatenCopyDirection) = False Then Return False
                If Me.ValidDigitShiftValue.Equals(.ValidDigitShiftValue) = False Then Return False
                If Me.ThreeFoldingSide.Equals(.ThreeFoldingSide) = False Then Return False
            End With
            Return True
        End Function

    End Class
#End Region

#End Region

#Region "カウンター系"

    ''' <summary>
    ''' Counter settings that consist only of the size-counter collection; Copy and Equals delegate
    ''' wholly to the collection's own Copy and Equals.
    ''' </summary>
    Public Class CCounter
        ''' <summary>
        ''' Created at construction, so a new CCounter has a collection to copy or compare.
        ''' </summary>
        Private mySizeCounterSettingList As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CSizeCounterSettingCollection

        Public Property SizeCounterSettingList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CSizeCounterSettingCollection
            Get
                Return mySizeCounterSettingList
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CSizeCounterSettingCollection)
                ' Stores the caller's collection itself, so edits made through either reference
                ' show in both.
                mySizeCounterSettingList = Value
            End Set
        End Property

        Public Function Copy() As CCounter
            Dim temp As New CCounter
            With temp
                ' The collection's Copy is called directly, so SizeCounterSettingList must not be
                ' Nothing.
                .SizeCounterSettingList = Me.SizeCounterSettingList.Copy

            End With
            Return temp
        End Function

        Public Function Equals(ByVal objInfo As CCounter) As Boolean

            With objInfo
                ' objInfo must not be Nothing; the result is exactly the collection's own
                ' comparison.
                If Me.SizeCounterSettingList.Equals(.SizeCounterSettingList) = False Then Return False
            End With
            Return True
        End Function
    End Class

#End Region

End Namespace
