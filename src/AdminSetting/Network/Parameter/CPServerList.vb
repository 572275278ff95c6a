' Keeps an ordered collection of CPServer entries on CollectionBase; its typed indexer and Add let
' XmlSerializer write and read it as PServerList. Copy clones each entry through CPServer.Copy,
' and Equals compares entries position by position with CPServer.Equals. GetItemByIndex looks an
' entry up by its Index text.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PServerList")> Public Class CPServerList
        Inherits CollectionBase
#Region "Method"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        '項目へのアクセス
        Public Default Property Item(ByVal index As Integer) As CPServer
            Get
                Return CType(List(index), CPServer)
            End Get
            Set(ByVal value As CPServer)
                List(index) = value
            End Set
        End Property

        ' 項目の追加
        Public Function Add(ByVal value As CPServer) As Integer
            Return List.Add(value)
        End Function

        ' 項目の検索
        Public Function IndexOf(ByVal value As CPServer) As Integer
            Return List.IndexOf(value)
        End Function

        ' 項目の挿入
        Public Sub Insert(ByVal index As Integer, ByVal value As CPServer)
            List.Insert(index, value)
        End Sub

        ' 項目の削除
        Public Sub Remove(ByVal value As CPServer)
            List.Remove(value)
        End Sub

        ' 項目のチェック
        Public Function Contains(ByVal value As CPServer) As Boolean
            ' IndexOf, Contains and Remove go through Equals(Object), which CPServer does not
            ' override. They therefore match only the same object reference, not an entry with
            ' equal values.
            Return List.Contains(value)
        End Function

        'コピー
        Public Function Copy() As CPServerList
            'クラスのインスタンスを作成
            Dim objInfo As New CPServerList
            'リストのコピー
            Dim i As Integer
            For i = 0 To Count - 1
                objInfo.Add(Me.Item(i).Copy)
            Next

            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPServerList) As Boolean
            If objInfo Is Nothing Then Return False
            If (objInfo.Count <> Me.Count) Then Return False

            Dim i As Integer
            For i = 0 To Count - 1
                ' Order matters: the same servers in another order give False. Two empty lists
                ' give True.
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then
                    Return False
                End If
            Next
            Return True
        End Function
#End Region

#Region "Methods"
        ''' <summary>
        ''' GetItemByIndex
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetItemByIndex(ByVal _Index As String) As CPServer
            ' A linear scan returns the first entry whose Index matches. It returns the stored
            ' object itself, not a copy, so edits to it change the list. When nothing matches, the
            ' result is Nothing.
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
