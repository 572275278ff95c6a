' Holds one user's entry as three parts (settings, counters and authentication data), plus an edit
' state, a counter-clear flag kept as text and a display flag. Copy and Equals hand off to each
' part's own Copy and Equals. The edit-state predicates sort EditFlag values so that a list can
' tell registered, pending and failed entries apart. The shared name lists and the two record
' builders turn an entry into tab-separated rows whose columns line up, position by position, with
' the matching header. HasAuthData checks that the authentication data length fits a device type
' before the entry is treated as registrable.
Imports System
Imports System.Collections.Specialized
Imports System.Text
Imports DRADEVIO.bt.psa.v2.DataObject
Imports DRADEVIO.bt.psa.v4.DataObjectUtility
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth
    ''' <summary>
    ''' The XML serializer writes instances under the type name UserInfo. Properties marked
    ''' XmlIgnore are left out, so only the string form of the counter-clear flag is stored.
    ''' </summary>
    <Xml.Serialization.XmlType("UserInfo")> _
    Public Class CUserInfo


#Region "フィールド"
        ''' <summary>
        ''' The three parts are created in the constructor and replaced whole through the setters.
        ''' Copy and Equals call methods on all three, so none may be Nothing when those run.
        ''' </summary>
        Private myAuthUserSetting As CAuthUserSetting
        Private myAuthCounter As CAuthCounter
        Private myUserAuthData As CUserAuthData
        Private myEditFlag As EEditFlag
        ''' <summary>
        ''' A Boolean kept in its CStr form, "True" or "False", so that it serializes as text;
        ''' IsExecuteCounterClear converts it back and forth.
        ''' </summary>
        Private myExecuteCounterClear As String
        ''' <summary>
        ''' Starts True through this initializer. The constructor leaves it alone, and SetDefault
        ''' sets it back to True.
        ''' </summary>
        Private myIsDisplay As Boolean = True
#End Region


#Region "プロパティ"
        ''' <summary>
        ''' ユーザー設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property AuthUserSetting As CAuthUserSetting
            Get
                Return myAuthUserSetting
            End Get
            Set(ByVal value As CAuthUserSetting)
                myAuthUserSetting = value
            End Set
        End Property

        ''' <summary>
        ''' ユーザーカウンター
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property AuthCounter As CAuthCounter
            Get
                Return myAuthCounter
            End Get

            Set(ByVal value As CAuthCounter)
                myAuthCounter = value

            End Set
        End Property

        ''' <summary>
        ''' ユーザー認証情報
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property UserAuthData As CUserAuthData
            Get
                Return myUserAuthData
            End Get
            Set(ByVal value As CUserAuthData)
                myUserAuthData = value
            End Set
        End Property

        ''' <summary>
        ''' データ編集状態
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property EditFlag As EEditFlag
            Get
                Return Me.myEditFlag
            End Get
            Set(ByVal value As EEditFlag)
                Me.myEditFlag = value
            End Set
        End Property

        ''' <summary>
        ''' ユーザーカウンターのクリア名称
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property ExecuteCounterClear As String
            Get
                Return Me.myExecuteCounterClear
            End Get
            Set(ByVal value As String)
                Me.myExecuteCounterClear = value
            End Set
        End Property

        ''' <summary>
        ''' ユーザーカウンターのクリアパラメータ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <Xml.Serialization.XmlIgnore()> _
        Property IsExecuteCounterClear As Boolean
            Get
                ' CBool parses the stored text. "True" and "False" convert directly, a numeric
                ' string converts by zero or non-zero, and any other text raises an
                ' InvalidCastException.
                Return CBool(myExecuteCounterClear)
            End Get
            Set(ByVal value As Boolean)
                ' CStr gives "True" or "False", which CBool above reads back unchanged.
                myExecuteCounterClear = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' 表示フラグ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <Xml.Serialization.XmlIgnore()> _
        Property IsDisplayValue As Boolean
            Get
                Return Me.myIsDisplay
            End Get
            Set(ByVal value As Boolean)
                Me.myIsDisplay = value
            End Set
        End Property
