' Gives a typed list of CControllerInfo objects on top of CollectionBase, whose inner list holds
' the items and rejects Nothing on add, insert or set. Copy and Equals walk the items by index and
' use each CControllerInfo's own Copy and Equals, so copying is deep and comparing depends on
' order.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' <summary>
    ''' データオブジェクト用クラス(ControllerDetailコレクション)
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.DetailInfo.Parameter")> _
    Public Class CControllerDetailCollection
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' アイテムプロパティ
        ''' </summary>
        Public Default Property Item(ByVal index As Integer) As CControllerInfo
            Get
                ' Throws ArgumentOutOfRangeException when index is outside 0 to Count - 1. The
                ' cast holds because only CControllerInfo values can be stored through this class.
                Return CType(List(index), CControllerInfo)
            End Get
            Set(ByVal Value As CControllerInfo)
                List(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' アイテム追加
        ''' </summary>
        Public Function Add(ByVal value As CControllerInfo) As Integer
            ' Returns the zero-based position of the new item, which is Count - 1 after the add.
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' インデックス取得
        ''' </summary>
        Public Function IndexOf(ByVal value As CControllerInfo) As Integer
            ' Matches by reference through Object.Equals, not by CControllerInfo.Equals, so an
            ' equal but separate instance gives -1.
            Return List.IndexOf(value)
        End Function

        ''' <summary>
        ''' アイテム挿入
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CControllerInfo)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' アイテム削除
        ''' </summary>
        Public Sub Remove(ByVal value As CControllerInfo)
            ' Uses the same reference matching as IndexOf, so only the very instance stored in the
            ' list is removed.
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' アイテム存在チェック
        ''' </summary>
        Public Function Contains(ByVal value As CControllerInfo) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' コピー作成
        ''' </summary>
        Public Function Copy() As CControllerDetailCollection
            Dim objInfo As New CControllerDetailCollection
            For ii As Integer = 0 To Count - 1
                ' Each element is duplicated with CControllerInfo.Copy, so the new collection
                ' holds no instance shared with this one. An empty collection gives an empty copy.
                objInfo.Add(Item(ii).Copy())
            Next ii
            Return objInfo
        End Function

        ''' <summary>
        ''' イコールチェック
        ''' </summary>
        Public Function Equals(ByVal objInfo As CControllerDetailCollection) As Boolean
            If (objInfo Is Nothing) Then
                Return False
            End If

            ' A count mismatch returns early, which also keeps the loop below inside both lists.
            If (objInfo.Count <> Count) Then
                Return False
            End If

            For ii As Integer = 0 To Count - 1
                ' Compares by position, so the same controllers in a different order compare
                ' unequal.
                If (Not objInfo.Item(ii).Equals(Item(ii))) Then
                    Return False
                End If
            Next
            ' Two empty collections compare equal.
            Return True
        End Function

    End Class
End Namespace
