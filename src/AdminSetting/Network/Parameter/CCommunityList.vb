' Holds an ordered collection of CCommunity objects on top of CollectionBase, serialized under the
' XML type name CommunityList. The typed members pass straight through to the inner List and cast
' each element on read. Copy builds a new list from copies of each element. Equals compares two
' lists position by position, and GetItemByAccessRight looks up one element by its AccessRight
' value.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="CommunityList")> _
    Public Class CCommunityList
        Inherits CollectionBase

        ' Defaultプロパティ
        Default Public Property Item(ByVal index As Integer) As CCommunity
            Get
                Return CType(List.Item(index), CCommunity)
            End Get
            Set(ByVal Value As CCommunity)
                List.Item(index) = Value
            End Set
        End Property

        ' Addメソッド
        Public Function Add(ByVal value As CCommunity) As Integer
            Return List.Add(value)
        End Function

        ' IndexOfメソッド
        Public Function IndexOf(ByVal value As CCommunity) As Integer
            Return List.IndexOf(value)
        End Function

        ' Insertメソッド
        Public Sub Insert(ByVal index As Integer, ByVal value As CCommunity)
            List.Insert(index, value)
        End Sub

        ' Removeメソッド
        Public Sub Remove(ByVal value As CCommunity)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CCommunity) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Produces a deep copy by adding each element's own Copy result, so editing the copy's
        ''' items leaves this list unchanged. An empty list yields a new empty list.
        ''' </summary>
        Public Function Copy() As CCommunityList
            Dim dst As New CCommunityList
            Dim idx As Integer
            For idx = 0 To Count - 1
                dst.Add(Me.Item(idx).Copy())
            Next
            Return dst
        End Function

        ''' <summary>
        ''' Returns False for Nothing or a different count, then compares elements in index order.
        ''' The same items in another order therefore make the lists unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommunityList) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Me.Count Then Return False

            Dim idx As Integer
            For idx = 0 To Count - 1
                If objInfo(idx).Equals(Me.Item(idx)) = False Then
                    Return False
                End If
            Next
            Return True

        End Function

        ''' <summary>
        ''' Scans from index 0 and returns the first element whose AccessRight matches, so later
        ''' elements with the same value are never returned. Returns Nothing when no element matches
        ''' or the list is empty.
        ''' </summary>
        Public Function GetItemByAccessRight(ByVal _AccessRight As String) As CCommunity
            For i As Integer = 0 To Count - 1
                If Me.Item(i).AccessRight = _AccessRight Then Return Me.Item(i)
            Next
            Return Nothing
        End Function

    End Class


End Namespace
