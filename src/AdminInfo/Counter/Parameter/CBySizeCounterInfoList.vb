' Keeps an ordered, strongly typed list of per-size counter entries on top of CollectionBase, with
' each accessor casting to CBySizeCounterInfo. Copy builds a new list from each entry's Copy, and
' Equals pairs entries by position. GetByType differs from the other counter lists because it
' matches on SizeCode, not Type. It turns an EComSizeCode member into its name and returns the
' parsed Count of the first entry with that size code. XmlSerializer works with the collection
' through the Integer indexer and the single-argument Add.
Namespace AdminInfo.Counter.Parameter
    ''' <summary>
    ''' ҏW
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter.Parameter")> _
           Public Class CBySizeCounterInfoList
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
        Default Public Property Item(ByVal index As Integer) As CBySizeCounterInfo
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException.
                Return CType(List.Item(index), CBySizeCounterInfo)
            End Get
            Set(ByVal value As CBySizeCounterInfo)
                List.Item(index) = value
            End Set
        End Property
#End Region
#Region "Method"
        ''' <summary>
        ''' NXɒǉB
        ''' </summary>
        Public Function Add(ByVal value As CBySizeCounterInfo) As Integer
            ' Returns the new index. CollectionBase refuses Nothing with ArgumentNullException.
            Return List.Add(value)
        End Function
        ''' <summary>
        ''' w肵̃CfbNXԂ
        ''' </summary>
        Public Function IndexOf(ByVal value As CBySizeCounterInfo) As Integer
            ' The search relies on Object.Equals, which CBySizeCounterInfo's typed Equals does not
            ' override, so only the identical object is found.
            Return List.IndexOf(value)
        End Function
        ''' <summary>
        ''' wenvDXɃItiCAtj}
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CBySizeCounterInfo)
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' v폜B
        ''' </summary>
        Public Sub Remove(ByVal value As CBySizeCounterInfo)
            ' CollectionBase raises ArgumentException if the value is absent.
            List.Remove(value)
        End Sub
        ''' <summary>
        ''' Cf bNX̑݃tOԂB
        ''' </summary>
        Public Function Contains(ByVal value As CBySizeCounterInfo) As Boolean
            Return List.Contains(value)
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <returns>Rs[</returns>
        Public Function Copy() As CBySizeCounterInfoList
            Dim pLst As CBySizeCounterInfoList = New CBySizeCounterInfoList
            For lngCnt As Integer = 0 To Count - 1
                ' Every entry is duplicated, so the copy shares no entry objects with this list.
                pLst.Add(Me.Item(lngCnt).Copy)
            Next
            Return pLst
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CBySizeCounterInfoList) As Boolean
            'null`FbN
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then
                Return False
            Else
                For lngCnt As Integer = 0 To Count - 1
                    ' Entries are compared by position, so order matters. Two empty lists are
                    ' equal.
                    If objInfo(lngCnt).Equals(Me.Item(lngCnt)) = False Then Return False
                Next
            End If
            Return True
        End Function
        Public Function GetByType(ByVal _Type As EComSizeCode) As Int64
            Dim lngCnt As Integer
            Dim strType As String

            ' Enum.ToString returns the member name, for example In8_1_2x11 gives "In8_1_2x11",
            ' and SizeCode must equal it exactly, case included.
            strType = _Type.ToString
            For lngCnt = 0 To Count - 1
                If Me.Item(lngCnt).SizeCode.Equals(strType) Then
                    ' Only the first entry with that size code counts, even if several share it. A
                    ' Count of "42" gives 42, and a non-numeric Count throws FormatException.
                    Return Convert.ToInt64(Me.Item(lngCnt).Count)
                End If
            Next

            ' Returned when no entry has the size code, and always for an empty list.
            Return -1
        End Function
        ''' <summary>
        ''' GetByType uses these member names verbatim as SizeCode strings. Every member, Unknown
        ''' included, is matched literally, so renaming any member changes which entries are found.
        ''' </summary>
        Public Enum EComSizeCode
            A3
            B4
            A4
            B5
            A5
            B6
            A6
            Fls1
            Fls2
            Fls3
            Fls4
            Fls5
            Fls6
            In11x17
            In8_1_2x14
            In8_1_2x11
            In7_1_4x10_1_2
            In5_1_2x8_1_2
            JapanesePostCard
            Unknown
        End Enum
#End Region
    End Class
End Namespace
