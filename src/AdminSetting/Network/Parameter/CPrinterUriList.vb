' Keeps an ordered collection of CPrinterUri entries on CollectionBase; its typed indexer and Add
' let XmlSerializer write and read it as PrinterUriList. Copy clones each entry through
' CPrinterUri.Copy, and Equals compares entries in order. GetItemByIndex looks an entry up by its
' Index text.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PrinterUriList")> Public Class CPrinterUriList
        Inherits CollectionBase

#Region "Method"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        '項目へのアクセス
        Public Default Property Item(ByVal index As Integer) As CPrinterUri
            Get
                Return CType(List(index), CPrinterUri)
            End Get
            Set(ByVal value As CPrinterUri)
                List(index) = value
            End Set
        End Property

        ' 項目の追加
        Public Function Add(ByVal value As CPrinterUri) As Integer
            Return List.Add(value)
        End Function

        ' 項目の検索
        Public Function IndexOf(ByVal value As CPrinterUri) As Integer
            Return List.IndexOf(value)
        End Function

        ' 項目の挿入
        Public Sub Insert(ByVal index As Integer, ByVal value As CPrinterUri)
            List.Insert(index, value)
        End Sub

        ' 項目の削除
        Public Sub Remove(ByVal value As CPrinterUri)
            List.Remove(value)
        End Sub

        ' 項目のチェック
        Public Function Contains(ByVal value As CPrinterUri) As Boolean
            ' Contains, IndexOf and Remove use Equals(Object), which CPrinterUri leaves as
            ' reference equality, so an equal but separate entry is not found.
            Return List.Contains(value)
        End Function

        'コピー
        Public Function Copy() As CPrinterUriList
            'クラスのインスタンスを作成
            Dim objInfo As New CPrinterUriList
            'リストのコピー
            Dim i As Integer
            For i = 0 To Count - 1
                objInfo.Add(Me.Item(i).Copy)
            Next

            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPrinterUriList) As Boolean
            If objInfo Is Nothing Then Return False
            If (objInfo.Count <> Me.Count) Then Return False

            Dim i As Integer
            For i = 0 To Count - 1
                ' Entries must match position by position. Nothing or a different count has
                ' already returned False.
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' GetItemByIndex
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetItemByIndex(ByVal _Index As String) As CPrinterUri
            ' A linear scan returns the first entry whose Index matches, as the stored object and
            ' not a copy. When no entry matches, the result is Nothing.
            For i As Integer = 0 To Me.Count - 1
                If Me.Item(i).Index = _Index Then
                    Return Me.Item(i)
                End If
            Next

            Return Nothing
        End Function
#End Region

    End Class
End Namespace
