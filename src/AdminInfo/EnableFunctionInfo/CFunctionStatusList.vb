' Typed collection of CFunctionStatus items built on CollectionBase, whose List view stores the
' objects and handles ordering and indexing. Copy and Equals extend the per-item Copy and Equals
' to the whole list, position by position. The remaining members only cast or forward to List.
Namespace AdminInfo.EnableFunctionInfo

    ' ==============================================================================================
    '    CFunctionStatusList
    ' ==============================================================================================
    <System.Xml.Serialization.XmlType("FunctionStatusList")> _
    Public Class CFunctionStatusList
        Inherits System.Collections.CollectionBase

        '---------------------------------------------------------------
        ' T -0
        '---------------------------------------------------------------
        Public Function Copy() As CFunctionStatusList
            Dim objInfo As CFunctionStatusList = New CFunctionStatusList()
            Dim index As Integer
            ' Each item is copied through CFunctionStatus.Copy, so the new list owns separate item
            ' objects. An empty list gives an empty copy.
            For index = 0 To Count - 1
                objInfo.Add(Me.Item(index).Copy())
            Next index
            Return objInfo
        End Function

        '---------------------------------------------------------------
        ' @\:1[gi0>$ZR[hg
        '---------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CFunctionStatusList) As Boolean
            ' Nothing or a different count answers False at once, before any item is compared.
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False

            Dim index As Integer
            ' Items are compared at matching positions, so the same items in another order are
            ' unequal. For example, [A, B] against [B, A] fails at index 0.
            For index = 0 To Count - 1
                If Not objInfo.Item(index).Equals(Me.Item(index)) Then
                    Return False
                End If
            Next index
            Return True
        End Function

        Public Sub New()
        End Sub

        Default Public Property Item(ByVal index As Integer) As CFunctionStatus
            Get
                ' The cast throws if an entry is not a CFunctionStatus, and an index outside 0 to
                ' Count - 1 throws from List.
                Return CType(List.Item(index), CFunctionStatus)
            End Get
            Set(ByVal Value As CFunctionStatus)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CFunctionStatus) As Integer
            ' Returns the index where the item was stored, which equals the Count before the call.
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As CFunctionStatus) As Integer
            ' List matches with Object.Equals, which CFunctionStatus does not override. IndexOf,
            ' Contains and Remove therefore find only the same instance, not an equal copy.
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CFunctionStatus)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CFunctionStatus)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CFunctionStatus) As Boolean
            Return List.Contains(value)
        End Function
    End Class
End Namespace
