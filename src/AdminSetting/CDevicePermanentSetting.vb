' Groups the device's persistent settings into one aggregate, with one child object per settings
' area, so the whole set can be duplicated and compared as a unit. Each property is backed by a
' private field initialised with New, so a fresh instance already holds a default object for every
' area. Copy builds a new aggregate and replaces every child with the result of that child's own
' Copy. Equals walks the same children in the same order, delegates to each child's Equals and
' stops at the first mismatch. A new settings area therefore needs a field, a property, one line
' in Copy and one line in Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent

Namespace AdminSetting
''' <summary>このクラスは、機器本体の画面で見られる各種設定を管理します。</summary>
Public Class CDevicePermanentSetting

    ''' <summary>印刷設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property PrintSetting() As CPrintSetting
        Get
            Return myPrintSetting
        End Get
        Set(ByVal value As CPrintSetting)
            ' The setter stores whatever it is given, including Nothing, and every property here
            ' follows the same pattern; a Nothing child later makes Copy and Equals throw a
            ' NullReferenceException when they call members on it.
            myPrintSetting = value
        End Set
    End Property
    ''' <summary>
    ''' Initialised with New so the property is not Nothing on a newly built instance; every other
    ''' backing field uses the same pattern, which lets Copy and Equals call into each child without
    ''' checks.
    ''' </summary>
    Private myPrintSetting As New CPrintSetting
    ''' <summary>コピー設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property CopySetting() As CCopySetting
        Get
            Return myCopySetting
        End Get
        Set(ByVal value As CCopySetting)
            myCopySetting = value
        End Set
    End Property
    Private myCopySetting As New CCopySetting
    ''' <summary>スキャン設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Scan() As CScan
        Get
            Return myScan
        End Get
        Set(ByVal value As CScan)
            myScan = value
        End Set
    End Property
    Private myScan As New CScan
    ''' <summary>FAX設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Fax() As CPermanentFax
        Get
            Return myFax
        End Get
        Set(ByVal value As CPermanentFax)
            myFax = value
        End Set
    End Property
    Private myFax As New CPermanentFax
    ''' <summary>IFAX設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Ifax() As CPermanentIfax
        Get
            Return myIfax
        End Get
        Set(ByVal value As CPermanentIfax)
            myIfax = value
        End Set
    End Property
    Private myIfax As New CPermanentIfax
    ''' <summary>共通設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property SystemPermanentSetting() As CSystemPermanentSetting
        Get
            Return mySystemPermanentSetting
        End Get
        Set(ByVal value As CSystemPermanentSetting)
            mySystemPermanentSetting = value
        End Set
    End Property
    Private mySystemPermanentSetting As New CSystemPermanentSetting
    ''' <summary>パネル設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Panel() As CPanel
        Get
            Return myPanel
        End Get
        Set(ByVal value As CPanel)
            myPanel = value
        End Set
    End Property
    Private myPanel As New CPanel
    ''' <summary>電源設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Power() As CPower
        Get
            Return myPower
        End Get
        Set(ByVal value As CPower)
            myPower = value
        End Set
    End Property
    Private myPower As New CPower
    ''' <summary>日時設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property DateTimeSetting() As CDateTimeSetting
        Get
            Return myDateTimeSetting
        End Get
        Set(ByVal value As CDateTimeSetting)
            myDateTimeSetting = value
        End Set
    End Property
    Private myDateTimeSetting As New CDateTimeSetting
    ''' <summary>アラート設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Alert() As CAlert
        Get
            Return myAlert
        End Get
        Set(ByVal value As CAlert)
            myAlert = value
        End Set
    End Property
    Private myAlert As New CAlert
    ''' <summary>週間タイマに対応するオブジェクトを保持するプロパティ</summary>
    Public Property WeeklyTimer() As CWeeklyTimer
        Get
            Return myWeeklyTimer
        End Get
        Set(ByVal value As CWeeklyTimer)
            myWeeklyTimer = value
        End Set
    End Property
    Private myWeeklyTimer As New CWeeklyTimer

    ''' <summary>画質調整メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property ImageAdjust() As CPermanentImageAdjust
        Get
            Return myImageAdjust
        End Get
        Set(ByVal value As CPermanentImageAdjust)
            myImageAdjust = value
        End Set
    End Property
    Private myImageAdjust As New CPermanentImageAdjust
    ''' <summary>給紙トレイ設定に対応するオブジェクトを保持するプロパティ</summary>
    Public Property PaperFeedTray() As CPaperFeedTray
        Get
            Return myPaperFeedTray
        End Get
        Set(ByVal value As CPaperFeedTray)
            myPaperFeedTray = value
        End Set
    End Property
    Private myPaperFeedTray As New CPaperFeedTray
    ''' <summary>用紙共通メニュー(blue park)に対応するオブジェクトを保持するプロパティ</summary>
    Public Property CommonPaperHandling() As CCommonPaperHandling
        Get
            Return myCommonPaperHandling
        End Get
        Set(ByVal value As CCommonPaperHandling)
            myCommonPaperHandling = value
        End Set
    End Property
    Private myCommonPaperHandling As New CCommonPaperHandling
    ''' <summary>用紙共通メニュー（ボトル)に対応するオブジェクトを保持するプロパティ</summary>
    Public Property OperationLevel() As COperationLevel
        Get
            Return myOperationLevel
        End Get
        Set(ByVal value As COperationLevel)
            myOperationLevel = value
        End Set
    End Property
    Private myOperationLevel As New COperationLevel
    ''' <summary>スキャナ原稿サイズメニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property ScannerImageArea() As CScannerImageArea
        Get
            Return myScannerImageArea
        End Get
        Set(ByVal value As CScannerImageArea)
            myScannerImageArea = value
        End Set
    End Property
    Private myScannerImageArea As New CScannerImageArea
    ''' <summary>セキュリティメニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Security() As CSecurity
        Get
            Return mySecurity
        End Get
        Set(ByVal value As CSecurity)
            mySecurity = value
        End Set
    End Property
    Private mySecurity As New CSecurity
    ''' <summary>カウンタメニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Counter() As CCounter
        Get
            Return myCounter
        End Get
        Set(ByVal value As CCounter)
            myCounter = value
        End Set
    End Property
    Private myCounter As New CCounter
    ''' <summary>管理者設定メニューに対応するオブジェクトを保持するプロパティ</summary>
    Public Property Admin() As CAdmin
        Get
            Return myAdmin
        End Get
        Set(ByVal value As CAdmin)
            myAdmin = value
        End Set
    End Property
    Private myAdmin As New CAdmin
    ''' <summary>TSI受信制限を管理するプロパティ</summary>
    Public Property Tsi() As CTsi
        Get
            Return myTsi
        End Get
        Set(ByVal value As CTsi)
            myTsi = value
        End Set
    End Property
    Private myTsi As New CTsi
    ''' <summary>稼働日設定に関わる情報を拝するプロパティ</summary>
    Public Property WorkingDaySetting() As CWorkingDaySetting
        Get
            Return myWorkingDaySetting
        End Get
        Set(ByVal value As CWorkingDaySetting)
            myWorkingDaySetting = value
        End Set
    End Property
    Private myWorkingDaySetting As New CWorkingDaySetting
    ''' <summary>相手指定FAX受信に関わる情報を拝するプロパティ</summary>
    Public Property NetworkFaxPermanentInf() As CNetworkFaxPermanentInf
        Get
            Return myNetworkFaxPermanentInf
        End Get
        Set(ByVal value As CNetworkFaxPermanentInf)
            myNetworkFaxPermanentInf = value
        End Set
    End Property
    Private myNetworkFaxPermanentInf As New CNetworkFaxPermanentInf
    ''' <summary>参照ライセンス設定に関わる情報を管持するプロパティ</summary>
    Public Property ReferLicenceSetting() As CReferLicenceSetting
        Get
            Return myReferLicenceSetting
        End Get
        Set(ByVal value As CReferLicenceSetting)
            myReferLicenceSetting = value
        End Set
    End Property
    Private myReferLicenceSetting As New CReferLicenceSetting
    ''' <summary>認証デバイス設定に関わる情報を管持するプロパティ</summary>
    Public Property AuthDeviceSetting() As CAuthDeviceSetting
        Get
            Return myAuthDeviceSetting
        End Get
        Set(ByVal value As CAuthDeviceSetting)
            myAuthDeviceSetting = value
        End Set
    End Property
    Private myAuthDeviceSetting As New CAuthDeviceSetting
    ''' <summary>ヘッダー・フッダーに関わる情報を各忠誠するプロパティ</summary>
    Public Property HeaderFooterInf() As CHeaderFooterInf
        Get
            Return myHeaderFooterInf
        End Get
        Set(ByVal value As CHeaderFooterInf)
            myHeaderFooterInf = value
        End Set
    End Property
    Private myHeaderFooterInf As New CHeaderFooterInf
    ''' <summary>リスト編集/スタンプに関する情報を保持するプロパティ</summary>
    Public Property FileListStamp() As CFileListStamp
        Get
            Return myFileListStamp
        End Get
        Set(ByVal value As CFileListStamp)
            myFileListStamp = value
        End Set
    End Property
    Private myFileListStamp As New CFileListStamp
    ''' <summary>BOXに関わる情報を保持するプロパティ</summary>
    Public Property Box() As CBox
        Get
            Return myBox
        End Get
        Set(ByVal value As CBox)
            myBox = value
        End Set
    End Property
    ''' <summary>
    ''' Box is the last backing field, and Copy and Equals both end with it; a setting added after
    ''' it must be appended to both methods too.
    ''' </summary>
    Private myBox As New CBox
    ''' <summary>このクラスのコピーを作成します。</summary>
    ''' <returns>コピーされたコントロールパネル設定情報クラス</returns>
    Public Function Copy() As CDevicePermanentSetting
        ' Constructing the target runs every field initialiser and creates a full set of default
        ' children; the assignments below replace each of them, so those defaults are discarded.
        Dim objCopyTarget As New CDevicePermanentSetting
        ' Inside this With block, each leading-dot name is a setter on the new copy, while each
        ' Me-qualified name reads from the source.
        With objCopyTarget
            ' Each line stores whatever the child's own Copy returns, so how independent the
            ' duplicate is from the source depends on those child methods.
            .PrintSetting = Me.PrintSetting.Copy
            .CopySetting = Me.CopySetting.Copy
            .Scan = Me.Scan.Copy
            .Fax = Me.Fax.Copy
            .Ifax = Me.Ifax.Copy
            .SystemPermanentSetting = Me.SystemPermanentSetting.Copy
            .Panel = Me.Panel.Copy
            .Power = Me.Power.Copy
            .DateTimeSetting = Me.DateTimeSetting.Copy
            .Alert = Me.Alert.Copy
            .WeeklyTimer = Me.WeeklyTimer.Copy
            .ImageAdjust = Me.ImageAdjust.Copy
            .PaperFeedTray = Me.PaperFeedTray.Copy
            .CommonPaperHandling = Me.CommonPaperHandling.Copy
            .OperationLevel = Me.OperationLevel.Copy
            .ScannerImageArea = Me.ScannerImageArea.Copy
            .Security = Me.Security.Copy
            .Counter = Me.Counter.Copy
            .Admin = Me.Admin.Copy
            .Tsi = Me.Tsi.Copy
            .WorkingDaySetting = Me.WorkingDaySetting.Copy
            .NetworkFaxPermanentInf = Me.NetworkFaxPermanentInf.Copy
            .ReferLicenceSetting = Me.ReferLicenceSetting.Copy
            .AuthDeviceSetting = Me.AuthDeviceSetting.Copy
            .HeaderFooterInf = Me.HeaderFooterInf.Copy
            .FileListStamp = Me.FileListStamp.Copy
            ' A property left out of this block would keep the default object the constructor
            ' created, not a copy of the source's value.
            .Box = Me.Box.Copy
        End With

        ' The returned object is a different instance from Me, so replacing one of its properties
        ' through a setter leaves the source aggregate unchanged.
        Return objCopyTarget
    End Function
    ''' <summary>比較対象オブジェクトの内容比較を行います。</summary>
    ''' <param name="objInfo">比較対象のオブジェクト</param>
    ''' <returns>比較結果<br/>
    ''' True：全内容一致、False：不一致</returns>
    Public Overloads Function Equals(ByVal objInfo As CDevicePermanentSetting) As Boolean
        ' With evaluates objInfo once; if it is Nothing, the first member access in the block
        ' throws a NullReferenceException instead of returning False.
        With objInfo
            ' Checks run in the same order as Copy and return False at the first child that
            ' differs, so later children are never compared; for example, if only Panel differs,
            ' the checks from Power onward are skipped.
            If Me.PrintSetting.Equals(.PrintSetting) = False Then Return False
            If Me.CopySetting.Equals(.CopySetting) = False Then Return False
            If Me.Scan.Equals(.Scan) = False Then Return False
            If Me.Fax.Equals(.Fax) = False Then Return False
            If Me.Ifax.Equals(.Ifax) = False Then Return False
            If Me.SystemPermanentSetting.Equals(.SystemPermanentSetting) = False Then Return False
            If Me.Panel.Equals(.Panel) = False Then Return False
            If Me.Power.Equals(.Power) = False Then Return False
            If Me.DateTimeSetting.Equals(.DateTimeSetting) = False Then Return False
            If Me.Alert.Equals(.Alert) = False Then Return False
            If Me.WeeklyTimer.Equals(.WeeklyTimer) = False Then Return False
            If Me.ImageAdjust.Equals(.ImageAdjust) = False Then Return False
            If Me.PaperFeedTray.Equals(.PaperFeedTray) = False Then Return False
            If Me.CommonPaperHandling.Equals(.CommonPaperHandling) = False Then Return False
            If Me.OperationLevel.Equals(.OperationLevel) = False Then Return False
            If Me.ScannerImageArea.Equals(.ScannerImageArea) = False Then Return False
            If Me.Security.Equals(.Security) = False Then Return False
            If Me.Counter.Equals(.Counter) = False Then Return False
            If Me.Admin.Equals(.Admin) = False Then Return False
            If Me.Tsi.Equals(.Tsi) = False Then Return False
            If Me.WorkingDaySetting.Equals(.WorkingDaySetting) = False Then Return False
            If Me.NetworkFaxPermanentInf.Equals(.NetworkFaxPermanentInf) = False Then Return False
            If Me.ReferLicenceSetting.Equals(.ReferLicenceSetting) = False Then Return False
            If Me.AuthDeviceSetting.Equals(.AuthDeviceSetting) = False Then Return False
            If Me.HeaderFooterInf.Equals(.HeaderFooterInf) = False Then Return False
            If Me.FileListStamp.Equals(.FileListStamp) = False Then Return False
            ' Box is the last comparison and matches the last assignment in Copy; a property left
            ' out here would let two aggregates that differ only in that property compare equal.
            If Me.Box.Equals(.Box) = False Then Return False
        End With
        ' True is reached only after all twenty-seven child comparisons pass. Because this method
        ' overloads Object.Equals rather than overriding it, a call through an Object-typed
        ' reference, or a default equality comparer in a collection, runs Equals(Object) and not
        ' this overload.
        Return True
    End Function
End Class
End Namespace
