Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' Ordered collection of CPfsInfo. Position matters for Equals and for the duplicate check.
    ''' </summary>
    <XmlType(TypeName:="PfsInfoList")> Public Class CPfsInfoList
        Inherits CollectionBase


#Region "MaxCount"
        ''' <summary>
        ''' Entry limit for callers to check. Add and Insert do not enforce it.
        ''' </summary>
        Public Const MAX_COUNT As Integer = 10
#End Region

#Region "Method"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        '項目へのアクセス
        Public Default Property Item(ByVal index As Integer) As CPfsInfo
            Get
                Return CType(List(index), CPfsInfo)
            End Get
            Set(ByVal value As CPfsInfo)
                List(index) = value
            End Set
        End Property

        ' 項目の追加
        Public Function Add(ByVal value As CPfsInfo) As Integer
            Return List.Add(value)
        End Function

        ' 項目の検索
        Public Function IndexOf(ByVal value As CPfsInfo) As Integer
            Return List.IndexOf(value)
        End Function

        ' 項目の挿入
        Public Sub Insert(ByVal index As Integer, ByVal value As CPfsInfo)
            List.Insert(index, value)
        End Sub

        ' 項目の削除
        Public Sub Remove(ByVal value As CPfsInfo)
            List.Remove(value)
        End Sub

        ' 項目のチェック
        Public Function Contains(ByVal value As CPfsInfo) As Boolean
            Return List.Contains(value)
        End Function

        'コピー
        Public Function Copy() As CPfsInfoList
            'クラスのインスタンスを作成
            Dim objInfo As New CPfsInfoList
            'リストのコピー
            Dim i As Integer
            For i = 0 To Count - 1
                ' Each entry is copied through CPfsInfo.Copy, so the new list shares no entry
                ' objects with this one.
                objInfo.Add(Me.Item(i).Copy)
            Next

            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPfsInfoList) As Boolean
            If objInfo Is Nothing Then Return False
            ' Lists of different length are never equal. After that, entries are compared by
            ' position, so the same entries in another order count as different.
            If (objInfo.Count <> Me.Count) Then Return False

            Dim i As Integer
            For i = 0 To Count - 1
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' If this object exists on enable.
        ''' </summary>
        ''' <returns>True:enable, False:unable</returns>
        ''' <remarks>
        ''' </remarks>
        Public Function IsEnable() As Boolean
            Dim i As Integer
            Dim one As CPfsInfo
            ' Returns True at the first entry with IsEntry set. An empty list gives False.
            For i = 0 To Me.Count - 1
                one = Item(i)
                If one.IsEntry Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' If all Pfs are disable.
        ''' </summary>
        ''' <returns>True:disable all, False:disable </returns>
        ''' <remarks>
        ''' </remarks>
        Public Function IsAllDisable() As Boolean
            Dim DisableCount As Integer = 0
            Dim one As CPfsInfo
            For i As Integer = 0 To Me.Count - 1
                one = Item(i)
                ' An entry counts when IsEntry is False, or when its key, address and capsule mode
                ' are all at their defaults.
                If (one.IsEntry = False) OrElse ((one.PreSharedKey = "") And (one.Address = "") And (one.CapsuleMode = CPfsInfo.CapsuleMode_Off)) Then
                    DisableCount = DisableCount + 1
                End If
            Next

            ' An empty list gives 0 = 0, so it reports True.
            If DisableCount = Me.Count Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' If exists duplicate address in the entries.
        ''' </summary>
        ''' <returns>True:exists duplicate address</returns>
        ''' <remarks></remarks>
        Public Function IsFoundDuplicateAddress() As Boolean
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' Only entries with IsEntry set take part. Two turned-off entries with the same
                ' address are not reported.
                If Me.Item(i).IsEntry AndAlso Me.IsDuplicateAddress(i, Me.Item(i).Address) Then
                    Return True
                End If
            Next

            Return False
        End Function

        ''' <summary>
        ''' If entry address is duplication.
        ''' </summary>
        ''' <param name="intIndex">target index</param>
        ''' <param name="strAddress">Address</param>
        ''' <returns>True:Other index include same address string.</returns>
        ''' <remarks>
        ''' </remarks>
        Private Function IsDuplicateAddress(ByVal intIndex As Integer, ByVal strAddress As String) As Boolean
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' Skips the entry's own position. Each entry is checked against all others, so n
                ' entries take about n*n comparisons; with MAX_COUNT 10 that is at most 90.
                If i <> intIndex AndAlso Me.Item(i).IsEntry AndAlso Me.Item(i).Address = strAddress Then
                    Return True
                End If
            Next

            Return False
        End Function
#End Region

    End Class
End Namespace
