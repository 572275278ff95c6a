' Holds one mode counter entry as a Type string and a Count string, both starting empty.
' CModeCounterInfoList copies and compares entries through the Copy and Equals defined here, so
' those two methods set how deep its own Copy and Equals go.
Namespace AdminInfo.Counter.Parameter
    ''' <summary>
    ''' Mode counter
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo.Counter.Parameter")> _
            Public Class CModeCounterInfo
#Region "Private Member"
        ''' <summary>
        ''' Empty-string defaults keep the receivers of the String.Equals calls in Equals from being
        ''' Nothing on a fresh instance.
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
                ' Stores any value, including Nothing, which would later make Equals throw when
                ' this entry is the receiver.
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
        ''' Returns a copy
        ''' </summary>
        ''' <returns>copy</returns>
        Public Function Copy() As CModeCounterInfo
            Dim pInfo As CModeCounterInfo
            pInfo = New CModeCounterInfo
            With pInfo
                ' Strings are immutable, so assigning them directly gives an independent entry.
                .Type = Me.Type
                .Count = Me.Count
            End With
            Return pInfo
        End Function
        ''' <summary>
        ''' Compares with another instance
        ''' </summary>
        ''' <param name="objInfo">instance to compare</param>
        ''' <returns>True:equal False:different</returns>
        Public Function Equals(ByVal objInfo As CModeCounterInfo) As Boolean
            With objInfo
                ' Ordinal, case-sensitive comparison, checked in order. A Nothing argument throws
                ' NullReferenceException.
                If Me.Type.Equals(.Type) = False Then Return False
                If Me.Count.Equals(.Count) = False Then Return False
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
