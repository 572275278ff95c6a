' Holds a per-user box limit as two strings that are serialized to XML: an on/off flag and a limit
' number. IsLimitOn and LimitValue read and write the same two backing fields but are excluded
' from XML, so only the string forms are stored. The constructor and SetDefault both put the
' object in the disabled state, "Off" with limit "0". Copy returns a new object holding the same
' two strings.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter
    <System.Xml.Serialization.XmlType(TypeName:="UserBoxLimit")> _
    Public Class CUserBoxLimit
        Private myLimitOn As String
        Private myLimit As String

#Region "Property"
        ''' <summary>
        ''' Holds "On" or "Off" text; IsLimitOn treats any value other than "Off" as enabled.
        ''' </summary>
        Public Property LimitOn() As String
            Get
                Return myLimitOn
            End Get
            Set(ByVal Value As String)
                myLimitOn = Value
            End Set
        End Property

        ''' <summary>
        ''' Limit number kept as text; LimitValue is its integer view.
        ''' </summary>
        Public Property Limit() As String
            Get
                Return myLimit
            End Get
            Set(ByVal Value As String)
                myLimit = Value
            End Set
        End Property
#End Region

#Region "Constructor"
        Public Sub New()
            Me.myLimitOn = "Off"
            Me.myLimit = "0"
        End Sub
#End Region

#Region "Copy"

        ''' <summary>
        ''' Make a copy of object.
        ''' </summary>
        ''' <returns>Returns CUserBoxLimit object.</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CUserBoxLimit
            ' Both fields are strings and strings are immutable, so the copy shares no mutable
            ' state with this object.
            Dim obj As New CUserBoxLimit
            With obj
                .LimitOn = Me.LimitOn
                .Limit = Me.Limit
            End With
            Copy = obj
        End Function
#End Region

#Region "Equals"
        Public Function Equals(ByVal objInfo As CUserBoxLimit) As Boolean
            Dim wObj As CUserBoxLimit = objInfo

            ' LimitOn is compared ignoring case, and both must also agree on IsLimitOn. Limit is
            ' compared only when IsLimitOn is True, so two disabled limits are equal whatever
            ' their Limit text. objInfo must not be Nothing.
            If Me.LimitOn.ToLower.Equals(wObj.LimitOn.ToLower) = False OrElse Me.IsLimitOn <> wObj.IsLimitOn Then
                Equals = False
            ElseIf Me.IsLimitOn = True Then
                ' Limit is compared as exact text, so "5" and "05" differ here even though
                ' LimitValue reads both as 5.
                If Me.Limit.Equals(wObj.Limit) = False Then
                    Equals = False
                Else
                    wObj = Nothing
                    Equals = True
                End If
            Else
                wObj = Nothing
                Equals = True
            End If
        End Function
#End Region

#Region "SetDefault"
        Public Sub SetDefault()
            Me.myLimitOn = "Off"
            Me.myLimit = "0"
        End Sub
#End Region

#Region " Addition Property"
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsLimitOn() As Boolean
            Get
                ' A Nothing field compares as an empty string in VB, so it too reads as enabled.
                If Me.myLimitOn = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    ' The setter writes only "On" or "Off", so a value written through IsLimitOn
                    ' always passes the ToLower check in Equals against another such value.
                    Me.myLimitOn = "On"
                Else
                    Me.myLimitOn = "Off"
                End If
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property LimitValue() As Integer
            Get
                ' Text that is not numeric, such as "" or "abc", yields 0; numeric text beyond
                ' Integer range passes IsNumeric and makes CInt throw an OverflowException.
                If IsNumeric(Me.myLimit) = False Then
                    Return 0
                Else
                    ' CInt rounds fractional text to even: "2.5" gives 2 and "3.5" gives 4.
                    Return CInt(Me.myLimit)
                End If

            End Get
            Set(ByVal Value As Integer)
                Me.myLimit = CStr(Value)
            End Set
        End Property
#End Region

    End Class
End Namespace
