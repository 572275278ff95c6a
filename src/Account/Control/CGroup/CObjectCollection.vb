Namespace Account.Control.CGroup

    ''' <summary>
    ''' A plain collection of elements of one type, to which callers add elements.
    ''' </summary>
    <Serializable()> _
    Public Class CObjectCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)
    End Class

    ''' <summary>
    ''' An element of a cash cleared group.
    ''' </summary>
    <Serializable()> _
    Public Class CCashClearedGroupElement
    End Class

End Namespace
