' Holds the data for one track (its setting, its counter, an edit-state flag, a counter-clear flag
' and a display flag) and a typed collection of such tracks. CTrackInfo exposes the edit flag
' through state predicates, deep-copies itself, and writes itself as one tab-separated record
' whose columns line up with the shared header from GetPackageHeader. CTrackInfoCollection wraps
' CollectionBase with typed access, copies every element to build a deep copy, and provides
' lookups by track ID or name and counts or checks based on each element's edit flag. The
' collection's Clone and DataCount members back the ICopyPastable contract.
Option Explicit On
Option Strict On

Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Imports System.Text

Namespace UserAuth
    ''' <summary>
    ''' トラック情報クラス
    ''' </summary>
    <System.Xml.Serialization.XmlType("TrackInfo")> _
    Public Class CTrackInfo

        ''' <summary>
        ''' トラック設定
        ''' </summary>
        Private myTrackSetting As CTrackSetting

        ''' <summary>
        ''' トラックカウンタ
        ''' </summary>
        Private myTrackCounter As CTrackCounter


        ''' <summary>
        ''' 編集フラグ
        ''' </summary>
        Private myEditFlag As EEditFlag
        ''' <summary>
        ''' カウンタクリアフラグ
        ''' </summary>
        Private myExecuteCounterClear As String

        ''' <summary>
        ''' IsDisplayValue
        ''' </summary>
        Private myIsDisplay As Boolean = True


        ''' <summary>
        ''' プロパティアクセサ: TrackSetting
        ''' </summary>
        Public Property TrackSetting() As CTrackSetting
            Get
                ' Returns the stored reference itself, so changes made through it reach this
                ' instance and any other holder of that reference.
                Return myTrackSetting
            End Get
            Set(ByVal value As CTrackSetting)
                myTrackSetting = value
            End Set
        End Property
        ''' <summary>
        ''' プロパティアクセサ: TrackCounter
        ''' </summary>
        Public Property TrackCounter() As CTrackCounter
            Get
                Return myTrackCounter
            End Get
            Set(ByVal value As CTrackCounter)
                myTrackCounter = value
            End Set
        End Property
        ''' <summary>
        ''' プロパティアクセサ: 編集フラグ
        ''' </summary>
        Public Property EditFlag() As EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal value As EEditFlag)
                myEditFlag = value
            End Set
        End Property
        ''' <summary>
        ''' プロパティアクセサ: カウンタクリアフラグ
        ''' </summary>
        Public Property ExecuteCounterClear() As String
            Get
                Return myExecuteCounterClear
            End Get
            Set(ByVal Value As String)
                myExecuteCounterClear = Value
            End Set
        End Property


        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            ' The child objects are created here so that Copy, Equals and SetDefault can call into
            ' them on a fresh instance without a Nothing check.
            Me.myTrackSetting = New CTrackSetting
            Me.myTrackCounter = New CTrackCounter
            Me.myEditFlag = EEditFlag.NotRegistered
            ' The flag is kept as a string ("False" here) so it is written by XML serialization,
            ' while the Boolean view IsExecuteCounterClear is excluded from it.
            Me.myExecuteCounterClear = CStr(False)
        End Sub


        ''' <summary>
        ''' コピー
        ''' </summary>
        ''' <returns>コピーされたデータ</returns>
        Public Function Copy() As CTrackInfo
            ' The setting and counter are copied through their own Copy methods, so the new object
            ' shares no child reference with this one; both must not be Nothing when this runs.
            Dim NewData As New CTrackInfo
            With NewData
                .TrackSetting = Me.TrackSetting.Copy
                .TrackCounter = Me.TrackCounter.Copy
                .EditFlag = Me.EditFlag
                .ExecuteCounterClear = Me.ExecuteCounterClear
                ' IsDisplayValue is excluded from XML, so copying it here is the only way it
                ' carries over to the new object.
                .IsDisplayValue = Me.IsDisplayValue
            End With

            Return NewData
        End Function

        ''' <summary>
        ''' メンバーが等しいか
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTrackInfo) As Boolean
            ' Only the setting, counter and counter-clear flag are compared; EditFlag and
            ' IsDisplayValue do not affect the result. objInfo and this instance's children must
            ' not be Nothing.
            With objInfo
                If Not Me.TrackSetting.Equals(.TrackSetting) Then
                    Return False
                ElseIf Not Me.TrackCounter.Equals(.TrackCounter) Then
                    Return False
                ElseIf Not Me.ExecuteCounterClear.Equals(.ExecuteCounterClear) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' セットデフォルト
        ''' </summary>
        Public Overloads Sub SetDefault()
            ' The existing child objects are reset in place rather than replaced, so references to
            ' them held elsewhere see the defaults.
            Me.myTrackSetting.SetDefault()
            Me.myTrackCounter.SetDefault()
            Me.myEditFlag = EEditFlag.NotRegistered
            Me.myExecuteCounterClear = CStr(False)
            Me.myIsDisplay = True
        End Sub

        ''' <summary>
        ''' 登録データの管理情報か
        ''' </summary>
        Public Function IsEntry() As Boolean
            ' Any state other than NotRegistered, OnError or OnErrorDuplicate that is listed here
            ' counts as an entry: Registered, plus the three edited states. NotRegistered returns
            ' False.
            Select Case Me.myEditFlag
                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted
                    Return True
                Case EEditFlag.Registered
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>
        ''' 編集データの管理情報か
        ''' </summary>
        Public Function IsEdited() As Boolean
            ' Covers the three edited states only; Registered returns False, so an unchanged
            ' registered track is an entry but is not edited.
            Select Case Me.myEditFlag
                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>
        ''' エラーデータの管理情報か
        ''' </summary>
        Public Function IsError() As Boolean
            Select Case Me.myEditFlag
                Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>
        ''' 削除データの管理情報か
        ''' </summary>
        Public Function IsDeleted() As Boolean
            ' True only for Deleted, which IsEntry and IsEdited also accept.
            Select Case Me.myEditFlag
                Case EEditFlag.Deleted
                    Return True
            End Select
            Return False
        End Function
        Public Function IsExist() As Boolean
            ' Or evaluates both predicates; the result is True for registered, edited or error
            ' states and False for NotRegistered.
            Return Me.IsEntry Or Me.IsError
        End Function

        ''' <summary>
        ''' プロパティアクセサ: カウンタクリアフラグ
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore> _
        Public Property IsExecuteCounterClear() As Boolean
            Get
                ' CBool parses the stored text, so "True" or "False" (as written by CStr)
                ' converts; text that cannot be read as a Boolean throws InvalidCastException.
                Return CBool(Me.myExecuteCounterClear)
            End Get
            Set(ByVal Value As Boolean)
                Me.myExecuteCounterClear = CStr(Value)
            End Set
        End Property


        ''' <summary>
        ''' Excluded from XML serialization, so a deserialized instance keeps the True from the
        ''' field initializer.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore> _
         Public Property IsDisplayValue() As Boolean
            Get
                Return Me.myIsDisplay
            End Get
            Set(ByVal Value As Boolean)
                Me.myIsDisplay = Value
            End Set
        End Property


        ''' <summary>
        ''' 連携元ファイル(").csv")のヘッダ．  <para/>
        ''' カンマ区切りの場合は要編集
        ''' </summary>
        Private Shared m_PackageDataName As New Specialized.StringCollection()

        ''' <summary>
        ''' Runs once before first use of the shared list and fills it with 19 column names, in the
        ''' same order GetPackageDataRecord writes its 19 fields; both must change together.
        ''' </summary>
        Shared Sub New()
            m_PackageDataName.Add("TrackNo")                     'トラックNo   
            m_PackageDataName.Add("TrackType")                   'トラック種別
            m_PackageDataName.Add("TrackName")
            m_PackageDataName.Add("TrackInfo")                   'トラック情報   
            m_PackageDataName.Add("TrackPassword")                   'トラックパスワード 
            m_PackageDataName.Add("TotalPrintLimitOn")        '印刷総合枚数管理 
            m_PackageDataName.Add("TotalPrintLimit")        '印刷総合枚数管理数. 
            m_PackageDataName.Add("BoxNumberLimitOn")
            m_PackageDataName.Add("BoxNumberLimit")
            m_PackageDataName.Add("BwPrintLimitOn")
            m_PackageDataName.Add("BwPrintPrint")
            m_PackageDataName.Add("BwPrintLimit")
            m_PackageDataName.Add("ColorPrintLimitOn")
            m_PackageDataName.Add("ColorPrintPrint")
            m_PackageDataName.Add("ColorPrintLimit")
            m_PackageDataName.Add("ColorSend")
            m_PackageDataName.Add("AccountStop")
            m_PackageDataName.Add("CreateConditionAuto")                       '要改行：連携元データの条件               
            m_PackageDataName.Add("ChangePassFlg")                       '要改行：パスワード変更指示フラグなので最後に       
        End Sub

        ''' <summary>連携元ファイルのヘッダーを返す関数: GetPackageHeader</summary>
        ''' <returns>連携元ファイルのヘッダー(")</returns>
        ''' <remarks>[$001]新規追加</remarks>
        Public Shared Function GetPackageHeader() As String
            ' Joins the names with tabs and no trailing tab: the loop appends names 0 through 17
            ' each followed by a tab, then name 18 is appended alone, giving 19 columns and 18
            ' tabs. The list is never empty here because the shared constructor fills it.
            Dim SetPackageHeader As New StringBuilder
            For Counter As Integer = 0 To m_PackageDataName.Count - 2
                SetPackageHeader.Append(m_PackageDataName(Counter) & vbTab)
            Next
            SetPackageHeader.Append(m_PackageDataName(m_PackageDataName.Count - 1))
            Return SetPackageHeader.ToString
        End Function
        ''' <summary>
        ''' Writes one row in header order, each field followed by a tab except the last. A Nothing
        ''' field concatenates as empty text, leaving an empty column.
        ''' </summary>
        Public Function GetPackageDataRecord(Optional ByVal IsAppend As Boolean = False) As String
            Dim NewSimpleData As New StringBuilder
            NewSimpleData.Append(TrackSetting.TrackID & vbTab)
            NewSimpleData.Append(TrackSetting.TrackType & vbTab)
            NewSimpleData.Append(TrackSetting.TrackName & vbTab)
            NewSimpleData.Append(TrackSetting.TrackInfo & vbTab)
            NewSimpleData.Append(TrackSetting.TrackPassword & vbTab)
            NewSimpleData.Append(TrackSetting.TotalPrint.LimitOn & vbTab)
            NewSimpleData.Append(TrackSetting.TotalPrint.Limit & vbTab)
            NewSimpleData.Append(TrackSetting.BoxNumberLimit.LimitOn & vbTab)
            NewSimpleData.Append(TrackSetting.BoxNumberLimit.Limit & vbTab)
            NewSimpleData.Append(TrackSetting.BwPrint.LimitOn & vbTab)
            NewSimpleData.Append(TrackSetting.BwPrint.Print & vbTab)
            NewSimpleData.Append(TrackSetting.BwPrint.Limit & vbTab)
            NewSimpleData.Append(TrackSetting.ColorPrint.LimitOn & vbTab)
            NewSimpleData.Append(TrackSetting.ColorPrint.Print & vbTab)
            NewSimpleData.Append(TrackSetting.ColorPrint.Limit & vbTab)
            NewSimpleData.Append(TrackSetting.ColorSend.Send & vbTab)
            NewSimpleData.Append(TrackSetting.AccountStop & vbTab)
            ' IsAppend fills the CreateConditionAuto column, so the caller decides this value
            ' rather than any stored state.
            NewSimpleData.Append(IsAppend.ToString & vbTab)
            ' The ChangePassFlg column is True whenever a password object is present, including an
            ' empty string; only Nothing yields False.
            If TrackSetting.TrackPassword Is Nothing Then
                NewSimpleData.Append(Boolean.FalseString)
            Else
                NewSimpleData.Append(Boolean.TrueString)
            End If
            Return NewSimpleData.ToString()
        End Function
    End Class


    ''' <summary>
    ''' トラック情報クラスの追加クラス
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth")> _
        Public Class CTrackInfoCollection
        Inherits CollectionBase
            Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable

        ''' <summary>
        ''' プロパティアクセサ: インデクサ
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CTrackInfo
            Get
                ' The cast fails with InvalidCastException if something other than a CTrackInfo
                ' was stored through the untyped List; an index outside 0 to Count - 1 throws from
                ' the underlying list.
                Return CType(Me.List(index), CTrackInfo)
            End Get
            Set(ByVal value As CTrackInfo)
                Me.List(index) = value
            End Set
        End Property

        ''' <summary>
        ''' インスタンス追加
        ''' </summary>
        Public Function Add(ByVal value As CTrackInfo) As Integer
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' 指定インデクサ位置取得
        ''' </summary>
        Public Function IndexOf(ByVal value As CTrackInfo) As Integer
            ' The underlying list compares with Object.Equals, which does not select the typed
            ' Equals(CTrackInfo) overload, so matching is by reference unless Equals(Object) is
            ' overridden.
            Return Me.List.IndexOf(value)
        End Function

        ''' <summary>
        ''' インスタンス挿入
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CTrackInfo)
            Me.List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' インスタンス削除
        ''' </summary>
        Public Sub Remove(ByVal value As CTrackInfo)
            Me.List.Remove(value)
        End Sub

        ''' <summary>
        ''' インスタンス含み判定
        ''' </summary>
        Public Function Contains(ByVal value As CTrackInfo) As Boolean
            Return Me.List.Contains(value)
        End Function

        ''' <summary>
        ''' コピー
        ''' </summary>
        Public Function Copy() As CTrackInfoCollection
            ' Builds a deep copy by copying each element in order, so the result has the same
            ' count and order but no shared CTrackInfo.
            Dim newData As New CTrackInfoCollection
            For I As Integer = 0 To Me.Count - 1
                newData.Add(Me(I).Copy())
            Next
            Return newData
        End Function

        ''' <summary>
        ''' メンバーが等しいか
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTrackInfoCollection) As Boolean
            ' A Nothing argument or a different count returns False before any element is
            ' compared.
            If objInfo Is Nothing Then
                Return False

            ElseIf objInfo.Count <> Me.Count Then
                Return False
            End If

            For I As Integer = 0 To Me.Count - 1
                ' Elements are compared pairwise by position, so the same tracks in another order
                ' are not equal; each pair follows CTrackInfo.Equals and ignores edit and display
                ' flags.
                If Not objInfo(I).Equals(Me(I)) Then
                    Return False
                End If
            Next

            Return True
        End Function

        ''' <summary>
        ''' プロパティアクセサ: トラックID検索
        ''' </summary>
        Public ReadOnly Property ItemByTrackID(ByVal TrackID As Integer) As CTrackInfo
            Get
                Dim I As Integer = 0
                For I = 0 To Me.Count - 1
                    ' Entries whose TrackID is not numeric are skipped rather than converted; the
                    ' first numeric match in list order is returned, and Nothing when none
                    ' matches.
                    If IsNumeric(Me(I).TrackSetting.TrackID) Then
                        If Convert.ToInt32(Me(I).TrackSetting.TrackID) = TrackID Then
                            Return Me(I)
                        End If
                    End If
                Next
                Return Nothing
            End Get
        End Property


        ''' <summary>
        ''' プロパティアクセサ: トラック名称検索
        ''' </summary>
        Public ReadOnly Property ItemByTrackName(ByVal TrackName As String) As CTrackInfo
            Get
                ' Nothing or an empty name returns Nothing at once, so an empty search never
                ' matches a track whose name is empty.
                If TrackName Is Nothing OrElse "".Equals(TrackName) Then
                    Return Nothing
                End If

                Dim I As Integer = 0
                For I = 0 To Me.Count - 1
                    ' String.Equals is ordinal and case-sensitive, so "Track1" does not match
                    ' "track1"; the first match in list order is returned.
                    If TrackName.Equals(Me(I).TrackSetting.TrackName) Then
                        Return Me(I)
                    End If
                Next
                Return Nothing
            End Get
        End Property


        ''' <summary>
        ''' 登録データの管理情報数を返す
        ''' </summary>
        Public Function GetEntryCount() As Integer
            Dim Count As Integer = 0
            For I As Integer = 0 To Me.Count - 1
                ' Counts only the Registered state, unlike IsEntry, which also accepts edited and
                ' deleted states; a list of one Registered and one Appended track gives 1 here.
                If Me(I).EditFlag = EEditFlag.Registered Then
                    Count += 1
                End If
            Next
            Return Count
        End Function

        ''' <summary>
        ''' エラーデータの管理番号があるか
        ''' </summary>
        Public Function IsError() As Boolean
            ' Stops at the first element whose flag is OnError or OnErrorDuplicate; an empty
            ' collection returns False.
            For i As Integer = 0 To Me.Count - 1
                If Me(i).IsError Then
                    Return True
                End If
            Next

            Return False
        End Function


        ''' <summary>
        ''' 編集データの管理番号があるか
        ''' </summary>
        Public Function IsEdited() As Boolean
            ' Stops at the first element in an edited state; an empty collection returns False.
            For i As Integer = 0 To Me.Count - 1
                If Me(i).IsEdited Then
                    Return True
                End If
            Next

            Return False
        End Function


#Region "ICloneable メンバー、ICopyPastable メンバー"

        Public Function VersionKey() As String Implements v2.DataObject.ICopyPastable.VersionKey
            ' A fixed key, the same for every instance, that names this data object version for
            ' the copy-paste contract.
            Return "DataObjectV42"
        End Function

        Public Function Clone() As Object Implements System.ICloneable.Clone
            ' Returns the deep copy from Copy, so a clone shares no CTrackInfo with the source.
            Return Me.Copy
        End Function

        Public Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext) Implements System.Runtime.Serialization.ISerializable.GetObjectData
            ' Records only the target type on the serialization info and adds no members, so no
            ' items are written through this method.
            info.SetType(GetType(CTrackInfoCollection))
        End Sub

#End Region ' ICloneable メンバー、ICopyPastable メンバー

        Public Function DataCount() As Integer Implements v2.DataObject.ICopyPastable.DataCount
            ' Returns the element count of the collection, the same value as Count.
            Return Me.Count
        End Function
    End Class
End Namespace