#End Region


#Region "メソッド"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Each part starts as a fresh instance, so Copy, Equals and the record builders can
            ' use the parts without Nothing checks.
            Me.myAuthUserSetting = New CAuthUserSetting()
            Me.myAuthCounter = New CAuthCounter()
            Me.myUserAuthData = New CUserAuthData()
            ' A new entry starts as NotRegistered, and IsEntry, IsEdited and IsError all report
            ' False for that state.
            Me.myEditFlag = EEditFlag.NotRegistered
            ' Stored as CStr(False), that is "False", so IsExecuteCounterClear can be read
            ' straight away without a conversion error.
            Me.myExecuteCounterClear = CStr(False)
        End Sub

        ''' <summary>
        ''' インスタンス複製
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CUserInfo
            ' Starts from a fresh instance, then overwrites its default parts with the parts' own
            ' Copy results. The result therefore shares no part object with this instance.
            Dim info As New CUserInfo

            With info
                .AuthUserSetting = Me.AuthUserSetting.Copy()
                .AuthCounter = Me.AuthCounter.Copy()
                .UserAuthData = Me.UserAuthData.Copy()
                .EditFlag = Me.EditFlag
                ' Strings are immutable in .NET, so handing over the same reference is enough
                ' here.
                .ExecuteCounterClear = Me.ExecuteCounterClear
                .IsDisplayValue = Me.IsDisplayValue
            End With

            Return info
        End Function

        ''' <summary>
        ''' 同一判定
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CUserInfo) As Boolean
            ' Compares only the three parts and the counter-clear text. EditFlag and
            ' IsDisplayValue are not compared, so two entries in different edit states can still
            ' be equal. objInfo must not be Nothing.
            With objInfo
                If Not Me.AuthUserSetting.Equals(.AuthUserSetting) Then
                    Return False
                End If

                If Not Me.AuthCounter.Equals(.AuthCounter) Then
                    Return False
                End If

                If Not Me.UserAuthData.Equals(.UserAuthData) Then
                    Return False
                End If

                ' String.Equals is ordinal and case-sensitive, so "True" and "true" differ here
                ' even though both read as True through IsExecuteCounterClear.
                If Not Me.ExecuteCounterClear.Equals(.ExecuteCounterClear) Then
                    Return False
                End If

            End With

            Return True
        End Function

        ''' <summary>
        ''' オブジェクトの初期化
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub SetDefault()
            ' Resets settings and counters in place through their own SetDefault. UserAuthData is
            ' not reset and keeps its current content.
            Me.myAuthUserSetting.SetDefault()
            Me.myAuthCounter.SetDefault()
            Me.myEditFlag = EEditFlag.NotRegistered
            Me.myExecuteCounterClear = CStr(False)
            Me.myIsDisplay = True
        End Sub

        ''' <summary>
        ''' 編集状態：一覧登録中
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsEntry() As Boolean
            ' Gives True for every state that means the entry sits in the list: the three pending
            ' edit states plus Registered. NotRegistered and the error states give False.
            Select Case Me.myEditFlag
                Case EEditFlag.Modified, _
                    EEditFlag.Appended, _
                    EEditFlag.Deleted, _
                    EEditFlag.Registered
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' 編集状態：更新後の未反映
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsEdited() As Boolean
            ' The same as IsEntry without Registered, so it is True only while an edit has not yet
            ' been applied.
            Select Case Me.myEditFlag
                Case EEditFlag.Modified, _
                    EEditFlag.Appended, _
                    EEditFlag.Deleted
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' 編集状態：エラー
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsError() As Boolean
            Select Case Me.myEditFlag
                Case EEditFlag.OnError, _
                    EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' 存在状態：未反映（編集中・登録済み・エラーを含む）
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsExist() As Boolean
            ' True when EditFlag is in the IsEntry list or the IsError list. Or evaluates both
            ' calls. NotRegistered gives False.
            Return Me.IsEntry() Or Me.IsError()
        End Function

        ''' <summary>
        ''' 編集状態：削除
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsDeleted() As Boolean
            ' Deleted entries still count for IsEntry and IsEdited.
            ' CUserInfoCollection.IsCardIdDuplicate uses this check to skip them.
            Select Case Me.myEditFlag
                Case EEditFlag.Deleted
                    Return True
                Case Else
                    Return False
            End Select

        End Function

