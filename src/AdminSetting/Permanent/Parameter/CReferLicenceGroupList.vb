' Keeps an ordered list of CReferLicenceGroup objects on CollectionBase, which refuses Nothing on
' Add, Insert and the indexer setter. Copy builds a new list from each group's Copy, and Equals
' compares two lists position by position. GetItemByIndex searches by group number rather than by
' position.
Namespace AdminSetting.Permanent.Parameter
    Public Class CReferLicenceGroupList
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As CReferLicenceGroup
            Get
                Return CType(List.Item(index), CReferLicenceGroup)
            End Get

            Set(ByVal Value As CReferLicenceGroup)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CReferLicenceGroup) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As CReferLicenceGroup) As Integer
            ' Matches through Object.Equals(Object), not through the typed Equals overload on
            ' CReferLicenceGroup; Contains and Remove do the same.
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CReferLicenceGroup)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CReferLicenceGroup)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CReferLicenceGroup) As Boolean
            Return List.Contains(value)
        End Function

        Public Function Copy() As CReferLicenceGroupList

            Dim objC As CReferLicenceGroupList = New CReferLicenceGroupList()

            For i As Integer = 0 To Me.Count - 1
                ' No element can be Nothing, so each Copy call has an object to work on, and the
                ' order is kept.
                objC.Add(Me(i).Copy())
            Next

            Return objC

        End Function

        Public Overloads Function Equals(ByVal objInfo As CReferLicenceGroupList) As Boolean

            If objInfo Is Nothing Then
                Return False
            End If

            If objInfo.Count <> Me.Count Then
                Return False
            End If

            For iLoop As Integer = 0 To Me.Count - 1

                ' Two lists holding the same groups in a different order are unequal.
                If Not objInfo.Item(iLoop).Equals(Me.Item(iLoop)) Then
                    Return False
                End If

            Next

            Return True

        End Function

        ''' <summary>
        ''' Compares _Index with each ReferGroupNo using the VB = operator, where Nothing equals "".
        ''' It returns the first hit, or Nothing when none matches or the list is empty. For numbers
        ''' "1", "2", "2" and _Index "2", it returns the group at position 1.
        ''' </summary>
        Public Function GetItemByIndex(ByVal _Index As String) As CReferLicenceGroup

            Dim retItem As CReferLicenceGroup = Nothing

            For iLoop As Integer = 0 To Me.Count - 1
                If Item(iLoop).ReferGroupNo = _Index Then
                    retItem = Item(iLoop)
                    Exit For
                End If
            Next

            Return retItem

        End Function

    End Class
End Namespace
