' Wraps one CFaxLineNetworkSetting and hands copying and comparison to it, so a copy never shares
' the nested object with its source.
Namespace AdminSetting.Permanent
Public Class CFaxLineSetting
#Region "Variable"
    ''' <summary>
    ''' Created together with this instance, so NetworkSetting is non-null unless a caller assigns
    ''' Nothing.
    ''' </summary>
    Private myNetworkSetting As New CFaxLineNetworkSetting()
#End Region
#Region "Property"
    Public Property NetworkSetting() As CFaxLineNetworkSetting
        Get
            Return myNetworkSetting
        End Get
        Set(ByVal Value As CFaxLineNetworkSetting)
            myNetworkSetting = Value
        End Set
    End Property

#End Region

#Region "Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "Methods"
    Public Function Copy() As CFaxLineSetting
        Dim obj As New CFaxLineSetting()
        With obj
            ' Copies the nested setting instead of its reference, so edits to the copy leave this
            ' instance unchanged.
            .NetworkSetting = NetworkSetting.Copy()
        End With
        Return obj
    End Function

    Public Function Equals(ByVal objInfo As CFaxLineSetting) As Boolean
        With objInfo
            If Not NetworkSetting.Equals(.NetworkSetting) Then Return False
            Return True
        End With
    End Function
#End Region
End Class
End Namespace
