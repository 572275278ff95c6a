' Holds the NTP time-server settings as serializable strings: an enable flag, server address,
' port, polling time and two on/off switches. Enable uses the text "True"/"False", while the IPv6
' auto-obtain and automatic time-setting switches use the On/Off constants. Copy and Equals cover
' all six fields. The Boolean Is* properties are kept out of the XML and read and write the same
' fields. The two On/Off getters normalize a missing value in place.
Namespace AdminSetting.Network
    <System.Xml.Serialization.XmlType("Ntp")> _
    Public Class CNtp

#Region " コンストラクタ "

        ''' <summary>
        ''' Uses the True/False text form, unlike the two switches below, so IsEnable converts it
        ''' with CType rather than comparing it to the On/Off constants.
        ''' </summary>
        Private myEnable As String = "False"

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' The constant can be used here even though it is declared further down, because Const
        ''' values are fixed at compile time.
        ''' </summary>
        Private myIpv6ServerAddressAutoObtain As String = COMMON_OFF
        Public Property Ipv6ServerAddressAutoObtain() As String
            Get
                Return myIpv6ServerAddressAutoObtain
            End Get
            Set(ByVal Value As String)
                myIpv6ServerAddressAutoObtain = Value
            End Set
        End Property

        ''' <summary>
        ''' Address, port and polling time start empty and are stored as text with no validation in
        ''' this class.
        ''' </summary>
        Private myServerAddress As String = ""
        Public Property ServerAddress() As String
            Get
                Return myServerAddress
            End Get
            Set(ByVal Value As String)
                myServerAddress = Value
            End Set
        End Property


        Private myPortNo As String = ""
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                myPortNo = Value
            End Set
        End Property

        Private myAutoTimeSetting As String = COMMON_OFF
        Public Property AutoTimeSetting() As String
            Get
                Return myAutoTimeSetting
            End Get
            Set(ByVal Value As String)
                myAutoTimeSetting = Value
            End Set
        End Property

        Private myPollingTime As String = ""
        Public Property PollingTime() As String
            Get
                Return myPollingTime
            End Get
            Set(ByVal Value As String)
                myPollingTime = Value
            End Set
        End Property

#End Region

#Region " メソッド "

        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        Public Function Copy() As CNtp
            Dim buf As CNtp = New CNtp
            With buf
                ' Every field is a string, so assigning each one gives a fully independent clone.
                .Enable = Me.Enable
                .Ipv6ServerAddressAutoObtain = Me.Ipv6ServerAddressAutoObtain
                .ServerAddress = Me.ServerAddress
                .PortNo = Me.PortNo
                .AutoTimeSetting = Me.AutoTimeSetting
                .PollingTime = Me.PollingTime
            End With
            Return buf
        End Function

        Overloads Function Equals(ByVal objInfo As CNtp) As Boolean
            With objInfo
                ' Case-sensitive comparison of all six fields, stopping at the first difference;
                ' objInfo must not be Nothing.
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.Ipv6ServerAddressAutoObtain.Equals(.Ipv6ServerAddressAutoObtain) = False Then Return False
                If Me.ServerAddress.Equals(.ServerAddress) = False Then Return False
                If Me.PortNo.Equals(.PortNo) = False Then Return False
                If Me.AutoTimeSetting.Equals(.AutoTimeSetting) = False Then Return False
                If Me.PollingTime.Equals(.PollingTime) = False Then Return False
            End With
            Return True
        End Function

#End Region

        '----------------------------------------------------------
        '   Boolean値として設定参照プロパティー
        '----------------------------------------------------------
#Region " Boolean値として設定参照プロパティー "

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Parses the True/False text; text that is not a Boolean form makes CType throw
                ' InvalidCastException.
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myEnable = CType(Value, String)
            End Set
        End Property

        ''' <summary>
        ''' 時刻自動取得
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAutoTimeSetting() As Boolean
            Get
                ' Reading this property can change the field: Nothing or "" is rewritten to "Off".
                ' For example, with the field set to "", the read stores "Off" and returns False,
                ' and a later Equals against an instance holding "Off" then returns True.
                If myAutoTimeSetting Is Nothing OrElse _
                    myAutoTimeSetting.Length = 0 Then
                    myAutoTimeSetting = COMMON_OFF
                End If
                ' Only the exact text "On" counts as True; "on" or "True" read as False.
                If myAutoTimeSetting.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myAutoTimeSetting = COMMON_ON
                Else
                    myAutoTimeSetting = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' IPv6ｻｰﾊﾞーｱﾄﾞﾚｽ自動取得
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsIpv6ServerAddressAutoObtain() As Boolean
            Get
                ' Same normalization as the time setting: an empty or missing value becomes "Off"
                ' before it is tested.
                If myIpv6ServerAddressAutoObtain Is Nothing OrElse _
                        myIpv6ServerAddressAutoObtain.Length = 0 Then
                    myIpv6ServerAddressAutoObtain = COMMON_OFF
                End If
                If myIpv6ServerAddressAutoObtain.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myIpv6ServerAddressAutoObtain = COMMON_ON
                Else
                    myIpv6ServerAddressAutoObtain = COMMON_OFF
                End If
            End Set
        End Property


#End Region
    End Class

End Namespace
