' Holds DNS settings serialized as Dns: flags and names kept as strings, plus three lists for
' search domains, IPv4 servers and IPv6 servers. The string flags follow two conventions. Some
' hold "True"/"False" text and are read through Is... wrappers using CBool and CStr, while others
' hold "On"/"Off" and have wrappers that map exactly "On" to True. The Boolean wrappers carry
' XmlIgnore, so only the string forms reach XML. Copy and Equals cover every string field and copy
' or compare each list in depth.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter

    <XmlType(TypeName:="Dns")> _
    Public Class CDns
        'Attributes
        Private myEnable As String = "False"

        ''' <summary>
        ''' Host and domain names start empty; both Copy and Equals include them.
        ''' </summary>
        Private myHostName As String = ""
        Private myDomainName As String = ""
        ''' <summary>
        ''' CStr(False) stores the text "False", so this field and the other CStr-initialized ones
        ''' use the True/False form that CBool reads back.
        ''' </summary>
        Private myDnsDomainAutoObtain As String = CStr(False)
        ''' <summary>
        ''' Uses the On/Off form instead; IsDnsSearchDomainAutoObtain is its Boolean view.
        ''' </summary>
        Private myDnsSearchDomainAutoObtain As String = COMMON_OFF
        Private myDnsServerAutoObtain As String = CStr(False)
        Private myIpv6DnsServerAutoObtain As String = COMMON_OFF
        Private myDynamicDnsSetting As String = CStr(False)
        ''' <summary>
        ''' Also kept in On/Off form, read and written through IsLlmnr.
        ''' </summary>
        Private myLlmnr As String = COMMON_OFF

        'SearchDomain
        Private myDnsSearchDomainList As New CDnsSearchDomainList
        ''' <summary>
        ''' Maximum search domain count, published as a constant for callers; neither this class nor
        ''' CDnsSearchDomainList checks it when entries are added.
        ''' </summary>
        Public Const DnsSearchDomainList_MaxItems As Integer = 8

        'DNSServer
        Private myDNSServerList As New CDNSServerList
        ''' <summary>
        ''' Declared maximum of 8 IPv4 DNS servers; CDNSServerList itself accepts any count.
        ''' </summary>
        Public Const DnsDNSServerList_MaxItems As Integer = 8

        'DNSIpv6Server
        Private myDNSIpv6ServerList As New CDNSIpv6ServerList
        ''' <summary>
        ''' The IPv6 server list has a smaller declared maximum of 3.
        ''' </summary>
        Public Const DnsIpv6DNSServerList_MaxItems As Integer = 3

        ''' <summary>
        ''' Only this exact text reads as True in the On/Off wrappers, compared case-sensitively, so
        ''' "on" or "ON" reads as False.
        ''' </summary>
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"


        'Property
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property
        Public Property HostName() As String
            Get
                Return myHostName
            End Get
            Set(ByVal Value As String)
                myHostName = Value
            End Set
        End Property
        Public Property DomainName() As String
            Get
                Return myDomainName
            End Get
            Set(ByVal Value As String)
                myDomainName = Value
            End Set
        End Property
        Public Property DnsDomainAutoObtain() As String
            Get
                Return myDnsDomainAutoObtain
            End Get
            Set(ByVal Value As String)
                myDnsDomainAutoObtain = Value
            End Set
        End Property

        Public Property DnsSearchDomainAutoObtain() As String
            Get
                Return myDnsSearchDomainAutoObtain
            End Get
            Set(ByVal Value As String)
                myDnsSearchDomainAutoObtain = Value
            End Set
        End Property

        Public Property DnsServerAutoObtain() As String
            Get
                Return myDnsServerAutoObtain
            End Get
            Set(ByVal Value As String)
                myDnsServerAutoObtain = Value
            End Set
        End Property

        Public Property Ipv6DnsServerAutoObtain() As String
            Get
                Return myIpv6DnsServerAutoObtain
            End Get
            Set(ByVal Value As String)
                myIpv6DnsServerAutoObtain = Value
            End Set
        End Property

        Public Property DynamicDnsSetting() As String
            Get
                Return myDynamicDnsSetting
            End Get
            Set(ByVal Value As String)
                myDynamicDnsSetting = Value
            End Set
        End Property

        Public Property Llmnr() As String
            Get
                Return myLlmnr
            End Get
            Set(ByVal Value As String)
                myLlmnr = Value
            End Set
        End Property

        Public Property DnsSearchDomainList() As CDnsSearchDomainList
            Get
                Return myDnsSearchDomainList
            End Get
            Set(ByVal Value As CDnsSearchDomainList)
                myDnsSearchDomainList = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement names the serialized element ServerList, the same name CDNSServerList gives
        ''' as its XML type.
        ''' </summary>
        <XmlElement("ServerList")> _
        Public Property DNSServerList() As CDNSServerList
            Get
                Return myDNSServerList
            End Get
            Set(ByVal Value As CDNSServerList)
                myDNSServerList = Value
            End Set
        End Property

        ''' <summary>
        ''' Serialized under the element name Ipv6ServerList, matching CDNSIpv6ServerList's XML type
        ''' name.
        ''' </summary>
        <XmlElement("Ipv6ServerList")> _
        Public Property DNSIpv6ServerList() As CDNSIpv6ServerList
            Get
                Return myDNSIpv6ServerList
            End Get
            Set(ByVal Value As CDNSIpv6ServerList)
                myDNSIpv6ServerList = Value
            End Set
        End Property

        'Method
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Scalar strings are assigned directly, which is enough because strings are immutable.
        ''' Each list is replaced by its own Copy, so the clone's lists can be edited without
        ''' touching this instance.
        ''' </summary>
        Public Function Copy() As CDns
            Dim cln As New CDns
            With cln
                .Enable = Me.Enable
                .HostName = Me.HostName
                .DomainName = Me.DomainName
                .DnsDomainAutoObtain = Me.DnsDomainAutoObtain
                .DnsSearchDomainAutoObtain = Me.DnsSearchDomainAutoObtain
                .DnsServerAutoObtain = Me.DnsServerAutoObtain
                .Ipv6DnsServerAutoObtain = Me.Ipv6DnsServerAutoObtain
                .DynamicDnsSetting = Me.DynamicDnsSetting
                .Llmnr = Me.Llmnr
                .DnsSearchDomainList = Me.DnsSearchDomainList.Copy
                .DNSServerList = Me.DNSServerList.Copy
                .DNSIpv6ServerList = Me.DNSIpv6ServerList.Copy()
            End With
            Return cln
        End Function

        ''' <summary>
        ''' Checks the scalar strings first, then the three lists, returning False at the first
        ''' difference. List equality depends on order, so the same servers in another order make
        ''' two settings unequal. String comparisons are ordinal, so "True" and "true" differ here
        ''' even though CBool reads both as True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDns) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.HostName.Equals(.HostName) = False Then Return False
                If Me.DomainName.Equals(.DomainName) = False Then Return False
                If Me.DnsDomainAutoObtain.Equals(.DnsDomainAutoObtain) = False Then Return False
                If Me.DnsSearchDomainAutoObtain.Equals(.DnsSearchDomainAutoObtain) = False Then Return False
                If Me.DnsServerAutoObtain.Equals(.DnsServerAutoObtain) = False Then Return False
                If Me.Ipv6DnsServerAutoObtain.Equals(.Ipv6DnsServerAutoObtain) = False Then Return False
                If Me.DynamicDnsSetting.Equals(.DynamicDnsSetting) = False Then Return False
                If Me.Llmnr.Equals(.Llmnr) = False Then Return False
                If Me.DnsSearchDomainList.Equals(.DnsSearchDomainList) = False Then Return False
                If Me.DNSServerList.Equals(.DNSServerList) = False Then Return False
                If Me.DNSIpv6ServerList.Equals(.DNSIpv6ServerList) = False Then Return False

            End With
            Return True
        End Function

        ''' <summary>
        ''' The getter needs the stored text to be something CBool can convert, such as "True" or
        ''' "False". The setter always writes one of those two through CStr.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsDnsDomainAutoObtain() As Boolean
            Get
                Return CBool(myDnsDomainAutoObtain)
            End Get
            Set(ByVal Value As Boolean)
                myDnsDomainAutoObtain = CStr(Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsDnsServerAutoObtain() As Boolean
            Get
                Return CBool(myDnsServerAutoObtain)
            End Get
            Set(ByVal Value As Boolean)
                myDnsServerAutoObtain = CStr(Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsDynamicDnsSetting() As Boolean
            Get
                Return CBool(myDynamicDnsSetting)
            End Get
            Set(ByVal Value As Boolean)
                myDynamicDnsSetting = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the CBool wrappers, this getter may write to the field: an empty or Nothing value
        ''' is first replaced with "Off", so after a read the serialized value is "Off" as well.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsDnsSearchDomainAutoObtain() As Boolean
            Get
                If Me.myDnsSearchDomainAutoObtain = Nothing OrElse Me.myDnsSearchDomainAutoObtain.Length = 0 Then
                    Me.myDnsSearchDomainAutoObtain = COMMON_OFF
                End If
                ' A stored "On" returns True; "Off", "True" or any other text returns False.
                If Me.myDnsSearchDomainAutoObtain.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Writes only "On" or "Off", keeping the field within the two values the getter
                ' recognizes.
                If Value Then
                    Me.myDnsSearchDomainAutoObtain = COMMON_ON
                Else
                    Me.myDnsSearchDomainAutoObtain = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same normalize-then-compare logic as IsDnsSearchDomainAutoObtain, applied to the IPv6
        ''' server auto-obtain field.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsIpv6DnsServerAutoObtain() As Boolean
            Get
                If Me.myIpv6DnsServerAutoObtain = Nothing OrElse Me.myIpv6DnsServerAutoObtain.Length = 0 Then
                    Me.myIpv6DnsServerAutoObtain = COMMON_OFF
                End If
                If Me.myIpv6DnsServerAutoObtain.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    Me.myIpv6DnsServerAutoObtain = COMMON_ON
                Else
                    Me.myIpv6DnsServerAutoObtain = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern again. On a new instance the field already holds "Off", so a read returns
        ''' False without changing anything.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsLlmnr() As Boolean
            Get
                If Me.myLlmnr = Nothing OrElse Me.myLlmnr.Length = 0 Then
                    Me.myLlmnr = COMMON_OFF
                End If
                If Me.myLlmnr.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    Me.myLlmnr = COMMON_ON
                Else
                    Me.myLlmnr = COMMON_OFF
                End If
            End Set
        End Property

    End Class
End Namespace
