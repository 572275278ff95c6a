' Describes NPrinter entries for XML serialization, along with a list that holds them. Each entry
' keeps Index, Name and Number as strings. NumberValue gives an Integer view of Number and falls
' back to 0 for non-numeric text. The list copies and compares entries by position and can find an
' entry by its Index string.
Namespace AdminSetting.Network.Parameter

    <System.Xml.Serialization.XmlType(TypeName:="NPrinter")> _
    Public Class CNPrinter
        Private myIndex As String = ""
        Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal value As String)
                myIndex = value
            End Set
        End Property
        Private myName As String = ""
        Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal value As String)
                myName = value
            End Set
        End Property

        ''' <summary>
        ''' NumberValue and Number share this one field, which defaults to "0".
        ''' </summary>
        Private myNumber As String = "0"
        <System.Xml.Serialization.XmlIgnore()> _
        Property NumberValue() As Integer
            Get
                ' The IsNumeric guard turns text like "abc" into 0 instead of an exception.
                ' Numeric text converts implicitly, so "12" gives 12. Fractional text passes the
                ' guard and is rounded by the Integer conversion. Text too large for Integer
                ' throws OverflowException.
                If IsNumeric(myNumber) = False Then Return 0
                Return myNumber
            End Get
            Set(ByVal value As Integer)
                ' Stores the decimal text, so setting 7 stores "7".
                myNumber = value
            End Set
        End Property
        Property Number() As String
            Get
                Return myNumber
            End Get
            Set(ByVal value As String)
                myNumber = value
            End Set
        End Property


        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the raw Number text, not NumberValue, so non-numeric text survives the copy.
        ''' </summary>
        Public Function Copy() As CNPrinter
            Dim ret As New CNPrinter
            With ret
                .Index = Me.Index
                .Name = Me.Name
                .Number = Me.Number
            End With
            Return ret

        End Function

        ''' <summary>
        ''' Number is compared as text, so "07" and "7" are unequal even though NumberValue gives 7
        ''' for both. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNPrinter) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.Name.Equals(.Name) = False Then Return False
                If Me.Number.Equals(.Number) = False Then Return False
            End With
            Return True

        End Function
    End Class

    <System.Xml.Serialization.XmlType(TypeName:="NPrinterList")> _
    Public Class CNPrinterList
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As CNPrinter
            Get
                ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException.
                Return CType(Me.List.Item(index), CNPrinter)
            End Get
            Set(ByVal Value As CNPrinter)
                Me.List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the zero-based position. CollectionBase rejects Nothing with
        ''' ArgumentNullException.
        ''' </summary>
        Public Function Add(ByVal value As CNPrinter) As Integer
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' Matching is by reference, because CNPrinter only overloads Equals. Remove throws
        ''' ArgumentException for an entry that is not in the list.
        ''' </summary>
        Public Function IndexOf(ByVal value As CNPrinter) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CNPrinter)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CNPrinter)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CNPrinter) As Boolean
            Return Me.List.Contains(value)
        End Function

        ''' <summary>
        ''' Builds a new list holding a Copy of each entry in the same order.
        ''' </summary>
        Public Function Copy() As CNPrinterList
            Dim ret As New CNPrinterList
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ret.Add(Me.Item(i).Copy)
            Next
            Return ret

        End Function

        ''' <summary>
        ''' Nothing or a different Count gives False. After that, entries are compared by position.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNPrinterList) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False
            Dim i As Integer
            For i = 0 To Count - 1
                If objInfo.Item(i).Equals(Item(i)) = False Then Return False
            Next
            Return True

        End Function
        ''' <summary>
        ''' Searches linearly for the Index string key, not the list position, using VB's =
        ''' operator. The first match wins when keys repeat. Nothing is returned when no entry
        ''' matches, so callers must check the result.
        ''' </summary>
        Public Function GetItemByIndex(ByVal _Index As String) As CNPrinter
            Dim i As Integer
            For i = 0 To Count - 1
                If Me.Item(i).Index = _Index Then Return Me.Item(i)
            Next
            Return Nothing
        End Function
    End Class
End Namespace
