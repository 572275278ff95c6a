' Holds one counter entry as two strings, a counter type name and its count, serialized under the
' type name TypeCounter with the type written as a "Type" element. The constants list the type
' names for the total, copy, print and scan/fax lists. Several groups reuse the same text, such as
' "Bw" or "Total", so an entry's category comes only from the list that holds it.
' CTypeCounterCollection finds entries by comparing CounterType with these names. CTrackCounter
' reads the "Total", "Bw", "FullColor", "MonoColor" and "BiColor" entries of its total list.
Imports System.Xml.Serialization
Namespace UserAuth.Parameter
    ''' <summary>
    ''' Total Counter for every counter type
    ''' </summary>
    <XmlType(TypeName:="TypeCounter")> _
Public Class CTypeCounter
        ''' <summary>Total counter type</summary>
        Public Const TOTAL_COUNTER_TYPE_Bw As String = "Bw"
        Public Const TOTAL_COUNTER_TYPE_BwLarge As String = "BwLarge"
        Public Const TOTAL_COUNTER_TYPE_FullColor As String = "FullColor"
        Public Const TOTAL_COUNTER_TYPE_FullColorLarge As String = "FullColorLarge"
        Public Const TOTAL_COUNTER_TYPE_MonoColor As String = "MonoColor"
        Public Const TOTAL_COUNTER_TYPE_MonoColorLarge As String = "MonoColorLarge"
        Public Const TOTAL_COUNTER_TYPE_BiColor As String = "BiColor"
        Public Const TOTAL_COUNTER_TYPE_BiColorLarge As String = "BiColorLarge"
        Public Const TOTAL_COUNTER_TYPE_Duplex As String = "Duplex"
        ''' <summary>
        ''' GetCounterValue returns "0" when no entry carries a requested name, so a name that
        ''' matches nothing yields zero rather than an error.
        ''' </summary>
        Public Const TOTAL_COUNTER_TYPE_Total As String = "Total"
        Public Const TOTAL_COUNTER_TYPE_TotalLarge As String = "TotalLarge"
        Public Const TOTAL_COUNTER_TYPE_Document As String = "Document"
        Public Const TOTAL_COUNTER_TYPE_Paper As String = "Paper"

        ''' <summary>Total copy counter type</summary>
        Public Const COPY_COUNTER_TYPE_Bw As String = "Bw"
        Public Const COPY_COUNTER_TYPE_BwLarge As String = "BwLarge"
        Public Const COPY_COUNTER_TYPE_FullColor As String = "FullColor"
        Public Const COPY_COUNTER_TYPE_FullColorLarge As String = "FullColorLarge"
        Public Const COPY_COUNTER_TYPE_MonoColor As String = "MonoColor"
        Public Const COPY_COUNTER_TYPE_MonoColorLarge As String = "MonoColorLarge"
        Public Const COPY_COUNTER_TYPE_BiColor As String = "BiColor"
        Public Const COPY_COUNTER_TYPE_BiColorLarge As String = "BiColorLarge"
        Public Const COPY_COUNTER_TYPE_Total As String = "Total"
        Public Const COPY_COUNTER_TYPE_TotalLarge As String = "TotalLarge"

        ''' <summary>Printer counter type</summary>
        Public Const PRINT_COUNTER_TYPE_Bw As String = "Bw"
        Public Const PRINT_COUNTER_TYPE_BwLarge As String = "BwLarge"
        Public Const PRINT_COUNTER_TYPE_FullColor As String = "FullColor"
        Public Const PRINT_COUNTER_TYPE_FullColorLarge As String = "FullColorLarge"
        Public Const PRINT_COUNTER_TYPE_BiColor As String = "BiColor"
        Public Const PRINT_COUNTER_TYPE_BiColorLarge As String = "BiColorLarge"
        Public Const PRINT_COUNTER_TYPE_Total As String = "Total"
        Public Const PRINT_COUNTER_TYPE_TotalLarge As String = "TotalLarge"

        ''' <summary>Scan Fax counter type</summary>
        Public Const SCANFAX_COUNTER_TYPE_PrintTotalBw As String = "PrintTotalBw"
        Public Const SCANFAX_COUNTER_TYPE_PrintTotalColor As String = "PrintTotalColor"
        Public Const SCANFAX_COUNTER_TYPE_PrintTotal As String = "PrintTotal"
        Public Const SCANFAX_COUNTER_TYPE_PrintLarge As String = "PrintLarge"
        Public Const SCANFAX_COUNTER_TYPE_FaxSend As String = "FaxSend"
        Public Const SCANFAX_COUNTER_TYPE_DocumentReadTotal As String = "DocumentReadTotal"
        Public Const SCANFAX_COUNTER_TYPE_DocumentReadLarge As String = "DocumentReadLarge"
        Public Const SCANFAX_COUNTER_TYPE_PrintLargeBw As String = "PrintLargeBw"
        Public Const SCANFAX_COUNTER_TYPE_PrintLargeColor As String = "PrintLargeColor"

        ''' <summary>Total counter type</summary>
        Private myCounterType As String = ""

        ''' <summary>Total counter</summary>
        Private myCount As String = ""

#Region "Property"
        ''' <summary>
        '''  Counter type
        ''' </summary>
        <XmlElement(ElementName:="Type")> _
        Public Property CounterType() As String
            Get
                Return myCounterType
            End Get
            Set(ByVal value As String)
                myCounterType = value
            End Set
        End Property
        ''' <summary>
        '''  Total counter
        ''' </summary>
        Public Property Count() As String
            Get
                Return myCount
            End Get
            Set(ByVal value As String)
                ' Count is free text. SetCounterValue replaces a non-numeric count with "0" only
                ' when it creates a new entry. Updating an existing entry stores the text
                ' unchanged, and CTrackCounter's colour and B/W sums then fail on it in CLng.
                myCount = value
            End Set
        End Property


#End Region

#Region "Method"
        ''' <summary>
        '''  Create instance
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        '''  Copy this instance
        ''' </summary>
        Public Function Copy() As CTypeCounter
            ' Both fields are strings, so copying the references gives a fully separate entry.
            Dim tmp As New CTypeCounter
            With tmp
                .CounterType = CounterType
                .Count = Count
            End With
            Return tmp

        End Function
        ''' <summary>
        '''  Compare objects
        ''' </summary>
        ''' <param name="objInfo">Source Object</param>
        ''' <returns>True:Equal False:Different</returns>
        Public Function Equals(ByVal objInfo As CTypeCounter) As Boolean

            ' objInfo must not be Nothing. CTypeCounterCollection.Equals calls this as
            ' other.Item(i).Equals(Me.Item(i)), with the two sides swapped. That gives the same
            ' result because both comparisons are exact.
            Dim tmIpref As CTypeCounter = objInfo

            ' Type names compare ordinally and case-sensitively, so "bw" does not match "Bw".
            If (Not (Me.CounterType.Equals(tmIpref.CounterType))) Then
                Return False
            End If

            ' Counts compare as text, so "5" and "05" differ even though CLng reads both as 5.
            If (Not (Me.Count.Equals(tmIpref.Count))) Then
                Return False
            End If
            Return True
        End Function
#End Region

    End Class
End Namespace
