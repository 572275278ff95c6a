' Holds one copy counter entry as a Type string and a Count string, both starting empty. Copy
' returns a new entry with the same two values, and Equals compares Type and then Count by ordinal
' string equality.
Namespace AdminInfo.Counter.Parameter
    ''' <summary>
    ''' ҏW
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter.Parameter")> _
            Public Class CCopyCounterInfo
#Region "Private Member"
        ''' <summary>
        ''' Empty-string defaults keep the String.Equals receivers in Equals non-Nothing until a
        ''' setter assigns Nothing.
        ''' </summary>
        Private myType As String = ""
        Private myCount As String = ""
#End Region
#Region "Property"
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal strvalue As String)
                ' Stored as given, with no validation.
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
        Public Function Copy() As CCopyCounterInfo
            Dim pInfo As CCopyCounterInfo
            pInfo = New CCopyCounterInfo
            With pInfo
                ' Direct assignment is enough because both members are immutable strings.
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
        Public Function Equals(ByVal objInfo As CCopyCounterInfo) As Boolean
            With objInfo
                ' Case-sensitive and stops at the first mismatch. A Nothing argument throws
                ' NullReferenceException rather than returning False.
                If Me.Type.Equals(.Type) = False Then Return False
                If Me.Count.Equals(.Count) = False Then Return False
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
