' A typed list of CPrefixSetting entries built on CollectionBase, which rejects Nothing on Add,
' Insert and the Item setter. Copy clones every entry. Equals compares entries position by
' position through CPrefixSetting.Equals, and IsError and IsEdited report whether any entry is in
' an error or edited state. IndexOf, Contains and Remove go through Object.Equals, which
' CPrefixSetting does not override, so they match by reference rather than by content.
Imports System.Xml.Serialization
Imports System.Collections


Namespace AdminSetting.Permanent.Parameter

    ''' <summary>
    ''' XmlSerializer writes this type under the name PrefixInfoList.
    ''' </summary>
    <XmlTypeAttribute(TypeName:="PrefixInfoList")> _
    Public Class CPrefixSettingCollection
        Inherits CollectionBase

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub
#End Region

        ''' <summary>インデクサ</summary>
        Default Public Property Item(ByVal index As Integer) As CPrefixSetting
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException.
                Return DirectCast(Me.List(index), CPrefixSetting)
            End Get
            Set(ByVal Value As CPrefixSetting)
                Me.List(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' 項目の追加
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CPrefixSetting) As Integer
            ' Returns the new entry's position, which is Count - 1 after the call. The base class
            ' rejects Nothing with ArgumentNullException.
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' インデックスの取得
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CPrefixSetting) As Integer
            ' Matches by reference, so a content-equal copy of an entry returns -1.
            Return Me.List.IndexOf(value)
        End Function

        ''' <summary>
        ''' 要素の挿入
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CPrefixSetting)
            ' An index equal to Count appends; a larger index throws ArgumentOutOfRangeException.
            Me.List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 要素の削除
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CPrefixSetting)
            ' Removes this same object. A value that is not in the list makes the base class throw
            ' ArgumentException.
            Me.List.Remove(value)
        End Sub

        ''' <summary>
        ''' 含まれているか？
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CPrefixSetting) As Boolean
            ' Matches by reference, as IndexOf does, so Contains(entry.Copy()) is False.
            Return (Me.List.Contains(value))
        End Function

        ''' <summary>
        ''' コピー生成
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPrefixSettingCollection
            Dim objInfo As New CPrefixSettingCollection
            ' Clones each entry through CPrefixSetting.Copy, so the new collection holds separate
            ' objects with the same text and edit flags. An empty collection yields an empty copy.
            For ii As Integer = 0 To Me.Count - 1 Step 1
                objInfo.Add(Item(ii).Copy)
            Next
            Return objInfo
        End Function

        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPrefixSettingCollection) As Boolean
            ' Unlike the entry classes, this returns False for a Nothing argument instead of
            ' throwing.
            If objInfo Is Nothing Then
                Return False
            Else
                If objInfo.Count <> Me.Count Then
                    Return False
                Else
                    For ii As Integer = 0 To Me.Count - 1 Step 1
                        ' Order matters: [A, B] and [B, A] differ even when the entries are
                        ' identical. Edit flags are ignored because CPrefixSetting.Equals does not
                        ' compare them.
                        If Not objInfo.Item(ii).Equals(Me.Item(ii)) Then Return False
                    Next
                End If
            End If
            Return True
        End Function

        ''' <summary>エラーが存在すれば真</summary>
        Public Function IsError() As Boolean
            ' Stops at the first entry in an error state. An empty collection returns False.
            For ii As Integer = 0 To Count - 1
                If Item(ii).IsError = True Then Return True
            Next
            Return False
        End Function

        ''' <summary>登録値が編集されていれば真</summary>
        Public Function IsEdited() As Boolean
            ' Returns True as soon as any entry reports IsEdited. Entries that are only in an
            ' error state do not count.
            For ii As Integer = 0 To Count - 1
                If Item(ii).IsEdited = True Then Return True
            Next
            Return False
        End Function
    End Class
End Namespace
