' Groups the general TCP/IP settings: an enable flag, an IPv6 on/off flag, and nested address,
' DNS, IPv6 address and IPsec objects, all serialized as XML. Ipv6Enable uses "On"/"Off" text,
' while Enable uses "True"/"False" text. Only IPv6 gets a Boolean view, IsIpv6Enable. Copy clones
' each nested object through its own Copy so no mutable state is shared, and Equals compares the
' six properties in order, delegating nested ones to their Equals.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network
    ''' <summary>
    ''' TcpipGeneralクラス
    ''' </summary>
    ''' <remarks></remarks>
    <XmlTypeAttribute(TypeName:="TcpipGeneral")> Public Class CTcpipGeneral

        ''' <summary>
        ''' These constants are the only values IsIpv6Enable writes, and "On" is the only value it
        ''' reads as True.
        ''' </summary>
        Private Const Ipv6Enable_On As String = "On"
        Private Const Ipv6Enable_Off As String = "Off"

        ''' <summary>TCP/IP通信の利用設定</summary>
        Private myEnable As String = "False"
        ''' <summary>アドレス設定</summary>
        Private myAddress As New CTCPAddress
        ''' <summary>名前解決設定</summary>
        Private myDns As New CDns
        ''' <summary>IPv6の利用設定</summary>
        Private myIpv6Enable As String = Ipv6Enable_On
        ''' <summary>IPv6アドレス設定</summary>
        Private myIpv6Address As New CIpv6Address
        ''' <summary>IPSecの設定</summary>
        Private myIpsec As New CIpsec

        ''' <summary>
        ''' TCP/IP通信の利用設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                ' Defaults to "False" and has no Boolean view in this class; the text is stored
                ' unchecked.
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' アドレス設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Address() As CTCPAddress
            Get
                ' Returns the live nested object. Setting it, or Dns, Ipv6Address or Ipsec, to
                ' Nothing makes Copy and Equals throw NullReferenceException.
                Return myAddress
            End Get
            Set(ByVal Value As CTCPAddress)
                myAddress = Value
            End Set
        End Property

        ''' <summary>
        ''' 名前解決設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Dns() As CDns
            Get
                Return myDns
            End Get
            Set(ByVal Value As CDns)
                myDns = Value
            End Set
        End Property

        ''' <summary>
        ''' IPv6の利用設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Ipv6Enable() As String
            Get
                ' Defaults to "On", so IPv6 reads as enabled on a new instance, unlike Enable. Any
                ' string is accepted here.
                Return myIpv6Enable
            End Get
            Set(ByVal Value As String)
                myIpv6Enable = Value
            End Set
        End Property

        ''' <summary>
        ''' IPv6アドレス設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Ipv6Address() As CIpv6Address
            Get
                Return myIpv6Address
            End Get
            Set(ByVal Value As CIpv6Address)
                myIpv6Address = Value
            End Set
        End Property

        ''' <summary>
        ''' IPSecの設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Ipsec() As CIpsec
            Get
                Return myIpsec
            End Get
            Set(ByVal Value As CIpsec)
                myIpsec = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' 自クラスのディープコピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTcpipGeneral

            ' All six properties are overwritten below, so defaults such as "On" are replaced by
            ' this instance's values.
            Dim retDataObj As New CTcpipGeneral

            With retDataObj
                .Enable = Enable
                ' Each nested object is cloned through its own Copy, so changing the copy's
                ' address, DNS, IPv6 or IPsec settings leaves this instance unchanged.
                .Address = Address.Copy
                .Dns = Dns.Copy
                .Ipv6Enable = Ipv6Enable
                .Ipv6Address = Ipv6Address.Copy
                .Ipsec = Ipsec.Copy
            End With

            Return retDataObj

        End Function

        ''' <summary>
        ''' 値比較
        ''' </summary>
        ''' <param name="objInfo">相手先の値</param>
        ''' <returns>True 一致　False　不一致</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTcpipGeneral) As Boolean
            ' objInfo must not be Nothing. The string fields use ordinal, case-sensitive
            ' comparison, so "On" and "on" differ.
            With objInfo
                If Enable.Equals(.Enable) = False Then
                    Return False
                End If
                ' The nested comparisons depend on each type's own Equals.
                If Address.Equals(.Address) = False Then
                    Return False
                End If
                If Dns.Equals(.Dns) = False Then
                    Return False
                End If
                If Ipv6Enable.Equals(.Ipv6Enable) = False Then
                    Return False
                End If
                If Ipv6Address.Equals(.Ipv6Address) = False Then
                    Return False
                End If
                If Ipsec.Equals(.Ipsec) = False Then
                    Return False
                End If
            End With

            ' Reached only after all six comparisons matched.
            Return True
        End Function

        ''' <summary>
        ''' IsIpv6Enable (bool) IPv6の利用設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsIpv6Enable() As Boolean
            Get
                ' Uses the VB = operator, which treats Nothing as "" and so does not throw. "Off",
                ' "", Nothing and any other text that is not equal to "On" read as False.
                If myIpv6Enable = Ipv6Enable_On Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' This writes only "On" or "Off", so after any assignment Ipv6Enable holds one of
                ' the two constants.
                If Value Then
                    myIpv6Enable = Ipv6Enable_On
                Else
                    myIpv6Enable = Ipv6Enable_Off
                End If
            End Set
        End Property

    End Class
End Namespace
