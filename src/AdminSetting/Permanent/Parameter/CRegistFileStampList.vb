' Keeps an ordered list of CRegistFileStamp objects on CollectionBase, which rejects Nothing on
' every way in. Copy builds a new list from each stamp's Copy, and Equals compares two lists item
' by item in order.
Namespace AdminSetting.Permanent.Parameter
    Public Class CRegistFileStampList
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As CRegistFileStamp
            Get
                Return CType(List.Item(index), CRegistFileStamp)
            End Get

            Set(ByVal Value As CRegistFileStamp)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CRegistFileStamp) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As CRegistFileStamp) As Integer
            ' Matches through Object.Equals(Object), not through the typed Equals overload on
            ' CRegistFileStamp; Contains and Remove do the same.
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CRegistFileStamp)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CRegistFileStamp)
            ' CollectionBase throws ArgumentException when the value is not in the list.
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CRegistFileStamp) As Boolean
            Return List.Contains(value)
        End Function

        Public Function Copy() As CRegistFileStampList

            Dim objC As CRegistFileStampList = New CRegistFileStampList()

            For i As Integer = 0 To Me.Count - 1
                ' Each element of the new list is a fresh CRegistFileStamp from that stamp's Copy,
                ' placed in the same order.
                objC.Add(Me(i).Copy())
            Next

            Return objC

        End Function

        Public Overloads Function Equals(ByVal objInfo As CRegistFileStampList) As Boolean

            If objInfo Is Nothing Then
                Return False
            End If

            If objInfo.Count <> Me.Count Then
                Return False
            End If

            For iLoop As Integer = 0 To Me.Count - 1

                ' Lists that hold the same stamps in a different order, or that differ in length,
                ' are unequal.
                If Not objInfo.Item(iLoop).Equals(Me.Item(iLoop)) Then
                    Return False
                End If

            Next

            Return True

        End Function

    End Class
End Namespace
