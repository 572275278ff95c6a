' Holds a device's option settings as a serializable data object whose XML type name is Option.
' Seven properties (Hdd, Memory, Duplex, Adf, InputUnit, OutputUnit and EnableCardType) are
' objects from the Parameter namespace. Each is created eagerly and cloned or compared through its
' own Copy and Equals. The other seven properties are plain strings that start empty. Copy and
' Equals both cover all fourteen in declaration order, so a new property has to be added to both
' to take part.
Imports System
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo
''' <summary>
''' Option    <br>
''' ê∂ê¨åπ : CLoadingOption.XSD
''' </summary>
<XmlType(TypeName:="Option")> _
Public Class CLoadingOption

    ''' <summary>HDD</summary>
    Public Property Hdd() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CHdd
        Get
            Return myHdd
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CHdd)
            myHdd = Value
        End Set
    End Property
    ''' <summary>
    ''' Created eagerly because Copy and Equals call into it; assigning Nothing through the setter
    ''' makes both of them throw a NullReferenceException. The same applies to the other Parameter
    ''' objects in this class.
    ''' </summary>
    Private myHdd As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CHdd

    ''' <summary>ÉÅÉÇÉä</summary>
    Public Property Memory() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CMemory
        Get
            Return myMemory
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CMemory)
            myMemory = Value
        End Set
    End Property
    Private myMemory As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CMemory

    ''' <summary>óºñ {Çf</summary>
    Public Property Duplex() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CDuplex
        Get
            Return myDuplex
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CDuplex)
            myDuplex = Value
        End Set
    End Property
    Private myDuplex As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CDuplex

    ''' <summary>ADF</summary>
    Public Property Adf() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CAdf
        Get
            Return myAdf
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CAdf)
            myAdf = Value
        End Set
    End Property
    Private myAdf As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CAdf

    ''' <summary>ì¸óÕí íˆ</summary>
    <System.Xml.Serialization.XmlElement(ElementName:="Input")> _
    Public Property InputUnit() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CInputUnit
        Get
            Return myInputUnit
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CInputUnit)
            myInputUnit = Value
        End Set
    End Property
    ''' <summary>
    ''' The XmlElement attribute on the property serializes this part as the element Input rather
    ''' than InputUnit, and OutputUnit likewise maps to Output. XML read or written for this class
    ''' must use those names.
    ''' </summary>
    Private myInputUnit As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CInputUnit

    ''' <summary>èoóÕí íˆ</summary>
    <System.Xml.Serialization.XmlElement(ElementName:="Output")> _
    Public Property OutputUnit() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.COutputUnit
        Get
            Return myOutputUnit
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.COutputUnit)
            myOutputUnit = Value
        End Set
    End Property
    Private myOutputUnit As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.COutputUnit

    ''' <summary>KMRDS</summary>
    Public Property Kmrds() As String
        Get
            Return myKmrds
        End Get
        Set(ByVal Value As String)
            myKmrds = Value
        End Set
    End Property
    ''' <summary>
    ''' Empty default matters because Equals calls .Equals on this instance's strings. One set to
    ''' Nothing makes Equals throw, whereas Nothing only on the compared object gives False.
    ''' </summary>
    Private myKmrds As String = ""

    ''' <summary>äOïîÉgÉâÉbÉLÉìÉOä«óùëïíu</summary>
    Public Property ExternalTrackManagementDevice() As String
        Get
            Return myExternalTrackManagementDevice
        End Get
        Set(ByVal Value As String)
            myExternalTrackManagementDevice = Value
        End Set
    End Property
    Private myExternalTrackManagementDevice As String = ""

    ''' <summary>í¥ïπéüë ÉJÉEÉìÉ^</summary>
    Public Property KeyCounter() As String
        Get
            Return myKeyCounter
        End Get
        Set(ByVal Value As String)
            myKeyCounter = Value
        End Set
    End Property
    Private myKeyCounter As String = ""

    ''' <summary>ÉJÅ[ÉhîFèÿëïíu</summary>
    Public Property CardAuthenticationDevice() As String
        Get
            Return myCardAuthenticationDevice
        End Get
        Set(ByVal Value As String)
            myCardAuthenticationDevice = Value
        End Set
    End Property
    Private myCardAuthenticationDevice As String = ""

    ''' <summary>ê∂ëÃîFèÿëïíu</summary>
    Public Property BiometricAuthenticationDevice() As String
        Get
            Return myBiometricAuthenticationDevice
        End Get
        Set(ByVal Value As String)
            myBiometricAuthenticationDevice = Value
        End Set
    End Property
    Private myBiometricAuthenticationDevice As String = ""

    ''' <summary>Loadable Device</summary>
    Public Property LoadableDevice() As String
        Get
            Return myLoadableDevice
        End Get
        Set(ByVal Value As String)
            myLoadableDevice = Value
        End Set
    End Property
    Private myLoadableDevice As String = ""

    ''' <summary>Enable Card Type</summary>
    <System.Xml.Serialization.XmlElement(ElementName:="EnableCardType")> _
    Public Property EnableCardType() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CEnableCardType
        Get
            Return myEnableCardType
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CEnableCardType)
            myEnableCardType = Value
        End Set
    End Property
    ''' <summary>
    ''' The XmlElement attribute on this property names the element EnableCardType, the same as the
    ''' property, so it leaves the XML name unchanged. Unlike the strings around it, this is a
    ''' Parameter object cloned and compared through its own methods.
    ''' </summary>
    Private myEnableCardType As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter.CEnableCardType

    ''' <summary>ê∂ëÃîFèÿëïíuÇÃå¯â ÉfÅ[É^ÇP</summary>
    Public Property BiometricAuthDeviceType() As String
        Get
            Return myBiometricAuthDeviceType
        End Get
        Set(ByVal Value As String)
            myBiometricAuthDeviceType = Value
        End Set
    End Property
    Private myBiometricAuthDeviceType As String = ""


    ''' <summary>
    ''' ÉRÉsÅ[<br>
    ''' </summary>
    ''' <returns>ÉRÉsÅ[ï‘åps</returns>
    Public Function Copy() As CLoadingOption

        ' Starts from a fresh instance and replaces its eager defaults. The seven Parameter
        ' objects become the results of their own Copy, not this instance's references. The seven
        ' strings are assigned directly, since strings are immutable. Any Parameter property set
        ' to Nothing makes this throw.
        Dim obj As New CLoadingOption
        With obj
            .Hdd = Me.Hdd.Copy
            .Memory = Me.Memory.Copy
            .Duplex = Me.Duplex.Copy
            .Adf = Me.Adf.Copy
            .InputUnit = Me.InputUnit.Copy
            .OutputUnit = Me.OutputUnit.Copy
            .Kmrds = Me.Kmrds
            .ExternalTrackManagementDevice = Me.ExternalTrackManagementDevice
            .KeyCounter = Me.KeyCounter
            .CardAuthenticationDevice = Me.CardAuthenticationDevice
            .BiometricAuthenticationDevice = Me.BiometricAuthenticationDevice
            .LoadableDevice = Me.LoadableDevice
            .EnableCardType = Me.EnableCardType.Copy
            .BiometricAuthDeviceType = Me.BiometricAuthDeviceType
        End With

        Return obj
    End Function

    Private Const Com_On As String = "On"
    Private Const Com_Off As String = "Off"

    ''' <summary>
    ''' ìÒèdëŒè€îªíËÉÅÉ\ÉbÉh<br>
    ''' </summary>
    ''' <param name="objInfo">îªíËëŒè€ÉInfo</param>
    Public Function Equals(ByVal objInfo As CLoadingOption) As Boolean
        ' Walks the fourteen properties in declaration order and returns False at the first
        ' mismatch. Parameter objects are judged by their own Equals, and strings by ordinal,
        ' case-sensitive String.Equals. For example, instances differing only in KeyCounter "On"
        ' versus "on" pass eight checks and fail the ninth. A Nothing argument throws at the first
        ' access through With.
        With objInfo
            If (Not Me.Hdd.Equals(.Hdd)) Then
                Return False
            End If
            If (Not Me.Memory.Equals(.Memory)) Then
                Return False
            End If
            If (Not Me.Duplex.Equals(.Duplex)) Then
                Return False
            End If
            If (Not Me.Adf.Equals(.Adf)) Then
                Return False
            End If
            If (Not Me.InputUnit.Equals(.InputUnit)) Then
                Return False
            End If
            If (Not Me.OutputUnit.Equals(.OutputUnit)) Then
                Return False
            End If
            If (Not Me.Kmrds.Equals(.Kmrds)) Then
                Return False
            End If
            If (Not Me.ExternalTrackManagementDevice.Equals(.ExternalTrackManagementDevice)) Then
                Return False
            End If
            If (Not Me.KeyCounter.Equals(.KeyCounter)) Then
                Return False
            End If
            If (Not Me.CardAuthenticationDevice.Equals(.CardAuthenticationDevice)) Then
                Return False
            End If
            If (Not Me.BiometricAuthenticationDevice.Equals(.BiometricAuthenticationDevice)) Then
                Return False
            End If
            If (Not Me.LoadableDevice.Equals(.LoadableDevice)) Then
                Return False
            End If
            If (Not Me.EnableCardType.Equals(.EnableCardType)) Then
                Return False
            End If
            If (Not Me.BiometricAuthDeviceType.Equals(.BiometricAuthDeviceType)) Then
                Return False
            End If
        End With
        ' Reached only when every one of the fourteen checks passed.
        Return True
    End Function

End Class
End Namespace
