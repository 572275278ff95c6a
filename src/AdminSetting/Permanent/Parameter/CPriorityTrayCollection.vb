' A typed list of CPriorityTray entries built on CollectionBase, which rejects Nothing on Add,
' Insert and the Item setter. Copy clones each entry through CPriorityTray.Copy, and Equals
' compares two lists position by position through CPriorityTray.Equals. IndexOf, Contains and
' Remove rely on Object.Equals, which CPriorityTray does not override, so they find only the very
' same object.
Imports System.Collections

Namespace AdminSetting.Permanent.Parameter
    Public Class CPriorityTrayCollection
        Inherits CollectionBase


#Region "   コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub
#End Region

#Region " プロパティ "
        ''' <summary>インデクサ</summary>
        Default Public Property Item(ByVal index As Integer) As CPriorityTray
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException.
                Return DirectCast(Me.List(index), CPriorityTray)
            End Get
            Set(ByVal Value As CPriorityTray)
                Me.List(index) = Value
            End Set
        End Property

#End Region

#Region " メソッド（追加、挿入、削除、含まれているか）"
        ''' <summary>
        ''' 項目の追加
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CPriorityTray) As Integer
            ' Returns the appended position, for example 0 for the first entry. The base class
            ' rejects Nothing with ArgumentNullException.
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' インデックスの取得
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CPriorityTray) As Integer
            ' Matches by reference, so a content-equal copy returns -1.
            Return Me.List.IndexOf(value)
        End Function

        ''' <summary>
        ''' 要素の挿入
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CPriorityTray)
            ' An index equal to Count appends; larger values throw ArgumentOutOfRangeException.
            Me.List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 要素の削除
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CPriorityTray)
            ' The base class throws ArgumentException when this exact object is not in the list; a
            ' content-equal copy does not count.
            Me.List.Remove(value)
        End Sub

        ''' <summary>
        ''' 含まれているか？
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CPriorityTray) As Boolean
            Return (Me.List.Contains(value))
        End Function
#End Region

#Region " コピー生成、内容比較 "

        ''' <summary>
        ''' リストの中身も含めた形でCollectionをコピー生成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPriorityTrayCollection
            Dim objInfo As New CPriorityTrayCollection
            ' Deep copy: each tray entry is cloned, so editing the result leaves this collection's
            ' entries untouched. An empty list gives an empty copy.
            For ii As Integer = 0 To Me.Count - 1 Step 1
                objInfo.Add(Item(ii).Copy)
            Next
            Return objInfo
        End Function

        ''' <summary>
        ''' Collectionの中身を比較する
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPriorityTrayCollection) As Boolean
            ' Returns False for Nothing rather than throwing.
            If objInfo Is Nothing Then
                Return False
            Else
                If objInfo.Count <> Me.Count Then
                    Return False
                Else
                    For ii As Integer = 0 To Me.Count - 1 Step 1
                        ' Position matters: trays [1, 2] and [2, 1] compare unequal even with the
                        ' same entries.
                        If Not objInfo.Item(ii).Equals(Me.Item(ii)) Then Return False
                    Next
                End If
            End If
            Return True
        End Function

#End Region
    End Class
End Namespace
