' Holds the two version info objects, MIB and OpenAPI, as one unit. Copy fills a new instance with
' each member's own Copy, and Equals compares the MIB member before the OpenAPI one.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine

''' <summary>
''' Registers the type in the DataObjectV42.Device XML namespace. XmlSerializer sets only properties
''' present in the XML, so missing members keep their constructed defaults.
''' </summary>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device")> _
Public Class CDeviceVersionInf
    ' ----------------------------------------------------------------------------------------------------
    ' ### 定数・変数定義
    ' ----------------------------------------------------------------------------------------------------
    Private myMIBVersionInf As New Version.CMibVersionInf()
    ''' <summary>
    ''' Both members start as new instances, and Copy and Equals depend on that because neither
    ''' checks for Nothing.
    ''' </summary>
    Private myOpenApiVersionInf As New Version.COpenAPIVersionInf()

    ' ----------------------------------------------------------------------------------------------------
    ' ### プロパティ定義
    ' ----------------------------------------------------------------------------------------------------
    Public Property MIBVersionInf() As Version.CMibVersionInf
        Get
            Return myMIBVersionInf
        End Get
        Set(ByVal value As Version.CMibVersionInf)
            myMIBVersionInf = value
        End Set
    End Property

    Public Property OpenApiVersionInf() As Version.COpenAPIVersionInf
        Get
            Return myOpenApiVersionInf
        End Get
        Set(ByVal value As Version.COpenAPIVersionInf)
            myOpenApiVersionInf = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------------------------
    ' ### Copy
    ' ----------------------------------------------------------------------------------------------------
    Public Function Copy() As CDeviceVersionInf
        Dim myInfo As New CDeviceVersionInf()
        With myInfo
            ' The clone receives Copy results, not the original version info references.
            .MIBVersionInf = Me.MIBVersionInf.Copy()
            .OpenApiVersionInf = Me.OpenApiVersionInf.Copy()
        End With
        Return myInfo
    End Function

    ' ----------------------------------------------------------------------------------------------------
    ' ### Equals
    ' ----------------------------------------------------------------------------------------------------
    Public Overloads Function Equals(ByVal objInfo As CDeviceVersionInf) As Boolean
        ' objInfo must not be Nothing. If the MIB versions differ, the OpenAPI member is never
        ' compared.
        With objInfo
            If Not Me.MIBVersionInf.Equals(.MIBVersionInf) Then Return False
            If Not Me.OpenApiVersionInf.Equals(.OpenApiVersionInf) Then Return False
        End With
        Return True
    End Function
End Class
