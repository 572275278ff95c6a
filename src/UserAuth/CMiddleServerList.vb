' Keeps an ordered, indexable collection of CMiddleServerControl items on CollectionBase, with
' typed wrappers over its inner list and element-wise Copy and Equals.
Imports System.Collections.Generic
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Imports System.Xml.Serialization

Namespace UserAuth
<XmlTypeAttribute([Namespace]:="DataObjectV42.Device.UserAuth")> _
Public Class CMiddleServerList

    Inherits System.Collections.CollectionBase

#Region " Properies "

    ''' <summary>
    ''' Reads and writes by zero-based position; an index outside 0 to Count - 1 raises
    ''' ArgumentOutOfRangeException from the inner list.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As CMiddleServerControl
        Get
            Return Me.List(index)
        End Get
        Set(ByVal value As CMiddleServerControl)
            Me.List(index) = value
        End Set
    End Property


#End Region

#Region " Function "

    Public Function Add(ByVal value As CMiddleServerControl) As Integer
        Return Me.List.Add(value)
    End Function

    Public Function IndexOf(ByVal value As CMiddleServerControl) As Integer
        Return Me.List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As CMiddleServerControl)
        Me.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As CMiddleServerControl)
        Me.List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As CMiddleServerControl) As Boolean
        Return Me.List.Contains(value)
    End Function

    ''' <summary>
    ''' Calls Copy on each element in index order, so positions are kept and no element object is
    ''' shared.
    ''' </summary>
    Public Function Copy() As CMiddleServerList
        Dim objInfo As New CMiddleServerList()
        For i As Integer = 0 To Me.Count - 1
            objInfo.Add(Me.Item(i).Copy)
        Next
        Return objInfo
    End Function

    ''' <summary>
    ''' Returns False for Nothing or a different Count, then compares elements at the same index, so
    ''' the same items in another order are unequal; two empty lists are equal.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CMiddleServerList) As Boolean
        If objInfo Is Nothing Then Return False
        If objInfo.Count <> Me.Count Then Return False
        For i As Integer = 0 To Me.Count - 1
            If Not objInfo.Item(i).Equals(Me.Item(i)) Then Return False
        Next
        Return True
    End Function

#End Region

End Class
End Namespace
