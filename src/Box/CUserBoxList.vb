' Keeps user boxes in a typed list built on CollectionBase, and adds lookups on top of the basic
' list operations. Copy and Equals work element by element through CBoxInfo.Copy and
' CBoxInfo.Equals, and both keep the order of the list. The three search methods treat a Nothing,
' empty or "0" key as invalid and return Nothing for it. For valid keys they hand back the
' elements' Copy results instead of the stored elements. GetEmptyBoxId scans candidate numeric IDs
' upward from 1 and picks those used neither by a listed box nor by a bulletin board box.
Namespace Box
''' <summary>
'''   ユーザーBOXのリストを保持するクラス
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Box")> _
Public Class CUserBoxList
    Inherits System.Collections.CollectionBase
    ''' <summary>
    '''   コレクション直接参照
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Default Property Item(ByVal index As Integer) As CBoxInfo
        Get
            ' CType throws InvalidCastException if a non-CBoxInfo object was stored through the
            ' untyped IList interface, and an index out of range throws
            ' ArgumentOutOfRangeException.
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
        ' Returns the index at which the box was appended, which is the count before the call.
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
    Public Function Copy() As CUserBoxList
        ' The new list holds each element's Copy result in the same order, not the stored elements
        ' themselves.
        Dim objCopy As New CUserBoxList
        For Index As Integer = 0 To Count - 1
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
    Public Function Equals(ByVal objInfo As CUserBoxList) As Boolean
        ' Two lists are equal only when their counts match and each pair at the same index is
        ' equal, so the same boxes in a different order compare unequal.
        If (objInfo Is Nothing) Then
            Return False
        End If
        If (objInfo.Count <> Count) Then
            Return False
        End If
        For Index As Integer = 0 To Count - 1
            ' The call is made on the argument's element, so a Nothing element in the other list
            ' throws NullReferenceException.
            If (Not objInfo.Item(Index).Equals(Me.Item(Index))) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    '''  数が上限を超えない範囲でユーザーBOXのないBox IDをリストする
    ''' </summary>
    ''' <param name="MaxCount">取得数上限</param>
    ''' <param name="BulletinBoardBoxIDList">掲示板ボックス一覧</param>
    ''' <returns>ユーザーBOXのないBox IDの一覧</returns>
    ''' <remarks>上限値とその次の数字までのチェックをする。</remarks>
    Public Function GetEmptyBoxId(ByVal MaxCount As Integer, ByVal BulletinBoardBoxIDList As Collections.ArrayList) As Collections.ArrayList
        ' The IDs are stored as boxed Int64 values so that Contains below, which relies on
        ' Object.Equals, can match the Int64 loop counter.
        Dim usedBoxIds As Collections.ArrayList = New Collections.ArrayList

        '使用済みBox IDを抽出する
        For i As Integer = 0 To Me.Count - 1
            ' A BoxID that Convert.ToInt64 cannot parse aborts the whole call with an exception.
            usedBoxIds.Add(Convert.ToInt64(Me.Item(i).BoxID))
        Next

        '頭から10000を上限として空きBox IDを取得する
        Dim newBoxIDs As Collections.ArrayList = New Collections.ArrayList
        ' The Do ... Loop While form runs the first pass before testing the condition, and that
        ' test limits the candidates to the range 1 through 10000.
        Dim boxId As Int64 = 1
        Do
            ' 掲示板ボックスでない
            ' 利用しているユーザーBoxでない
            If (Not usedBoxIds.Contains(boxId)) AndAlso (Not BulletinBoardBoxIDList.Contains(boxId)) Then
                newBoxIDs.Add(boxId)

                ' 上限に達している場合は終了する
                If newBoxIDs.Count >= MaxCount Then
                    Exit Do
                End If
            End If

            boxId += 1
            ' 10000 を超えない
        Loop While boxId <= 10000
        ' Fewer than MaxCount IDs come back when the range 1 through 10000 runs out first.
        Return newBoxIDs
    End Function

    ''' <summary>
    '''  Box IDからユーザーBOXを検索する
    ''' </summary>
    ''' <param name="boxID">検索したいBox ID</param>
    ''' <returns>検索対象のユーザーBOX、存在しない場合はNothing</returns>
    ''' <remarks></remarks>
    Public Function ItemByBoxId(ByVal boxID As String) As CBoxInfo
        ''【プログラムの意図】
        ''存在しない場合も存在する場合も
        ''Box IDによって、オブジェクトを取得する
        If (boxID Is Nothing) OrElse ("".Equals(boxID)) Then
        ElseIf ("0".Equals(boxID)) Then
        Else
            For Each boxInfo As CBoxInfo In List
                If (boxID.Equals(boxInfo.BoxID)) Then
                    ' Only the first box whose ID matches exactly (compared ordinally) is
                    ' returned, and the result is that box's Copy.
                    Return boxInfo.Copy ''存在する場合、Box IDとより
                End If
            Next
        End If
        Return Nothing ''存在しなかった場合には、Nothingを返す
    End Function

    ''' <summary>
    '''  作成者からユーザーBOXを検索する
    ''' </summary>
    ''' <param name="ownerUserName">検索したユーザー名称</param>
    ''' <returns>検索対象のユーザーBOX、存在しない場合はNothing</returns>
    ''' <remarks></remarks>
    Public Function ItemByOwner(ByVal ownerUserName As String) As CUserBoxList
        ''【プログラムの意図】
        ''存在しない場合も存在する場合も
        ''作成者のユーザー名称によって、オブジェクトを取得する
        If (ownerUserName Is Nothing) OrElse ("".Equals(ownerUserName)) Then
        ElseIf ("0".Equals(ownerUserName)) Then
        Else
            ' A valid name with no matching owner yields an empty list rather than Nothing, so
            ' callers have to test for both outcomes.
            Dim newUserBoxList As New CUserBoxList
            For Each boxInfo As CBoxInfo In List
                ' The match uses the creator's UserName and is ordinal and case-sensitive.
                If (ownerUserName.Equals(boxInfo.CreateInf.UserName)) Then
                    newUserBoxList.Add(boxInfo.Copy) ''存在する場合、Box IDとより
                End If
            Next
            Return newUserBoxList
        End If
        Return Nothing ''ユーザー名称が無効な場合には、Nothingを返す
    End Function
    ''' <summary>
    '''  TrackIDからユーザーBOXを検索する
    ''' </summary>
    ''' <param name="trackID">検索したいTrack ID</param>
    ''' <returns>検索対象のユーザーBOXコレクション、存在しない場合はNothing</returns>
    ''' <remarks></remarks>
    Public Function ItemByTrackID(ByVal trackID As String) As CUserBoxList
        ' The same invalid-key rule as in ItemByBoxId applies: Nothing, "" and "0" return Nothing
        ' without searching the list.
        If (trackID Is Nothing) OrElse ("".Equals(trackID)) Then
        ElseIf ("0".Equals(trackID)) Then
        Else
            'TrackIDは複数存在してしまうので、コレクションを返す
            Dim newUserBoxList As New CUserBoxList
            For Each boxInfo As CBoxInfo In List
                ' Several boxes may share a track ID, so every match is collected, in list order.
                If (trackID.Equals(boxInfo.TrackID)) Then
                    newUserBoxList.Add(boxInfo.Copy) ''存在する場合、Box IDとより
                End If
            Next
            Return newUserBoxList
        End If
        Return Nothing ''Track IDが無効な場合には、Nothingを返す
    End Function

End Class
End Namespace
