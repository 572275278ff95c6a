' Pairs a network fax report object with a network fax setting object, both created at
' construction. Copy replaces each one with the nested object's own Copy, so the result shares
' neither object with its source. Equals returns True only when both nested Equals agree.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
Public Class CNetworkFaxPermanentInf
#Region "Variable"
    ''' <summary>
    ''' Both fields start as new objects, so the properties return non-null values until a caller
    ''' assigns Nothing.
    ''' </summary>
    Private myReport As New CNetworkFaxReport()
    Private myNetworkFaxSetting As New CNetworkFaxSetting()
#End Region

#Region "Property"
	Public Property Report() As CNetworkFaxReport
		Get
			Return myReport
		End Get
		Set(ByVal Value As CNetworkFaxReport)
			myReport = Value
		End Set
	End Property

    Public Property NetworkFaxSetting() As CNetworkFaxSetting
        Get
            Return myNetworkFaxSetting
        End Get
        Set(ByVal Value As CNetworkFaxSetting)
            myNetworkFaxSetting = Value
        End Set
    End Property
#End Region

#Region "Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "Methods"
	Public Function Copy() As CNetworkFaxPermanentInf
        Dim obj As New CNetworkFaxPermanentInf()
        With obj
            .Report = Report.Copy()
            .NetworkFaxSetting = NetworkFaxSetting.Copy()
        End With
        Return obj
    End Function

    Public Function Equals(ByVal objInfo As CNetworkFaxPermanentInf) As Boolean
        With objInfo
            ' Report is checked first. When it differs, NetworkFaxSetting's Equals is never
            ' called.
            If Not Report.Equals(.Report) Then Return False
            If Not NetworkFaxSetting.Equals(.NetworkFaxSetting) Then Return False
            Return True
        End With
    End Function
#End Region
End Class
End Namespace
