Namespace Box
''' <summary>
'''   中継BOXのリストを保持するクラス
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Box")> _
Public Class CRelayBoxList
    Inherits System.Collections.CollectionBase
    ''' <summary>
    '''   コレクション直接参照
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Default Property Item(ByVal index As Integer) As CBoxInfo
        Get
            ' The cast expects stored elements to be CBoxInfo. An index outside 0 to Count - 1
            ' throws ArgumentOutOfRangeException.
            Return CType(List.Item(index), CBoxInfo)
        End Get
        Set(ByVal Value As CBoxInfo)
            List.Item(index) = Value
        End Set
    End Property
    ''' <summary>
    '''   コレクションに追加
    ''' </summary>
    ''' <param name="value">追加するオブジェクト</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Add(ByVal value As CBoxInfo) As Integer
        Return List.Add(value)
    End Function
    ''' <summary>
    '''   コレクションがアイテムを含んでいるなら、コレクション内でのその位置を返す
    ''' </summary>
    ''' <param name="value">取得するオブジェクト</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IndexOf(ByVal value As CBoxInfo) As Integer
        Return List.IndexOf(value)
    End Function
    ''' <summary>
    '''   指定したインデックスの位置にアイテムを挿入
    ''' </summary>
    ''' <param name="index">インデックス</param>
    ''' <param name="value">オブジェクト</param>
    ''' <remarks></remarks>
    Public Sub Insert(ByVal index As Integer, ByVal value As CBoxInfo)
        List.Insert(index, value)
    End Sub
    ''' <summary>
    '''   コレクションに存在した場合、指定したオブジェクトを削除
    ''' </summary>
    ''' <param name="value">削除するオブジェクト</param>
    ''' <remarks></remarks>
    Public Sub Remove(ByVal value As CBoxInfo)
        List.Remove(value)
    End Sub
    ''' <summary>
    '''   コレクションが特定のアイテムを含んでいるか判定する
    ''' </summary>
    ''' <param name="value">オブジェクト</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Contains(ByVal value As CBoxInfo) As Boolean
        Return List.Contains(value)
    End Function

    ''' <summary>
    '''  オブジェクト間を複写する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy() As CRelayBoxList
        Dim objCopy As New CRelayBoxList
        For Index As Integer = 0 To Count - 1
            ' Each box goes through its own Copy and keeps its position, which Equals depends on.
            objCopy.Add(Me.Item(Index).Copy)
        Next
        Return objCopy
    End Function

    ''' <summary>
    '''  オブジェクトが等しいか比較する
    ''' </summary>
    ''' <param name="objInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Equals(ByVal objInfo As CRelayBoxList) As Boolean
        ' A Nothing argument or a different count returns False. This overload does not override
        ' Object.Equals.
        If (objInfo Is Nothing) Then
            Return False
        End If
        If (objInfo.Count <> Count) Then
            Return False
        End If
        For Index As Integer = 0 To Count - 1
            ' Boxes are compared by position, so the same boxes in a different order are not
            ' equal. A Nothing element in objInfo throws here.
            If (Not objInfo.Item(Index).Equals(Me.Item(Index))) Then
                Return False
            End If
        Next
        Return True
    End Function
End Class
End Namespace
