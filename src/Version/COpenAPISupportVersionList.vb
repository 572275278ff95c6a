' Typed list of COpenAPISupportVersion entries built on CollectionBase, whose inner List does the
' storage; each member casts to it or forwards to it. Copy and Equals work element by element and
' depend on the entries' own Copy and Equals.
Imports System.Xml.Serialization

Namespace Version
    ''' <summary>OpenAPIバージョン一覧コレクションクラス</summary>
    <XmlType([Namespace] := "DataObjectV42.Device.Version")> _
    Public Class COpenAPISupportVersionList
        Inherits CollectionBase
        ''' <summary>インデックスオブジェクト取得・設定</summary>
        Default Public Property Item(ByVal index As Integer) As COpenAPISupportVersion
            Get
                ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException from the inner
                ' list.
                Return DirectCast(List.Item(index), COpenAPISupportVersion)
            End Get
            Set(ByVal value As COpenAPISupportVersion)
                List.Item(index) = value
            End Set
        End Property


        ''' <summary>オブジェクト追加</summary>
        Public Function Add(ByVal value As COpenAPISupportVersion) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>オブジェクト検索(インデックスを返す)</summary>
        Public Function IndexOf(ByVal value As COpenAPISupportVersion) As Integer
            ' IndexOf, Contains and Remove match through Object.Equals, which
            ' COpenAPISupportVersion does not override. They therefore find an entry only by
            ' reference, not by equal field values.
            Return List.IndexOf(value)
        End Function

        ''' <summary>オブジェクト格納</summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As COpenAPISupportVersion)
            List.Insert(index, value)
        End Sub

        ''' <summary>オブジェクト削除</summary>
        Public Sub Remove(ByVal value As COpenAPISupportVersion)
            List.Remove(value)
        End Sub

        ''' <summary>指定オブジェクトを含んでいるかを返す</summary>
        Public Function Contains(ByVal value As COpenAPISupportVersion) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>インスタンスを複製する</summary>
        Public Function Copy() As COpenAPISupportVersionList
            Dim tmpCopy As New COpenAPISupportVersionList
            For i As Integer = 0 To Count - 1
                ' Each entry goes through its own Copy, which builds a new instance, so the new
                ' list holds none of the original entries. A Nothing entry would throw here.
                tmpCopy.Add(Item(i).Copy)
            Next
            Return tmpCopy
        End Function

        ''' <summary>パラメータがインスタンスの情報と等しいかどうかを返す</summary>
        Public Function Equals(ByVal objInfo As COpenAPISupportVersionList) As Boolean
            If objInfo Is Nothing Then Return False
            ' Order matters: the same entries in a different order compare unequal. A list of a
            ' different size returns False before any entry is compared.
            If objInfo.Count <> Count Then Return False
            For i As Integer = 0 To Count - 1
                If Not objInfo(i).Equals(Item(i)) Then
                    Return False
                End If
            Next
            Return True
        End Function
    End Class
End Namespace
