' Carries no settings: Copy returns a fresh, empty instance, and Equals has no fields to compare,
' so it returns True.
Namespace AdminSetting.InterfaceSetting

#Region "CIEEE1394"

    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CIEEE1394

#Region " Function & Method "

        Public Function Copy() As CIEEE1394
            Dim tmpObjInfo As New CIEEE1394
            With tmpObjInfo
            End With
            Return tmpObjInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CIEEE1394) As Boolean
            With objInfo
            End With
            Return True
        End Function

#End Region

    End Class

#End Region

End Namespace
