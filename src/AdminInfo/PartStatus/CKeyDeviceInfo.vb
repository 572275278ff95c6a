' Holds one detail entry for an optional device as type, status and installed text. CKeyDeviceList
' stores these entries and uses Copy and Equals here for its list-wide copy and comparison.
Namespace AdminInfo.PartStatus
    ''' <summary>
    '''  Optional device detailed information 
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CKeyDeviceInfo

        Private myType As String = ""
        Private myStatus As String = ""
        ''' <summary>
        ''' Fields start empty, so two fresh entries compare equal.
        ''' </summary>
        Private myInstalled As String = ""

        ''' <summary>
        ''' Kind of optional device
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
        ''' Optional device operating status
        ''' </summary>
        Public Property Status() As String
            Get
                Return myStatus
            End Get
            Set(ByVal Value As String)
                myStatus = Value
            End Set
        End Property

        ''' <summary>
        ''' Mounting or attachment status 
        ''' </summary>
        Public Property Installed() As String
            Get
                Return myInstalled
            End Get
            Set(ByVal Value As String)
                myInstalled = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        Public Function Copy() As CKeyDeviceInfo

            ' Code Start 
            Dim objCKeyDeviceInfo As New CKeyDeviceInfo()

            ' Copying the strings is enough for an independent entry, since strings are immutable.
            With objCKeyDeviceInfo
                .Type = Me.Type
                .Status = Me.Status
                .Installed = Me.Installed
            End With

            Return objCKeyDeviceInfo

        End Function

        Public Function Equals(ByVal objInfo As CKeyDeviceInfo) As Boolean

            ' objInfo must not be Nothing. Comparison is ordinal per field and stops at the first
            ' difference, so Installed "1" against "0" gives False even when Type and Status
            ' match.
            With objInfo
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.Status.Equals(.Status) Then Return False
                If Not Me.Installed.Equals(.Installed) Then Return False
            End With

            Return True

        End Function
    End Class
End Namespace
