' Builds, names and saves device backup files. The factory methods fill a CCommonBackupContainer
' with a CBackupHeader from makeHeader and one MfpInfo that holds a copy of the device.
' SaveWithCryptoTo passes that container to SaveWithAES, which writes XML from a cached
' XmlSerializer through an encrypted stream. When an existing target's name matches the local-file
' pattern, SaveWithAES writes to a temporary file first and then swaps it into place. Loading goes
' back through CXmlUtility, with or without AES, using the same root namespace, while CBackupConst
' supplies the header constants, the enums and the timestamped file names.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device
Imports DRADEVIO.bt.psa.v2.Library.FileUtility
Imports DRADEVIO.bt.psa.v2.Library.Crypto

Namespace Global.DRADEVIO.bt.psa.v4.BackupV42
    ''' <summary>
    ''' バックアップファイルのヘッダー情報で設定する文字列を定義しているクラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CBackupConst
        ''' <summary>バックアップファイルフォーマットバージョン識別文字列</summary>
        Public Const FILE_FORMAT_VERSION_V2 = "4.0"
        ''' <summary>暗号化関連で使われているルートネームスペース</summary>
        Public Const ROOT_NAMESPACE As String = "DRADEVIO.PSA"

        ''' <summary>バックアップファイルの拡張子</summary>
        Private Const BackupExt As String = "bin"
        ''' <summary>ファイル名中で使われるセパレーター</summary>
        Private Const FileNameSeparator As String = "_"

        ''' <summary>
        ''' バックアップファイルのファイル名の一覧
        ''' </summary>
        ''' <remarks></remarks>
        Public Shared Function GetBackupFileName(ByVal _DeviceKeyString As String, ByVal _EFunction As EFunctionType) As String

            '機器キーにIPアドレスを含む場合(PING)はファイル名に「:」が含まれるため、「_」に置換してからファイル名を決定する。

            If _DeviceKeyString.IndexOf(":") > -1 Then
                ' A key such as "dev:01" becomes "dev_01"; the key must not be Nothing, since
                ' IndexOf is called on it first.
                _DeviceKeyString = Replace(_DeviceKeyString, ":", "_")
            End If
            ' The name is key, 14-digit local timestamp and function tag joined by underscores,
            ' e.g. dev_01_<yyyyMMddHHmmss>_INSTALL.bin for InstallWizard; two calls in the same
            ' second with the same key and function give the same name.
            Return _DeviceKeyString + FileNameSeparator + GetTimeStamp() + FileNameSeparator + getFunctionName(_EFunction) + "." + BackupExt
        End Function

        ''' <summary>
        ''' Values are fixed explicitly at 0 to 4; getFunctionName maps them to file-name tags, and
        ''' CBackupHeader.FunctionType defaults to Backup.
        ''' </summary>
        Public Enum EFunctionType

            '導入ウィザードによるもの
            InstallWizard = 0
            '使用モード変更ウィザードによるもの
            ChangeModeWizard = 1
            'かん定期を変更ウィザードによるもの
            ChangeCounterRangeWizard = 2
            'システム設定にて実行されたもの
            Backup = 3
            '認証情報クローンによるもの
            AuthRestoreWizard = 4
        End Enum

        ''' <summary>
        ''' バックアップファイルの機能名を返す
        ''' </summary>
        ''' <param name="_EFunction"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Shared Function getFunctionName(ByVal _EFunction As EFunctionType) As String
            ' Backup has no case of its own, so it falls to Case Else and yields UNKNOWN, as does
            ' any value outside the enum.
            Select Case _EFunction
                Case EFunctionType.ChangeCounterRangeWizard
                    Return "COUNTER"
                Case EFunctionType.InstallWizard
                    Return "INSTALL"
                Case EFunctionType.ChangeModeWizard
                    Return "CHGMODE"
                Case EFunctionType.AuthRestoreWizard
                    Return "AUTHRESTORE"
                Case Else
                    Return "UNKNOWN"
            End Select
        End Function

        ''' <summary>
        ''' バックアップファイルのタイムスタンプ部分文字列を生成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetTimeStamp() As String
            ' Now is read once so every part comes from the same instant; Year is not padded,
            ' while each later part is padded to two digits, so month 3 becomes 03 and 9 seconds
            ' becomes 09.
            Dim dt As DateTime = DateTime.Now
            Return dt.Year.ToString() _
                        + dt.Month.ToString().PadLeft(2, "0"c) _
                        + dt.Day.ToString().PadLeft(2, "0"c) _
                        + dt.Hour.ToString().PadLeft(2, "0"c) _
                        + dt.Minute.ToString().PadLeft(2, "0"c) _
                        + dt.Second.ToString().PadLeft(2, "0"c)
        End Function

        ''' <summary>バックアップファイルの種類</summary>
        Public Enum EBackupType
            ''' <summary>システム設定</summary>
            SystemBackup
            ''' <summary>認証情報(ユーザーバックアップ)</summary>
            UserBackupAuthenticationOnly
            ''' <summary>アドレス帳(ユーザーバックアップ)</summary>
            UserBackupAddressOnly
            ''' <summary>すべて(ユーザーバックアップ)</summary>
            UserBackupAll
            ''' <summary>Debug(SystemBackupDebugフォルダの内容をバイナリ化したもの)</summary>
            Debug
            ''' <summary>内部キャッシュ</summary>
            SystemCache
        End Enum
    End Class

    ''' <summary>
    ''' バックアップファイルヘッダークラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CBackupHeader
        ''' <summary>バックアップファイルのバージョン</summary>
        Public FileFormatVersion As String = CBackupConst.FILE_FORMAT_VERSION_V2
        ''' <summary>バックアップタイプ</summary>
        Public BackupType As CBackupConst.EBackupType = CBackupConst.EBackupType.SystemBackup

        ''' <summary>プロジェクト名</summary>
        Public ProjectDeviceName As String = ""
        ''' <summary>作成日時</summary>
        Public BackupDate As DateTime
        ''' <summary>作成者</summary>
        Public BackupUser As String
        ''' <summary>バックアップを作成した機能</summary>
        Public FunctionType As CBackupConst.EFunctionType = CBackupConst.EFunctionType.Backup

        'V4.2
        Public SysObjectID As String

    End Class


    ''' <summary>
    ''' Every member is Shared; the only state is the serializer cache.
    ''' </summary>
    Public Class CBackupDataFactory
        ''' <summary>
        ''' Maps "type full name:root namespace" to a built XmlSerializer so repeated saves of the
        ''' same type reuse one instance; it is a plain Hashtable shared by all callers.
        ''' </summary>
        Public Shared SerializerChache As New Hashtable

        ''' <summary>
        ''' Used anchored in checkFName, so names such as local3.bin or local12.bin match; only an
        ''' existing target whose name matches is written through a temporary file.
        ''' </summary>
        Private Const REGREX_LOCAL As String = "local[0-9]+.bin" '破壊的変更が入った時にバージョンをインクリメントする

