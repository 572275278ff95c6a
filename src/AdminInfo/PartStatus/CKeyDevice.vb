' Describes an optional device by its type, status and installed text, plus a CKeyDeviceList of
' detail entries. Copy and Equals handle the strings directly. They pass the nested list to
' CKeyDeviceList.Copy and Equals, which in turn work entry by entry through CKeyDeviceInfo.
Namespace AdminInfo.PartStatus

    ''' <summary>
    ''' Information about the additional device .
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CKeyDevice

        Private myType As String = ""
        Private myStatus As String = ""
        Private myInstalled As String = ""
        ''' <summary>
        ''' Starts as an empty list, so Copy and Equals can call into it. When both sides hold empty
        ''' lists, the list check passes.
        ''' </summary>
        Private myKeyDeviceList As New CKeyDeviceList

        ''' <summary>
        '''    Add-on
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
        '''  Availability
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

        ''' <summary>
        '''  option Information
        ''' </summary>
        Public Property KeyDeviceList() As CKeyDeviceList
            Get
                Return myKeyDeviceList
            End Get
            Set(ByVal Value As CKeyDeviceList)
                myKeyDeviceList = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        Public Function Copy() As CKeyDevice

            ' Code Start 
            Dim objCKeyDevice As New CKeyDevice()

            With objCKeyDevice
                .Type = Me.Type
                .Status = Me.Status
                .Installed = Me.Installed
                ' The nested list is copied entry by entry, so entries of the copy can change
                ' without affecting this object.
                .KeyDeviceList = Me.KeyDeviceList.Copy()
            End With

            Return objCKeyDevice

        End Function

        Public Function Equals(ByVal objInfo As CKeyDevice) As Boolean

            ' objInfo must not be Nothing. The nested list comparison needs the same count and
            ' equal entries at each position, so the same entries in another order make the
            ' devices unequal.
            With objInfo
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.Status.Equals(.Status) Then Return False
                If Not Me.Installed.Equals(.Installed) Then Return False
                If Not Me.KeyDeviceList.Equals(.KeyDeviceList) Then Return False
            End With

            Return True

        End Function
    End Class
End Namespace
