Imports System.Xml.Serialization
Namespace UserAuth.Parameter
    ''' <summary>
    ''' Total page number
    ''' </summary>
    <XmlType(TypeName:="TypeCounterCollection")> _
    Public Class CTypeCounterCollection
        Inherits System.Collections.CollectionBase

#Region "Property"
        ''' <summary>Get or set the value to this instance.</summary>
        ''' <value>_TotalCount</value>
        Default Public Property Item(ByVal index As Integer) As CTypeCounter
            Get
                ' index must lie between 0 and Count - 1, otherwise the underlying list throws
                ' ArgumentOutOfRangeException.
                Return CType(List.Item(index), CTypeCounter)
            End Get
            Set(ByVal Value As CTypeCounter)
                List.Item(index) = Value
            End Set
        End Property

#End Region
#Region "Method"
        ''' <summary>Add value to list.</summary>
        ''' <param name="value">Total counter value. </param>
        Public Function Add(ByVal value As CTypeCounter) As Integer
            ' XmlSerializer fills this collection through Add and reads it through the Integer
            ' indexer, so both are needed for XML round trips.
            Add = List.Add(value)
        End Function

        ''' <summary>Get the index of specific value.</summary>
        ''' <param name="value">_TotalCount</param>
        ''' <returns>index of values</returns>
        Public Function IndexOf(ByVal value As CTypeCounter) As Integer
            Return List.IndexOf(value)
        End Function
        ''' <summary>
        ''' 	Add value to the position on index of the list.
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CTypeCounter)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 	Remove value to the list.
        ''' </summary>
        Public Sub Remove(ByVal value As CTypeCounter)
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' 	Check list contains value.
        ''' </summary>
        Public Function Contains(ByVal value As CTypeCounter) As Boolean
            Return List.Contains(value)
        End Function


        ''' <summary>
        '''  Copy this instance
        ''' </summary>
        Public Function Copy() As CTypeCounterCollection
            Dim tmp As New CTypeCounterCollection
            ' Each entry is copied, not shared, so edits to the copy stay separate.
            For i As Integer = 0 To Me.Count - 1

                tmp.Add(Me.Item(i).Copy())
            Next i
            Return tmp
        End Function
        ''' <summary>
        '''  Compare objects
        ''' </summary>
        ''' <param name="objInfo">Source Object</param>
        ''' <returns>True:Equal False:Different</returns>
        Public Function Equals(ByVal objInfo As CTypeCounterCollection) As Boolean
            ' The comparison is order-sensitive: the same counters in another order compare
            ' unequal.
            If (objInfo Is Nothing) Then
                Return False
            End If
            If (objInfo.Count <> Me.Count) Then
                Return False
            End If

            For i As Integer = 0 To Me.Count() - 1
                If (Not (objInfo.Item(i).Equals(Me.Item(i)))) Then
                    Return False
                End If
            Next i

            Return True
        End Function

        ''' <summary>Get count for CounterType.</summary>
        ''' <param name="strType">CounterType</param>
        ''' <returns>Count.</returns>
        Public Function GetCounterValue(ByVal strType As String) As String
            Dim type As CTypeCounter
            Dim strCount As String = "0"

            ' The first entry of the type wins. A missing type reads "0", but a stored Count is
            ' returned as it is, even when empty or non-numeric.
            For Each type In Me
                With type
                    If (.CounterType = strType) Then
                        strCount = .Count
                        Exit For
                    End If
                End With
            Next

            'Return
            GetCounterValue = strCount
        End Function

        ''' <summary>Set count for CounterType.</summary>
        ''' <param name="strType">CounterType</param>
        ''' <param name="strCount">Count</param>
        Public Sub SetCounterValue(ByVal strType As String, ByVal strCount As String)
            Dim created As Boolean = False
            Dim type As CTypeCounter

            ' Only the first entry of a type is updated, and an existing entry takes strCount
            ' unchecked.
            For Each type In Me
                With type
                    If (.CounterType = strType) Then
                        .Count = strCount
                        created = True
                        Exit For
                    End If
                End With
            Next

            If created = False Then
                type = New CTypeCounter
                With type
                    .CounterType = strType

                    ' Only a new entry is checked, and non-numeric text is stored as "0". Example:
                    ' "abc" for a missing type adds it with "0", but for an existing type it
                    ' stores "abc".
                    If IsNumeric(strCount) Then
                        .Count = strCount
                    Else
                        .Count = "0"
                    End If

                End With
                Me.Add(type)
            End If
        End Sub
#End Region

    End Class
End Namespace
