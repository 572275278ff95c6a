' Holds the SLP settings, an enable flag, port, MTU, TTL, broadcast and multicast, all as
' serializable text. Copy assigns every field to a new instance, and Equals compares the same six
' fields, stopping at the first difference.
Namespace AdminSetting.Network
    <System.Xml.Serialization.XmlType("Slp")> _
    Public Class CSlp

#Region " コンストラクタ "

        ''' <summary>
        ''' Uses the True/False text form by default; unlike the NetWare and NTP classes, there is
        ''' no Boolean view of it here.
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
        ''' Port, MTU, TTL and the broadcast and multicast values start empty and are not validated
        ''' in this class.
        ''' </summary>
        Private myPortNo As String = ""
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                myPortNo = Value
            End Set
        End Property

        Private myMtu As String = ""
        Public Property Mtu() As String
            Get
                Return myMtu
            End Get
            Set(ByVal Value As String)
                myMtu = Value
            End Set
        End Property

        Private myTtl As String = ""
        Public Property Ttl() As String
            Get
                Return myTtl
            End Get
            Set(ByVal Value As String)
                myTtl = Value
            End Set
        End Property

        Private myBroadcast As String = ""
        Public Property Broadcast() As String
            Get
                Return myBroadcast
            End Get
            Set(ByVal Value As String)
                myBroadcast = Value
            End Set
        End Property

        Private myMulticast As String = ""
        Public Property Multicast() As String
            Get
                Return myMulticast
            End Get
            Set(ByVal Value As String)
                myMulticast = Value
            End Set
        End Property

#End Region

#Region " メソッド "

        Public Function Copy() As CSlp
            Dim buf As CSlp = New CSlp
            With buf
                ' Every field is a string, so this gives a fully independent clone.
                .Enable = Me.Enable
                .PortNo = Me.PortNo
                .Mtu = Me.Mtu
                .Ttl = Me.Ttl
                .Broadcast = Me.Broadcast
                .Multicast = Me.Multicast
            End With
            Return buf
        End Function

        Overloads Function Equals(ByVal objInfo As CSlp) As Boolean
            With objInfo
                ' Case-sensitive comparison, stopping at the first difference; objInfo must not be
                ' Nothing.
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.PortNo.Equals(.PortNo) = False Then Return False
                If Me.Mtu.Equals(.Mtu) = False Then Return False
                If Me.Ttl.Equals(.Ttl) = False Then Return False
                If Me.Broadcast.Equals(.Broadcast) = False Then Return False
                If Me.Multicast.Equals(.Multicast) = False Then Return False
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
