' Keeps an ordered, strongly typed list of total counter entries, where CollectionBase stores the
' objects and each member casts to CTotalCounterInfo. Copy duplicates every entry through its own
' Copy, and Equals requires equal counts and equal entries at every index. GetByType turns an
' ETotalCounterType2 member into its name, finds the first entry with that Type and parses its
' Count to Int64. XmlSerializer handles the collection through the Integer indexer and the
' single-argument Add.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.Parameter

Namespace AdminInfo.Counter
    ''' <summary>
    ''' ҏW
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter")> _
           Public Class CTotalCounterInfoList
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
        Default Public Property Item(ByVal index As Integer) As CTotalCounterInfo
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException.
                Return CType(List.Item(index), CTotalCounterInfo)
            End Get
            Set(ByVal value As CTotalCounterInfo)
                List.Item(index) = value
            End Set
        End Property
#End Region
#Region "Method"
        ''' <summary>
        ''' NXɒǉB
        ''' </summary>
        Public Function Add(ByVal value As CTotalCounterInfo) As Integer
            ' Gives back the new entry's index. Nothing is rejected by CollectionBase with
            ' ArgumentNullException.
            Return List.Add(value)
        End Function
        ''' <summary>
        ''' w肵̃CfbNXԂ
        ''' </summary>
        Public Function IndexOf(ByVal value As CTotalCounterInfo) As Integer
            ' The lookup uses Object.Equals, and CTotalCounterInfo's typed Equals is not an
            ' override, so only the same object reference is found.
            Return List.IndexOf(value)
        End Function
        ''' <summary>
        ''' wenvDXɃItiCAtj}
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CTotalCounterInfo)
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' v폜B
        ''' </summary>
        Public Sub Remove(ByVal value As CTotalCounterInfo)
            ' Throws ArgumentException, from CollectionBase, if the value is not in the list.
            List.Remove(value)
        End Sub
        ''' <summary>
        ''' Cf bNX̑݃tOԂB
        ''' </summary>
        Public Function Contains(ByVal value As CTotalCounterInfo) As Boolean
            Return List.Contains(value)
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <returns>Rs[</returns>
        Public Function Copy() As CTotalCounterInfoList
            Dim pLst As CTotalCounterInfoList = New CTotalCounterInfoList
            For lngCnt As Integer = 0 To Count - 1
                ' Copies entries one by one, so the new list shares no entry objects with this
                ' one.
                pLst.Add(Me.Item(lngCnt).Copy)
            Next
            Return pLst
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CTotalCounterInfoList) As Boolean
            'null`FbN
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then
                Return False
            Else
                For lngCnt As Integer = 0 To Count - 1
                    ' Compares in order, entry i with entry i. Two empty lists are equal.
                    If objInfo(lngCnt).Equals(Me.Item(lngCnt)) = False Then Return False
                Next
            End If
            Return True
        End Function
        Public Function GetByType(ByVal _Type As ETotalCounterType2) As Int64
            Dim lngCnt As Integer
            Dim strType As String

            ' For example, DuplexTotal becomes "DuplexTotal", which must equal an entry's Type
            ' exactly, case included.
            strType = _Type.ToString
            For lngCnt = 0 To Count - 1
                If Me.Item(lngCnt).Type.Equals(strType) Then
                    ' Only the first matching entry counts. A Count such as "250" gives 250, and a
                    ' non-numeric Count throws FormatException.
                    Return Convert.ToInt64(Me.Item(lngCnt).Count)
                End If
            Next

            ' Signals that no entry has this type. An empty list always ends here.
            Return -1
        End Function
        ''' <summary>
        ''' Renaming a member changes the Type string GetByType looks for.
        ''' </summary>
        Public Enum ETotalCounterType2
            Total
            DuplexTotal
            Document
            Paper
            TotalLarge
        End Enum
#End Region
    End Class
End Namespace
