' Typed list of CLinkButton built on CollectionBase, whose inherited List holds the items. The
' indexer casts on the way out, while Add, IndexOf, Insert, Remove and Contains forward to List.
' Copy rebuilds the list from each button's Copy. Equals checks the count and then compares
' position by position with CLinkButton.Equals, so the same buttons in another order compare
' unequal.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter

    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CLinkButtonList
        Inherits CollectionBase
#Region "Constructor / Destructor"
        Public Sub New()

        End Sub
#End Region

#Region "Property"
        Default Public Property Item(ByVal index As Integer) As CLinkButton
            Get
                ' An index outside 0 to Count-1 raises from the underlying list. CType fails if
                ' the stored element is not a CLinkButton.
                Return CType(List(index), CLinkButton)
            End Get
            Set(ByVal value As CLinkButton)
                List(index) = value
            End Set
        End Property

#End Region

#Region "Method"

        ''' <summary>
        ''' リストの末尾にオブジェクトを追加する
        ''' </summary>
        ''' <param name="value"></param>
        Public Function Add(ByVal value As CLinkButton) As Integer
            ' Returns the index at which the button was placed, which is the count before the
            ' call.
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' CLinkButtonがリストのどのインデックス位置にあるか調べる
        ''' </summary>
        ''' <param name="value"></param>
        Public Function IndexOf(ByVal value As CLinkButton) As Integer
            ' IndexOf, Remove and Contains use the list's object equality, which CLinkButton does
            ' not override. They therefore match only the same instance, not an equal copy made by
            ' Copy.
            Return List.IndexOf(value)
        End Function

        ''' <summary>
        ''' リストのindex番目にCLinkButtonを挿入する
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        Public Sub Insert(ByVal index As Integer, ByVal value As CLinkButton)
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' リストからCLinkButtonを削除する
        ''' </summary>
        ''' <param name="value"></param>
        Public Sub Remove(ByVal value As CLinkButton)
            List.Remove(value)
        End Sub
        ''' <summary>
        ''' リストにCLinkButtonが含まれているか調べる
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns>含まれているならTrue</returns>
        Public Function Contains(ByVal value As CLinkButton) As Boolean
            Return List.Contains(value)
        End Function

        Public Function Copy() As CLinkButtonList
            Dim newList As New CLinkButtonList
            ' Each element goes through CLinkButton.Copy, so editing a button in the new list does
            ' not touch the original. Every element must be non-Nothing for this loop to finish.
            For index As Integer = 0 To Count - 1
                newList.Add(Item(index).Copy)
            Next index
            Return newList
        End Function


        Public Function Equals(ByVal objInfo As CLinkButtonList) As Boolean

            If objInfo Is Nothing Then
                Return False
            End If

            ' For example, lists of 2 and 3 buttons return False here without any button being
            ' compared.
            If objInfo.Count <> Count Then
                Return False
            End If

            For index As Integer = 0 To Count - 1
                ' Equals is called on objInfo's element with this list's element as the argument,
                ' so objInfo's elements must be non-Nothing.
                If objInfo.Item(index).Equals(Me.Item(index)) = False Then
                    Return False
                End If
            Next

            Return True

        End Function
#End Region

    End Class
End Namespace
