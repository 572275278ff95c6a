' Holds a black-and-white print limit as three serialized strings: whether limiting is on, whether
' printing is allowed, and the limit count. IsLimitOn, IsPrint and LimitValue are XmlIgnore views
' that convert those strings with CBool, CStr and CInt, while Copy, Equals and SetDefault work on
' the raw text.
Imports System.Xml.Serialization

Namespace UserAuth.Parameter
    ''' <summary>
    ''' 白黒プリント数の制限
    ''' </summary>
    ''' <remarks>白黒プリント数の制限</remarks>
    <XmlType(TypeName:="BwPrint")> _
    Public Class CBwPrint
        ''' <summary>
        ''' 白黒プリント数制限する
        ''' </summary>
        ''' <remarks>白黒プリント数制限する</remarks>
        Private myLimitOn As String
        ''' <summary>
        ''' 白黒プリントしない/する 
        ''' </summary>
        ''' <remarks>白黒プリントしない/する </remarks>
        Private myPrint As String
        ''' <summary>
        ''' 白黒プリントの値
        ''' </summary>
        ''' <remarks>白黒プリントの値</remarks>
        Private myLimit As String
        ''' <summary>
        ''' 白黒プリント数制限する
        ''' </summary>
        ''' <remarks>白黒プリント数制限する</remarks>
        Public Property LimitOn() As String
            Get
                Return Me.myLimitOn
            End Get
            Set(ByVal Value As String)
                Me.myLimitOn = Value
            End Set
        End Property
        ''' <summary>
        ''' 白黒プリントしない/する 
        ''' </summary>
        ''' <remarks>白黒プリントしない/する </remarks>
        Public Property Print() As String
            Get
                Return Me.myPrint
            End Get
            Set(ByVal Value As String)
                Me.myPrint = Value
            End Set
        End Property
        ''' <summary>
        ''' 白黒プリントの値
        ''' </summary>
        ''' <remarks>白黒プリントの値</remarks>
        Public Property Limit() As String
            Get
                Return Me.myLimit
            End Get
            Set(ByVal Value As String)
                Me.myLimit = Value
            End Set
        End Property

        Public Sub New()
            ' CStr(False) stores the text "False", which CBool reads back as False; Limit starts
            ' at "0".
            Me.myLimitOn = CStr(False)
            Me.myPrint = CStr(False)
            Me.myLimit = "0"
        End Sub

        Public Function Copy() As CBwPrint
            Dim copyData As New CBwPrint
            With copyData
                .LimitOn = Me.LimitOn
                .Print = Me.Print
                .Limit = Me.Limit
            End With
            Return copyData
        End Function

        ''' <summary>
        ''' LimitOn and Print are compared after ToLower, so "True" equals "true". Limit is compared
        ''' exactly, so "0" and "" differ even though LimitValue reads 0 for both. objInfo and all
        ''' three strings must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CBwPrint) As Boolean
            With objInfo
                If Not Me.LimitOn.ToLower.Equals(.LimitOn.ToLower) Then
                    Return False
                End If
                If Not Me.Print.ToLower.Equals(.Print.ToLower) Then
                    Return False
                End If
                If Not Me.Limit.Equals(.Limit) Then
                    Return False
                End If
            End With
            Return True
        End Function

        Public Sub SetDefault()
            Me.myLimitOn = CStr(False)
            Me.myPrint = CStr(False)
            ' The constructor sets Limit to "0", but SetDefault leaves it empty. LimitValue reads
            ' 0 for both, but Equals treats the two states as different.
            Me.myLimit = ""
        End Sub

        ''' <summary>
        ''' 白黒プリント数制限する
        ''' </summary>
        ''' <remarks>白黒プリント数制限する</remarks>
        <XmlIgnore()> Public Property IsLimitOn() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, and numeric text such as "1" (True)
                ' or "0" (False); other text, including empty, throws InvalidCastException.
                Return CBool(Me.myLimitOn)
            End Get
            Set(ByVal Value As Boolean)
                Me.myLimitOn = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' 白黒プリントしない/する 
        ''' </summary>
        ''' <remarks>白黒プリントしない/する </remarks>
        <XmlIgnore()> Public Property IsPrint() As Boolean
            Get
                Return CBool(Me.myPrint)
            End Get
            Set(ByVal Value As Boolean)
                Me.myPrint = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' 白黒プリントの値
        ''' </summary>
        ''' <remarks>白黒プリントの値</remarks>
        <XmlIgnore()> Public Property LimitValue() As Integer
            Get
                ' Non-numeric text, including empty, reads as 0; numeric text goes through CInt,
                ' so "12" gives 12 and "2.6" rounds to 3.
                If IsNumeric(Me.myLimit) = False Then
                    Return 0
                End If
                Return CInt(Me.myLimit)
            End Get
            Set(ByVal Value As Integer)
                ' Stores the decimal text, so 5 becomes "5".
                Me.myLimit = CStr(Value)
            End Set
        End Property
    End Class
End Namespace
