' Holds the per-device management record used for backups, the ordered list of such records tied
' to an XML file, and the per-function load settings and OpenAPI connection settings nested inside
' each record. Each record owns a CLoadConfigCollection, a CAccessPermissionCollection, a
' CAdminInfo and a COpenApiInfo; the record's Copy calls Copy on each of them, and its Equals
' walks the same members in the same order. The collection numbers records in Add and finds them
' by that KeyIndex in ItemByKeyIndex, Update and RemoveByKeyIndex. It reads or writes the whole
' list through CreateTestInstance and Save, using the path it stores. Lookups by KeyIndex hand out
' copies, so a caller changes a record by editing the copy and passing it back to Update.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device
Namespace Global.DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement


    ''' <summary>
    ''' デバイス情報
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CBackupDeviceManagementInfo
        ''' <summary>
        ''' インデックス番号（自動採番：変更不可）
        ''' </summary>
        ''' <remarks></remarks>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property KeyIndex() As Integer
            Get
                Return myKeyIndex
            End Get
            Set(ByVal value As Integer)
                myKeyIndex = value
            End Set
        End Property
        ''' <summary>
        ''' Starts at -1 and, because of the XmlIgnore attribute above, is not written by
        ''' XmlSerializer. A value of 0 or more comes from the collection's Add; a record that never
        ''' went through Add keeps -1.
        ''' </summary>
        Private myKeyIndex As Integer = -1

        ''' <summary>
        ''' モデル名
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ModelName() As String
            Get
                Return myModelName
            End Get
            Set(ByVal value As String)
                myModelName = value
            End Set
        End Property
        Private myModelName As String = ""

        ''' <summary>
        ''' ホストアドレス(※)
        ''' </summary>
        ''' <remarks></remarks>
        ''' <example>※ "111.222.333.444" や "xxxxx.xxxx.local" などの形式を想定</example>
        Public Property HostAddress() As String
            Get
                ' While IsLocalFileManagement is true, every reader gets this fixed text instead
                ' of the stored address, including Equals and anything that outputs the
                ' property. The stored value is kept, Copy takes it along, and it comes back once
                ' the flag is cleared.
                If IsLocalFileManagement = True Then Return "(ローカルファイル管理)"

                Return myHostAddress
            End Get
            Set(ByVal value As String)
                myHostAddress = value
            End Set
        End Property
        Private myHostAddress As String = ""

        ''' <summary>
        ''' グループ名
        ''' </summary>
        ''' <remarks></remarks>
        Public Property GroupName() As String
            Get
                Return myGroupName
            End Get
            Set(ByVal value As String)
                myGroupName = value
            End Set
        End Property
        Private myGroupName As String = ""

        ''' <summary>
        ''' 個別名
        ''' </summary>
        ''' <remarks></remarks>
        Public Property RegisterName() As String
            Get
                Return myRegisterName
            End Get
            Set(ByVal value As String)
                myRegisterName = value
            End Set
        End Property
        Private myRegisterName As String = ""

        ''' <summary>
        ''' MACアドレス
        ''' </summary>
        ''' <remarks></remarks>
        Public Property MacAddress() As String
            Get
                Return myMacAddress
            End Get
            Set(ByVal value As String)
                myMacAddress = value
            End Set
        End Property
        Private myMacAddress As String = ""

        ''' <summary>
        ''' 一覧表情報 表示可否
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ShowOnList() As Boolean
            Get
                Return myShowOnList
            End Get
            Set(ByVal value As Boolean)
                myShowOnList = value
            End Set
        End Property
        ''' <summary>
        ''' Defaults to True. CreateTestInstance with onlyManagementTarget set drops every record
        ''' whose flag is False.
        ''' </summary>
        Private myShowOnList As Boolean = True

        ''' <summary>
        ''' MIB Value(1.3.6.1.2.1.1.2)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SysObjectId() As String
            Get
                Return mySysObjectId
            End Get
            Set(ByVal value As String)
                mySysObjectId = value
            End Set
        End Property
        Private mySysObjectId As String = ""

        ''' <summary>
        ''' SysName(1.3.6.1.2.1.1.5)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SysName() As String
            Get
                Return mySysName
            End Get
            Set(ByVal value As String)
                mySysName = value
            End Set
        End Property
        Private mySysName As String = ""

        ''' <summary>
        ''' Firm Version(1.3.6.1.4.1.18334.1.1.1.5.7.2.1.0)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property FWVersion() As String
            Get
                Return myFWVersion
            End Get
            Set(ByVal value As String)
                myFWVersion = value
            End Set
        End Property
        Private myFWVersion As String = ""

        ''' <summary>
        ''' 選択1 対象デバイスであることを示す。機能選択でオンで保存する
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsSelected1() As Boolean
            Get
                Return myIsSelected1
            End Get
            Set(ByVal value As Boolean)
                myIsSelected1 = value
            End Set
        End Property
        Private myIsSelected1 As Boolean = False

        ''' <summary>
        ''' 選択2 対象デバイスであることを示す。作業状況で実際に操作したデバイスであることを示す
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsSelected2() As Boolean
            Get
                Return myIsSelected2
            End Get
            Set(ByVal value As Boolean)
                myIsSelected2 = value
            End Set
        End Property
        Private myIsSelected2 As Boolean = False

        ''' <summary>
        ''' 選択3 ステータス情報
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Status() As Integer
            Get
                Return myStatus
            End Get
            Set(ByVal value As Integer)
                myStatus = value
            End Set
        End Property
        Private myStatus As Integer = 0

        ''' <summary>
        ''' 機能ごとの設定読み込み可否情報リスト
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property LoadConfigList() As CLoadConfigCollection
            Get
                Return myLoadConfigList
            End Get
            Set(ByVal value As CLoadConfigCollection)
                myLoadConfigList = value
            End Set
        End Property
        ''' <summary>
        ''' Copy and Equals call into this list without a Nothing check, so it is created up front
        ''' and must stay non-Nothing.
        ''' </summary>
        Private myLoadConfigList As CLoadConfigCollection = New CLoadConfigCollection()

        ''' <summary>
        ''' アクセス制御をするかどうか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AccessLimitOn() As Boolean
            Get
                Return myAccessLimitOn
            End Get
            Set(ByVal value As Boolean)
                myAccessLimitOn = value
            End Set
        End Property
        Private myAccessLimitOn As Boolean = False

        ''' <summary>
        ''' アクセス許可ユーザーリスト
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AccessPermissionList() As CAccessPermissionCollection
            Get
                Return myAccessPermissionList
            End Get
            Set(ByVal value As CAccessPermissionCollection)
                myAccessPermissionList = value
            End Set
        End Property
        ''' <summary>
        ''' Must stay non-Nothing for the same reason as LoadConfigList, since Copy and Equals call
        ''' it directly.
        ''' </summary>
        Private myAccessPermissionList As CAccessPermissionCollection = New CAccessPermissionCollection()

        ''' <summary>
        ''' Defaults to False, so HostAddress reads back its stored value until this flag is set.
        ''' </summary>
        Public Property IsLocalFileManagement() As Boolean
            Get
                Return myIsLocalFileManagement
            End Get
            Set(ByVal value As Boolean)
                myIsLocalFileManagement = value
            End Set
        End Property
        Private myIsLocalFileManagement As Boolean = False


        Public Property LocalFileName() As String
            Get
                Return myLocalFileName
            End Get
            Set(ByVal value As String)
                myLocalFileName = value
            End Set
        End Property
        Private myLocalFileName As String = ""


        '情報
        Public Property AdminInfo() As CAdminInfo
            Get
                Return myAdminInfo
            End Get
            Set(ByVal value As CAdminInfo)
                myAdminInfo = value
            End Set
        End Property
        ''' <summary>
        ''' Created up front because Copy and Equals call into it directly, and MfpInfo's
        ''' constructor reads AdminInfo.Password without a check.
        ''' </summary>
        Private myAdminInfo As CAdminInfo = New CAdminInfo()
        Public Property OpenApiInfo() As COpenApiInfo
            Get
                Return myOpenApiInfo
            End Get
            Set(ByVal value As COpenApiInfo)
                myOpenApiInfo = value
            End Set
        End Property
        ''' <summary>
        ''' Must stay non-Nothing: Copy and Equals use it directly, and MfpInfo's constructor reads
        ''' OpenApiPassword from it.
        ''' </summary>
        Private myOpenApiInfo As COpenApiInfo = New COpenApiInfo()

        '仕向け地名
        Public Property MarketArea() As String
            Get
                Return myMarketArea
            End Get

            Set(ByVal value As String)
                myMarketArea = value
            End Set
        End Property
        Private myMarketArea As String = ""


        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Sub New()

        End Sub

        ''' <summary>
        ''' Builds a new record member by member. Plain values are assigned, while the four nested
        ''' settings objects are taken through their own Copy methods rather than by reference.
        ''' </summary>
        Public Function Copy() As CBackupDeviceManagementInfo
            Dim data As CBackupDeviceManagementInfo = New CBackupDeviceManagementInfo()
            With data
                ' KeyIndex is carried over unchanged, so the copy and the original share one
                ' number. Update relies on this to find the original's slot when the edited copy
                ' comes back.
                .KeyIndex = KeyIndex
                .ModelName = ModelName
                ' The field is read instead of the property. Reading the property would store the
                ' fixed text as the copy's address whenever the flag is set.
                .HostAddress = myHostAddress
                .GroupName = GroupName
                .RegisterName = RegisterName
                .MacAddress = MacAddress
                .ShowOnList = ShowOnList
                .SysObjectId = SysObjectId
                .SysName = SysName
                .FWVersion = FWVersion
                .IsSelected1 = IsSelected1
                .IsSelected2 = IsSelected2
                .Status = Status
                ' A new collection of CLoadConfig copies is built, so editing the copy's load
                ' flags leaves this record untouched.
                .LoadConfigList = LoadConfigList.Copy()
                .AccessLimitOn = AccessLimitOn

                .AccessPermissionList = AccessPermissionList.Copy()

                .IsLocalFileManagement = IsLocalFileManagement
                .LocalFileName = LocalFileName

                .AdminInfo = AdminInfo.Copy
                .OpenApiInfo = OpenApiInfo.Copy()

                .MarketArea = MarketArea
            End With
            Return data
        End Function

        ''' <summary>
        ''' Returns False at the first member that differs. There is no Nothing check on objInfo, so
        ''' passing Nothing raises NullReferenceException at the first comparison. This overloads
        ''' rather than overrides Object.Equals, so the ArrayList lookups behind the collections
        ''' never call it.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CBackupDeviceManagementInfo) As Boolean
            With objInfo
                ' KeyIndex takes part in the comparison. Two records with identical contents but
                ' numbers 2 and 5 are therefore unequal.
                If KeyIndex.Equals(.KeyIndex) = False Then Return False
                If ModelName.Equals(.ModelName) = False Then Return False
                If HostAddress.Equals(.HostAddress) = False Then Return False
                If GroupName.Equals(.GroupName) = False Then Return False
                If RegisterName.Equals(.RegisterName) = False Then Return False
                If MacAddress.Equals(.MacAddress) = False Then Return False
                If ShowOnList.Equals(.ShowOnList) = False Then Return False
                If SysObjectId.Equals(.SysObjectId) = False Then Return False
                If SysName.Equals(.SysName) = False Then Return False
                If FWVersion.Equals(.FWVersion) = False Then Return False
                If IsSelected1.Equals(.IsSelected1) = False Then Return False
                If IsSelected2.Equals(.IsSelected2) = False Then Return False
                If Status.Equals(.Status) = False Then Return False
                ' Matches load settings position by position, so the same settings stored in a
                ' different order count as a difference.
                If LoadConfigList.Equals(.LoadConfigList) = False Then Return False
                If AccessLimitOn.Equals(.AccessLimitOn) = False Then Return False
                If AccessPermissionList.Equals(.AccessPermissionList) = False Then Return False
                If IsLocalFileManagement.Equals(.IsLocalFileManagement) = False Then Return False
                If LocalFileName.Equals(.LocalFileName) = False Then Return False
                If AdminInfo.Equals(.AdminInfo) = False Then Return False
                If OpenApiInfo.Equals(.OpenApiInfo) = False Then Return False
                If MarketArea.Equals(.MarketArea) = False Then Return False
            End With
            Return True
        End Function


    End Class
    ''' <summary>
    ''' デバイス情報を管理するオブジェクト
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CBackupDeviceManagementInfoCollection
        Inherits CollectionBase

        ''' <summary>
        ''' Set only by New(_path) and CreateTestInstance, and read only by Save. The parameterless
        ''' constructor and Copy leave it Nothing.
        ''' </summary>
        Protected deviceListFilePath As String

        Public Sub New()

        End Sub


        ''' <summary>
        ''' Index access does no numbering: assigning a slot stores the given object as is, keeping
        ''' whatever KeyIndex it carries. Update uses this to replace a slot with a copy.
        ''' </summary>
        Public Default Property Item(ByVal index As Integer) As CBackupDeviceManagementInfo
            Get

                Return List.Item(index)
            End Get
            Set(ByVal value As CBackupDeviceManagementInfo)
                List.Item(index) = value
            End Set
        End Property
        ''' <summary>
        ''' インデックス番号で検索するインデクサ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ItemByKeyIndex(ByVal keyIndex As Integer) As CBackupDeviceManagementInfo
            Get
                ' Linear scan that returns a Copy of the first record with a matching KeyIndex, or
                ' Nothing when none matches. Because the result is a copy, changes made to it
                ' reach the collection only through Update.
                For i As Integer = 0 To Count - 1
                    If Item(i).KeyIndex = keyIndex Then
                        Return Item(i).Copy
                    End If
                Next i

                Return Nothing
            End Get
        End Property
        ''' <summary>
        ''' インデックス番号を自動で採番して追加
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CBackupDeviceManagementInfo) As Integer
            ' Starting from -1 makes an empty collection number its first record 0. Example: with
            ' keys 0, 3 and 1 present, the highest is 3 and the new record gets 4. Numbers freed
            ' by removals below the highest are not reused, and records still at -1 do not raise
            ' the highest.
            Dim maxIndex As Integer = -1
            For i As Integer = 0 To Count - 1
                If Item(i).KeyIndex > maxIndex Then
                    maxIndex = Item(i).KeyIndex
                End If
            Next i
            Dim newIndex As Integer = maxIndex + 1
            ' The caller's own object is renumbered and stored, not a copy. Any KeyIndex it
            ' already had is overwritten, and the caller's reference stays live inside the list.
            value.KeyIndex = newIndex
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains go through ArrayList, which calls Object.Equals. The typed
        ''' Equals here does not override it, so these match only the very same instance, never an
        ''' equal copy such as one from ItemByKeyIndex.
        ''' </summary>
        Public Function IndexOf(ByVal value As CBackupDeviceManagementInfo) As Integer
            Return List.IndexOf(value)
        End Function
        ''' <summary>
        ''' Inserting assigns no KeyIndex, so the record keeps its own number, which may be -1 or a
        ''' duplicate. The KeyIndex lookups then act on whichever matching record comes first.
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CBackupDeviceManagementInfo)
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' Finds only the same instance. Records held as copies are removed with RemoveByKeyIndex
        ''' instead.
        ''' </summary>
        Public Sub Remove(ByVal value As CBackupDeviceManagementInfo)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As CBackupDeviceManagementInfo) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Appends through List.Add rather than this class's Add so each copy keeps its KeyIndex.
        ''' Example: originals numbered 0 and 2 would become 0 and 1 if renumbered through Add. The
        ''' new collection's file path stays unset.
        ''' </summary>
        Public Function Copy() As CBackupDeviceManagementInfoCollection
            Dim data As CBackupDeviceManagementInfoCollection = New CBackupDeviceManagementInfoCollection()
            For i As Integer = 0 To Count - 1
                data.List.Add(Item(i).Copy())
            Next i
            Return data
        End Function

        ''' <summary>
        ''' Returns False for Nothing or a different count, then compares items by position; two
        ''' empty collections are equal. The file path takes no part in the comparison.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CBackupDeviceManagementInfoCollection) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False

            For i As Integer = 0 To Count - 1
                If objInfo.Item(i).Equals(Item(i)) = False Then Return False
            Next i
            Return True

        End Function
        ''' <summary>
        ''' Stores the path that Save writes to. The collection starts empty, and nothing is read
        ''' from the file here.
        ''' </summary>
        Public Sub New(ByVal _path As String)
            deviceListFilePath = _path
        End Sub

        ''' <summary>
        ''' Replaces the first record with the same KeyIndex with a copy of _target, so later edits
        ''' to _target do not leak into the list. It returns False and changes nothing when no
        ''' record carries that number.
        ''' </summary>
        Public Function Update(ByVal _target As CBackupDeviceManagementInfo) As Boolean
            For i As Integer = 0 To Count - 1
                If Item(i).KeyIndex = _target.KeyIndex Then
                    Item(i) = _target.Copy()
                    Return True
                End If
            Next i
            Return False
        End Function


        ''' <summary>
        ''' Loads the list from the XML file through CXmlUtility.LoadFromFile, passing an empty
        ''' instance as the second argument. A Nothing result is replaced by an empty collection, so
        ''' the caller always gets an instance.
        ''' </summary>
        Public Shared Function CreateTestInstance(ByVal _filePath As String, Optional ByVal onlyManagementTarget As Boolean = False) As CBackupDeviceManagementInfoCollection

            Dim retObject As CBackupDeviceManagementInfoCollection = New CBackupDeviceManagementInfoCollection()

            retObject = DRADEVIO.bt.psa.v2.Library.FileUtility.CXmlUtility.LoadFromFile(_filePath, retObject)
            If retObject Is Nothing Then
                retObject = New CBackupDeviceManagementInfoCollection()
            End If
            ' The path is set after loading so that whichever instance LoadFromFile returned can
            ' be written back by Save.
            retObject.deviceListFilePath = _filePath
            If onlyManagementTarget Then
                ' Walks from the end so that RemoveAt only shifts items already visited. Example:
                ' with ShowOnList True, False, False, index 2 is removed, then index 1, and index
                ' 0 is kept. A forward walk would skip the item that slides into a removed slot.
                For i As Integer = retObject.Count - 1 To 0 Step -1
                    If retObject.Item(i).ShowOnList = False Then
                        retObject.RemoveAt(i)
                    End If
                Next i
            End If

            Return retObject
        End Function
        ''' <summary>
        ''' Writes this whole collection to deviceListFilePath through CXmlUtility.Save. Any
        ''' exception raised there is caught and turned into False, so the caller sees only success
        ''' or failure, not the cause.
        ''' </summary>
        Public Function Save() As Boolean
            Try
                DRADEVIO.bt.psa.v2.Library.FileUtility.CXmlUtility.Save(Me.deviceListFilePath, Me)
                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Counts records whose IsSelected1 is set; returns 0 for an empty collection.
        ''' </summary>
        Public Function SelectecCount1() As Integer
            Dim cnt As Integer = 0
            For i As Integer = 0 To Count - 1
                If Item(i).IsSelected1 = True Then
                    cnt += 1
                End If
            Next
            Return cnt
        End Function

        ''' <summary>
        ''' Same count as SelectecCount1, taken over IsSelected2 instead.
        ''' </summary>
        Public Function SelectecCount2() As Integer
            Dim cnt As Integer = 0
            For i As Integer = 0 To Count - 1
                If Item(i).IsSelected2 = True Then
                    cnt += 1
                End If
            Next
            Return cnt
        End Function

        ''' <summary>
        ''' Removes the first record whose KeyIndex equals value's, so it works with a copy where
        ''' Remove would not. Exit For is needed because the loop bound was fixed at the old Count,
        ''' and after RemoveAt the loop would reach an index past the end. Nothing is removed when
        ''' no number matches.
        ''' </summary>
        Public Sub RemoveByKeyIndex(ByVal value As CBackupDeviceManagementInfo)
            For i As Integer = 0 To Count - 1
                If Item(i).KeyIndex = value.KeyIndex Then
                    Me.RemoveAt(i)
                    Exit For
                End If
            Next
        End Sub


    End Class


    ''' <summary>
    ''' EFunction values serve as the FunctionKind keys of CLoadConfig. Enum members take integers
    ''' from 0 in declaration order, so BasicInfo, the default kind, is 0, and reordering members
    ''' changes every integer after the move.
    ''' </summary>
    Public Class CEnumDefine
        Public Enum EFunction
            BasicInfo
            Administrator
            Authentication
            Address
            Box
            HddBackup
            FontDownload
            ChangePassword
            ChangeDateTime
            ClearNetworkSetting
            BulkCopy
            AddressBulkMaintenance
            UserBulkMaintenance
            TrackBulkMaintenance
            RootCertificateBulkMaintenance
            BulkConfigFile
        End Enum

        ''' <summary>
        ''' FromDevice is 0 and is the default LoadOption of a new CLoadConfig.
        ''' </summary>
        Public Enum ELoadOption
            FromDevice
            FromFile
        End Enum

        Public Enum EFunctionState
            Enable
            NotSupport
            NoPermission
        End Enum

    End Class

    ''' <summary>
    ''' One function's load, write and access-date settings. CLoadConfigCollection holds one of
    ''' these per function, found by FunctionKind.
    ''' </summary>
    Public Class CLoadConfig
        ''' <summary>
        ''' 機能分類
        ''' </summary>
        ''' <remarks></remarks>
        Public Property FunctionKind() As CEnumDefine.EFunction
            Get
                Return myFunctionKind
            End Get
            Set(ByVal value As CEnumDefine.EFunction)
                myFunctionKind = value
            End Set
        End Property
        Private myFunctionKind As CEnumDefine.EFunction = CEnumDefine.EFunction.BasicInfo

        ''' <summary>
        ''' 操作可否
        ''' </summary>
        ''' <remarks></remarks>
        Public Property CanOperate() As Boolean
            Get
                Return myCanOperate
            End Get
            Set(ByVal value As Boolean)
                myCanOperate = value
            End Set
        End Property
        Private myCanOperate As Boolean = True

        ''' <summary>
        ''' 最終操作日時
        ''' </summary>
        ''' <remarks></remarks>
        Public Property LastAccessDate() As DateTime
            Get
                Return myLastAccessDate
            End Get
            Set(ByVal value As DateTime)
                myLastAccessDate = value
            End Set
        End Property
        ''' <summary>
        ''' Every new setting starts at the shared initial date, which IsNoAccess reads as "not yet
        ''' accessed".
        ''' </summary>
        Private myLastAccessDate As DateTime = INITIAL_ACCESSDATE

        ''' <summary>
        ''' 操作日初期値定数
        ''' </summary>
        ''' <remarks></remarks>
        Private Shared INITIAL_ACCESSDATE As DateTime

        ''' <summary>
        ''' データを読込むか
        ''' </summary>
        ''' <remarks></remarks>
        Public Property DoLoad() As Boolean
            Get
                Return myDoLoad
            End Get
            Set(ByVal value As Boolean)
                myDoLoad = value
            End Set
        End Property
        ''' <summary>
        ''' A new setting loads by default but, with DoWrite False below, does not write until asked
        ''' to.
        ''' </summary>
        Private myDoLoad As Boolean = True
        ''' <summary>
        ''' データを書込むか
        ''' </summary>
        ''' <remarks></remarks>
        Public Property DoWrite() As Boolean
            Get
                Return Me.myDoWrite
            End Get
            Set(ByVal value As Boolean)
                myDoWrite = value
            End Set
        End Property
        Private myDoWrite As Boolean = False

        ''' <summary>
        ''' データをデバイスから直接読込むか，ファイルから読込むかの選択
        ''' </summary>
        ''' <remarks></remarks>
        Public Property LoadOption() As CEnumDefine.ELoadOption
            Get
                ' Assigning to the property name sets the getter's return value in VB, so this
                ' returns myLoadOption like the other getters.
                LoadOption = myLoadOption
            End Get
            Set(ByVal value As CEnumDefine.ELoadOption)
                myLoadOption = value
            End Set
        End Property
        Private myLoadOption As CEnumDefine.ELoadOption = CEnumDefine.ELoadOption.FromDevice

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Copies all six values into a new instance; CLoadConfigCollection.Copy calls this once
        ''' per item.
        ''' </summary>
        Public Function Copy() As CLoadConfig
            Dim data As CLoadConfig = New CLoadConfig()

            With data
                .FunctionKind = FunctionKind
                .CanOperate = CanOperate
                .LastAccessDate = LastAccessDate
                .DoLoad = DoLoad
                .DoWrite = DoWrite
                .LoadOption = LoadOption
            End With
            Return data
        End Function

        ''' <summary>
        ''' No Nothing check is made on objInfo. LastAccessDate is compared exactly by ticks, so two
        ''' settings accessed a moment apart are unequal.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CLoadConfig) As Boolean
            With objInfo
                If FunctionKind.Equals(.FunctionKind) = False Then Return False
                If CanOperate.Equals(.CanOperate) = False Then Return False
                If LastAccessDate.Equals(.LastAccessDate) = False Then Return False
                If DoLoad.Equals(.DoLoad) = False Then Return False
                If DoWrite.Equals(.DoWrite) = False Then Return False
                If LoadOption.Equals(.LoadOption) = False Then Return False
            End With

            Return True
        End Function

        ''' <summary>
        ''' Runs the parameterless constructor first, then sets only the function kind; every other
        ''' value keeps its initial default.
        ''' </summary>
        Public Sub New(ByVal _FunctionKind As CEnumDefine.EFunction)
            Me.New()
            myFunctionKind = _FunctionKind
        End Sub
        ''' <summary>
        ''' アクセス日付初期化状態である場合に ture
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsNoAccess() As Boolean

            ''通信を伴うすべての機能設定読込，バックアップでNoAccessならOK
            If Me.LastAccessDate.Equals(INITIAL_ACCESSDATE) Then Return True

            ' Reached for any date other than the untouched initial one. Example: a fresh
            ' CLoadConfig returns True above, while one whose LastAccessDate was set to the
            ' current time ends here with False.
            Return False
        End Function

    End Class

    ''' <summary>
    ''' Plain typed list of CLoadConfig. Add neither numbers items nor checks for a FunctionKind
    ''' already present.
    ''' </summary>
    Public Class CLoadConfigCollection
        Inherits CollectionBase

        Public Sub New()

        End Sub
        Public Default Property Item(ByVal index As Integer) As CLoadConfig
            Get
                Return List.Item(index)
            End Get
            Set(ByVal value As CLoadConfig)
                List.Item(index) = value
            End Set
        End Property
        Public Function Add(ByVal value As CLoadConfig) As Integer
            Return List.Add(value)
        End Function
        Public Function IndexOf(ByVal value As CLoadConfig) As Integer
            Return List.IndexOf(value)
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As CLoadConfig)
            List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As CLoadConfig)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As CLoadConfig) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Adds copies in the same order, so positional Equals between original and copy lines up
        ''' item for item.
        ''' </summary>
        Public Function Copy() As CLoadConfigCollection
            Dim data As CLoadConfigCollection = New CLoadConfigCollection()
            For i As Integer = 0 To Count - 1
                data.Add(Item(i).Copy())
            Next i
            Return data
        End Function

        ''' <summary>
        ''' Returns False for Nothing or a different count, then compares by position, asking each
        ''' of objInfo's items to compare itself with ours.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CLoadConfigCollection) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False

            For i As Integer = 0 To Count - 1
                If objInfo.Item(i).Equals(Item(i)) = False Then Return False
            Next i
            Return True
        End Function

        Public ReadOnly Property ItemByFunction(ByVal func As CEnumDefine.EFunction) As CLoadConfig
            Get
                ' Returns the stored instance itself, not a copy, unlike ItemByKeyIndex, so
                ' changes made through it alter this collection directly. If a function appears
                ' twice, the first is returned; if it is absent, Nothing is returned.
                Dim ret As CLoadConfig = Nothing
                For i As Integer = 0 To Count - 1
                    If Item(i).FunctionKind = func Then
                        ret = Item(i)
                        Exit For
                    End If
                Next i

                Return ret
            End Get
        End Property
        ''' <summary>
        ''' 読込設定が取り方のある者があれば，false
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsNoAccess() As Boolean
            ' Returns False at the first setting that has an access date. Example: three settings
            ' with only the second one accessed end here at i = 1. An empty collection has nothing
            ' to disprove it and returns True.
            For i As Integer = 0 To Count - 1
                If Item(i).IsNoAccess() = False Then Return False
            Next i

            Return True
        End Function

    End Class

    ''' <summary>
    ''' OpenAPI関連整理して集約
    ''' </summary>
    ''' <remarks></remarks>
    Public Class COpenApiInfo

        ''' <summary>
        ''' Device との接続が確立しているか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsConnected() As Boolean
            Get
                Return myIsConnected
            End Get
            Set(ByVal value As Boolean)
                myIsConnected = value
            End Set
        End Property
        Private myIsConnected As Boolean = False


        ''' <summary>
        ''' OpenAPI接続用ポート番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Port() As Integer
            Get
                Return myPort
            End Get
            Set(ByVal value As Integer)
                myPort = value
            End Set
        End Property
        Private myPort As Integer = 50001

        Public Property SslPort() As Integer
            Get
                Return mySslPort
            End Get
            Set(ByVal value As Integer)
                mySslPort = value
            End Set
        End Property
        Private mySslPort As Integer = 50003

        ''' <summary>
        ''' OpenAPI操作する際のユーザー名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property OpenApiUserName() As String
            Get
                Return myOpenApiUserName
            End Get
            Set(ByVal value As String)
                myOpenApiUserName = value
            End Set
        End Property

        Private myOpenApiUserName As String = ""

        ''' <summary>
        ''' OpenAPI操作時のパスワード
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property OpenApiPassword() As String
            Get
                Return myOpenApiPassword
            End Get
            Set(ByVal value As String)
                myOpenApiPassword = value
            End Set
        End Property
        ''' <summary>
        ''' Held as a plain string that Copy carries over, Equals compares, and MfpInfo's
        ''' constructor copies into its header.
        ''' </summary>
        Private myOpenApiPassword As String = ""


        ''' <summary>
        ''' OpenAPI操作時のパスワードを保存するかを示す
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SaveOpenApiUserPassword() As Boolean
            Get
                Return mySaveOpenApiUserPassword
            End Get
            Set(ByVal value As Boolean)
                mySaveOpenApiUserPassword = value
            End Set
        End Property
        Private mySaveOpenApiUserPassword As Boolean = False

        ''' <summary>
        ''' SSLポートにて接続しているか　true:SSL
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SSLOn() As Boolean
            Get
                Return mySSLOn
            End Get
            Set(ByVal value As Boolean)
                mySSLOn = value
            End Set
        End Property
        Private mySSLOn As Boolean = False


        Public Property KMNetHttpdOpenAPiUri() As String
            Get
                Return myKMNetHttpdOpenAPiUri
            End Get
            Set(ByVal value As String)
                myKMNetHttpdOpenAPiUri = value
            End Set
        End Property
        Private myKMNetHttpdOpenAPiUri As String = ""


        Public Property KMNetHttpdOpenAPiSslUri() As String
            Get
                Return myKMNetHttpdOpenAPiSslUri
            End Get
            Set(ByVal value As String)
                myKMNetHttpdOpenAPiSslUri = value
            End Set
        End Property
        Private myKMNetHttpdOpenAPiSslUri As String = ""

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Copies all nine properties into a new instance; used by
        ''' CBackupDeviceManagementInfo.Copy.
        ''' </summary>
        Public Function Copy() As COpenApiInfo
            Dim data As COpenApiInfo = New COpenApiInfo()
            With data
                .IsConnected = IsConnected
                .Port = Port
                .SslPort = SslPort
                .OpenApiUserName = OpenApiUserName
                .OpenApiPassword = OpenApiPassword
                .SaveOpenApiUserPassword = SaveOpenApiUserPassword
                .SSLOn = SSLOn
                .KMNetHttpdOpenAPiUri = KMNetHttpdOpenAPiUri
                .KMNetHttpdOpenAPiSslUri = KMNetHttpdOpenAPiSslUri
            End With


            Return data
        End Function

        ''' <summary>
        ''' No Nothing check is made on objInfo. Strings are compared with String.Equals, which is
        ''' ordinal and case-sensitive, so user names differing only in case are unequal.
        ''' </summary>
        Public Function Equals(ByVal objInfo As COpenApiInfo) As Boolean
            With objInfo
                If IsConnected.Equals(.IsConnected) = False Then Return False
                If Port.Equals(.Port) = False Then Return False
                If SslPort.Equals(.SslPort) = False Then Return False
                If OpenApiUserName.Equals(.OpenApiUserName) = False Then Return False
                If OpenApiPassword.Equals(.OpenApiPassword) = False Then Return False
                If SaveOpenApiUserPassword.Equals(.SaveOpenApiUserPassword) = False Then Return False
                If SSLOn.Equals(.SSLOn) = False Then Return False
                If KMNetHttpdOpenAPiUri.Equals(.KMNetHttpdOpenAPiUri) = False Then Return False
                If KMNetHttpdOpenAPiSslUri.Equals(.KMNetHttpdOpenAPiSslUri) = False Then Return False
            End With
            Return True
        End Function
    End Class

End Namespace
