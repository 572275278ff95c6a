Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CPServerQueue + CollectionBase Class </summary>
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="QueueList")> _
  Public Class CPServerQueueList
    Inherits CollectionBase

#Region "Default Property"
    ''' <summary>
    ''' Get or Set
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value>Value</value>
    ''' <returns>Value</returns>
    ''' <remarks></remarks>
    Default Public Property Item(ByVal index As Integer) As CPServerQueue
        Get
            ' CollectionBase stores items as Object, hence the cast. An index outside 0 to Count -
            ' 1 throws ArgumentOutOfRangeException.
            Return CType(List(index), CPServerQueue)
        End Get
        Set(ByVal Value As CPServerQueue)
            List(index) = Value
        End Set
    End Property
#End Region

#Region "Add Method"
    ''' <summary> Add Method </summary>
    ''' <param name="Value">Add Value</param>
    ''' <returns>Index</returns>
    ''' <remarks></remarks>
    Public Function Add(ByVal Value As CPServerQueue) As Integer
        ' Returns the zero-based position of the new item, which equals Count before the call.
        Add = List.Add(Value)
    End Function

#End Region

#Region "IndexOf Method"
    ''' <summary> IndexOf Method </summary>
    ''' <param name="Value">Select Value</param>
    ''' <returns>Index</returns>
    ''' <remarks></remarks>
    Public Function IndexOf(ByVal Value As CPServerQueue) As Integer
        ' The underlying list calls Object.Equals, which this class does not override. Matching is
        ' by reference identity, not by the field-by-field Equals overload, and the same holds for
        ' Remove and Contains.
        IndexOf = List.IndexOf(Value)
    End Function

#End Region

#Region "Insert Method"
    ''' <summary> Insert Method </summary>
    ''' <param name="index">Select Index</param>
    ''' <param name="Value">Select Value</param>
    ''' <remarks></remarks>
    Public Sub Insert(ByVal index As Integer, ByVal Value As CPServerQueue)
        List.Insert(index, Value)
    End Sub

#End Region

#Region "Remove Method"
    ''' <summary> Remove Method </summary>
    ''' <param name="Value">Select Value</param>
    ''' <remarks></remarks>
    Public Sub Remove(ByVal Value As CPServerQueue)
        List.Remove(Value)
    End Sub

#End Region

#Region "Contains Method"
    ''' <summary> Contains Method </summary>
    ''' <param name="Value">Search Value</param>
    ''' <returns>Result</returns>
    ''' <remarks></remarks>
    Public Function Contains(ByVal Value As CPServerQueue) As Boolean
        Contains = List.Contains(Value)
    End Function

#End Region

    ''' <summary> Copy Method </summary>
    ''' <returns>Copy CPServerQueueList Class</returns>
    ''' <remarks></remarks>
    Public Function Copy() As CPServerQueueList
        ' Each element goes through CPServerQueue.Copy, so the new list keeps the same order but
        ' shares no queue objects with this one.
        Dim returnObj As New CPServerQueueList
        Dim i As Integer

        For i = 0 To Me.Count - 1 Step 1
            returnObj.Add(Me.Item(i).Copy)
        Next
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    ''' <param name="objInfo"></param> 
    ''' <returns></returns> 
    ''' <remarks></remarks>
    Public Function Equals(ByVal objInfo As CPServerQueueList) As Boolean

        ' Lists are equal only with the same Count and equal elements at the same positions. The
        ' same queues in another order compare unequal, and two empty lists compare equal.
        If objInfo Is Nothing Then
            Return False
        End If

        If Not (objInfo.Count = Me.Count) Then
            Return False
        End If

        Dim i As Integer
        For i = 0 To Me.Count - 1

            ' Uses the field-by-field CPServerQueue.Equals. A Nothing element in objInfo throws
            ' here.
            If Not (objInfo.Item(i).Equals(Me.Item(i))) Then
                Return False
            End If
        Next

        Return True
    End Function

End Class
End Namespace