#Region " バックアップデータの生成 "

        ''' <summary>
        ''' ユーザーバックアップファイルを作成したい場合に使用する
        ''' </summary>
        ''' <param name="_DeviceManagementInfo"></param>
        ''' <param name="_Device"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function CreateBackupContainer(ByVal _DeviceManagementInfo As DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement.CBackupDeviceManagementInfo, ByVal _Device As DRADEVIO.bt.psa.v4.DataObjectV42.CDevice) As CCommonBackupContainer
            ' The header is typed UserBackupAll with function Backup; BackupDate keeps its default
            ' because, unlike CreateSystemBackupContainer, this method never sets it.
            Dim RetContainer As New CCommonBackupContainer
            RetContainer.FileHeader = makeHeader(_DeviceManagementInfo, CBackupConst.EBackupType.UserBackupAll, CBackupConst.EFunctionType.Backup)
            'デバイス情報のコピー
            _Device.DeviceData = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.CDeviceData
            _Device.DeviceDataB01 = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.CDeviceData

            ' The caller's _Device is changed: DeviceData and DeviceDataB01 were just replaced
            ' with newly constructed CDeviceData objects, and only then is the copy taken, so the
            ' container holds the device with those two members reset.
            Dim TmpMfpInfo As New MfpData.MfpInfo(_DeviceManagementInfo, _Device.Copy)
            RetContainer.MfpDataList.Add(TmpMfpInfo)
            Return RetContainer
        End Function

        Public Shared Function CreateCacheContainer(ByVal _DeviceManagementInfo As DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement.CBackupDeviceManagementInfo, ByVal _Device As DRADEVIO.bt.psa.v4.DataObjectV42.CDevice) As CCommonBackupContainer
            Dim RetContainer As New CCommonBackupContainer
            ' Same steps as CreateBackupContainer, but typed SystemCache; BackupDate is likewise
            ' left unset.
            RetContainer.FileHeader = makeHeader(_DeviceManagementInfo, CBackupConst.EBackupType.SystemCache, CBackupConst.EFunctionType.Backup)
            'デバイス情報のコピー
            _Device.DeviceData = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.CDeviceData
            _Device.DeviceDataB01 = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.CDeviceData

            Dim TmpMfpInfo As New MfpData.MfpInfo(_DeviceManagementInfo, _Device.Copy)
            RetContainer.MfpDataList.Add(TmpMfpInfo)
            Return RetContainer
        End Function

        Public Shared Function CreateSystemBackupContainer(ByVal _DeviceManagementInfo As DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement.CBackupDeviceManagementInfo, ByVal _Device As DRADEVIO.bt.psa.v4.DataObjectV42.CDevice, ByVal _FunctionType As CBackupConst.EFunctionType) As CCommonBackupContainer
            Dim RetContainer As New CCommonBackupContainer
            ' Only this builder takes the function type from the caller, and it alone stamps
            ' BackupDate, with local time, after the device copy has been added.
            RetContainer.FileHeader = makeHeader(_DeviceManagementInfo, CBackupConst.EBackupType.SystemBackup, _FunctionType)
            'デバイス情報のコピー
            _Device.DeviceData = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.CDeviceData
            _Device.DeviceDataB01 = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.CDeviceData

            Dim TmpMfpInfo As New MfpData.MfpInfo(_DeviceManagementInfo, _Device.Copy)
            RetContainer.MfpDataList.Add(TmpMfpInfo)
            RetContainer.FileHeader.BackupDate = Now()
            Return RetContainer
        End Function

#End Region


#Region " 暗号化＆復号 "

        Public Shared Function SaveWithCryptoTo(ByVal data As CCommonBackupContainer, ByVal fileName As String, ByVal cryptoKey As String) As Boolean
            ' Goes through the string-key overload, so the key is ASCII-encoded, and uses the
            ' fixed ROOT_NAMESPACE, which LoadFromFileWithCrypto also passes to read the file
            ' back.
            Return CBackupDataFactory.SaveWithAES(fileName, data, cryptoKey, CBackupConst.ROOT_NAMESPACE)
        End Function

        Public Shared Function LoadFrom(ByVal fileName As String) As CCommonBackupContainer
            Dim data As New CCommonBackupContainer
            ' Reads unencrypted XML; the new container is passed in and then replaced by whatever
            ' CXmlUtility returns.
            data = CXmlUtility.LoadFromFile(fileName, data)
            Return data
        End Function

        Public Shared Function LoadFromFileWithCrypto(ByVal fileName As String, ByVal cryptoKey As String) As CCommonBackupContainer
            ' Counterpart of SaveWithCryptoTo, with the same root namespace and a string key.
            Return CXmlUtility.LoadFromFileWithAES(fileName, GetType(CCommonBackupContainer), cryptoKey, CBackupConst.ROOT_NAMESPACE)
        End Function

#End Region

#Region " private func. "

        Private Shared Function makeHeader(ByVal _DeviceManagementInfo As DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement.CBackupDeviceManagementInfo, ByVal _BackupType As CBackupConst.EBackupType, ByVal _FunctionType As CBackupConst.EFunctionType) As CBackupHeader
            Dim RetHeader As New CBackupHeader
            ' Only identity fields are filled; FileFormatVersion keeps its default of 4.0, and
            ' BackupUser is the name of the account running the process.
            With RetHeader
                .ProjectDeviceName = _DeviceManagementInfo.ModelName
                .SysObjectID = _DeviceManagementInfo.SysObjectId
                .BackupUser = Environment.UserName
                .BackupType = _BackupType
                .FunctionType = _FunctionType
            End With
            Return RetHeader
        End Function

        Public Shared Function SaveWithAES(ByVal _FileName As String, ByVal _target As Object, ByVal strKey As String, Optional ByVal sRootNameSpace As String = "") As Boolean
            ' ASCII gives one byte per character, and every non-ASCII character becomes '?', so
            ' the key's byte length equals the string's length.
            Dim byteKey As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(strKey)

            Return SaveWithAES(_FileName, _target, byteKey, sRootNameSpace)
        End Function

        ''' <summary>
        ''' AES暗号化
        ''' </summary>
        ''' <param name="_FileName">ファイル名</param>
        ''' <param name="_target">シリアライズするオブジェクト</param>
        ''' <param name="rijnKey">暗号化キー</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SaveWithAES(ByVal _FileName As String, ByVal _target As Object, ByVal rijnKey As Byte(), Optional ByVal sRootNameSpace As String = "") As Boolean
            ' A missing or empty file name returns False before any file is touched.
            If (_FileName Is Nothing) OrElse (_FileName.Equals("")) Then
                Return False
            End If

            ' bAllright records whether serialization succeeded; the Finally block reads it to
            ' choose between swapping the temporary file in and deleting it.
            Dim bAllright As Boolean = True
            Dim oXMLSerializer As System.Xml.Serialization.XmlSerializer
            Dim oCS As IO.Stream
            Dim xtEn As System.Xml.XmlTextWriter = Nothing
            ' tmpFile equals _FileName unless the target exists and its name matches REGREX_LOCAL;
            ' in that case it is a random name in the same folder.
            Dim tmpFile As String = CreateTempFile(_FileName)

            Try

                '出力対象のタイプのシリアライザを取得
                oXMLSerializer = GetSerializer(_target.GetType, sRootNameSpace)

                ' When tmpFile differs from _FileName, the encrypted output goes only to tmpFile,
                ' so a failed write leaves the existing target as it was.
                oCS = CCryptoControl.GetEncryptedStream(tmpFile, rijnKey)
                xtEn = New System.Xml.XmlTextWriter(oCS, System.Text.Encoding.UTF8)

                ' Output is complete on disk only after xtEn.Close in Finally, which also closes
                ' the crypto stream beneath it.
                oXMLSerializer.Serialize(xtEn, _target)
                Return True

            Catch ex As Exception
                ' Any exception from GetSerializer, CCryptoControl or Serialize, including a
                ' Nothing _target, reports False and leads to the temporary file being deleted.
                bAllright = False
                Return False

            Finally
                'オーパン中の暗号化オブジェクト、ストリームを閉じる
                Try
                    If Not xtEn Is Nothing Then
                        xtEn.Close()
                    End If
                    ' On success with a distinct temp file, the old target is renamed to tmpFile
                    ' plus ".b", the new file takes its name, and the renamed old copy is deleted;
                    ' a failure between the moves leaves the old data under the .b name.
                    If bAllright Then
                        If Not _FileName.Equals(tmpFile) Then
                            Dim tmpBackupFile As String = tmpFile & ".b"
                            System.IO.File.Move(_FileName, tmpBackupFile)
                            System.IO.File.Move(tmpFile, _FileName)
                            System.IO.File.Delete(tmpBackupFile)
                        End If
                    ElseIf Not _FileName.Equals(tmpFile) Then
                        ' On failure only a separate temporary file is removed; when tmpFile is
                        ' the target itself, whatever was written stays.
                        System.IO.File.Delete(tmpFile)
                    End If
                Catch ex As Exception
                    ' Errors during close, move or delete are caught here so they cannot escape
                    ' the Finally block.
                    SaveWithAES = False
                Finally
                    xtEn = Nothing
                End Try
                System.GC.Collect()
            End Try

        End Function

        ''' <summary> 一時ファイルパス生成 </summary>
        Private Shared Function CreateTempFile(ByVal strFileName As String) As String
            Dim strTempFile As String
            Dim strTempFolder As String
            Dim strTempStr As String

            strTempFile = strFileName
            ' Example: saving over an existing local2.bin gives <folder>\<random name>, while a
            ' new file or an existing backup.bin is written in place.
            If Not System.IO.File.Exists(strFileName) Then
                Return strTempFile
            Else
                If Not checkFName(IO.Path.GetFileName(strFileName)) Then
                    Return strTempFile
                End If
            End If

            '一時ファイル名を取得
            strTempStr = IO.Path.GetRandomFileName()

            'ディレクトリ名を取得
            strTempFolder = IO.Path.GetDirectoryName(strFileName)

            '一時ファイルパス生成
            strTempFile = strTempFolder & IO.Path.DirectorySeparatorChar & strTempStr
            ' Any file already at the random path is removed; File.Delete does not throw when the
            ' path is absent.
            IO.File.Delete(strTempFile)

            Return strTempFile
        End Function

        Private Shared Function checkFName(ByVal strChack As String) As Boolean
            Dim chackstatus As Boolean = True

            Try
                ' The pattern is anchored at both ends, so local12.bin matches but mylocal1.bin
                ' and local1.bin.old do not; if the match throws, the result stays True.
                If Not System.Text.RegularExpressions.Regex.IsMatch(strChack, "^" & REGREX_LOCAL & "$") Then
                    chackstatus = False
                End If
            Catch ex As Exception
            End Try

            Return chackstatus
        End Function

        Private Shared Function GetSerializer(ByVal _targetType As System.Type, Optional ByVal sRootNameSpace As String = "") As System.Xml.Serialization.XmlSerializer
            ' Example key: "DRADEVIO.bt.psa.v4.BackupV42.CCommonBackupContainer:DRADEVIO.PSA". An
            ' empty namespace selects the constructor without a default namespace.
            Dim sKeyName As String = _targetType.FullName & ":" & sRootNameSpace
            ' On a miss, one serializer per type and namespace pair is built, stored and then
            ' returned; sRootNameSpace must not be Nothing, since Equals is called on it.
            If SerializerChache.Contains(sKeyName) Then
                Return DirectCast(SerializerChache(sKeyName), System.Xml.Serialization.XmlSerializer)
            Else
                If sRootNameSpace.Equals("") Then
                    SerializerChache(sKeyName) = New System.Xml.Serialization.XmlSerializer(_targetType)
                Else
                    SerializerChache(sKeyName) = New System.Xml.Serialization.XmlSerializer(_targetType, sRootNameSpace)
                End If
                Return DirectCast(SerializerChache(sKeyName), System.Xml.Serialization.XmlSerializer)
            End If
        End Function

#End Region

    End Class

    ''' <summary>
    ''' バックアップファイルの単位
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CCommonBackupContainer

        ''' <summary>バックアップファイルのヘッダー部分</summary>
        Public FileHeader As New CBackupHeader
        ''' <summary>MFP情報部</summary>
        Public MfpDataList As New DRADEVIO.bt.psa.v4.BackupV42.MfpData.MfpInfoList

    End Class

End Namespace
