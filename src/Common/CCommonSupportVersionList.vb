' Keeps an ordered list of CCommonVersion items on top of CollectionBase, with typed wrappers over
' the inner List. Copy builds a new list and adds each item's Copy in the same order, so the two
' lists share no items. Equals compares the counts and then the items at the same positions.
Namespace Common

    Public Class CCommonSupportVersionList
        Inherits CollectionBase

        Public Sub New()

        End Sub

        ''' <summary>
        ''' The cast assumes each stored element is a CCommonVersion or Nothing, which holds as long
        ''' as elements are added through these typed members.
        ''' </summary>
        Public Default Property Item(ByVal index As Integer) As CCommonVersion
            Get
                Return CType(List(index), CCommonVersion)
            End Get
            Set(ByVal Value As CCommonVersion)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CCommonVersion) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains rely on the item's Object.Equals, which CCommonVersion only
        ''' overloads and does not override. They therefore find an item by reference, not by
        ''' matching Major and Minor.
        ''' </summary>
        Public Function IndexOf(ByVal value As CCommonVersion) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CCommonVersion)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CCommonVersion)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CCommonVersion) As Boolean
            Return List.Contains(value)
        End Function

        Public Function Copy() As CCommonSupportVersionList
            Dim buf As New CCommonSupportVersionList
            Dim cnt As Integer
            For cnt = 0 To Count - 1
                buf.Add(Me(cnt).Copy)
            Next
            Return buf
        End Function

        ''' <summary>
        ''' Order matters: a list holding 1.0 then 2.0 does not equal one holding 2.0 then 1.0. Each
        ''' pair is checked with CCommonVersion's field-wise Equals, and a Nothing item throws.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonSupportVersionList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Count Then
                Return False
            End If
            Dim cnt As Integer
            For cnt = 0 To Count - 1
                If Not objInfo.Item(cnt).Equals(Me(cnt)) Then
                    Return False
                End If
            Next
            Return True
        End Function

    End Class

End Namespace
