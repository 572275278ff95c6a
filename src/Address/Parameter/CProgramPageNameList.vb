' Typed list of CProgramPageName built on CollectionBase, whose protected List supplies the
' storage; the wrappers only fix the element type. Copy and Equals work element by element, in
' order. IsError and IsEdited report whether any element is in that state.
Option Explicit On 
Imports System.Xml.Serialization

Namespace Address.Parameter


    ''' <summary>
    ''' プログラム頁名称(リスト) を管理するクラス
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CProgramPageNameList
        Inherits CollectionBase

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException from the underlying
        ''' list.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CProgramPageName
            Get
                Return CType(List(index), CProgramPageName)
            End Get
            Set(ByVal Value As CProgramPageName)
                List(index) = Value
            End Set
        End Property
#End Region

#Region "インデクサ(Add)"
        ''' <summary>
        ''' オブジェクトを追加します,連番は自動付加です.
        ''' </summary>
        Public Function Add(ByVal value As CProgramPageName) As Integer
            ' Returns the new element's position; the element's Index property is not set or
            ' changed.
            Return List.Add(value)
        End Function
#End Region

#Region "インデクサ(IndexOf)"

        ''' <summary>
        ''' 指定されたオブジェクトのインデックスを返します.
        ''' </summary>
        Public Function IndexOf(ByVal value As CProgramPageName) As Integer
            ' IndexOf, Remove and Contains match by reference, because CProgramPageName does not
            ' override Object.Equals, so a copy with equal content is not found.
            Return List.IndexOf(value)
        End Function
#End Region
#Region "インデクサ(Insert)"
        ''' <summary>
        ''' 指定されたインデックスの位置に要素を挿入します.
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CProgramPageName)
            List.Insert(index, value)
        End Sub
#End Region
#Region "インデクサ(Remove)"
        ''' <summary>
        '''特定のオブジェクトを移動します.
        ''' </summary>
        Public Sub Remove(ByVal value As CProgramPageName)
            ' Removes the element only if it is the same object reference held in the list.
            List.Remove(value)
        End Sub
#End Region
#Region "インデクサ(Contains)"
        ''' <summary>
        '''特定の要素がリストに含まれているかどうかを判断します.
        ''' </summary>
        Public Function Contains(ByVal value As CProgramPageName) As Boolean
            Return List.Contains(value)
        End Function
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しいプログラム頁名称を管理するクラスのインスタンス</returns>
        Public Function Copy() As CProgramPageNameList
            Dim wkObj As New CProgramPageNameList
            ' Each element is copied through its own Copy, so the new list shares no element
            ' objects with this one; an empty list gives an empty copy.
            For i As Integer = 0 To Count - 1 Step 1
                'オブジェクトの内容をコピー
                wkObj.Add(Me(i).Copy)
            Next i
            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">プログラム頁名称を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CProgramPageNameList) As Boolean
            '数が異なればFalseを返す
            If (objInfo Is Nothing) Then Return False
            ' Counts are compared first so that the loop below can index both lists safely.
            If objInfo.Count <> Count Then Return False

            '一つでも異なっていればFalseを返す
            For i As Integer = 0 To Count - 1 Step 1
                ' Uses the element's typed Equals, which compares index, name and entry but not
                ' the edit flag. Position matters, so reordered lists are unequal.
                If Not objInfo(i).Equals(Me(i)) Then Return False
            Next

            Return True
        End Function
#End Region

#Region "IsError"
        ''' <summary>
        ''' プログラム頁名称を管理するクラスの内容がエラーであるか比較します
        ''' </summary>
        Public Function IsError() As Boolean

            For i As Integer = 0 To Count - 1 Step 1
                ' Stops at the first element in an error state; an empty list returns False.
                If Me(i).IsError = True Then Return True
            Next

            Return False

        End Function
#End Region

#Region "IsEdited"
        ''' <summary>
        ''' プログラム頁名称を管理するクラスの内容が編集されているか比較します
        ''' </summary>
        Function IsEdited() As Boolean

            For i As Integer = 0 To Count - 1 Step 1
                ' Same scan, looking for an element flagged Modified, Appended or Deleted.
                If Me(i).IsEdited = True Then Return True
            Next

            Return False

        End Function
#End Region

    End Class

End Namespace
