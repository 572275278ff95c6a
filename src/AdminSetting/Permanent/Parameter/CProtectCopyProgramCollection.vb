' Keeps an ordered, typed list of CProtectCopyProgram objects on top of CollectionBase, whose List
' wrapper checks each value before it reaches the inner list. Copy builds a new collection from
' each element's own Copy, and Equals compares two collections position by position through the
' elements' typed Equals.
Option Strict On
Namespace AdminSetting.Permanent.Parameter
    Public Class CProtectCopyProgramCollection
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As CProtectCopyProgram
            Get
                ' The cast cannot fail for stored values, because Add, Insert and the setter
                ' accept only CProtectCopyProgram. An index outside 0 to Count - 1 throws
                ' ArgumentOutOfRangeException.
                Return CType(List.Item(index), CProtectCopyProgram)
            End Get

            Set(ByVal Value As CProtectCopyProgram)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CProtectCopyProgram) As Integer
            ' Returns the zero-based position of the new value, which is the old Count.
            ' CollectionBase rejects Nothing here with ArgumentNullException.
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As CProtectCopyProgram) As Integer
            ' IndexOf, Contains and Remove match through Object.Equals(Object), not through the
            ' typed Equals overload below.
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CProtectCopyProgram)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CProtectCopyProgram)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CProtectCopyProgram) As Boolean
            Return List.Contains(value)
        End Function

        Public Function Copy() As CProtectCopyProgramCollection

            Dim objC As CProtectCopyProgramCollection = New CProtectCopyProgramCollection()

            For i As Integer = 0 To Me.Count - 1
                ' CollectionBase refuses Nothing, so every element has a Copy to call, and the new
                ' collection keeps the same order.
                objC.Add(Me(i).Copy())
            Next

            Return objC

        End Function

        Public Overloads Function Equals(ByVal objInfo As CProtectCopyProgramCollection) As Boolean

            If objInfo Is Nothing Then
                Return False
            End If

            If objInfo.Count <> Me.Count Then
                Return False
            End If

            For iLoop As Integer = 0 To Me.Count - 1

                ' Order matters: a list holding A then B does not equal one holding B then A, even
                ' though it has the same elements.
                If Not objInfo.Item(iLoop).Equals(Me.Item(iLoop)) Then
                    Return False
                End If

            Next

            Return True

        End Function

    End Class
End Namespace
