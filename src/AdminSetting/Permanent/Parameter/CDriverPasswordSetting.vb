' Holds a driver password and an On/Off switch that enables it, both as strings. IsEnable turns
' the switch into a Boolean, is skipped by XmlSerializer, and accepts the On text in any case.
' Copy and Equals duplicate and compare the raw strings.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' ドライバパスワード設定設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CDriverPasswordSetting
        ''' <summary>有効(On/Off)</summary>
        Private myEnable As String
        Private myPassword As String

        ''' <summary>有効(On)</summary>
        Public Const CONFUC_ON As String = "On"
        ''' <summary>有効(Off)</summary>
        Public Const CONFUC_OFF As String = "Off"

        Public Property Enable() As String
            Set(ByVal value As String)
                Me.myEnable = value
            End Set
            Get
                Return Me.myEnable
            End Get
        End Property
        Public Property Password() As String
            Set(ByVal value As String)
                Me.myPassword = value
            End Set
            Get
                Return Me.myPassword
            End Get
        End Property
        ''' <summary>
        ''' Unlike the other switches here, Enable starts as "" rather than "Off"; the first read
        ''' through IsEnable turns it into "Off".
        ''' </summary>
        Public Sub New()
            Me.myEnable = ""
            Me.myPassword = ""
        End Sub
        Public Function Copy() As CDriverPasswordSetting
            Dim mySelf As CDriverPasswordSetting
            mySelf = New CDriverPasswordSetting

            With mySelf
                .Enable = Me.Enable
                .Password = Me.Password
            End With

            Copy = mySelf
        End Function
        ''' <summary>
        ''' Compares raw texts, so Enable values "on" and "On" differ here although IsEnable reads
        ''' both as True; the password must match exactly.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CDriverPasswordSetting) As Boolean
            With objInfo
                If (Me.Enable.Equals(.Enable) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Password.Equals(.Password) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With
            Equals = True
        End Function

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsEnable() As Boolean
            Get
                ' A Nothing or empty Enable is rewritten to CONFUC_OFF on read, so the getter can
                ' change the stored field.
                If (Me.myEnable Is Nothing OrElse Me.myEnable.Length = 0) Then
                    Me.myEnable = CDriverPasswordSetting.CONFUC_OFF
                End If
                ' ToUpper on both sides makes the test case-insensitive: "on", "ON" and "On" all
                ' read as enabled.
                If (Me.myEnable.ToUpper.Equals(CDriverPasswordSetting.CONFUC_ON.ToUpper)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Writes only the two constants, so values set here compare equal under Equals.
                If (value) Then
                    Me.myEnable = CDriverPasswordSetting.CONFUC_ON
                Else
                    Me.myEnable = CDriverPasswordSetting.CONFUC_OFF
                End If
            End Set
        End Property
    End Class
End Namespace
