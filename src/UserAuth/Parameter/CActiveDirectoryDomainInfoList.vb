' Keeps an ordered, typed list of CActiveDirectoryDomainInfo items on top of CollectionBase. Copy
' builds a new list of per-item copies, and Equals compares two lists item by item using each
' item's own Equals.
Namespace UserAuth.Parameter
    <Xml.Serialization.XmlType("ActiveDirectoryDomainInfoList")> _
    Public Class CActiveDirectoryDomainInfoList : Inherits CollectionBase

#Region "プロパティ"
        Public Sub New()
        End Sub


        Default Public Property Item(ByVal index As Integer) As CActiveDirectoryDomainInfo
            Get
                ' An index outside 0 to Count - 1 throws from CollectionBase's List. The cast
                ' holds for items added through the typed members.
                Return CType(List(index), CActiveDirectoryDomainInfo)
            End Get
            Set(ByVal value As CActiveDirectoryDomainInfo)
                List(index) = value
            End Set
        End Property
#End Region


#Region "メソッド"

        ''' <summary>
        ''' 追加
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Add(ByVal value As CActiveDirectoryDomainInfo) As Integer
            ' Returns the index the new item received, which is the Count before adding.
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' インデックス取得
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function IndexOf(ByVal value As CActiveDirectoryDomainInfo) As Integer
            ' IndexOf, Contains and Remove compare through the item's Equals(Object); the typed
            ' Equals in CActiveDirectoryDomainInfo does not take part in these lookups.
            Return (List.IndexOf(value))
        End Function

        ''' <summary>
        ''' 挿入
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Overloads Sub Insert(ByVal index As Integer, ByVal value As CActiveDirectoryDomainInfo)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 削除
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Overloads Sub Remove(ByVal value As CActiveDirectoryDomainInfo)
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' 定義判定
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Contains(ByVal value As CActiveDirectoryDomainInfo) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' 複製
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CActiveDirectoryDomainInfoList
            Dim col As New CActiveDirectoryDomainInfoList()

            For i As Int32 = 0 To Me.Count - 1
                ' Copy is called on each item, so the two lists share no item objects.
                col.Add(Me.Item(i).Copy)
            Next

            Return col
        End Function

        ''' <summary>
        ''' 同一判定
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CActiveDirectoryDomainInfoList) As Boolean
            ' Nothing or a different count gives False. Otherwise items must match position by
            ' position, so the same items in another order are not equal.
            If objInfo Is Nothing Then
                Return False
            End If
            If Not objInfo.Count = Me.Count Then
                Return False
            End If

            For i As Int32 = 0 To Me.Count - 1
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then
                    Return False
                End If
            Next

            Return True
        End Function
#End Region

    End Class

End Namespace
