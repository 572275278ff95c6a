' Keeps an ordered collection of CPort entries on CollectionBase; its typed indexer and Add let
' XmlSerializer write and read it as PortList. Copy clones each port through CPort.Copy, and
' Equals compares ports position by position.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PortList")> Public Class CPortList
        Inherits CollectionBase


#Region "Method"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        '項目へのアクセス
        Public Default Property Item(ByVal index As Integer) As CPort
            Get
                Return CType(List(index), CPort)
            End Get
            Set(ByVal value As CPort)
                List(index) = value
            End Set
        End Property

        ' 項目の追加
        Public Function Add(ByVal value As CPort) As Integer
            ' Returns the zero-based position at which the port was placed.
            Return List.Add(value)
        End Function

        ' 項目の検索
        Public Function IndexOf(ByVal value As CPort) As Integer
            Return List.IndexOf(value)
        End Function

        ' 項目の挿入
        Public Sub Insert(ByVal index As Integer, ByVal value As CPort)
            List.Insert(index, value)
        End Sub

        ' 項目の削除
        Public Sub Remove(ByVal value As CPort)
            List.Remove(value)
        End Sub

        ' 項目のチェック
        Public Function Contains(ByVal value As CPort) As Boolean
            ' Contains, IndexOf and Remove rely on Equals(Object), which CPort leaves as reference
            ' equality, so only the same instance matches.
            Return List.Contains(value)
        End Function

        'コピー
        Public Function Copy() As CPortList
            'クラスのインスタンスを作成
            Dim objInfo As New CPortList
            'リストのコピー
            Dim i As Integer
            For i = 0 To Count - 1
                objInfo.Add(Me.Item(i).Copy)
            Next

            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPortList) As Boolean
            If objInfo Is Nothing Then Return False
            If (objInfo.Count <> Me.Count) Then Return False

            Dim i As Integer
            For i = 0 To Count - 1
                ' The comparison is order-sensitive: equal ports in swapped positions give False.
                ' Nothing or a different count has already returned False.
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then
                    Return False
                End If
            Next
            Return True
        End Function
#End Region

    End Class
End Namespace
