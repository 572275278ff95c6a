' Holds three settings containers for a device's permanent administrator settings: operation
' locks, control-panel behaviour and paper-feed trays. Each class keeps its values in private
' fields behind read/write properties. Each provides a Copy that builds a new instance and fills
' it field by field, and an Equals overload that returns False at the first member that differs.
' COperationLevel stores most locks as text, so XML serialization writes strings. Its XmlIgnore
' Boolean properties read and write those same strings, and its EditFlag records edit state for
' IsError and IsEdited to report.
Option Strict On
Option Explicit On 

Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine

Namespace AdminSetting.Permanent
    ''' <summary>
    ''' Operation-restriction settings. Every lock is kept as a string, and the Is... properties
    ''' convert it to and from Boolean. A new instance starts with empty strings, an empty program
    ''' collection and EditFlag set to Registered.
    ''' </summary>
    Public Class COperationLevel
        ''' <summary>
        ''' Starts at Registered, so IsError and IsEdited both return False until a caller sets
        ''' EditFlag. Copy carries this value over, but Equals never compares it.
        ''' </summary>
        Private myEditFlag As EEditFlag = EEditFlag.Registered
        ''' <summary>
        ''' Created with the object, so Copy and Equals can call into it without a Nothing check.
        ''' Assigning Nothing through the property would make both of them throw.
        ''' </summary>
        Private myProtectCopyProgramList As New CProtectCopyProgramCollection
        ''' <summary>
        ''' Empty until set. The first read of IsMagnificationLock or IsMagnificationLock_Permission
        ''' replaces "" with "False".
        ''' </summary>
        Private myMagnificationLock As String = ""                  '拡大縮小率には、拡大比率や、縮小比率が含まれる。（編集方法が不明）
        Private myOverlayLock As String = ""                        'オーバーレイ機能(自動オーバーレイを含む)には、ページオーバーレイ機能と、日付写真付きオーバーレイ機能が含まれる。
        Private myAddressLock As String = ""                        'Address Prohibited （セキュリティ設定時のみ有効）
        ''' <summary>
        ''' Backs IsDeleteJobLock and IsDeleteJobLock_Permission. Both read and write this one
        ''' string, with opposite meanings.
        ''' </summary>
        Private myDeleteJobLock As String = ""
        ''' <summary>
        ''' Backs IsPriorityJobChangeLock and its _Permission inverse. Either setter stores "True"
        ''' or "False".
        ''' </summary>
        Private myPriorityJobChangeLock As String = ""
        'C-2-3-3-15	ダイレクトメールアドレス入力禁止			機能制限がかかっている場合に入力出来ないアドレスタイプ(操作可能なリストに対して削除なのか一覧非表示なのか不明)
        '                                                   SecuritySetting_Admin_ScanSetting_5_DirectEditAddress
        Public Const FUNC_COMMON_ON As String = "On"
        Public Const FUNC_COMMON_OFF As String = "Off"
        'C-2-3-3-16	送信元アドレス禁止			機能制限がかかっている場合にFromに設定未の場合使用可能(操作可能なリストに対して削除なのか一覧非表示なのか不明)
        '                                       SecuritySetting_Admin_ScanSetting_5_UseFromAddress
        Public Const AddressLock_Allow As String = "Allow"
        Public Const AddressLock_FixedAdmin As String = "FixedAdminAddr"
        Public Const AddressLock_PriorityUser As String = "PriorityUserAddr"

        ''' <summary>
        ''' No Boolean wrapper exists for this field, and Equals compares it as raw text. So "" and
        ''' "False" count as different here, unlike the locks that are compared through their
        ''' Boolean views.
        ''' </summary>
        Private myDirectEditAddressLock As String = ""              'SecuritySetting_Admin_ScanSetting_5-DirectEditAddress
        Private myDirectEditAddressLock2 As String = ""             'SecuritySetting_Admin_ScanSetting_5-DirectEditAddress2
        ''' <summary>
        ''' Text values for the direct-edit address settings. Equals compares those settings as
        ''' exact, case-sensitive strings, so the case of a stored value matters.
        ''' </summary>
        Public Const DirectEditAddressLock_FaxOnly As String = "FaxOnly"
        Public Const DirectEditAddressLock_On As String = "On"
        Public Const DirectEditAddressLock_Off As String = "Off"
        ''' <summary>
        ''' Has a Boolean view, IsFromAddressLock, and Equals compares it through that view.
        ''' FromAddressLock2 has no view and is compared as text.
        ''' </summary>
        Private myFromAddressLock As String = ""                    'SecuritySetting_Admin_ScanSetting_5-UseFromAddress
        Private myFromAddressLock2 As String = ""                   'SecuritySetting_Admin_ScanSetting_5-UseFromAddress2
        ''' <summary>
        ''' Unlike the other locks, this one holds "On" or "Off" text, written and read only by
        ''' IsAuthDataRegisterLock.
        ''' </summary>
        Private myAuthDataRegisterLock As String = ""               '認証データ登録/変更禁止
        '--------------------------------------------------------------------------
        '	名称	:	ProtectCopyProgramList
        '	機能	:	ProtectCopyProgramListプロパティ
        '--------------------------------------------------------------------------
        Public Property ProtectCopyProgramList() As CProtectCopyProgramCollection
            Get
                Return myProtectCopyProgramList
            End Get
            Set(ByVal Value As CProtectCopyProgramCollection)
                myProtectCopyProgramList = Value
            End Set
        End Property
        '--------------------------------------------------------------------------
        '	名称	:	MagnificationLock
        '	機能	:	MagnificationLockプロパティ
        '--------------------------------------------------------------------------
        Public Property MagnificationLock() As String
            Get
                Return myMagnificationLock
            End Get
            Set(ByVal Value As String)
                myMagnificationLock = Value
            End Set
        End Property
        '--------------------------------------------------------------------------
        '	名称	:	OverlayLock
        '	機能	:	OverlayLockプロパティ
        '--------------------------------------------------------------------------
        Public Property OverlayLock() As String
            Get
                Return myOverlayLock
            End Get
            Set(ByVal Value As String)
                myOverlayLock = Value
            End Set
        End Property
        '--------------------------------------------------------------------------
        '	名称	:	AddressLock
        '	機能	:	AddressLockプロパティ
        '--------------------------------------------------------------------------
        Public Property AddressLock() As String
            Get
                Return myAddressLock
            End Get
            Set(ByVal Value As String)
                myAddressLock = Value
            End Set
        End Property
        '--------------------------------------------------------------------------
        '	名称	:	DeleteJobLock
        '	機能	:	DeleteJobLockプロパティ
        '--------------------------------------------------------------------------
        Public Property DeleteJobLock() As String
            Get
                Return myDeleteJobLock
            End Get
            Set(ByVal Value As String)
                myDeleteJobLock = Value
            End Set
        End Property
        '--------------------------------------------------------------------------
        '	名称	:	PriorityJobChangeLock
        '	機能	:	PriorityJobChangeLockプロパティ
        '--------------------------------------------------------------------------
        Public Property PriorityJobChangeLock() As String
            Get
                Return myPriorityJobChangeLock
            End Get
            Set(ByVal Value As String)
                myPriorityJobChangeLock = Value
            End Set
        End Property
        '--------------------------------------------------------------------------
        '	名称	:	DirectEditAddressLock
        '	機能	:	DirectEditAddressLockプロパティ
        '--------------------------------------------------------------------------
        Public Property DirectEditAddressLock() As String
            Get
                Return myDirectEditAddressLock
            End Get
            Set(ByVal Value As String)
                myDirectEditAddressLock = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	DirectEditAddressLock2
        '	機能	:	DirectEditAddressLock2プロパティ
        '--------------------------------------------------------------------------
        Public Property DirectEditAddressLock2() As String
            Get
                Return myDirectEditAddressLock2
            End Get
            Set(ByVal Value As String)
                myDirectEditAddressLock2 = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	FromAddressLock
        '	機能	:	FromAddressLockプロパティ
        '--------------------------------------------------------------------------
        Public Property FromAddressLock() As String
            Get
                Return myFromAddressLock
            End Get
            Set(ByVal Value As String)
                myFromAddressLock = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	FromAddressLock2
        '	機能	:	FromAddressLock2プロパティ
        '--------------------------------------------------------------------------
        Public Property FromAddressLock2() As String
            Get
                Return myFromAddressLock2
            End Get
            Set(ByVal Value As String)
                myFromAddressLock2 = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	AuthDataRegisterLock
        '	機能	:	AuthDataRegisterLockプロパティ
        '--------------------------------------------------------------------------
        Public Property AuthDataRegisterLock() As String
            Get
                Return myAuthDataRegisterLock
            End Get
            Set(ByVal Value As String)
                myAuthDataRegisterLock = Value
            End Set
        End Property

        '-------------------------------------------------------------------------------
        '	機能：コンストラクタ
        '	引数：なし
        '	戻値：なし
        '-------------------------------------------------------------------------------
        Public Sub New()
        End Sub

        '-------------------------------------------------------------------------------
        '	機能：クローンの作成
        '	引数：なし
        '	戻値：クローンオブジェクト
        '-------------------------------------------------------------------------------
        Public Function Copy() As COperationLevel
            ' Starts from a fresh instance and then overwrites every field, EditFlag included, so
            ' the defaults set by the field initializers do not survive.
            Dim objInfo As New COperationLevel
            With objInfo
                .EditFlag = EditFlag
                ' Assigns the result of the collection's own Copy instead of the reference held
                ' here.
                .ProtectCopyProgramList = ProtectCopyProgramList.Copy
                ' The raw string properties are copied, not the Boolean views, so an empty lock
                ' stays "" in the copy instead of becoming "False". Strings are immutable, so
                ' sharing the same instance cannot let one object change the other.
                .MagnificationLock = MagnificationLock
                .OverlayLock = OverlayLock
                .AddressLock = AddressLock
                .DeleteJobLock = DeleteJobLock
                .PriorityJobChangeLock = PriorityJobChangeLock
                .DirectEditAddressLock = DirectEditAddressLock
                .DirectEditAddressLock2 = DirectEditAddressLock2
                .FromAddressLock = FromAddressLock
                .FromAddressLock2 = FromAddressLock2
                .AuthDataRegisterLock = AuthDataRegisterLock
            End With
            Return objInfo
        End Function

        '-------------------------------------------------------------------------------
        '	機能：同値性を判断する
        '	引数：objInfo		: 比較対象オブジェクト
        '	戻値：一致：true	不一致：false
        '-------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As COperationLevel) As Boolean
            ' objInfo must not be Nothing, because the With block dereferences it at once and
            ' would raise NullReferenceException. The checks stop at the first mismatch.
            With objInfo
                If Me.ProtectCopyProgramList.Equals(.ProtectCopyProgramList) = False Then Return False
                ' Comparing through the Boolean views makes "" equal to "False". Each getter also
                ' rewrites an empty field to "False" on both objects, so calling Equals can change
                ' the stored text. Example: MagnificationLock is "" here and "False" there; both
                ' getters return False, they match, and this object's field becomes "False".
                If Me.IsMagnificationLock.Equals(.IsMagnificationLock) = False Then Return False
                If Me.IsOverlayLock.Equals(.IsOverlayLock) = False Then Return False
                If Me.IsAddressLock.Equals(.IsAddressLock) = False Then Return False
                If Me.IsDeleteJobLock.Equals(.IsDeleteJobLock) = False Then Return False
                If Me.IsPriorityJobChangeLock.Equals(.IsPriorityJobChangeLock) = False Then Return False
                ' These three are compared as raw strings with String.Equals, which is ordinal and
                ' case-sensitive. So "On" against "on", or "" against "Off", is a mismatch. A
                ' Nothing value on this side would throw; a Nothing value on the other side just
                ' returns False.
                If Me.DirectEditAddressLock.Equals(.DirectEditAddressLock) = False Then Return False
                If Me.DirectEditAddressLock2.Equals(.DirectEditAddressLock2) = False Then Return False
                If Me.IsFromAddressLock.Equals(.IsFromAddressLock) = False Then Return False
                If Me.FromAddressLock2.Equals(.FromAddressLock2) = False Then Return False
                ' IsAuthDataRegisterLock maps everything except exactly "On" to False, so "",
                ' "Off" and Nothing all compare equal here.
                If Me.IsAuthDataRegisterLock.Equals(.IsAuthDataRegisterLock) = False Then Return False
            End With
            ' Reached only when every compared member matches. EditFlag is not considered, so two
            ' objects in different edit states can still be equal.
            Return True
        End Function

        <XmlIgnore()> _
        Public Property IsPriorityJobChangeLock() As Boolean
            Get
                ' In VB, both Nothing and "" compare equal to Nothing, so either one enters this
                ' branch. The field is then rewritten to "False", which means reading this
                ' property changes the text that will be serialized.
                If (myPriorityJobChangeLock = Nothing) OrElse (myPriorityJobChangeLock.Length = 0) Then
                    myPriorityJobChangeLock = CStr(False)
                End If
                ' CBool accepts "True" or "False" in any case, and numeric text (nonzero gives
                ' True). Any other content, such as "On", raises InvalidCastException.
                Return CBool(myPriorityJobChangeLock)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr of a Boolean gives "True" or "False", so this setter always leaves text
                ' that CBool can read back.
                myPriorityJobChangeLock = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' Inverse view of the same field: True means the action is permitted. Example: the field
        ''' is "", it is normalized to "False", and this returns True. Setting True stores CStr(Not
        ''' True) = "False".
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsPriorityJobChangeLock_Permission() As Boolean
            Get
                If (myPriorityJobChangeLock = Nothing) OrElse (myPriorityJobChangeLock.Length = 0) Then
                    myPriorityJobChangeLock = CStr(False)
                End If
                Return Not (CBool(myPriorityJobChangeLock))
            End Get
            Set(ByVal Value As Boolean)
                myPriorityJobChangeLock = CStr(Not (Value))
            End Set
        End Property
        ''' <summary>
        ''' Same normalize-then-CBool pattern as IsPriorityJobChangeLock, applied to
        ''' myDeleteJobLock.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsDeleteJobLock() As Boolean
            Get
                If (myDeleteJobLock = Nothing) OrElse (myDeleteJobLock.Length = 0) Then
                    myDeleteJobLock = CStr(False)
                End If
                Return CBool(myDeleteJobLock)
            End Get
            Set(ByVal Value As Boolean)
                myDeleteJobLock = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' Returns the negation of IsDeleteJobLock's reading, and its setter stores the negated
        ''' value. Setting one property therefore changes what the other returns.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsDeleteJobLock_Permission() As Boolean
            Get
                If (myDeleteJobLock = Nothing) OrElse (myDeleteJobLock.Length = 0) Then
                    myDeleteJobLock = CStr(False)
                End If
                Return Not (CBool(myDeleteJobLock))
            End Get
            Set(ByVal Value As Boolean)
                myDeleteJobLock = CStr(Not (Value))
            End Set
        End Property
        ''' <summary>
        ''' Equals compares AddressLock through this view, so any two stored texts that CBool reads
        ''' as the same Boolean count as equal. For example, "True" and "true" both give True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsAddressLock() As Boolean
            Get
                If (myAddressLock = Nothing) OrElse (myAddressLock.Length = 0) Then
                    myAddressLock = CStr(False)
                End If
                Return CBool(myAddressLock)
            End Get
            Set(ByVal Value As Boolean)
                myAddressLock = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' Permission view of AddressLock. Setting False stores "True", which makes IsAddressLock
        ''' return True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsAddressLock_Permission() As Boolean
            Get
                If (myAddressLock = Nothing) OrElse (myAddressLock.Length = 0) Then
                    myAddressLock = CStr(False)
                End If
                Return Not (CBool(myAddressLock))
            End Get
            Set(ByVal Value As Boolean)
                myAddressLock = CStr(Not (Value))
            End Set
        End Property
        ''' <summary>
        ''' Same pattern for MagnificationLock. Reading it on a fresh object turns the empty field
        ''' into "False".
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsMagnificationLock() As Boolean
            Get
                If (myMagnificationLock = Nothing) OrElse (myMagnificationLock.Length = 0) Then
                    myMagnificationLock = CStr(False)
                End If
                Return CBool(myMagnificationLock)
            End Get
            Set(ByVal Value As Boolean)
                myMagnificationLock = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' Inverse of IsMagnificationLock, backed by the same field.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsMagnificationLock_Permission() As Boolean
            Get
                If (myMagnificationLock = Nothing) OrElse (myMagnificationLock.Length = 0) Then
                    myMagnificationLock = CStr(False)
                End If
                Return Not (CBool(myMagnificationLock))
            End Get
            Set(ByVal Value As Boolean)
                myMagnificationLock = CStr(Not (Value))
            End Set
        End Property
        ''' <summary>
        ''' Applies only to the first From-address field. myFromAddressLock2 has no Boolean view.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsFromAddressLock() As Boolean
            Get
                If (myFromAddressLock = Nothing) OrElse (myFromAddressLock.Length = 0) Then
                    myFromAddressLock = CStr(False)
                End If
                Return CBool(myFromAddressLock)
            End Get
            Set(ByVal Value As Boolean)
                myFromAddressLock = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' Inverse of IsFromAddressLock. True here means the lock field holds "False".
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsFromAddressLock_Permission() As Boolean
            Get
                If (myFromAddressLock = Nothing) OrElse (myFromAddressLock.Length = 0) Then
                    myFromAddressLock = CStr(False)
                End If
                Return Not (CBool(myFromAddressLock))
            End Get
            Set(ByVal Value As Boolean)
                myFromAddressLock = CStr(Not (Value))
            End Set
        End Property

        ''' <summary>
        ''' Same normalize-then-CBool pattern for the overlay lock.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsOverlayLock() As Boolean
            Get
                If (myOverlayLock = Nothing) OrElse (myOverlayLock.Length = 0) Then
                    myOverlayLock = CStr(False)
                End If
                Return CBool(myOverlayLock)
            End Get
            Set(ByVal Value As Boolean)
                myOverlayLock = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' Inverse overlay view. Its setter and IsOverlayLock's setter overwrite each other's
        ''' value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsOverlayLock_Permission() As Boolean
            Get
                If (myOverlayLock = Nothing) OrElse (myOverlayLock.Length = 0) Then
                    myOverlayLock = CStr(False)
                End If
                Return Not (CBool(myOverlayLock))
            End Get
            Set(ByVal Value As Boolean)
                myOverlayLock = CStr(Not (Value))
            End Set
        End Property

        ''' <summary>
        ''' Marked XmlIgnore, so XmlSerializer skips it and the edit state is not written out with
        ''' the settings.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EditFlag() As EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal Value As EEditFlag)
                myEditFlag = Value
            End Set
        End Property
        ''' <summary>
        ''' True only for OnError and OnErrorDuplicate. Every other flag, including the Registered
        ''' default, gives False.
        ''' </summary>
        Public Function IsError() As Boolean
            Select Case myEditFlag
                Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function
        ''' <summary>
        ''' Only Modified counts as edited. An object flagged with an error reports False here even
        ''' if its data was changed.
        ''' </summary>
        Public Function IsEdited() As Boolean
            Select Case myEditFlag
                Case EEditFlag.Modified
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' 認証データ登録/変更禁止(Boolean型)
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsAuthDataRegisterLock() As Boolean
            Get
                ' Empty or Nothing returns False without rewriting the field, unlike the other
                ' Is... getters, so reading this property leaves the stored text untouched.
                If (myAuthDataRegisterLock = Nothing) OrElse (myAuthDataRegisterLock.Length = 0) Then
                    Return False
                Else
                    ' Exact, case-sensitive match on "On". Values such as "on", "True" or "Off"
                    ' all return False.
                    If (myAuthDataRegisterLock.Equals("On")) Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Writes "On"/"Off", not "True"/"False", so this lock serializes in a different
                ' form from the other locks.
                If (Value = True) Then
                    myAuthDataRegisterLock = "On"
                Else
                    myAuthDataRegisterLock = "Off"
                End If
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Control-panel settings: reset behaviour, initial mode, display options, language, unit and
    ''' jam-code display. The nested setting objects are created with the panel, the string fields
    ''' start as "", and DisplayJamCode starts as "Off".
    ''' </summary>
    Public Class CPanel
        ''' <summary>
        ''' Created here so Copy and Equals can call straight into it. Setting Nothing through the
        ''' property would make both throw.
        ''' </summary>
        Private mySystemAutoReset As New CSystemAutoReset
        Private myAutoReset As New CAutoReset
        Private myAdfReset As String = ""
        Private myNextJobReset As New CNextJobReset
        Private myAutoClearByUser As String = ""                    'オートクリア後にユーザー設定を削除するかどうか
        Private myInitialMode As New CInitialMode
        Private myScanDisplay As New CScanDisplay
        Private myFaxDisplay As New CFaxDisplay
        Private myJobDisplay As String = ""
        Private myCopyDisplay As String = ""
        Private myLanguage As String = ""

        'コントロールパネル用単位指定
        Public Const Unit_Metric As String = "Metric"
        ''' <summary>
        ''' Unit starts empty, which matches none of these three values until a caller assigns one.
        ''' </summary>
        Public Const Unit_Inch As String = "Inch"
        Public Const Unit_InchFraction As String = "InchFraction"
        Private myUnit As String = ""

        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"
        ''' <summary>
        ''' The only string field with a non-empty default. A fresh panel holds "Off", so comparing
        ''' it with a panel whose DisplayJamCode is "" reports a mismatch.
        ''' </summary>
        Private myDisplayJamCode As String = COMMON_OFF
        '--------------------------------------------------------------------------
        '	名称	:	SystemAutoReset
        '	機能	:	SystemAutoResetプロパティ
        '--------------------------------------------------------------------------
        Public Property SystemAutoReset() As CSystemAutoReset
            Get
                Return mySystemAutoReset
            End Get
            Set(ByVal Value As CSystemAutoReset)
                mySystemAutoReset = Value
            End Set
        End Property
        '--------------------------------------------------------------------------
        '	名称	:	AutoReset
        '	機能	:	AutoResetプロパティ
        '--------------------------------------------------------------------------
        Public Property AutoReset() As CAutoReset
            Get
                Return myAutoReset
            End Get
            Set(ByVal Value As CAutoReset)
                myAutoReset = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	AdfReset
        '	機能	:	AdfResetプロパティ
        '--------------------------------------------------------------------------
        Public Property AdfReset() As String
            Get
                Return myAdfReset
            End Get
            Set(ByVal Value As String)
                myAdfReset = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	NextJobReset
        '	機能	:	NextJobResetプロパティ
        '--------------------------------------------------------------------------
        Public Property NextJobReset() As CNextJobReset
            Get
                Return myNextJobReset
            End Get
            Set(ByVal Value As CNextJobReset)
                myNextJobReset = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	AutoClearByUser
        '	機能	:	AutoClearByUserプロパティ
        '--------------------------------------------------------------------------
        Public Property AutoClearByUser() As String
            Get
                Return myAutoClearByUser
            End Get
            Set(ByVal Value As String)
                myAutoClearByUser = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	InitialMode
        '	機能	:	InitialModeプロパティ
        '--------------------------------------------------------------------------
        Public Property InitialMode() As CInitialMode
            Get
                Return myInitialMode
            End Get
            Set(ByVal Value As CInitialMode)
                myInitialMode = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	ScanDisplay
        '	機能	:	ScanDisplayプロパティ
        '--------------------------------------------------------------------------
        Public Property ScanDisplay() As CScanDisplay
            Get
                Return myScanDisplay
            End Get
            Set(ByVal Value As CScanDisplay)
                myScanDisplay = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	FaxDisplay
        '	機能	:	FaxDisplayプロパティ
        '--------------------------------------------------------------------------
        Public Property FaxDisplay() As CFaxDisplay
            Get
                Return myFaxDisplay
            End Get
            Set(ByVal Value As CFaxDisplay)
                myFaxDisplay = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	JobDisplay
        '	機能	:	JobDisplayプロパティ
        '--------------------------------------------------------------------------
        Public Property JobDisplay() As String
            Get
                Return myJobDisplay
            End Get
            Set(ByVal Value As String)
                myJobDisplay = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	CopyDisplay
        '	機能	:	CopyDisplayプロパティ
        '--------------------------------------------------------------------------
        Public Property CopyDisplay() As String
            Get
                Return myCopyDisplay
            End Get
            Set(ByVal Value As String)
                myCopyDisplay = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	Language
        '	機能	:	Languageプロパティ
        '--------------------------------------------------------------------------
        Public Property Language() As String
            Get
                Return myLanguage
            End Get
            Set(ByVal Value As String)
                myLanguage = Value
            End Set
        End Property


        '--------------------------------------------------------------------------
        '	名称	:	Unit
        '	機能	:	Unitプロパティ
        '--------------------------------------------------------------------------
        Public Property Unit() As String
            Get
                Return myUnit
            End Get
            Set(ByVal Value As String)
                myUnit = Value
            End Set
        End Property
        '--------------------------------------------------------------------------
        '	名称	:	DisplayJamCode
        '	機能	:	DisplayJamCodeプロパティ
        '--------------------------------------------------------------------------
        Public Property DisplayJamCode() As String
            Get
                Return myDisplayJamCode
            End Get
            Set(ByVal Value As String)
                myDisplayJamCode = Value
            End Set
        End Property
        '-------------------------------------------------------------------------------
        '	機能：クローンの作成
        '	引数：なし
        '	戻値：クローンオブジェクト
        '-------------------------------------------------------------------------------
        Public Function Copy() As CPanel
            ' Nested objects are filled with the result of their own Copy. String fields are
            ' assigned directly, since strings are immutable.
            Dim objInfo As New CPanel
            With objInfo
                .SystemAutoReset = SystemAutoReset.Copy
                .AutoReset = AutoReset.Copy
                .AdfReset = AdfReset
                .NextJobReset = NextJobReset.Copy
                .AutoClearByUser = AutoClearByUser
                .InitialMode = InitialMode.Copy
                .ScanDisplay = ScanDisplay.Copy
                .FaxDisplay = FaxDisplay.Copy
                .JobDisplay = JobDisplay
                .CopyDisplay = CopyDisplay
                .Language = Language
                .Unit = Unit
                .DisplayJamCode = DisplayJamCode
            End With
            Return objInfo
        End Function

        '-------------------------------------------------------------------------------
        '	機能：同値性を判断する
        '	引数：objInfo		: 比較対象オブジェクト
        '	戻値：一致：true	不一致：false
        '-------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As CPanel) As Boolean
            ' objInfo must not be Nothing. Strings are compared with String.Equals, which is
            ' ordinal and case-sensitive. A Nothing string on this side throws; a Nothing on the
            ' other side returns False.
            With objInfo
                ' Each nested comparison calls the Equals of that nested object, so how equal it
                ' must be is decided by that type.
                If Me.SystemAutoReset.Equals(.SystemAutoReset) = False Then Return False
                If Me.AutoReset.Equals(.AutoReset) = False Then Return False
                If Me.AdfReset.Equals(.AdfReset) = False Then Return False
                If Me.NextJobReset.Equals(.NextJobReset) = False Then Return False
                If Me.AutoClearByUser.Equals(.AutoClearByUser) = False Then Return False
                If Me.InitialMode.Equals(.InitialMode) = False Then Return False
                If Me.ScanDisplay.Equals(.ScanDisplay) = False Then Return False
                If Me.FaxDisplay.Equals(.FaxDisplay) = False Then Return False
                If Me.JobDisplay.Equals(.JobDisplay) = False Then Return False
                If Me.CopyDisplay.Equals(.CopyDisplay) = False Then Return False
                If Me.Language.Equals(.Language) = False Then Return False
                If Me.Unit.Equals(.Unit) = False Then Return False
                ' The last check. The order of the checks only decides which mismatch ends the
                ' comparison first; the result does not depend on it.
                If Me.DisplayJamCode.Equals(.DisplayJamCode) = False Then Return False
            End With
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Wraps a single tray-setting collection, with the same Copy and Equals pattern as the classes
    ''' above.
    ''' </summary>
    Public Class CPaperFeedTray
        Private myTraySettingList As New CTraySettingCollection
        Public Sub New()
        End Sub
        Public Property TraySettingList() As CTraySettingCollection
            Get
                Return myTraySettingList
            End Get
            Set(ByVal Value As CTraySettingCollection)
                myTraySettingList = Value
            End Set
        End Property

        Public Function Copy() As CPaperFeedTray
            Dim objInfo As New CPaperFeedTray
            With objInfo
                ' Assigns the collection's own Copy rather than the reference held here.
                .TraySettingList = TraySettingList.Copy
            End With
            Return objInfo
        End Function
        ''' <summary>
        ''' objInfo must not be Nothing. The result depends entirely on the collection's Equals.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPaperFeedTray) As Boolean
            With objInfo
                If Me.TraySettingList.Equals(.TraySettingList) = False Then Return False
            End With
            Return True
        End Function

    End Class
End Namespace
