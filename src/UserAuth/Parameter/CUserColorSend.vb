' Holds a single send flag for colour output as Boolean text serialized to XML under the type name
' UserColorSend. IsSend converts it with CBool and CStr and is excluded from XML. Equals compares
' the text ignoring case.
Namespace UserAuth.Parameter
    <System.Xml.Serialization.XmlType(TypeName:="UserColorSend")> _
    Public Class CUserColorSend
        Private mySend As String

#Region "Property"
        Public Property Send() As String
            Get
                Return mySend
            End Get
            Set(ByVal Value As String)
                mySend = Value
            End Set
        End Property
#End Region

#Region "Constructor"
        Public Sub New()
            Me.mySend = "False"
        End Sub
#End Region

#Region "Copy"
        ''' <summary>
        ''' Make a copy of object.
        ''' </summary>
        ''' <returns>Returns CUserColorSend object.</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CUserColorSend
            Dim obj As New CUserColorSend
            With obj
                .Send = Me.Send
            End With
            Copy = obj
        End Function
#End Region

#Region "Equals"
        Public Function Equals(ByVal objInfo As CUserColorSend) As Boolean
            Dim wObj As CUserColorSend = objInfo
            ' Lower-casing both sides makes "True" and "true" equal, unlike the exact comparison
            ' in CUserBwSend.Equals; either Send being Nothing throws.
            If Me.Send.ToLower.Equals(wObj.Send.ToLower) = False Then
                Equals = False
            Else
                wObj = Nothing
                Equals = True
            End If
        End Function
#End Region

#Region "SetDefault"
        Public Sub SetDefault()
            Me.mySend = CStr(False)
        End Sub
#End Region

#Region " Addition Property"

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsSend() As Boolean
            Get
                ' CBool throws on text that is neither a Boolean word nor a number.
                IsSend = CBool(Me.mySend)
            End Get
            Set(ByVal Value As Boolean)
                Me.mySend = CStr(Value)
            End Set
        End Property
#End Region

    End Class
End Namespace
