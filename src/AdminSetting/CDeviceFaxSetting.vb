' Holds a device's fax settings as one display setting and two line settings. Copy and Equals
' treat the three as one unit and pass the work to each part's own method. Both need every part
' and the compared object to be non-Nothing.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent

Namespace AdminSetting

Public Class CDeviceFaxSetting

#Region "Private variables"
    Private myDisplaySetting As New CFaxDisplaySetting
    ''' <summary>
    ''' The two lines are separate instances of the same type, so a change made through Line1 does
    ''' not appear in Line2 unless a caller assigns one object to both.
    ''' </summary>
    Private myLine1 As New CFaxLineSetting
    Private myLine2 As New CFaxLineSetting
#End Region

#Region "Public properties"

    Public Property DisplaySetting() As CFaxDisplaySetting
        Get
            Return myDisplaySetting
        End Get
        Set(ByVal Value As CFaxDisplaySetting)
            myDisplaySetting = Value
        End Set
    End Property

    Public Property Line1() As CFaxLineSetting
        Get
            Return myLine1
        End Get
        Set(ByVal Value As CFaxLineSetting)
            myLine1 = Value
        End Set
    End Property

    Public Property Line2() As CFaxLineSetting
        Get
            Return myLine2
        End Get
        Set(ByVal Value As CFaxLineSetting)
            myLine2 = Value
        End Set
    End Property

#End Region

#Region "Public methods"

    Public Function Copy() As CDeviceFaxSetting
        Dim objNewObj As New CDeviceFaxSetting

        With objNewObj
            .DisplaySetting = Me.DisplaySetting.Copy()
            .Line1 = Me.Line1.Copy()
            .Line2 = Me.Line2.Copy()
        End With

        Return objNewObj
    End Function

    ''' <summary>
    ''' Returns False as soon as the display setting or either line differs, and True only if all
    ''' three match. The typed parameter makes this an overload rather than an override of
    ''' Object.Equals.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CDeviceFaxSetting) As Boolean

        If DisplaySetting.Equals(objInfo.DisplaySetting) = False Then Return False
        If Line1.Equals(objInfo.Line1) = False Then Return False
        If Line2.Equals(objInfo.Line2) = False Then Return False

        Return True
    End Function

#End Region

End Class
End Namespace
