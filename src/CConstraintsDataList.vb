' Keeps an ordered list of Constraints.CConstraintsDataInf entries on top of CollectionBase, whose
' inner IList does the storage, the index checks and the rejection of Nothing. The typed members
' narrow parameter and return types and pass straight through to MyBase.List. Copy and Equals walk
' the entries by index and hand off to each entry's own Copy and Equals, so both results depend on
' list order.
Imports System.Collections
Imports System.Xml.Serialization

<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device")> _
Public Class CConstraintsDataList
    Inherits System.Collections.CollectionBase

    ' ----------------------------------------------------------------------------------------------------
    ' ### インデクサ
    ' ----------------------------------------------------------------------------------------------------
    Default Public Property Item(ByVal index As Int32) _
        As Constraints.CConstraintsDataInf
        Get
            ' Everything added through this class's typed members is a CConstraintsDataInf. An
            ' index outside 0 to Count-1 throws ArgumentOutOfRangeException. An object of another
            ' type stored through CollectionBase's IList interface makes this DirectCast throw
            ' InvalidCastException.
            Return DirectCast(List(index), Constraints.CConstraintsDataInf)
        End Get
        Set(ByVal value As Constraints.CConstraintsDataInf)
            List(index) = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------------------------
    ' ### 追加挿入削除検索
    ' ----------------------------------------------------------------------------------------------------
    Public Function Add(ByVal value As Constraints.CConstraintsDataInf) As Int32
        ' Returns the zero-based position of the new entry. CollectionBase validation throws
        ' ArgumentNullException for Nothing, so no stored entry is ever null, and Copy and Equals
        ' depend on that.
        Return MyBase.List.Add(value)
    End Function

    ''' <summary>
    ''' The base list matches entries with Equals(Object), not with a typed Equals overload, so
    ''' IndexOf, Contains and Remove depend on how CConstraintsDataInf defines Equals(Object).
    ''' </summary>
    Public Function IndexOf(ByVal value As Constraints.CConstraintsDataInf) As Int32
        Return MyBase.List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Int32, ByVal value As Constraints.CConstraintsDataInf)
        MyBase.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As Constraints.CConstraintsDataInf)
        ' Removes only the first match and throws ArgumentException when the value is not in the
        ' list.
        MyBase.List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As Constraints.CConstraintsDataInf) As Boolean
        Return MyBase.List.Contains(value)
    End Function

    ' ----------------------------------------------------------------------------------------------------
    ' ### Copy
    ' ----------------------------------------------------------------------------------------------------
    Public Function Copy() As CConstraintsDataList
        Dim myInfo As New CConstraintsDataList()
        For cnt As Integer = 0 To Me.Count - 1
            ' Each slot receives the entry's Copy result in the same position. An empty list gives
            ' an empty copy.
            myInfo.Add(Item(cnt).Copy())
        Next
        Return myInfo
    End Function

    ' ----------------------------------------------------------------------------------------------------
    ' ### Equals
    ' ----------------------------------------------------------------------------------------------------
    Public Overloads Function Equals(ByVal objInfo As CConstraintsDataList) As Boolean
        If objInfo Is Nothing Then
            Return False
        Else
            ' A length mismatch returns False before any entry is compared. Two empty lists are
            ' equal.
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            For cnt As Integer = 0 To Me.Count - 1
                ' The comparison is positional: [a, b] against [b, a] returns False even though
                ' both lists hold the same entries.
                If Not objInfo.Item(cnt).Equals(Me.Item(cnt)) Then
                    Return False
                End If
            Next
        End If
        Return True
    End Function

End Class
