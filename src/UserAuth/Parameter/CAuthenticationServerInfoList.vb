' Typed list of CAuthenticationServerInfo entries built on CollectionBase, whose List property
' does the storage. Copy and Equals go item by item in index order through each entry's own Copy
' and Equals. IsError and IsEdited report whether any entry's EditFlag is in an error state or a
' pending-change state.
Namespace UserAuth.Parameter

    ''' <summary>
    ''' Specified Server Information List
    ''' </summary>
    <System.Xml.Serialization.XmlType("AuthenticationServerInfoList")> _
    Public Class CAuthenticationServerInfoList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' インデクサ
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CAuthenticationServerInfo
            Get
                ' DirectCast succeeds for entries added through these typed members; an index
                ' outside the list throws ArgumentOutOfRangeException.
                Return DirectCast(Me.List(index), CAuthenticationServerInfo)
            End Get
            Set(ByVal value As CAuthenticationServerInfo)
                Me.List(index) = value
            End Set
        End Property

        ''' <summary>
        ''' アイテムインスタンスを追加する
        ''' </summary>
        ''' <param name="value">追加するインスタンス</param>
        Public Function Add(ByVal value As CAuthenticationServerInfo) As Integer
            ' Returns the position the item was added at, which equals Count before the call.
            Return (Me.List.Add(value))
        End Function

        ''' <summary>
        ''' 指定したインスタンスの位置を返す
        ''' </summary>
        ''' <param name="value">検索するインスタンス</param>
        Public Function IndexOf(ByVal value As CAuthenticationServerInfo) As Integer
            ' IndexOf, Contains and Remove go through Object.Equals, which the entry type's typed
            ' Equals does not override, so they match the same instance rather than an entry with
            ' equal fields.
            Return Me.List.IndexOf(value)
        End Function

        ''' <summary>
        ''' インスタンスをコレクションに挿入する
        ''' </summary>
        ''' <param name="index">挿入位置</param>
        ''' <param name="value">挿入するインスタンス</param>
        Public Sub Insert(ByVal index As Integer, ByVal value As CAuthenticationServerInfo)
            Me.List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 指定したインスタンスを削除する
        ''' </summary>
        ''' <param name="value">削除するインスタンス</param>
        Public Sub Remove(ByVal value As CAuthenticationServerInfo)
            ' Through CollectionBase, removing an instance that is not in the list throws
            ' ArgumentException.
            Me.List.Remove(value)
        End Sub

        ''' <summary>
        ''' インスタンスがコレクション内にあるか
        ''' </summary>
        ''' <param name="value">検索するインスタンス</param>
        ''' <returns>コレクションに含まれていればTrue</returns>
        Public Function Contains(ByVal value As CAuthenticationServerInfo) As Boolean
            Return Me.List.Contains(value)
        End Function

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns>Clone Of Me</returns>
        Public Function Copy() As CAuthenticationServerInfoList
            Dim objDest As New CAuthenticationServerInfoList
            For i As Integer = 0 To Me.Count - 1
                ' Order is kept and each entry is rebuilt by its own Copy, so the new list holds
                ' none of the source's entry references.
                objDest.Add(Me.Item(i).Copy)
            Next
            Return objDest
        End Function

        ''' <summary>
        ''' 一致したか
        ''' </summary>
        ''' <param name="objInfo">Compare object</param>
        ''' <returns>True:Same as, False:No same</returns>
        Public Function Equals(ByVal objInfo As CAuthenticationServerInfoList) As Boolean
            ' Lists of different lengths are unequal, two empty lists are equal, and the same
            ' entries in another order are unequal; each pair uses the entry's Equals, which
            ' ignores EditFlag.
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Me.Count Then Return False
            For i As Integer = 0 To Me.Count - 1
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' エラーが存在しているか否かを返す
        ''' </summary>
        ''' <returns>True:Exist that error, False:No error</returns>
        Public Function IsError() As Boolean
            ' Stops at the first entry in error; an empty list gives False.
            For i As Integer = 0 To Me.Count - 1
                If Me.Item(i).IsError() Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' 編集されているデータが存在しているか否かを返す
        ''' </summary>
        ''' <returns>True:Exist that data, False:No data</returns>
        Public Function IsEdited() As Boolean
            For i As Integer = 0 To Me.Count - 1
                ' Returns True as soon as one entry is Modified, Appended or Deleted.
                If Me.Item(i).IsEdited Then Return True
            Next
            Return False
        End Function

    End Class

End Namespace
