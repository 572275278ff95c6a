' Keeps a typed, ordered list of CUserInfo entries on top of CollectionBase and adds list-wide
' queries over their edit states. Lookups go by position or by the numeric value of each entry's
' AuthNo. Copy and Equals walk the list, calling each entry's own Copy and Equals. The
' ICopyPastable members give a version key, a deep clone through Copy, a type-only serialization
' hook and the item count.
Imports System.Collections
Imports System.Runtime.Serialization
Imports DRADEVIO.bt.psa.v2.DataObject
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine

Namespace UserAuth
    ''' <summary>
    ''' The XML serializer places this type in the DataObjectV42.Device.UserAuth namespace.
    ''' </summary>
    <Xml.Serialization.XmlType(Namespace := "DataObjectV42.Device.UserAuth")> _
    Public Class CUserInfoCollection : Inherits CollectionBase : Implements ICopyPastable

#Region "プロパティ"
        Public Sub New()
        End Sub

        ''' <summary>
        ''' インデクサ
        ''' </summary>
        ''' <param name="index"></param>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Property Item(ByVal index As Integer) As CUserInfo
            Get
                ' CollectionBase's List throws for an index outside 0 to Count - 1. The typed Add,
                ' Insert and setter accept only CUserInfo, so the cast holds for items stored
                ' through them.
                Return CType(List(index), CUserInfo)
            End Get
            Set(ByVal value As CUserInfo)
                List(index) = value
            End Set
        End Property

        ''' <summary>
        ''' インデクサ
        ''' </summary>
        ''' <param name="AuthNo"></param>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ItemByAuthNo(ByVal AuthNo As Int32) As CUserInfo
            Get
                ' A linear search that returns the first entry whose AuthNo text is numeric and
                ' converts to the given number. Entries with non-numeric AuthNo are skipped, so
                ' AuthNo "007" matches 7 while "A1" never matches. Nothing means no match.
                For i As Int32 = 0 To Count - 1
                    If IsNumeric(Item(i).AuthUserSetting.AuthNo) AndAlso Convert.ToInt32(Item(i).AuthUserSetting.AuthNo) = AuthNo Then
                        Return Item(i)
                    End If
                Next

                Return Nothing
            End Get
        End Property

#End Region


#Region "メソッド"

        ''' <summary>
        ''' 追加
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Add(ByVal value As CUserInfo) As Integer
            ' List.Add returns the index the item received, which is the Count before adding.
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' インデックス取得
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function IndexOf(ByVal value As CUserInfo) As Integer
            ' IndexOf, Contains and Remove compare through the item's Equals(Object); the typed
            ' CUserInfo.Equals(CUserInfo) does not take part in these lookups.
            Return (List.IndexOf(value))
        End Function

        ''' <summary>
        ''' 挿入
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Overloads Sub Insert(ByVal index As Integer, ByVal value As CUserInfo)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 削除
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Overloads Sub Remove(ByVal value As CUserInfo)
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' 定義判定
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Contains(ByVal value As CUserInfo) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' 複製
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CUserInfoCollection
            Dim col As New CUserInfoCollection()

            For i As Integer = 0 To Me.Count - 1
                ' Each entry is copied with CUserInfo.Copy, so the new list shares no entry object
                ' with this one.
                col.Add(Me.Item(i).Copy())
            Next

            Return col
        End Function

        ''' <summary>
        ''' 同一判定
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CUserInfoCollection) As Boolean
            ' Nothing or a different count gives False. After that, entries are compared position
            ' by position with CUserInfo.Equals, which ignores edit state and the display flag.
            If objInfo Is Nothing Then
                Return False
            End If

            If Not objInfo.Count = Me.Count Then
                Return False
            End If

            For i As Int32 = 0 To Me.Count - 1
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then
                    Return False
                End If
            Next

            Return True
        End Function

        ''' <summary>
        ''' エントリー数の取得
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetEntryCount() As Integer
            Dim num As Integer = 0

            For i As Integer = 0 To Me.Count - 1
                ' Counts only Registered entries. Modified, Appended and Deleted entries are left
                ' out, although CUserInfo.IsEntry reports them as entries.
                If Me.Item(i).EditFlag = EEditFlag.Registered Then
                    num += 1
                End If
            Next

            Return num
        End Function

        ''' <summary>
        ''' 編集状態：エラー
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsError() As Boolean
            ' Returns True as soon as one entry is in an error state. An empty list gives False.
            For i As Integer = 0 To Me.Count - 1
                If Item(i).IsError() Then
                    Return True
                End If
            Next

            Return False
        End Function

        ''' <summary>
        ''' 編集状態：更新後の未反映
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsEdited() As Boolean
            ' The same early-exit scan, looking for any entry with an edit not yet applied.
            For i As Integer = 0 To Me.Count - 1
                If Item(i).IsEdited() Then
                    Return True
                End If
            Next

            Return False
        End Function


        ''' <summary>
        ''' Returns False when another non-deleted entry already has AuthData equal to CardAuthID,
        ''' and True when none does, so True means the ID is free. listIdx is skipped. For example,
        ''' if entries 0 and 2 both hold the ID, a call with listIdx 0 finds entry 2 and returns
        ''' False, and a listIdx of -1 checks every entry.
        ''' </summary>
        Public Function IsCardIdDuplicate(ByVal listIdx As Integer, ByVal CardAuthID As String) As Boolean

            For i As Integer = 0 To Me.Count - 1
                If i <> listIdx Then
                    ' Deleted entries are ignored, so an ID held only by a deleted entry counts as
                    ' free.
                    If Not Me.Item(i).IsDeleted Then
                        If Me.Item(i).UserAuthData.AuthData = CardAuthID Then
                            Return False
                        End If
                    End If
                End If
            Next

            Return True
        End Function


#End Region


#Region "メソッド(ICopyPastable)"
        ''' <summary>
        ''' バージョンを取得する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function VersionKey() As String Implements ICopyPastable.VersionKey
            ' A fixed key naming the data-object version this collection belongs to.
            Return "DataObjectV42"
        End Function

        ''' <summary>
        ''' Clone処理に使用する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Clone() As Object Implements ICloneable.Clone
            ' Returns a deep copy made through Copy, not a shallow member copy.
            Return Copy()
        End Function

        ''' <summary>
        ''' シリアライズ
        ''' </summary>
        ''' <param name="info"></param>
        ''' <param name="context"></param>
        ''' <remarks></remarks>
        Public Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext) Implements System.Runtime.Serialization.ISerializable.GetObjectData
            ' Records only the type. No item values are added to info.
            info.SetType(GetType(CUserInfoCollection))
        End Sub

        ''' <summary>
        ''' データ件数
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function DataCount() As Integer Implements ICopyPastable.DataCount
            ' Reports the same value as Count.
            Return Count()
        End Function

#End Region
    End Class

End Namespace
