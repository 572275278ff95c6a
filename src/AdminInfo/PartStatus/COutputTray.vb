' Records an output tray as two text fields, type and status, and offers Copy and Equals over
' both. COutputTrayStatusList collects these trays and relies on both methods.
Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' Discharge tray 
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class COutputTray

        Private myType As String = ""
        Private myStatus As String = ""

        ''' <summary>
        ''' Exhaust Type of eject tray
        ''' </summary>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        ''' <summary>
        ''' Discharge tray status
        ''' </summary>
        Public Property Status() As String
            Get
                Return myStatus
            End Get
            Set(ByVal Value As String)
                myStatus = Value
            End Set
        End Property


        Public Sub New()
            MyBase.New()
        End Sub

        Public Function Copy() As COutputTray

            ' Code Start 
            Dim objCOutputTray As New COutputTray()

            ' Both fields are strings, so the copy is fully independent of this object.
            With objCOutputTray
                .Type = Me.Type
                .Status = Me.Status
            End With

            Return objCOutputTray

        End Function

        Public Function Equals(ByVal objInfo As COutputTray) As Boolean

            ' objInfo must not be Nothing. Type is checked before Status, and an ordinal mismatch
            ' in either returns False.
            With objInfo
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.Status.Equals(.Status) Then Return False
            End With

            Return True

        End Function
    End Class
End Namespace
