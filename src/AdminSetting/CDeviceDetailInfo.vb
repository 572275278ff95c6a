' Groups seven parts of a device's detail information into one holder and lets the set be
' duplicated or compared as a unit. Every part starts as a new instance, and each property exposes
' one part for reading or replacing. Copy and Equals go through all seven parts in the same fixed
' order and hand the work to each part's own Copy or Equals. Both methods expect every part, and
' for Equals the argument as well, to be non-Nothing.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo

Namespace AdminSetting

Public Class CDeviceDetailInfo

#Region "Declare of property"

    ''' <summary>
    ''' Because these fields start as new objects, a freshly constructed holder already has all
    ''' seven parts, so Copy and Equals can call into them without null checks; assigning Nothing
    ''' through a setter removes that guarantee.
    ''' </summary>
    Private myDeviceGeneralInfo As New CDeviceGeneralInfo
    Private myLoadingOption As New CLoadingOption
    Private myControllerInfList As New CControllerInfList
    Private mySupportFunction As New CSupportFunction
    Private mySensor As New CSensor
    Private myExtensionFunction As New CExtensionFunction
    Private mySystemConnection As New CSystemConnection

    Public Property DeviceGeneralInfo() As CDeviceGeneralInfo
        Get
            Return Me.myDeviceGeneralInfo
        End Get
        Set(ByVal Value As CDeviceGeneralInfo)
            Me.myDeviceGeneralInfo = Value
        End Set
    End Property

    Public Property LoadingOption() As CLoadingOption
        Get
            Return Me.myLoadingOption
        End Get
        Set(ByVal Value As CLoadingOption)
            Me.myLoadingOption = Value
        End Set
    End Property

    Public Property ControllerInfList() As CControllerInfList
        Get
            Return Me.myControllerInfList
        End Get
        Set(ByVal Value As CControllerInfList)
            Me.myControllerInfList = Value
        End Set
    End Property

    Public Property SupportFunction() As CSupportFunction
        Get
            Return Me.mySupportFunction
        End Get
        Set(ByVal Value As CSupportFunction)
            Me.mySupportFunction = Value
        End Set
    End Property

    Public Property Sensor() As CSensor
        Get
            Return Me.mySensor
        End Get
        Set(ByVal Value As CSensor)
            Me.mySensor = Value
        End Set
    End Property

    Public Property ExtensionFunction() As CExtensionFunction
        Get
            Return Me.myExtensionFunction
        End Get
        Set(ByVal Value As CExtensionFunction)
            Me.myExtensionFunction = Value
        End Set
    End Property

    Public Property SystemConnection() As CSystemConnection
        Get
            Return Me.mySystemConnection
        End Get
        Set(ByVal Value As CSystemConnection)
            Me.mySystemConnection = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Builds a new holder, then replaces each of its default parts with the result of the matching
    ''' part's Copy, so the duplicate holds whatever those Copy methods return and not the parts of
    ''' this instance.
    ''' </summary>
    Public Function Copy() As CDeviceDetailInfo

        Dim objNewObj As New CDeviceDetailInfo
        With objNewObj

            .DeviceGeneralInfo = Me.DeviceGeneralInfo.Copy()
            .LoadingOption = Me.LoadingOption.Copy()
            .ControllerInfList = Me.ControllerInfList.Copy()
            .SupportFunction = Me.SupportFunction.Copy()
            .Sensor = Me.Sensor.Copy()
            .ExtensionFunction = Me.ExtensionFunction.Copy()
            .SystemConnection = Me.SystemConnection.Copy()

        End With

        Return objNewObj

    End Function

    ''' <summary>
    ''' Checks the parts in declaration order and returns False at the first one whose Equals fails,
    ''' so later parts are not examined; True comes back only when all seven match. Because the
    ''' parameter is typed, this overloads Object.Equals rather than overriding it, and a call made
    ''' through an Object reference uses the inherited comparison.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CDeviceDetailInfo) As Boolean

        If (DeviceGeneralInfo.Equals(objInfo.DeviceGeneralInfo) = False) Then Return False
        If (LoadingOption.Equals(objInfo.LoadingOption) = False) Then Return False
        If (ControllerInfList.Equals(objInfo.ControllerInfList) = False) Then Return False
        If (SupportFunction.Equals(objInfo.SupportFunction) = False) Then Return False
        If (Sensor.Equals(objInfo.Sensor) = False) Then Return False
        If (ExtensionFunction.Equals(objInfo.ExtensionFunction) = False) Then Return False
        If (SystemConnection.Equals(objInfo.SystemConnection) = False) Then Return False

        Return True
    End Function

End Class
End Namespace
