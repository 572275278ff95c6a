' Top-level device data object combining authentication, address, admin settings and box data.
' Copy and Equals cascade member by member into CDeviceAdminSetting and CDeviceBox and into the
' two Constraints types imported under shorter aliases. WhatIsMyUnitType follows the admin
' settings down to the panel unit string and maps it onto the UnitType enumeration, falling back
' to Metric for text it does not recognize.
Imports CAuthentication = DRADEVIO.bt.psa.v4.DataObjectV42.Device.Constraints.CAuthentication
Imports CAddress = DRADEVIO.bt.psa.v4.DataObjectV42.Device.Constraints.CAddress
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine


''' <summary>
''' Same XML namespace as the other device types. When deserializing, XmlSerializer calls the
''' parameterless constructor, so members missing from the XML keep the defaults created below.
''' </summary>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device")> _
Public Class CDeviceData
    ' ----------------------------------------------------------------------------------------------------
    ' ### 定数・変数定義
    ' ----------------------------------------------------------------------------------------------------
    Private myAuthentication As New CAuthentication()
    ''' <summary>
    ''' Each member begins as a new instance. Copy, Equals and WhatIsMyUnitType dereference them
    ''' without checking for Nothing.
    ''' </summary>
    Private myAddress As New CAddress()
    Private myDeviceAdminSetting As New CDeviceAdminSetting()
    Private myDeviceBox As New CDeviceBox()

    ' ----------------------------------------------------------------------------------------------------
    ' ### プロパティ定義
    ' ----------------------------------------------------------------------------------------------------
    Public Property Authentication() As CAuthentication
        Get
            Return myAuthentication
        End Get
        Set(ByVal value As CAuthentication)
            myAuthentication = value
        End Set
    End Property

    Public Property Address() As CAddress
        Get
            Return myAddress
        End Get
        Set(ByVal value As CAddress)
            myAddress = value
        End Set
    End Property

    Public Property DeviceAdminSetting() As CDeviceAdminSetting
        Get
            Return myDeviceAdminSetting
        End Get
        Set(ByVal value As CDeviceAdminSetting)
            myDeviceAdminSetting = value
        End Set
    End Property

    Public Property DeviceBox() As CDeviceBox
        Get
            Return myDeviceBox
        End Get
        Set(ByVal value As CDeviceBox)
            myDeviceBox = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------------------------
    ' ### Copy
    ' ----------------------------------------------------------------------------------------------------
    Public Function Copy() As CDeviceData
        Dim myInfo As New CDeviceData()
        With myInfo
            ' The copy cascades downward: DeviceAdminSetting.Copy and DeviceBox.Copy in turn copy
            ' their own members, so the whole tree below this object is rebuilt through Copy
            ' calls.
            .Authentication = Me.Authentication.Copy()
            .Address = Me.Address.Copy()
            .DeviceAdminSetting = Me.DeviceAdminSetting.Copy()
            .DeviceBox = Me.DeviceBox.Copy()
        End With
        Return myInfo
    End Function

    ' ----------------------------------------------------------------------------------------------------
    ' ### Equals
    ' ----------------------------------------------------------------------------------------------------
    Public Overloads Function Equals(ByVal objInfo As CDeviceData) As Boolean
        ' objInfo must be non-Nothing. Members are compared in declared order, and the first
        ' failing Equals returns False.
        With objInfo
            If Not Me.Authentication.Equals(.Authentication) Then Return False
            If Not Me.Address.Equals(.Address) Then Return False
            If Not Me.DeviceAdminSetting.Equals(.DeviceAdminSetting) Then Return False
            If Not Me.DeviceBox.Equals(.DeviceBox) Then Return False
        End With
        Return True
    End Function

    ' ----------------------------------------------------------------------------------------------------
    ' ### インチかメートルか
    ' ----------------------------------------------------------------------------------------------------
    Public Function WhatIsMyUnitType() As UnitType
        ' Reads through DeviceAdminSetting, PermanentSetting and Panel. If any of them has been
        ' set to Nothing this throws NullReferenceException. A Nothing Unit string compares as
        ' empty and falls to Case Else.
        Select Case myDeviceAdminSetting.PermanentSetting.Panel.Unit
            Case "Metric" : Return UnitType.Metric
            Case "Inch" : Return UnitType.Inch
            ' Select Case compares whole strings, so "InchFraction" maps to InchFraction and is
            ' never taken as "Inch".
            Case "InchFraction" : Return UnitType.InchFraction
            ' Unrecognized text also yields Metric, so a Metric result does not show whether the
            ' setting actually said "Metric".
            Case Else : Return UnitType.Metric
        End Select
    End Function
End Class
