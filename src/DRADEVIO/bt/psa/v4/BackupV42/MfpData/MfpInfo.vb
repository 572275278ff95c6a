' Packages one device's backup entry: a header of plain strings taken from a
' CBackupDeviceManagementInfo, and a V2MfpData holding copies of that record and of a CDevice. The
' two-argument MfpInfo constructor is what fills both parts, while the parameterless one leaves
' the data empty. XmlElement attributes put the two data members under their own XML namespaces
' when serialized. MfpInfoList is a typed list of these entries.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device
Imports DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement
Imports DRADEVIO.bt.psa.v4.DataObjectV42

Namespace Global.DRADEVIO.bt.psa.v4.BackupV42.MfpData
    ''' <summary>
    ''' Fields without an initializer start as Nothing; only DisplayDeviceName, ProjectDeviceName
    ''' and MacAddress start empty. The two-argument MfpInfo constructor fills every field except
    ''' ProjectDeviceName.
    ''' </summary>
    Public Class MfpDataHeader
        ''' <summary>
        ''' 更新後（マスターファイル）のデバイス名
        ''' </summary>
        Public DisplayDeviceName As String = ""

        ''' <summary>
        ''' プロジェクトオブジェクト上でのデバイス名
        ''' </summary>
        Public ProjectDeviceName As String = ""

        ''' <summary>
        ''' 旧ファームバージョン
        ''' </summary>
        Public FirmwareVersion As String

        ''' <summary>
        ''' 作業前の個別名
        ''' </summary>
        Public RegistryDeviceName As String
        ''' <summary>
        ''' 作業前のグループ名
        ''' </summary>
        Public RegistryGroupName As String


        ''' <summary>
        ''' IPアドレス
        ''' </summary>
        Public IPAddress As String

        ''' <summary>
        ''' ホストネーム
        ''' </summary>
        Public HostName As String
        ''' <summary>
        ''' sysOBjectId
        ''' </summary>
        Public SysObjectId As String
        ''' <summary>
        ''' OpenAPIパスワード
        ''' </summary>
        Public OpenApiPassword As String
        ''' <summary>
        ''' パスワード
        ''' </summary>
        Public AdminPassword As String
        ''' <summary>
        ''' Macアドレス
        ''' </summary>
        Public MacAddress As String = ""
    End Class

    Public Class MfpInfo
        ''' <summary>
        ''' MFPデータヘッダー情報
        ''' </summary>
        Public Header As MfpDataHeader

        ''' <summary>
        ''' 統括情報
        ''' </summary>
        <System.Xml.Serialization.XmlElement(Namespace:="DRADEVIO.bt.psa.v2.DataObject")>
        Public IntegratedMfpData As V2MfpData

        ''' <summary>
        ''' Gives a header but leaves both data members Nothing. XmlSerializer needs a public
        ''' parameterless constructor like this one.
        ''' </summary>
        Public Sub New()
            Header = New MfpDataHeader()
        End Sub
        Public Sub New(ByVal _DeviceManagementInfo As CBackupDeviceManagementInfo, ByVal _Device As CDevice)

            Header = New MfpDataHeader
            ' The record's AdminInfo and OpenApiInfo are read here without a check, so both must
            ' be non-Nothing.
            Header.AdminPassword = _DeviceManagementInfo.AdminInfo.Password
            Header.DisplayDeviceName = _DeviceManagementInfo.ModelName
            Header.FirmwareVersion = _DeviceManagementInfo.FWVersion
            ' HostName and IPAddress both receive HostAddress through its getter. When
            ' IsLocalFileManagement is set, both hold the fixed text rather than the stored
            ' address.
            Header.HostName = _DeviceManagementInfo.HostAddress
            Header.IPAddress = _DeviceManagementInfo.HostAddress
            Header.MacAddress = _DeviceManagementInfo.MacAddress
            Header.OpenApiPassword = _DeviceManagementInfo.OpenApiInfo.OpenApiPassword
            Header.RegistryDeviceName = _DeviceManagementInfo.RegisterName
            Header.RegistryGroupName = _DeviceManagementInfo.GroupName
            Header.SysObjectId = _DeviceManagementInfo.SysObjectId


            IntegratedMfpData = New V2MfpData
            ' Copies are stored, so later edits to the caller's objects do not change this entry.
            ' The copied record still keeps its stored host address even when the header fields
            ' above got the fixed text.
            IntegratedMfpData.Device = _Device.Copy()
            IntegratedMfpData.DeviceManagementInfo = _DeviceManagementInfo.Copy()

        End Sub

        ''' <summary>
        ''' Typed as Object, and neither constructor sets it, so it stays Nothing unless assigned
        ''' from outside.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(Namespace:="DRADEVIO.PSA.Tigris.Device.Info")>
        Public NotIntegratedMfpData As Object

    End Class
    Public Class MfpInfoList
        Inherits System.Collections.CollectionBase

        Public Sub New()

        End Sub

        Public Default Property Item(ByVal index As Integer) As MfpInfo
            Get
                Return List.Item(index)
            End Get

            Set(ByVal value As MfpInfo)
                List.Item(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Appends with no check, so duplicates and Nothing are accepted.
        ''' </summary>
        Public Function Add(ByVal value As MfpInfo) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As MfpInfo) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As MfpInfo)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As MfpInfo)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As MfpInfo) As Boolean
            Return List.Contains(value)
        End Function

    End Class

    ''' <summary>
    ''' Pairs a device with its management record inside an MfpInfo; the two-argument MfpInfo
    ''' constructor fills both fields with copies.
    ''' </summary>
    Public Class V2MfpData
        ''' <summary>
        ''' 機器情報
        ''' </summary>
        Public Device As CDevice

        ''' <summary>
        ''' 装置管理情報
        ''' </summary>
        Public DeviceManagementInfo As CBackupDeviceManagementInfo

    End Class

End Namespace
