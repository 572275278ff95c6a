' Keeps an ordered, strongly typed list of mode counter entries, with storage done by
' CollectionBase and each accessor casting to CModeCounterInfo. Copy builds a new list of entry
' copies, and Equals compares count first and then entries by position. Unlike the print,
' scan/fax, total and per-size lists, it has no lookup by type. XmlSerializer handles it through
' the Integer indexer and the single-argument Add.
Namespace AdminInfo.Counter.Parameter
    ''' <summary>
    ''' ҏW
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter.Parameter")> _
           Public Class CModeCounterInfoList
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
        Default Public Property Item(ByVal index As Integer) As CModeCounterInfo
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException.
                Return CType(List.Item(index), CModeCounterInfo)
            End Get
            Set(ByVal value As CModeCounterInfo)
                List.Item(index) = value
            End Set
        End Property
#End Region
#Region "Method"
        ''' <summary>
        ''' NXɒǉB
        ''' </summary>
        Public Function Add(ByVal value As CModeCounterInfo) As Integer
            ' Returns the new index. CollectionBase rejects Nothing with ArgumentNullException.
            Return List.Add(value)
        End Function
        ''' <summary>
        ''' w肵̃CfbNXԂ
        ''' </summary>
        Public Function IndexOf(ByVal value As CModeCounterInfo) As Integer
            ' Found by reference only, because the list uses Object.Equals and CModeCounterInfo's
            ' typed Equals is not an override of it.
            Return List.IndexOf(value)
        End Function
        ''' <summary>
        ''' wenvDXɃItiCAtj}
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CModeCounterInfo)
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' v폜B
        ''' </summary>
        Public Sub Remove(ByVal value As CModeCounterInfo)
            ' CollectionBase throws ArgumentException if the entry is not present.
            List.Remove(value)
        End Sub
        ''' <summary>
        ''' Cf bNX̑݃tOԂB
        ''' </summary>
        Public Function Contains(ByVal value As CModeCounterInfo) As Boolean
            Return List.Contains(value)
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <returns>Rs[</returns>
        Public Function Copy() As CModeCounterInfoList
            Dim pLst As CModeCounterInfoList = New CModeCounterInfoList
            For lngCnt As Integer = 0 To Count - 1
                ' Each entry is copied, so edits to the new list's entries leave this list
                ' unchanged.
                pLst.Add(Me.Item(lngCnt).Copy)
            Next
            Return pLst
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CModeCounterInfoList) As Boolean
            'null`FbN
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then
                Return False
            Else
                For lngCnt As Integer = 0 To Count - 1
                    ' Order-sensitive comparison. Two empty lists are equal since the loop never
                    ' runs.
                    If objInfo(lngCnt).Equals(Me.Item(lngCnt)) = False Then Return False
                Next
            End If
            Return True
        End Function
#End Region
    End Class
End Namespace
