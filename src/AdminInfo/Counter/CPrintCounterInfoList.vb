' Keeps an ordered, strongly typed list of print counter entries on top of CollectionBase.
' CollectionBase's internal list stores the entries, and these members cast values to and from
' CPrintCounterInfo. Copy and Equals go element by element through the entries' own Copy and
' Equals. GetByType finds one counter by matching an enum member's name against each entry's Type
' string. XmlSerializer reads and writes this collection through the Integer indexer and the
' single-argument Add.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Counter.Parameter

Namespace AdminInfo.Counter
    ''' <summary>
    ''' ҏW
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter")> _
           Public Class CPrintCounterInfoList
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
        Default Public Property Item(ByVal index As Integer) As CPrintCounterInfo
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException. The cast
                ' fails only if a different type reached the list through the untyped IList
                ' interface.
                Return CType(List.Item(index), CPrintCounterInfo)
            End Get
            Set(ByVal value As CPrintCounterInfo)
                List.Item(index) = value
            End Set
        End Property
#End Region
#Region "Method"
        ''' <summary>
        ''' NXɒǉB
        ''' </summary>
        Public Function Add(ByVal value As CPrintCounterInfo) As Integer
            ' Returns the index of the new element. CollectionBase's validation rejects Nothing
            ' with ArgumentNullException, so entries are never Nothing.
            Return List.Add(value)
        End Function
        ''' <summary>
        ''' w肵̃CfbNXԂ
        ''' </summary>
        Public Function IndexOf(ByVal value As CPrintCounterInfo) As Integer
            ' Matching is by reference. The list calls Object.Equals, which CPrintCounterInfo's
            ' typed Equals overload does not override, so a distinct entry with the same values
            ' gives -1.
            Return List.IndexOf(value)
        End Function
        ''' <summary>
        ''' wenvDXɃItiCAtj}
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CPrintCounterInfo)
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' v폜B
        ''' </summary>
        Public Sub Remove(ByVal value As CPrintCounterInfo)
            ' CollectionBase throws ArgumentException when the value is not in the list, instead
            ' of ignoring it.
            List.Remove(value)
        End Sub
        ''' <summary>
        ''' Cf bNX̑݃tOԂB
        ''' </summary>
        Public Function Contains(ByVal value As CPrintCounterInfo) As Boolean
            Return List.Contains(value)
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <returns>Rs[</returns>
        Public Function Copy() As CPrintCounterInfoList
            Dim pLst As CPrintCounterInfoList = New CPrintCounterInfoList
            For lngCnt As Integer = 0 To Count - 1
                ' Every entry is copied, so the new list holds no entry object that this list
                ' holds.
                pLst.Add(Me.Item(lngCnt).Copy)
            Next
            Return pLst
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CPrintCounterInfoList) As Boolean
            'null`FbN
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then
                Return False
            Else
                For lngCnt As Integer = 0 To Count - 1
                    ' The comparison depends on order: the same entries in a different order are
                    ' unequal. Two empty lists are equal because the loop never runs.
                    If objInfo(lngCnt).Equals(Me.Item(lngCnt)) = False Then Return False
                Next
            End If
            Return True
        End Function
        Public Function GetByType(ByVal _Type As ETotalPrintCounterType) As Int64
            Dim lngCnt As Integer
            Dim strType As String

            ' Enum.ToString gives the member name, for example FullColorTotal gives
            ' "FullColorTotal", and Type must match it exactly, including case.
            strType = _Type.ToString
            For lngCnt = 0 To Count - 1
                If Me.Item(lngCnt).Type.Equals(strType) Then
                    ' The first matching entry wins. Its Count string is parsed, so "1234" gives
                    ' 1234, and a Count that is not an integer string throws FormatException.
                    Return Convert.ToInt64(Me.Item(lngCnt).Count)
                End If
            Next

            ' -1 means no entry has the requested type, which includes the case of an empty list.
            Return -1
        End Function
        ''' <summary>
        ''' The member names double as the Type strings GetByType searches for, so renaming a member
        ''' changes which entries it finds.
        ''' </summary>
        Public Enum ETotalPrintCounterType
            BwTotal
            FullColorTotal
            BiColorTotal
            BwLarge
            FullColorLarge
            BiColorLarge
        End Enum
#End Region
    End Class
End Namespace
