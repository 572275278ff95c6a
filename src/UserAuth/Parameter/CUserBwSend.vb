' Holds a user's send permission, a limit switch and a limit value as strings serialized to XML.
' The two switches hold Boolean text such as "True" or "False", not "On"/"Off". IsSend and
' IsLimitOn convert that text with CBool and CStr and are excluded from XML. Equals compares all
' three strings exactly, so two values that IsSend reads alike can still be unequal.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CUserBwSend

        Private mySend As String
        Private myLimitOn As String
        Private myLimit As String

#Region "Property"
        Public Property Send() As String
            Get
                Return mySend
            End Get
            Set(ByVal Value As String)
                mySend = Value
            End Set
        End Property

        Public Property LimitOn() As String
            Get
                Return myLimitOn
            End Get
            Set(ByVal Value As String)
                myLimitOn = Value
            End Set
        End Property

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
            Me.mySend = "False"
            Me.myLimitOn = "False"
            ' The limit starts as an empty string, unlike the "0" default in CUserBoxLimit.
            Me.myLimit = ""
        End Sub
#End Region

#Region "Copy"
        Public Function Copy() As CUserBwSend
            Dim obj As New CUserBwSend
            With obj
                .Send = Me.Send
                .LimitOn = Me.LimitOn
                .Limit = Me.Limit
            End With
            Copy = obj
        End Function
#End Region

#Region "Equals"
        Public Function Equals(ByVal objInfo As CUserBwSend) As Boolean
            Dim wObj As CUserBwSend = objInfo
            ' String.Equals is case-sensitive, so "False" and "false" are unequal here even though
            ' IsSend reads both as False; objInfo must not be Nothing.
            If Not Me.Send.Equals(wObj.Send) Then
                Equals = False
            ElseIf Not Me.LimitOn.Equals(wObj.LimitOn) Then
                Equals = False
            ElseIf Not Me.Limit.Equals(wObj.Limit) Then
                Equals = False
            Else
                wObj = Nothing
                Equals = True
            End If
        End Function
#End Region

#Region "SetDefault"
        Public Sub SetDefault()
            ' CStr(False) yields "False", the same text the constructor sets.
            Me.mySend = CStr(False)
            Me.myLimitOn = CStr(False)
            Me.myLimit = ""
        End Sub
#End Region

#Region " Addition Property"
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsSend() As Boolean
            Get
                ' CBool accepts "True"/"False" in any case and numeric text ("0" is False); text
                ' such as "On" or "" throws InvalidCastException.
                IsSend = CBool(Me.mySend)
            End Get
            Set(ByVal Value As Boolean)
                Me.mySend = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsLimitOn() As Boolean
            Get
                ' Converts like IsSend, so an XML value of "Off" would throw here rather than read
                ' as False.
                IsLimitOn = CBool(Me.myLimitOn)
            End Get
            Set(ByVal Value As Boolean)
                Me.myLimitOn = CStr(Value)
            End Set
        End Property
#End Region

    End Class
End Namespace