#End Region


#Region "メソッド(shared)"
        ''' <summary>
        ''' パッケージデータ名称のコレクション
        ''' </summary>
        ''' <remarks></remarks>
        Private Shared m_PackageDataName As StringCollection

        ''' <summary>
        ''' 認証データパッケージデータ名称のコレクション
        ''' </summary>
        ''' <remarks></remarks>
        Private Shared m_AuthPackageDataName As StringCollection

        ''' <summary>
        ''' 静的コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Shared Sub New()
            ' Fills both column-name lists once, before any shared member runs. Their order fixes
            ' the header column order, and the record builders must append values in exactly the
            ' same order: 41 names here.
            m_PackageDataName = New StringCollection()
            m_PackageDataName.Add("AuthNo")
            m_PackageDataName.Add("UserType")
            m_PackageDataName.Add("Address")
            m_PackageDataName.Add("UserName")
            m_PackageDataName.Add("Password")
            m_PackageDataName.Add("ServerName")
            m_PackageDataName.Add("TrackID")
            m_PackageDataName.Add("TrackName")
            m_PackageDataName.Add("EnablePrint")
            m_PackageDataName.Add("EnablePrintSend")
            m_PackageDataName.Add("EnableScan")
            m_PackageDataName.Add("EnableCopy")
            m_PackageDataName.Add("EnableFaxSend")
            m_PackageDataName.Add("EnableBox")
            m_PackageDataName.Add("BoxNumberLimitOn")
            m_PackageDataName.Add("BoxNumberLimit")
            m_PackageDataName.Add("TotalPrintLimitOn")
            m_PackageDataName.Add("TotalPrintLimit")
            m_PackageDataName.Add("BwPrintLimitOn")
            m_PackageDataName.Add("BwPrintPrint")
            m_PackageDataName.Add("BwPrintLimit")
            m_PackageDataName.Add("ColorPrintLimitOn")
            m_PackageDataName.Add("ColorPrintPrint")
            m_PackageDataName.Add("ColorPrintLimit")
            m_PackageDataName.Add("ColorSend")
            m_PackageDataName.Add("EnableReferLevel")
            m_PackageDataName.Add("ReferLevel")
            m_PackageDataName.Add("EnableReferGroup")
            m_PackageDataName.Add("ReferGroupNoList")
            m_PackageDataName.Add("ReferGroupEnableList")
            m_PackageDataName.Add("EnableScanToUsb")
            m_PackageDataName.Add("EnableAddressManualInput")
            m_PackageDataName.Add("IconID")
            m_PackageDataName.Add("EnablePrintColorJobLimit")
            m_PackageDataName.Add("EnableWebBrowser")
            m_PackageDataName.Add("EnableAuthDevice")
            m_PackageDataName.Add("EnableMobilePrint")
            m_PackageDataName.Add("EnableUsbRead")
            m_PackageDataName.Add("AccountStop")
            m_PackageDataName.Add("CreateConditionAuto")
            m_PackageDataName.Add("ChangePassFlg")

            ' Six names for the authentication-data rows, one for each of the six values that
            ' GetAuthDataPackageDataRecord appends.
            m_AuthPackageDataName = New StringCollection()
            m_AuthPackageDataName.Add("UserNo")
            m_AuthPackageDataName.Add("DeviceAuthMethod")
            m_AuthPackageDataName.Add("CardType")
            m_AuthPackageDataName.Add("AuthDataSize")
            m_AuthPackageDataName.Add("AuthData")
            m_AuthPackageDataName.Add("BiometricAuthDeviceType")
        End Sub


        ''' <summary>
        ''' パッケージデータのヘッダ 
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetPackageHeader() As String
            ' Joins the names with tabs and appends the last name without a trailing tab. The loop
            ' stops at Count - 2 and the final append reads index Count - 1, so an empty list
            ' would throw; the static constructor keeps this list filled.
            Dim sb As New StringBuilder()
            For i As Integer = 0 To m_PackageDataName.Count - 2
                sb.Append(m_PackageDataName(i) & ControlChars.Tab)
            Next
            sb.Append(m_PackageDataName(m_PackageDataName.Count - 1))

            Return sb.ToString()
        End Function

        ''' <summary>
        ''' 認証データ パッケージデータのヘッダ 
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetAuthDataPackageHeader() As String
            ' The same join as GetPackageHeader, over the six authentication column names, running
            ' from UserNo to BiometricAuthDeviceType.
            Dim sb As New StringBuilder()
            For i As Integer = 0 To m_AuthPackageDataName.Count - 2
                sb.Append(m_AuthPackageDataName(i) & ControlChars.Tab)
            Next
            sb.Append(m_AuthPackageDataName(m_AuthPackageDataName.Count - 1))

            Return sb.ToString()
        End Function

        ''' <summary>
        ''' パッケージデータのデータレコード
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetPackageDataRecord(Optional ByVal IsAppend As Boolean = False) As String
            ' Appends 41 values in header order, each followed by a tab except the last. VB's &
            ' turns a Nothing value into an empty string, so unset members give empty columns.
            Dim sb As New StringBuilder()
            Dim iCnt As Int32
            sb.Append(AuthUserSetting.AuthNo & ControlChars.Tab)

            sb.Append(AuthUserSetting.UserType & ControlChars.Tab)
            sb.Append(AuthUserSetting.Address & ControlChars.Tab)
            sb.Append(AuthUserSetting.UserName & ControlChars.Tab)
            sb.Append(AuthUserSetting.Password & ControlChars.Tab)
            sb.Append(AuthUserSetting.ServerName & ControlChars.Tab)
            sb.Append(AuthUserSetting.TrackID & ControlChars.Tab)
            sb.Append(AuthUserSetting.TrackName & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnablePrint & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnablePrintSend & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableScan & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableCopy & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableFaxSend & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableBox & ControlChars.Tab)
            sb.Append(AuthUserSetting.BoxNumberLimit.LimitOn & ControlChars.Tab)
            sb.Append(AuthUserSetting.BoxNumberLimit.Limit & ControlChars.Tab)
            sb.Append(AuthUserSetting.TotalPrint.LimitOn & ControlChars.Tab)
            sb.Append(AuthUserSetting.TotalPrint.Limit & ControlChars.Tab)
            sb.Append(AuthUserSetting.BwPrint.LimitOn & ControlChars.Tab)
            sb.Append(AuthUserSetting.BwPrint.Print & ControlChars.Tab)
            sb.Append(AuthUserSetting.BwPrint.Limit & ControlChars.Tab)
            sb.Append(AuthUserSetting.ColorPrint.LimitOn & ControlChars.Tab)
            sb.Append(AuthUserSetting.ColorPrint.Print & ControlChars.Tab)
            sb.Append(AuthUserSetting.ColorPrint.Limit & ControlChars.Tab)
            sb.Append(AuthUserSetting.ColorSend.Send & ControlChars.Tab)
            sb.Append(AuthUserSetting.ReferLicence.ReferLevelSetting.EnableReferLevel & ControlChars.Tab)
            sb.Append(AuthUserSetting.ReferLicence.ReferLevelSetting.ReferLevel & ControlChars.Tab)
            sb.Append(AuthUserSetting.ReferLicence.ReferGroupSetting.EnableReferGroup & ControlChars.Tab)

            'グループナンバーリストのデータ取得 
            Dim sbGroupNoList As New StringBuilder()
            ' Both group columns walk the same list with the same count, so position i in the
            ' number list and position i in the enable list refer to the same group.
            iCnt = AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList.Count

            ' Joins the numbers with colons and adds no trailing colon. Groups 3, 7 and 9 give
            ' "3:7:9", and a single group gives "3". An empty list gives an empty column because
            ' both the loop and the If are skipped.
            For i As Int32 = 0 To iCnt - 2 Step 1
                sbGroupNoList.Append(AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList(i).ReferGroupNo & ":")
            Next

            If iCnt > 0 Then
                sbGroupNoList.Append(AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList(iCnt - 1).ReferGroupNo)
            End If
            sb.Append(sbGroupNoList.ToString())

            ' This tab closes the ReferGroupNoList column. It is appended separately because the
            ' joined list carries no trailing separator.
            sb.Append(ControlChars.Tab)

            '参照グループ参照許可リストのデータ取得 
            Dim sbGroupEnableList As StringBuilder
            sbGroupEnableList = New StringBuilder()

            ' The Enable values are joined with colons in the same order as the group numbers, so
            ' they pair up by position.
            For i As Int32 = 0 To iCnt - 2
                sbGroupEnableList.Append(AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList(i).Enable & ":")
            Next

            If iCnt > 0 Then
                sbGroupEnableList.Append(AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList(iCnt - 1).Enable)
            End If
            sb.Append(sbGroupEnableList.ToString())

            sb.Append(ControlChars.Tab)

            sb.Append(AuthUserSetting.FunctionLimit.EnableScanToUsb & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableAddressManualInput & ControlChars.Tab)
            sb.Append(AuthUserSetting.IconID & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnablePrintColorJobLimit & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableWebBrowser & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableAuthDevice & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableMobilePrint & ControlChars.Tab)
            sb.Append(AuthUserSetting.FunctionLimit.EnableUsbRead & ControlChars.Tab)
            sb.Append(AuthUserSetting.AccountStop & ControlChars.Tab)
            ' Fills the CreateConditionAuto column, written as "True" or "False" from the caller's
            ' IsAppend argument.
            sb.Append(IsAppend.ToString & ControlChars.Tab)
            ' Fills the last column, ChangePassFlg, with no tab after it. It is "False" only when
            ' Password is Nothing and "True" for any other value.
            If AuthUserSetting.Password Is Nothing Then
                sb.Append(Boolean.FalseString)
            Else
                sb.Append(Boolean.TrueString)
            End If


            Return sb.ToString()
        End Function


        ''' <summary>
        ''' 認証データ パッケージデータのデータレコード
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetAuthDataPackageDataRecord() As String
            Dim sb As New StringBuilder()
            Dim BinarySize As Integer = 0

            ' When AuthData is Nothing, the size column stays at 0.
            If Not UserAuthData.AuthData Is Nothing Then
                ' Length / 2 is a Double, and Convert.ToInt32 rounds it to the nearest integer,
                ' with ties going to the even value. So 16 characters give 8, 17 give 8 (8.5
                ' rounds down) and 15 also give 8 (7.5 rounds up).
                BinarySize = Convert.ToInt32(UserAuthData.AuthData.Length / 2)
            End If

            ' UserAuthData.AuthNo fills the column headed UserNo. The six values follow the order
            ' of m_AuthPackageDataName.
            sb.Append(UserAuthData.AuthNo & ControlChars.Tab)
            sb.Append(UserAuthData.DeviceAuthMethod & ControlChars.Tab)
            sb.Append(UserAuthData.CardType & ControlChars.Tab)
            sb.Append(BinarySize & ControlChars.Tab)
            sb.Append(CDataUtility.ConvertHexDataToMimeData(UserAuthData.AuthData) & ControlChars.Tab)
            sb.Append(UserAuthData.BiometricAuthDeviceType)

            Return sb.ToString()
        End Function

        'ユーザー情報　登録済みでない場合は、エラーにする　register user info when authdata is error
        '登録可能ならTrueをかえす
        Public Overloads Function HasAuthData(ByVal deviceAuthType As CAuthDeviceSetting.AuthDataTypeEnum, Optional ByVal sBioType As String = "") As Boolean

            ' Checks three things in turn: that data is present, that the type is not None, and
            ' that the halved length matches the size this device type needs. A type with no case
            ' in the Select passes once data is present.
            Dim BinarySize As Integer

            ' Missing authentication data, Nothing or an empty string, always gives False before
            ' any size check.
            If UserAuthData Is Nothing Then
                Return False
            End If
            If UserAuthData.AuthData Is Nothing OrElse UserAuthData.AuthData.Length = 0 Then
                Return False
            End If
            If deviceAuthType = CAuthDeviceSetting.AuthDataTypeEnum.None Then
                Return False
            End If

            ' Uses the same halving and rounding as GetAuthDataPackageDataRecord, so each size
            ' below is compared with half the text length.
            BinarySize = Convert.ToInt32(UserAuthData.AuthData.Length / 2)

            Select Case deviceAuthType
                Case CAuthDeviceSetting.AuthDataTypeEnum.Biometric
                    ' Fills an empty biometric type from sBioType before the check. The change
                    ' stays on UserAuthData even when the method then returns False. With the
                    ' default sBioType the type stays empty and falls to the Else branch.
                    If UserAuthData.BiometricAuthDeviceType Is Nothing OrElse UserAuthData.BiometricAuthDeviceType = "" Then
                        UserAuthData.BiometricAuthDeviceType = sBioType
                    End If
                    ' Au101 and any unlisted type need BinarySize 376 (47*2*4), for example a
                    ' 752-character string. Au102 needs 536 (67*2*4), for example 1072 characters.
                    If UserAuthData.BiometricAuthDeviceType = "Au101" Then
                        If BinarySize <> 47 * 2 * 4 Then
                            Return False
                        End If
                    ElseIf UserAuthData.BiometricAuthDeviceType = "Au102" Then
                        If BinarySize <> 67 * 2 * 4 Then
                            Return False
                        End If
                    Else
                        If BinarySize <> 47 * 2 * 4 Then
                            Return False
                        End If
                    End If
                Case CAuthDeviceSetting.AuthDataTypeEnum.Felica
                    ' Felica data must halve to 8, for example a 16-character string.
                    If BinarySize <> 4 * 2 Then
                        Return False
                    End If
                Case CAuthDeviceSetting.AuthDataTypeEnum.Mifare
                    ' Mifare needs 4, for example 8 characters.
                    If BinarySize <> 2 * 2 Then
                        Return False
                    End If
                Case CAuthDeviceSetting.AuthDataTypeEnum.Hid
                    ' Hid, HidIClass, MifarePid and LegicPid all need 16, for example 32
                    ' characters.
                    If BinarySize <> 8 * 2 Then
                        Return False
                    End If
                Case CAuthDeviceSetting.AuthDataTypeEnum.HidIClass
                    If BinarySize <> 8 * 2 Then
                        Return False
                    End If
                Case CAuthDeviceSetting.AuthDataTypeEnum.MifarePid
                    If BinarySize <> 8 * 2 Then
                        Return False
                    End If
                Case CAuthDeviceSetting.AuthDataTypeEnum.LegicPid
                    If BinarySize <> 8 * 2 Then
                        Return False
                    End If
                Case CAuthDeviceSetting.AuthDataTypeEnum.Ssfc
                    ' Ssfc, FcfGeneral and FcfCampus need 272 (8*2*17), for example 544
                    ' characters.
                    If BinarySize <> 8 * 2 * 17 Then
                        Return False
                    End If
                Case CAuthDeviceSetting.AuthDataTypeEnum.FcfGeneral,
                    CAuthDeviceSetting.AuthDataTypeEnum.FcfCampus
                    If BinarySize <> 8 * 2 * 17 Then
                        Return False
                    End If
            End Select

            ' Reached when the size matched or when the type has no case in the Select.
            Return True
        End Function
#End Region

    End Class

End Namespace
