' Groups three profile objects: input, output and simulation, each created at construction. Copy
' builds a new instance and replaces each of its default parts with the matching part's own Copy.
' Equals compares the parts in order and returns False at the first one whose own Equals reports a
' difference. What counts as copied or equal for each part is therefore decided by that part's
' type.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
Public Class CIccProfile
#Region "Variable"
	''' <summary>
	''' Each part is created up front, so Copy and Equals can call into it without a null check as
	''' long as no caller assigns Nothing.
	''' </summary>
	Private myInputProfile As New CInputProfile()
	Private myOutputProfile As New COutputProfile()
	Private mySimulationProfile As New CSimulationProfile()
#End Region

#Region "Property"
    Public Property InputProfile() As CInputProfile
        Get
            Return myInputProfile
        End Get
        Set(ByVal Value As CInputProfile)
            myInputProfile = Value
        End Set
    End Property

    Public Property OutputProfile() As COutputProfile
        Get
            Return myOutputProfile
        End Get
        Set(ByVal Value As COutputProfile)
            myOutputProfile = Value
        End Set
    End Property

    Public Property SimulationProfile() As CSimulationProfile
        Get
            Return mySimulationProfile
        End Get
        Set(ByVal Value As CSimulationProfile)
            mySimulationProfile = Value
        End Set
    End Property
#End Region

#Region "Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "Methods"
    Public Function Copy() As CIccProfile
        Dim obj As New CIccProfile()
        With obj
            ' The defaults built by the new instance's constructor are discarded and replaced with
            ' copies of this instance's parts.
            .InputProfile = InputProfile.Copy()
            .OutputProfile = OutputProfile.Copy()
            .SimulationProfile = SimulationProfile.Copy()
        End With
        Return obj
    End Function

    Public Function Equals(ByVal objInfo As CIccProfile) As Boolean
        With objInfo
            ' The order of the checks only affects which parts' Equals get called; the result
            ' stays the same.
            If Not InputProfile.Equals(.InputProfile) Then Return False
            If Not OutputProfile.Equals(.OutputProfile) Then Return False
            If Not SimulationProfile.Equals(.SimulationProfile) Then Return False
            Return True
        End With
    End Function
#End Region
End Class
End Namespace
