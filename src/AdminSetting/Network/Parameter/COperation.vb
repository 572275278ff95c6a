' Describes which print operations are switched on, as XML-serializable COperation entries held in
' a COperationList. Each entry pairs an Index key and an operation Type string with Enable text,
' and IsEnable gives a Boolean view of that text. The list deep-copies entries and compares them
' by position. It also offers lookups by Type or by Index, each returning the first match or
' Nothing.
Namespace AdminSetting.Network.Parameter

    <System.Xml.Serialization.XmlType(TypeName:="Operation")> _
    Public Class COperation
        Private myIndex As String = ""
        Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal value As String)
                myIndex = value
            End Set
        End Property
        ''' <summary>
        ''' Starts empty. The constants below name six operation types, but the setter does not
        ''' check values against them.
        ''' </summary>
        Private myType As String = ""
        Public Const OperationType_PrintJob As String = "PrintJob"
        Public Const OperationType_ValidateJob As String = "ValidateJob"
        Public Const OperationType_CancelJob As String = "CancelJob"
        Public Const OperationType_GetJobAttributes As String = "GetJobAttributes"
        Public Const OperationType_GetJobs As String = "GetJobs"
        Public Const OperationType_GetPrinterAttributes As String = "GetPrinterAttributes"
        Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property
        ''' <summary>
        ''' IsEnable and Enable share this field, which defaults to "False".
        ''' </summary>
        Private myEnable As String = Boolean.FalseString
        Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property


        <System.Xml.Serialization.XmlIgnore()> _
        Property IsEnable() As Boolean
            Get
                ' Implicit String-to-Boolean conversion. Text that is neither Boolean nor numeric
                ' throws InvalidCastException.
                Return myEnable
            End Get
            Set(ByVal value As Boolean)
                ' Storing a Boolean writes "True" or "False".
                myEnable = value
            End Set
        End Property

        Public Sub New()
        End Sub

        ''' <summary>
        ''' All three fields are immutable strings, so assigning them gives an independent copy.
        ''' </summary>
        Public Function Copy() As COperation
            Dim ret As New COperation
            With ret
                .Index = Me.Index
                .Type = Me.Type
                .Enable = Me.Enable
            End With
            Return ret

        End Function

        ''' <summary>
        ''' Compares the stored text with ordinal String.Equals rather than comparing Boolean
        ''' meaning. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COperation) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.Type.Equals(.Type) = False Then Return False
                If Me.Enable.Equals(.Enable) = False Then Return False
            End With
            Return True

        End Function
    End Class

    <System.Xml.Serialization.XmlType(TypeName:="OperationList")> _
    Public Class COperationList
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As COperation
            Get
                ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException.
                Return CType(Me.List.Item(index), COperation)
            End Get
            Set(ByVal Value As COperation)
                Me.List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the zero-based position. CollectionBase rejects Nothing with
        ''' ArgumentNullException.
        ''' </summary>
        Public Function Add(ByVal value As COperation) As Integer
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Contains and Remove match by reference, because COperation only overloads
        ''' Equals. Remove throws ArgumentException for an entry that is not in the list.
        ''' </summary>
        Public Function IndexOf(ByVal value As COperation) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As COperation)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As COperation)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As COperation) As Boolean
            Return Me.List.Contains(value)
        End Function

        ''' <summary>
        ''' Builds a new list holding a Copy of each entry in the same order.
        ''' </summary>
        Public Function Copy() As COperationList
            Dim ret As New COperationList
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ret.Add(Me.Item(i).Copy)
            Next
            Return ret

        End Function

        ''' <summary>
        ''' Nothing or a different Count gives False. After that, entries are compared by position,
        ''' so [PrintJob, GetJobs] and [GetJobs, PrintJob] are unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COperationList) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False
            Dim i As Integer
            For i = 0 To Count - 1
                If objInfo.Item(i).Equals(Item(i)) = False Then Return False
            Next
            Return True

        End Function
        ''' <summary>
        ''' Searches linearly, comparing Type with VB's = operator. If two entries share a Type,
        ''' only the first is ever returned. The result is Nothing when no entry matches, so callers
        ''' must check it.
        ''' </summary>
        Public Function GetItemByType(ByVal _Type As String) As COperation
            Dim i As Integer
            For i = 0 To Count - 1
                If Me.Item(i).Type = _Type Then Return Me.Item(i)
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' Same linear, first-match search, keyed on the Index string rather than the list
        ''' position. The result is Nothing when no entry matches.
        ''' </summary>
        Public Function GetItemByIndex(ByVal _Index As String) As COperation
            Dim i As Integer
            For i = 0 To Count - 1
                If Me.Item(i).Index = _Index Then Return Me.Item(i)
            Next
            Return Nothing
        End Function
    End Class
End Namespace
