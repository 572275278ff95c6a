' Holds a colour print limit as three serialized strings: whether limiting is on, whether printing
' is allowed, and the limit count. IsLimitOn, IsPrint and LimitValue are XmlIgnore views that
' convert those strings with CBool, CStr and CInt. Copy, Equals and SetDefault work on the raw
' text, and Equals skips the count while the limit is off.
Imports System.Xml.Serialization

Namespace UserAuth.Parameter
    ''' <summary>
    ''' カラープリント数の制限
    ''' </summary>
    ''' <remarks>カラープリント数の制限</remarks>
    <XmlType(TypeName:="ColorPrint")> _
    Public Class CColorPrint
        ''' <summary>
        ''' カラープリント数制限する
        ''' </summary>
        ''' <remarks>カラープリント数制限する</remarks>
        Private myLimitOn As String
        ''' <summary>
        ''' カラープリントしない/する 
        ''' </summary>
        ''' <remarks>カラープリントしない/する </remarks>
        Private myPrint As String
        ''' <summary>
        ''' カラープリントの値
        ''' </summary>
        ''' <remarks>カラープリントの値</remarks>
        Private myLimit As String
        ''' <summary>
        ''' カラープリント数制限する
        ''' </summary>
        ''' <remarks>カラープリント数制限する</remarks>
        Public Property LimitOn() As String
            Get
                Return Me.myLimitOn
            End Get
            Set(ByVal Value As String)
                Me.myLimitOn = Value
            End Set
        End Property
        ''' <summary>
        ''' カラープリントしない/する 
        ''' </summary>
        ''' <remarks>カラープリントしない/する </remarks>
        Public Property Print() As String
            Get
                Return Me.myPrint
            End Get
            Set(ByVal Value As String)
                Me.myPrint = Value
            End Set
        End Property
        ''' <summary>
        ''' カラープリントの値
        ''' </summary>
        ''' <remarks>カラープリントの値</remarks>
        Public Property Limit() As String
            Get
                Return Me.myLimit
            End Get
            Set(ByVal Value As String)
                Me.myLimit = Value
            End Set
        End Property

        Public Sub New()
            Me.myLimitOn = CStr(False)
            Me.myPrint = CStr(False)
            ' Limit starts empty here, which LimitValue reads as 0.
            Me.myLimit = ""
        End Sub

        Public Function Copy() As CColorPrint
            Dim copyData As New CColorPrint
            With copyData
                .LimitOn = Me.LimitOn
                .Print = Me.Print
                .Limit = Me.Limit
            End With
            Return copyData
        End Function

        ''' <summary>
        ''' LimitOn and Print are compared after ToLower, so "True" equals "true"; objInfo and both
        ''' strings must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CColorPrint) As Boolean
            With objInfo
                If Not Me.LimitOn.ToLower.Equals(.LimitOn.ToLower) Then
                    Return False
                End If
                If Not Me.Print.ToLower.Equals(.Print.ToLower) Then
                    Return False
                End If
                ' Reached only after LimitOn matched on both sides, so both limits are on or both
                ' are off. When off, Limit is ignored, so "10" and "" count as equal; when on,
                ' Limit must match exactly. IsLimitOn runs CBool, so LimitOn must be text CBool
                ' accepts.
                If Me.IsLimitOn Then
                    If Not Me.Limit.Equals(.Limit) Then
                        Return False
                    End If
                End If
            End With
            Return True
        End Function

        Public Sub SetDefault()
            Me.myLimitOn = CStr(False)
            Me.myPrint = CStr(False)
            Me.myLimit = ""
        End Sub

        ''' <summary>
        ''' カラープリント数制限する
        ''' </summary>
        ''' <remarks>カラープリント数制限する</remarks>
        <XmlIgnore()> Public Property IsLimitOn() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, and numeric text such as "1"; other
                ' text, including empty, throws InvalidCastException.
                Return CBool(Me.myLimitOn)
            End Get
            Set(ByVal Value As Boolean)
                Me.myLimitOn = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' カラープリントしない/する 
        ''' </summary>
        ''' <remarks>カラープリントしない/する </remarks>
        <XmlIgnore()> Public Property IsPrint() As Boolean
            Get
                Return CBool(Me.myPrint)
            End Get
            Set(ByVal Value As Boolean)
                Me.myPrint = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' カラープリントの値
        ''' </summary>
        ''' <remarks>カラープリントの値</remarks>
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
