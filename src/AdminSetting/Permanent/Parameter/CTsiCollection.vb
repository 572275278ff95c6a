' Ordered, typed list of CTsiSetting entries built on CollectionBase. It adds a deep Copy and a
' position-by-position Equals on top of the usual add, insert, remove and lookup.
' CTsiConfiguration2 holds one of these as its TSI list, copies it in its own Copy, and compares
' it in its own Equals.
Namespace AdminSetting.Permanent.Parameter
    Public Class CTsiCollection
        Inherits System.Collections.CollectionBase
        ''' <summary>
        ''' Constructor
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Item
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Property Item(ByVal index As Integer) As CTsiSetting
            Get
                Return CType(List.Item(index), CTsiSetting)
            End Get
            Set(ByVal Value As CTsiSetting)
                List.Item(index) = Value
            End Set
        End Property
        ''' <summary>
        ''' Add
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CTsiSetting) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CTsiSetting) As Integer
            ' CollectionBase uses Object.Equals(Object), which CTsiSetting does not override, so
            ' IndexOf, Remove and Contains match by reference only.
            Return List.IndexOf(value)
        End Function

        ''' <summary>
        ''' Insert
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CTsiSetting)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Remove
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CTsiSetting)
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' Contains
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CTsiSetting) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Copy<br/>
        ''' コレクション内のデータを１件ずつディープコピーする
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTsiCollection
            ' Each entry is copied with CTsiSetting.Copy and appended in the same order, so the
            ' result can be edited without changing this list.
            Dim objTsiCollection As New CTsiCollection()
            Dim iCnt As Integer
            For iCnt = 0 To Me.Count - 1
                objTsiCollection.Add(Me.Item(iCnt).Copy())
            Next
            Return objTsiCollection
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTsiCollection) As Boolean
            ' Nothing or a count mismatch gives False straight away.
            If objInfo Is Nothing Then
                Return False
            End If

            If Not objInfo.Count = Me.Count Then
                Return False
            End If

            ' Compares entries at the same positions with the typed CTsiSetting.Equals, which
            ' checks all seven fields. A reordered list is unequal.
            For i As Integer = 0 To Me.Count - 1
                If Not objInfo(i).Equals(Me(i)) Then
                    Return False
                End If
            Next

            Return True
        End Function

    End Class
End Namespace
