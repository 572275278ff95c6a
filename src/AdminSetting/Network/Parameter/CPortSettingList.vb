' Keeps an ordered collection of CPortSetting entries on CollectionBase; its typed indexer and Add
' let XmlSerializer write and read it as PortInfoList. Copy clones each entry, including its print
' settings, through CPortSetting.Copy. Equals compares entries position by position.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PortInfoList")> Public Class CPortSettingList
        Inherits CollectionBase
#Region "Method"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        '項目へのアクセス
        Public Default Property Item(ByVal index As Integer) As CPortSetting
            Get
                Return CType(List(index), CPortSetting)
            End Get
            Set(ByVal value As CPortSetting)
                List(index) = value
            End Set
        End Property

        ' 項目の追加
        Public Function Add(ByVal value As CPortSetting) As Integer
            ' Returns the zero-based position at which the entry was placed.
            Return List.Add(value)
        End Function

        ' 項目の検索
        Public Function IndexOf(ByVal value As CPortSetting) As Integer
            Return List.IndexOf(value)
        End Function

        ' 項目の挿入
        Public Sub Insert(ByVal index As Integer, ByVal value As CPortSetting)
            List.Insert(index, value)
        End Sub

        ' 項目の削除
        Public Sub Remove(ByVal value As CPortSetting)
            List.Remove(value)
        End Sub

        ' 項目のチェック
        Public Function Contains(ByVal value As CPortSetting) As Boolean
            ' Contains, IndexOf and Remove use Equals(Object), which CPortSetting does not
            ' override, so they find only the same instance, not an equal one.
            Return List.Contains(value)
        End Function

        'コピー
        Public Function Copy() As CPortSettingList
            'クラスのインスタンスを作成
            Dim objInfo As New CPortSettingList
            'リストのコピー
            Dim i As Integer
            For i = 0 To Count - 1
                objInfo.Add(Me.Item(i).Copy)
            Next

            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPortSettingList) As Boolean
            If objInfo Is Nothing Then Return False
            If (objInfo.Count <> Me.Count) Then Return False

            Dim i As Integer
            For i = 0 To Count - 1
                ' Entries must match in the same order. Nothing or a different count has already
                ' returned False, and two empty lists are equal.
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then
                    Return False
                End If
            Next
            Return True
        End Function
#End Region
    End Class
End Namespace
