' Holds one per-size counter entry as four strings: an index, a size code, a paper type and a
' count. CBySizeCounterInfoList searches these entries by SizeCode and converts Count to a 64-bit
' integer, so Count is expected to hold an integer there. Copy makes a new entry with the same
' four values, and Equals compares them in the same order.
Namespace AdminInfo.Counter.Parameter
    ''' <summary>
    ''' ҏW
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter.Parameter")> _
            Public Class CBySizeCounterInfo
#Region "Private Member"
        ''' <summary>
        ''' All four fields start as empty strings, so the receiver side of each String.Equals in
        ''' Equals is never Nothing unless a setter assigns Nothing.
        ''' </summary>
        Private myIndex As String = ""
        Private mySizeCode As String = ""
        Private myPaperType As String = ""
        ''' <summary>
        ''' Kept as text. It becomes a number only when CBySizeCounterInfoList.GetByType parses it.
        ''' </summary>
        Private myCount As String = ""
#End Region
#Region "Property"
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal strvalue As String)
                ' Setters store the value as given, with no format check on SizeCode or Count.
                myIndex = strvalue
            End Set
        End Property
        Public Property SizeCode() As String
            Get
                Return mySizeCode
            End Get
            Set(ByVal strvalue As String)
                mySizeCode = strvalue
            End Set
        End Property
        Public Property PaperType() As String
            Get
                Return myPaperType
            End Get
            Set(ByVal strvalue As String)
                myPaperType = strvalue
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
        Public Function Copy() As CBySizeCounterInfo
            Dim pInfo As CBySizeCounterInfo
            pInfo = New CBySizeCounterInfo
            With pInfo
                ' Assigning the strings directly is enough because strings are immutable, so no
                ' later change can pass between the two entries.
                .Index = Me.Index
                .SizeCode = Me.SizeCode
                .PaperType = Me.PaperType
                .Count = Me.Count
            End With
            Return pInfo
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CBySizeCounterInfo) As Boolean
            With objInfo
                ' Ordinal, case-sensitive comparison that stops at the first difference. A Nothing
                ' argument throws NullReferenceException here instead of returning False.
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.SizeCode.Equals(.SizeCode) = False Then Return False
                If Me.PaperType.Equals(.PaperType) = False Then Return False
                If Me.Count.Equals(.Count) = False Then Return False
            End With
            ' Reached only when Index, SizeCode, PaperType and Count all match.
            Return True
        End Function
#End Region
    End Class
End Namespace
