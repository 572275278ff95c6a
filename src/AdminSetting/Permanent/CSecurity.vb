' Holds a device's permanent security settings as mostly text-valued fields plus four nested
' parameter objects, each exposed through a get/set property pair. The constructor gives every
' field a default. Copy builds a fresh instance and deep-copies the nested objects while sharing
' the immutable strings. Equals compares field by field and stops at the first mismatch. XmlIgnore
' Boolean properties and two Is functions turn the "On"/"Off" or "True"/"False" text into
' Booleans, so XML serialization sees only the text and nested-object properties; some of these
' getters also rewrite an empty field to "Off" when read.
Option Explicit On 
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent

	Public Class CSecurity
		'''  privateメンバー変数  ''''''''''''''''''''''''''''''''''''''''''
		Private mySecurityLevel As String                           '   0: セキュリティレベル
		''' <summary>
		''' Any text is accepted, and Equals compares it exactly, so two instances that differ only
		''' in password are unequal.
		''' </summary>
		Private myHddPassword As String                             '   1: HDDパスワード
		''' <summary>
		''' Expected to hold one of the HDDOVERWRITEERASE_MODE constants; the constructor picks
		''' Mode1, but nothing here checks the value.
		''' </summary>
		Private myHddOverwriteErase As String                       '   2: HDD領域上書き消去
		''' <summary>
		''' This and the other nested-object fields belong to this instance: Copy replaces each with
		''' the result of its own Copy rather than sharing the reference.
		''' </summary>
		Private myHddTemporaryOverwrite As CHddTemporaryOverwrite   '   3: 一時利用領域上書き消去
		Private myAdminSettingLevel As String                       '   4: インジケータ設定レベル
		''' <summary>
		''' Holds Boolean text: the constructor's False is stored as "False", and
		''' IsPasswordAgreement turns it back into a Boolean with CBool.
		''' </summary>
		Private myPasswordAgreement As String                       '   5: 共通パス同意設定
		''' <summary>
		''' Uses the same Boolean-as-text storage as PasswordAgreement; IsHddEncipher reads it with
		''' CBool and writes it with CStr, giving "True" or "False".
		''' </summary>
		Private myHddEncipher As String                             '   8: HDD暗号化
		Private myPrivateInfoDisplay As String                      '   9: 履歴参照
		Private myCommunicationHistoryDisplay As String				'  10: 通信履歴表示 
		Private myInspectLog As CInspectLog                         '  11: Inspect Log
		Private myHoldBoxJob As CHoldBoxJob                         '  13: Hold Box Job
		''' <summary>
		''' Holds SslCertificate_ON or SslCertificate_OFF text; IsSslCertificate treats anything
		''' other than "On" as off.
		''' </summary>
		Private mySslCertificate As String                          '  14: SslCertificate
		Private myDeleteTouchAndPrint As CDeleteTouchAndPrint       '  15: 印刷完了後に削除
		Private myDeleteAuthAndPrint As String                      '  16: 認証印刷ジョブ履歴の削除
		Private myDeleteBoxDocument As CDeleteBoxDocument           '  17: ボックスのジョブを削除
		''' <summary>
		''' This field and the three below hold COMMON_ON/COMMON_OFF text but start as ""; their Is
		''' getters treat an empty or Nothing value as "Off" and store "Off" back into the field.
		''' </summary>
		Private myBoxCreatePermission As String                     '  18: ボックスの作成許可
		Private mySecurePrintLimited As String                      '  19: セキュア印刷の解除
		Private myCopyGuardEnable As String                         '  20: 暗号コピーガード 
		Private myPasswordCopyEnable As String                      '  21: パスワードコピーガード


		'''  Publicメンバー変数(コンスト)  ''''''''''''''''''''''''''''''''''''''''''

		'セキュリティレベル
		Public Const SecurityLevel_None As String = "None"
		''' <summary>
		''' IsSerurityLevelHigh does not test for this value: any level other than exactly "None"
		''' counts as high.
		''' </summary>
		Public Const SecurityLevel_High As String = "High"
		'インジケータセットアップの承認設定レベル
		Public Const AdminSettingLevel_None As String = "None"
		''' <summary>
		''' Level1 and Level12 are the non-default choices; the constructor starts at
		''' AdminSettingLevel_None.
		''' </summary>
		Public Const AdminSettingLevel_Level1 As String = "Level1"
		Public Const AdminSettingLevel_Level12 As String = "Level12"
		'SSL詳細設定ダイアログのクライアントからサーバ認証設定のデフォルト値
		Public Const SslCertificate_ON As String = "On"
		Public Const SslCertificate_OFF As String = "Off"
		'HDD領域上書き消去
		Public Const HDDOVERWRITEERASE_MODE1 As String = "Mode1"
		''' <summary>
		''' Mode1 through Mode8 are the erase-mode texts offered here; Mode1 is the constructor
		''' default.
		''' </summary>
		Public Const HDDOVERWRITEERASE_MODE2 As String = "Mode2"
		Public Const HDDOVERWRITEERASE_MODE3 As String = "Mode3"
		Public Const HDDOVERWRITEERASE_MODE4 As String = "Mode4"
		Public Const HDDOVERWRITEERASE_MODE5 As String = "Mode5"
		Public Const HDDOVERWRITEERASE_MODE6 As String = "Mode6"
		Public Const HDDOVERWRITEERASE_MODE7 As String = "Mode7"
		Public Const HDDOVERWRITEERASE_MODE8 As String = "Mode8"
		'認証印刷ジョブ履歴の削除設定
		Public Const DELETEAUTHANDPRINT_CONFIRMUSER As String = "ConfirmUser"
		''' <summary>
		''' The constructor leaves DeleteAuthAndPrint as "", so neither of these two values is in
		''' place by default.
		''' </summary>
		Public Const DELETEAUTHANDPRINT_ALWAYSDELETE As String = "AlwaysDelete"
		''' <summary>
		''' Same text as SslCertificate_ON/OFF; the four Boolean views that normalize empty text to
		''' "Off" use these.
		''' </summary>
		Public Const COMMON_ON As String = "On"
		Public Const COMMON_OFF As String = "Off"

		'''  Publicプロパティ定義  ''''''''''''''''''''''''''''''''''''''''''

		' 0: セキュリティレベル
		Public Property SecurityLevel() As String
			Get
				Return mySecurityLevel
			End Get
			Set(ByVal Value As String)
				' This setter and those below store the value unchanged, with no check against the
				' constants.
				mySecurityLevel = Value
			End Set
		End Property

		' 1: HDDパスワード
		Public Property HddPassword() As String
			Get
				Return myHddPassword
			End Get
			Set(ByVal Value As String)
				myHddPassword = Value
			End Set
		End Property

		' 2: HDD領域上書き消去
		Public Property HddOverwriteErase() As String
			Get
				Return myHddOverwriteErase
			End Get
			Set(ByVal Value As String)
				myHddOverwriteErase = Value
			End Set
		End Property

		' 3: 一時利用領域上書き消去
		Public Property HddTemporaryOverwrite() As CHddTemporaryOverwrite
			Get
				Return myHddTemporaryOverwrite
			End Get
			Set(ByVal Value As CHddTemporaryOverwrite)
				myHddTemporaryOverwrite = Value
			End Set
		End Property

		' 4: インジケータ設定レベル
		Public Property AdminSettingLevel() As String
			Get
				Return myAdminSettingLevel
			End Get
			Set(ByVal Value As String)
				myAdminSettingLevel = Value
			End Set
		End Property

		' 5: 共通パス同意設定
		Public Property PasswordAgreement() As String
			Get
				Return myPasswordAgreement
			End Get
			Set(ByVal Value As String)
				myPasswordAgreement = Value
			End Set
		End Property

		' 8: HDD暗号化
		Public Property HddEncipher() As String
			Get
				Return myHddEncipher
			End Get
			Set(ByVal Value As String)
				myHddEncipher = Value
			End Set
		End Property

		' 9: 履歴参照
		Public Property PrivateInfoDisplay() As String
			Get
				Return myPrivateInfoDisplay
			End Get
			Set(ByVal Value As String)
				myPrivateInfoDisplay = Value
			End Set
		End Property

		' 10: 通信履歴表示
		Public Property CommunicationHistoryDisplay() As String
			Get
				Return myCommunicationHistoryDisplay
			End Get
			Set(ByVal Value As String)
				myCommunicationHistoryDisplay = Value
			End Set
		End Property

		' 11: Inspect Log
		Public Property InspectLog() As CInspectLog
			Get
				Return myInspectLog
			End Get
			Set(ByVal Value As CInspectLog)
				myInspectLog = Value
			End Set
		End Property

		' 13: Hold Box Job
		Public Property HoldBoxJob() As CHoldBoxJob
			Get
				Return myHoldBoxJob
			End Get
			Set(ByVal Value As CHoldBoxJob)
				myHoldBoxJob = Value
			End Set
		End Property

		' 14: SslCertificate
		Public Property SslCertificate() As String
			Get
				Return mySslCertificate
			End Get
			Set(ByVal Value As String)
				mySslCertificate = Value
			End Set
		End Property

		' 15: 印刷完了後に削除
		Public Property DeleteTouchAndPrint() As CDeleteTouchAndPrint
			Get
				Return myDeleteTouchAndPrint
			End Get
			Set(ByVal Value As CDeleteTouchAndPrint)
				myDeleteTouchAndPrint = Value
			End Set
		End Property

		' 16: 認証印刷ジョブ履歴の削除
		Public Property DeleteAuthAndPrint() As String
			Get
				Return myDeleteAuthAndPrint
			End Get
			Set(ByVal Value As String)
				myDeleteAuthAndPrint = Value
			End Set
		End Property

		' 17: ボックスのジョブを削除
		Public Property DeleteBoxDocument() As CDeleteBoxDocument
			Get
				Return myDeleteBoxDocument
			End Get
			Set(ByVal Value As CDeleteBoxDocument)
				myDeleteBoxDocument = Value
			End Set
		End Property

		' 18: ボックスの作成許可
		Public Property BoxCreatePermission() As String
			Get
				Return myBoxCreatePermission
			End Get
			Set(ByVal Value As String)
				myBoxCreatePermission = Value
			End Set
		End Property

		' 19: セキュア印刷の解除
		Public Property SecurePrintLimited() As String
			Get
				Return mySecurePrintLimited
			End Get
			Set(ByVal Value As String)
				mySecurePrintLimited = Value
			End Set
		End Property

		' 20: 暗号コピーガード 
		Public Property CopyGuardEnable() As String
			Get
				Return myCopyGuardEnable
			End Get
			Set(ByVal Value As String)
				myCopyGuardEnable = Value
			End Set
		End Property

		' 21: パスワードコピーガード 
		Public Property PasswordCopyEnable() As String
			Get
				Return myPasswordCopyEnable
			End Get
			Set(ByVal Value As String)
				myPasswordCopyEnable = Value
			End Set
		End Property

		'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		' コンストラクタ
		'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		Public Sub New()
			'デフォルト設定
			mySecurityLevel = SecurityLevel_None                                ' 0
			' Empty text is the default for the password and several display and permission
			' strings, so these fields start as neither "On" nor "Off".
			myHddPassword = ""                                                  ' 1
			myHddOverwriteErase = HDDOVERWRITEERASE_MODE1                       ' 2
			myHddTemporaryOverwrite = New CHddTemporaryOverwrite()              ' 3
			myAdminSettingLevel = AdminSettingLevel_None                        ' 4
			' VB converts the Boolean False to the text "False" when storing it in this String
			' field; HddEncipher on the next line gets the same.
			myPasswordAgreement = False                                         ' 5
			myHddEncipher = False                                               ' 8
			myPrivateInfoDisplay = ""                                           ' 9
			myCommunicationHistoryDisplay = ""                                  ' 10
			myInspectLog = New CInspectLog()                                    ' 11
			myHoldBoxJob = New CHoldBoxJob()                                    ' 13
			' Goes through the property setter rather than the field, which has the same effect
			' here: the field holds "Off".
			SslCertificate = SslCertificate_OFF                                 ' 14
			myDeleteTouchAndPrint = New CDeleteTouchAndPrint()                  ' 15
			myDeleteAuthAndPrint = ""                                           ' 16
			myDeleteBoxDocument = New CDeleteBoxDocument()                      ' 17
			myBoxCreatePermission = ""                                          ' 18
			mySecurePrintLimited = ""                                           ' 19
			myCopyGuardEnable = ""                                              ' 20
			myPasswordCopyEnable = ""                                           ' 21
		End Sub

		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		' オブジェクトコピー
		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		Public Function Copy() As CSecurity
			' ｲﾝｽﾀﾝｽ生成
			Dim obj As New CSecurity()
			' Because obj comes from the constructor, every field first holds its default and is
			' then overwritten below.
			With obj
				' プロパティコピー
				.SecurityLevel = SecurityLevel                  ' 0
				.HddPassword = HddPassword                      ' 1
				.HddOverwriteErase = HddOverwriteErase          ' 2
				' Nested objects are duplicated with their own Copy, so the result shares no
				' mutable parameter object with the source; a Nothing nested object here raises
				' NullReferenceException.
				.HddTemporaryOverwrite = HddTemporaryOverwrite.Copy() ' 3
				.AdminSettingLevel = AdminSettingLevel          ' 4
				.PasswordAgreement = PasswordAgreement          ' 5
				.HddEncipher = HddEncipher                      ' 8
				.PrivateInfoDisplay = PrivateInfoDisplay    	' 9
				.CommunicationHistoryDisplay = CommunicationHistoryDisplay	' 10
				.InspectLog = InspectLog.Copy()                 ' 11
				.HoldBoxJob = HoldBoxJob.Copy()                 ' 13
				.SslCertificate = SslCertificate                ' 14
				.DeleteTouchAndPrint = DeleteTouchAndPrint.Copy() '15
				.DeleteAuthAndPrint = DeleteAuthAndPrint        ' 16
				.DeleteBoxDocument = DeleteBoxDocument.Copy()   ' 17
				.BoxCreatePermission = BoxCreatePermission      ' 18
				.SecurePrintLimited = SecurePrintLimited        ' 19
				.CopyGuardEnable = CopyGuardEnable              ' 20
				.PasswordCopyEnable = PasswordCopyEnable        ' 21
			End With
			' パラメータオブジェクトを返す
			Return obj
		End Function

		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		' オブジェクト比較
		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		Public Function Equals(ByVal objInfo As CSecurity) As Boolean
			' Each test calls Equals on this instance's value. A Nothing field on this side, or a
			' Nothing objInfo, throws NullReferenceException, while a Nothing field only on
			' objInfo's side just yields False. String comparison is ordinal and case-sensitive,
			' so "On" against "on" fails.
			With objInfo
				' SecurityLevel 判定
				If Me.SecurityLevel.Equals(.SecurityLevel) = False Then Return False          ' 0
				' HddPassword 判定
				If Me.HddPassword.Equals(.HddPassword) = False Then Return False              ' 1
				' HddOverwriteErase 判定
				If Me.HddOverwriteErase.Equals(.HddOverwriteErase) = False Then Return False  ' 2
				' HddTemporaryOverwrite 判定
				If Me.HddTemporaryOverwrite.Equals(.HddTemporaryOverwrite) = False Then Return False ' 3
				' AdminSettingLevel 判定
				If Me.AdminSettingLevel.Equals(.AdminSettingLevel) = False Then Return False  ' 4
				' PasswordAgreement 判定
				If Me.PasswordAgreement.Equals(.PasswordAgreement) = False Then Return False  ' 5
				' HddEncipher 判定
				If Me.HddEncipher.Equals(.HddEncipher) = False Then Return False              ' 8
				' PrivateInfoDisplay 判定
				If Me.PrivateInfoDisplay.Equals(.PrivateInfoDisplay) = False Then Return False ' 9
				' CommunicationHistoryDisplay 判定
				If Me.CommunicationHistoryDisplay.Equals(.CommunicationHistoryDisplay) = False Then Return False ' 10
				' InspectLog 判定
				If Me.InspectLog.Equals(.InspectLog) = False Then Return False                ' 11  
				' HoldBoxJob 判定
				If Me.HoldBoxJob.Equals(.HoldBoxJob) = False Then Return False                ' 13
				' SslCertificate 判定
				If Me.SslCertificate.Equals(.SslCertificate) = False Then Return False        ' 14
				' DeleteTouchAndPrint 判定
				If Me.DeleteTouchAndPrint.Equals(.DeleteTouchAndPrint) = False Then Return False  ' 15
				' DeleteAuthAndPrint 判定
				If Me.DeleteAuthAndPrint.Equals(.DeleteAuthAndPrint) = False Then Return False    ' 16
				' DeleteBoxDocument 判定
				If Me.DeleteBoxDocument.Equals(.DeleteBoxDocument) = False Then Return False  ' 17
				' BoxCreatePermission 判定
				If Me.BoxCreatePermission.Equals(.BoxCreatePermission) = False Then Return False  ' 18
				' SecurePrintLimited 判定
				If Me.SecurePrintLimited.Equals(.SecurePrintLimited) = False Then Return False    ' 19
				' CopyGuardEnable 判定
				If Me.CopyGuardEnable.Equals(.CopyGuardEnable) = False Then Return False          ' 20
				' PasswordCopyEnable 判定
				If Me.PasswordCopyEnable.Equals(.PasswordCopyEnable) = False Then Return False    ' 21
			End With
			' Reached only when all nineteen field checks above pass.
			Return True			' すべて一致している

		End Function

		''''''''''''''''''''''''''''''''''''''''''''''''''
		' セキュリティレベル判定
		'   戻り	True	： レベル高(None以外)
		'	 	False	： レベル低(None)
		''''''''''''''''''''''''''''''''''''''''''''''''''
		Public Function IsSerurityLevelHigh() As Boolean
			' Calling Equals on the constant keeps a Nothing field from throwing; Nothing, "",
			' "High" and "none" all differ from "None" and return True.
			If SecurityLevel_None.Equals(mySecurityLevel) Then
				' セキュリティレベル低(None)
				Return False
			Else
				' セキュリティレベル高
				Return True
			End If
		End Function

		''''''''''''''''''''''''''''''''''''''''''''''''''
		' パスワード同意判定
		'   戻り	True	： 許可
		'	 	False	： 不許可
		''''''''''''''''''''''''''''''''''''''''''''''''''
		Public Function IsPasswordAgreement() As Boolean
			' CBool accepts "True"/"False" in any letter case, and numeric text. The default
			' "False" gives False, while "" or other text raises InvalidCastException.
			Return CBool(myPasswordAgreement)
		End Function

		''''''''''''''''''''''''''''''''''''''''''''''''''
		' ＨＤＤ暗号化判定
		'   戻り	True	： 暗号化あり
		'	 	False	： 暗号化なし
		''''''''''''''''''''''''''''''''''''''''''''''''''
		''' <summary>
		''' Gets/Sets Hdd Encipher (Using in VB Application)
		''' </summary>
		<XmlIgnore()> _
		Public Property IsHddEncipher() As Boolean
			Get
				' CBool parses the text written by the setter or the constructor; "" would raise
				' InvalidCastException.
				Return CBool(myHddEncipher)
			End Get
			Set(ByVal Value As Boolean)
				' CStr(True) stores "True", so a value set here reads back unchanged.
				myHddEncipher = CStr(Value)
			End Set
		End Property

		''' <summary>
		''' Gets/Sets Ssl Certificate
		''' </summary>
		<XmlIgnore()> _
		Public Property IsSslCertificate() As Boolean
			Get
				' The VB = operator treats Nothing like "", so an unset field reads as False
				' rather than throwing.
				If mySslCertificate = SslCertificate_ON Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal Value As Boolean)
				If Value = True Then
					mySslCertificate = SslCertificate_ON
				Else
					mySslCertificate = SslCertificate_OFF
				End If
			End Set
		End Property

		''' <summary>
		''' Gets/Sets Box Create Permission (Using in VB Application)
		''' </summary>
		<XmlIgnore()> _
		 Public Property IsBoxCreatePermission() As Boolean
			Get
				' Reading has a side effect: the first Get on a fresh instance turns "" into
				' "Off", so Equals against an unread copy that still holds "" then returns False.
				If myBoxCreatePermission Is Nothing OrElse myBoxCreatePermission.Length = 0 Then
					myBoxCreatePermission = COMMON_OFF
				End If

				' After normalization, only the exact text "On" maps to True; "Off" or any other
				' text maps to False.
				If myBoxCreatePermission.Equals(COMMON_ON) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal Value As Boolean)
				If Value = True Then
					myBoxCreatePermission = COMMON_ON
				Else
					myBoxCreatePermission = COMMON_OFF
				End If
			End Set
		End Property

		''' <summary>
		''' Gets/Sets Secure Print Limited (Using in VB Application)
		''' </summary>
		<XmlIgnore()> _
		Public Property IsSecurePrintLimited() As Boolean
			Get
				' Normalizes on read in the same way as IsBoxCreatePermission: empty or Nothing
				' becomes "Off" before the test.
				If mySecurePrintLimited Is Nothing OrElse mySecurePrintLimited.Length = 0 Then
					mySecurePrintLimited = COMMON_OFF
				End If

				If mySecurePrintLimited.Equals(COMMON_ON) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal Value As Boolean)
				If Value = True Then
					mySecurePrintLimited = COMMON_ON
				Else
					mySecurePrintLimited = COMMON_OFF
				End If
			End Set
		End Property


		''' <summary>
		''' Gets/Sets Copy Guard Enable
		''' </summary>
		<XmlIgnore()> _
		Public Property IsCopyGuardEnable() As Boolean
			Get
				' Same normalization; for example, a fresh instance reads False here, and
				' afterwards CopyGuardEnable returns "Off" instead of "".
				If myCopyGuardEnable Is Nothing OrElse myCopyGuardEnable.Length = 0 Then
					myCopyGuardEnable = COMMON_OFF
				End If

				If myCopyGuardEnable.Equals(COMMON_ON) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal Value As Boolean)
				If Value = True Then
					myCopyGuardEnable = COMMON_ON
				Else
					myCopyGuardEnable = COMMON_OFF
				End If
			End Set
		End Property

		''' <summary>
		''' Gets/Sets Password Copy Enable
		''' </summary>
		<XmlIgnore()> _
		Public Property IsPasswordCopyEnable() As Boolean
			Get
				' Same normalization as the three getters above; only "On" reads as True.
				If myPasswordCopyEnable Is Nothing OrElse myPasswordCopyEnable.Length = 0 Then
					myPasswordCopyEnable = COMMON_OFF
				End If

				If myPasswordCopyEnable.Equals(COMMON_ON) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal Value As Boolean)
				' These setters always write one of the two COMMON constants, never "".
				If Value = True Then
					myPasswordCopyEnable = COMMON_ON
				Else
					myPasswordCopyEnable = COMMON_OFF
				End If
			End Set
		End Property
	End Class

End Namespace
