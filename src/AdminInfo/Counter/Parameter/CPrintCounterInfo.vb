' Holds one print counter entry as a Type string and a Count string, both starting empty.
' CPrintCounterInfoList.GetByType matches Type against ETotalPrintCounterType member names and
' parses Count to Int64, so Count is expected to hold an integer there. Copy and Equals work on
' the two strings.
Namespace AdminInfo.Counter.Parameter
    ''' <summary>
    ''' ҏW
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter.Parameter")> _
            Public Class CPrintCounterInfo
#Region "Private Member"
        ''' <summary>
        ''' Compared with the enum member name in CPrintCounterInfoList.GetByType, exactly and
        ''' case-sensitively.
        ''' </summary>
        Private myType As String = ""
        ''' <summary>
        ''' Kept as text. A value that is not an integer string makes GetByType throw
        ''' FormatException for this entry.
        ''' </summary>
        Private myCount As String = ""
#End Region
#Region "Property"
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal strvalue As String)
                myType = strvalue
            End Set
        End Property
        Public Property Count() As String
            Get
                Return myCount
            End Get
            Set(ByVal strvalue As String)
                myCount = strvalue
            End Set
        End Property
#End Region
#Region "Constructor"
        ''' <summary>
        ''' constructor
        ''' </summary>
        Public Sub New()
            ' do nothing
        End Sub
#End Region
#Region "Method"
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <returns>Rs[</returns>
        Public Function Copy() As CPrintCounterInfo
            Dim pInfo As CPrintCounterInfo
            pInfo = New CPrintCounterInfo
            With pInfo
                ' Direct assignment gives an independent entry because strings are immutable.
                .Type = Me.Type
                .Count = Me.Count
            End With
            Return pInfo
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CPrintCounterInfo) As Boolean
            With objInfo
                ' Ordinal, case-sensitive comparison that stops at the first mismatch. A Nothing
                ' argument throws NullReferenceException.
                If Me.Type.Equals(.Type) = False Then Return False
                If Me.Count.Equals(.Count) = False Then Return False
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
