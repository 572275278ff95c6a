' Holds the device's date and time together with its summer-time setting, both as sub-objects
' created at construction. Copy and Equals delegate to those sub-objects' own Copy and Equals.
' Update overwrites the date and time parts from a DateTime and leaves the summer-time setting
' unchanged.
Option Explicit On
Option Strict On

Namespace AdminSetting.Permanent
    ''' <summary>
    ''' 本体日付・時刻設定
    ''' </summary>
    Public Class CDateTimeSetting

        ''' <summary>
        ''' Both fields are created here, so the properties are not Nothing on a new instance; Copy
        ''' and Equals call into the sub-objects without checks and need that.
        ''' </summary>
        Private myComDateTime As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
        Private mySummerTime As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CSummerTime

        ''' <summary>
        ''' 日付時刻
        ''' </summary>
        Public Property ComDateTime() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
            Get
                Return myComDateTime
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime)
                myComDateTime = value
            End Set
        End Property

        ''' <summary>
        ''' サマータイム
        ''' </summary>
        Public Property SummerTime() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CSummerTime
            Get
                Return mySummerTime
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CSummerTime)
                mySummerTime = value
            End Set
        End Property

        '------------------------------------------------------------
        ' Copy 
        ' 機能：同一オブジェクトを作成する
        ' 返り値を設定
        '（返り値)
        '   [セット値/機能]
        ' 備考：
        '------------------------------------------------------------
        Public Function Copy() As CDateTimeSetting

            Dim temp As New CDateTimeSetting
            With temp
                ' Each sub-object is duplicated through its own Copy rather than having its
                ' reference assigned to the new instance.
                .ComDateTime = Me.ComDateTime.Copy
                .SummerTime = Me.SummerTime.Copy
            End With
            Return temp

        End Function

        '------------------------------------------------------------
        ' Equals 
        ' 機能：オブジェクトを比較
        ' 返り値を設定
        '（返り値,Boolean, FUNCTION)
        '   [比較結果]
        ' 備考：
        '------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CDateTimeSetting) As Boolean

            ' Returns False at the first sub-object that differs; objInfo must not be Nothing.
            With objInfo
                If Me.ComDateTime.Equals(.ComDateTime) = False Then Return False
                If Me.SummerTime.Equals(.SummerTime) = False Then Return False

            End With

            Return True
        End Function

        ''' <summary>
        ''' UserAuthOfficeDeviceから設定されるときに
        ''' CPMからの応答を受けるので更新
        ''' </summary>
        Public Sub Update(ByVal _DateTime As DateTime)
            ' Each part is written as an unpadded decimal string, so a month of 3 becomes "3", not
            ' "03". Seconds are not written, and SummerTime keeps its current value.
            Me.ComDateTime.Year = _DateTime.Year.ToString
            Me.ComDateTime.Month = _DateTime.Month.ToString
            Me.ComDateTime.Day = _DateTime.Day.ToString
            Me.ComDateTime.Hour = _DateTime.Hour.ToString
            Me.ComDateTime.Minute = _DateTime.Minute.ToString
        End Sub

    End Class
End Namespace
