' Keeps an ordered, strongly typed list of scan and fax counter entries, with storage done by
' CollectionBase and every accessor casting to CScanFaxCounterInfo. Copy builds a new list of
' element copies, and Equals compares position by position. GetByType returns the count of the
' first entry whose Type string equals the name of an ETotalScanFaxCounterType member. The Integer
' indexer and the single-argument Add are also what XmlSerializer uses to serialize the
' collection.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.Parameter

Namespace AdminInfo.Counter
    ''' <summary>
    ''' ҏW
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter")> _
           Public Class CScanFaxCounterInfoList
        Inherits System.Collections.CollectionBase
#Region "Private Member"
#End Region
#Region "Constructor"
        ''' <summary>
        ''' constructor
        ''' </summary>
        Public Sub New()
            ' do nothing
        End Sub
#End Region
#Region "Property"
        ''' <summary>
        ''' idxNŃCae݃NX̃
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CScanFaxCounterInfo
            Get
                ' An index outside 0 to Count - 1 raises ArgumentOutOfRangeException from the
                ' underlying list.
                Return CType(List.Item(index), CScanFaxCounterInfo)
            End Get
            Set(ByVal value As CScanFaxCounterInfo)
                List.Item(index) = value
            End Set
        End Property
#End Region
#Region "Method"
        ''' <summary>
        ''' NXɒǉB
        ''' </summary>
        Public Function Add(ByVal value As CScanFaxCounterInfo) As Integer
            ' The returned value is the position of the new entry. A Nothing value is refused by
            ' CollectionBase with ArgumentNullException.
            Return List.Add(value)
        End Function
        ''' <summary>
        ''' w肵̃CfbNXԂ
        ''' </summary>
        Public Function IndexOf(ByVal value As CScanFaxCounterInfo) As Integer
            ' The list finds entries with Object.Equals, which the typed Equals of
            ' CScanFaxCounterInfo does not override. An entry is therefore found only by the same
            ' reference, not by equal Type and Count.
            Return List.IndexOf(value)
        End Function
        ''' <summary>
        ''' wenvDXɃItiCAtj}
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CScanFaxCounterInfo)
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' v폜B
        ''' </summary>
        Public Sub Remove(ByVal value As CScanFaxCounterInfo)
            ' Removing a value that is not present makes CollectionBase throw ArgumentException.
            List.Remove(value)
        End Sub
        ''' <summary>
        ''' Cf bNX̑݃tOԂB
        ''' </summary>
        Public Function Contains(ByVal value As CScanFaxCounterInfo) As Boolean
            ' Like IndexOf, this tests reference identity rather than equal field values.
            Return List.Contains(value)
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <returns>Rs[</returns>
        Public Function Copy() As CScanFaxCounterInfoList
            Dim pLst As CScanFaxCounterInfoList = New CScanFaxCounterInfoList
            For lngCnt As Integer = 0 To Count - 1
                ' Each entry goes through its own Copy, so changing an entry in the result does
                ' not affect this list.
                pLst.Add(Me.Item(lngCnt).Copy)
            Next
            Return pLst
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CScanFaxCounterInfoList) As Boolean
            'null`FbN
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then
                Return False
            Else
                For lngCnt As Integer = 0 To Count - 1
                    ' Entries are paired by index, so a reordered list with the same entries
                    ' compares unequal. An empty list equals another empty list.
                    If objInfo(lngCnt).Equals(Me.Item(lngCnt)) = False Then Return False
                Next
            End If
            Return True
        End Function
        Public Function GetByType(ByVal _Type As ETotalScanFaxCounterType) As Int64
            Dim lngCnt As Integer
            Dim strType As String

            ' For example, FaxSend becomes "FaxSend", and the String.Equals check against Type is
            ' ordinal and case-sensitive.
            strType = _Type.ToString
            For lngCnt = 0 To Count - 1
                If Me.Item(lngCnt).Type.Equals(strType) Then
                    ' The search stops at the first match even if later entries share the type.
                    ' Convert.ToInt64 throws FormatException when Count is not an integer string.
                    Return Convert.ToInt64(Me.Item(lngCnt).Count)
                End If
            Next

            ' Returned when nothing matched, including when the list is empty.
            Return -1
        End Function
        ''' <summary>
        ''' GetByType matches these names literally against the Type strings of the entries.
        ''' </summary>
        Public Enum ETotalScanFaxCounterType
            DocumentReadTotal
            DocumentReadLarge
            FaxReceive
            FaxSend
            ScanPrintBwTotal
            ScanPrintColorTotal
            ScanPrintBwLarge
            ScanPrintColorLarge
        End Enum
#End Region
    End Class
End Namespace
