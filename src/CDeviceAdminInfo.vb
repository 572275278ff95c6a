' Groups eight device administration info objects into one unit, each created when the holder is
' constructed. Copy builds a fresh holder and fills every slot with the matching member's own
' Copy. Equals compares the same eight members pairwise, in the same order, and stops at the first
' mismatch. A new member has to be added to the fields, a property, Copy and Equals together, or
' it is left out of cloning and comparison.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine

''' <summary>
''' Puts the type in the DataObjectV42.Device XML namespace for XmlSerializer. Deserialization
''' creates the object with the parameterless constructor and then sets public properties, so
''' members missing from the XML keep their freshly constructed defaults.
''' </summary>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device")> _
Public Class CDeviceAdminInfo
    ' ----------------------------------------------------------------------------------------------------
    ' ### 定数・変数定義
    ' ----------------------------------------------------------------------------------------------------
    Private myStatusInfo As New AdminInfo.CDeviceStatusInfo()
    ''' <summary>
    ''' These initializers make every getter return a real object by default. Copy and Equals call
    ''' methods on each member with no null check, so they depend on this.
    ''' </summary>
    Private myCounterInfo As New AdminInfo.CDeviceCounterInfo()
    Private myStorageInf As New AdminInfo.CStorageInf()
    Private myTbsCertificateInf As New AdminInfo.CTbsCertificateInf()
    Private myConsumableList As New AdminInfo.CConsumableList()
    Private myDevicePartStatus As New AdminInfo.CDevicePartStatus()
    Private myEnableFunctionInfo As New AdminInfo.CEnableFunctionInfo()
    ''' <summary>
    ''' EnableFunctionInfo2 is a separate type from EnableFunctionInfo, and Copy and Equals handle
    ''' each of them separately.
    ''' </summary>
    Private myEnableFunctionInfo2 As New AdminInfo.CEnableFunctionInfo2()

    ' ----------------------------------------------------------------------------------------------------
    ' ### プロパティ定義
    ' ----------------------------------------------------------------------------------------------------
    Public Property StatusInfo() As AdminInfo.CDeviceStatusInfo
        Get
            Return myStatusInfo
        End Get
        Set(ByVal value As AdminInfo.CDeviceStatusInfo)
            ' Each setter stores the reference exactly as given, with no copy and no null check.
            ' If a member is set to Nothing, Copy and Equals throw NullReferenceException when
            ' they reach that member.
            myStatusInfo = value
        End Set
    End Property

    Public Property CounterInfo() As AdminInfo.CDeviceCounterInfo
        Get
            Return myCounterInfo
        End Get
        Set(ByVal value As AdminInfo.CDeviceCounterInfo)
            myCounterInfo = value
        End Set
    End Property

    Public Property StorageInf() As AdminInfo.CStorageInf
        Get
            Return myStorageInf
        End Get
        Set(ByVal value As AdminInfo.CStorageInf)
            myStorageInf = value
        End Set
    End Property

    Public Property TbsCertificateInf() As AdminInfo.CTbsCertificateInf
        Get
            Return myTbsCertificateInf
        End Get
        Set(ByVal value As AdminInfo.CTbsCertificateInf)
            myTbsCertificateInf = value
        End Set
    End Property

    Public Property ConsumableList() As AdminInfo.CConsumableList
        Get
            Return myConsumableList
        End Get
        Set(ByVal value As AdminInfo.CConsumableList)
            myConsumableList = value
        End Set
    End Property

    Public Property DevicePartStatus() As AdminInfo.CDevicePartStatus
        Get
            Return myDevicePartStatus
        End Get
        Set(ByVal value As AdminInfo.CDevicePartStatus)
            myDevicePartStatus = value
        End Set
    End Property

    Public Property EnableFunctionInfo() As AdminInfo.CEnableFunctionInfo
        Get
            Return myEnableFunctionInfo
        End Get
        Set(ByVal value As AdminInfo.CEnableFunctionInfo)
            myEnableFunctionInfo = value
        End Set
    End Property
    Public Property EnableFunctionInfo2() As AdminInfo.CEnableFunctionInfo2
        Get
            Return myEnableFunctionInfo2
        End Get
        Set(ByVal value As AdminInfo.CEnableFunctionInfo2)
            myEnableFunctionInfo2 = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------------------------
    ' ### Copy
    ' ----------------------------------------------------------------------------------------------------
    Public Function Copy() As CDeviceAdminInfo
        Dim myInfo As New CDeviceAdminInfo()
        With myInfo
            ' Any member left out of these assignments would keep the clone's own fresh default
            ' instead of a copy of this instance's value.
            .StatusInfo = Me.StatusInfo.Copy()
            .CounterInfo = Me.CounterInfo.Copy()
            .StorageInf = Me.StorageInf.Copy()
            .TbsCertificateInf = Me.TbsCertificateInf.Copy()
            .ConsumableList = Me.ConsumableList.Copy()
            .DevicePartStatus = Me.DevicePartStatus.Copy()
            .EnableFunctionInfo = Me.EnableFunctionInfo.Copy()
            .EnableFunctionInfo2 = Me.EnableFunctionInfo2.Copy()
        End With
        Return myInfo
    End Function

    ' ----------------------------------------------------------------------------------------------------
    ' ### Equals
    ' ----------------------------------------------------------------------------------------------------
    Public Overloads Function Equals(ByVal objInfo As CDeviceAdminInfo) As Boolean
        ' objInfo must not be Nothing. The With block reads its members directly, so a Nothing
        ' argument raises NullReferenceException instead of returning False.
        With objInfo
            ' This instance's member is the receiver, so each check uses that member type's
            ' Equals. The first False ends the method before later members are read.
            If Not Me.StatusInfo.Equals(.StatusInfo) Then Return False
            If Not Me.CounterInfo.Equals(.CounterInfo) Then Return False
            If Not Me.StorageInf.Equals(.StorageInf) Then Return False
            If Not Me.TbsCertificateInf.Equals(.TbsCertificateInf) Then Return False
            If Not Me.ConsumableList.Equals(.ConsumableList) Then Return False
            If Not Me.DevicePartStatus.Equals(.DevicePartStatus) Then Return False
            If Not Me.EnableFunctionInfo.Equals(.EnableFunctionInfo) Then Return False
            If Not Me.EnableFunctionInfo2.Equals(.EnableFunctionInfo2) Then Return False
        End With
        ' Reached only when all eight members reported equal.
        Return True
    End Function

End Class
