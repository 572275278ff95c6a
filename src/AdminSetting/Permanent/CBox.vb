' Wraps the USB list setting in a container that can be duplicated and compared. Copy gives a new
' CBox holding a list produced by the list's own Copy, and Equals defers entirely to the list's
' Equals.
Option Explicit On
Option Strict On
Namespace AdminSetting.Permanent

    Public Class CBox

#Region "USB使用/未使用"
        ''' <summary>
        ''' BOX機能
        ''' </summary>
        Private myUsbList As New Device.AdminSetting.Permanent.Parameter.CUsbList

        ''' <summary>
        ''' <para>scoutの場合のBOX機能の設定</para>
        ''' </summary>
        Public Property UsbList() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CUsbList
            Get
                Return myUsbList
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CUsbList)
                myUsbList = Value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' UsbList must not be Nothing here, because its Copy is called without a check.
        ''' </summary>
        Public Function Copy() As CBox
            Dim tempBox As New CBox

            With tempBox
                .UsbList = Me.UsbList.Copy
            End With

            Return tempBox
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing; the result is exactly the list comparison.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CBox) As Boolean

            With objInfo
                If Me.UsbList.Equals(.UsbList) = False Then Return False
            End With
            Return True
        End Function
    End Class

End Namespace
