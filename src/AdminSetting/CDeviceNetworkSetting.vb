' Groups the device's network administration settings into one object, with one section for each
' protocol or service, from SNMP and TCP/IP through mail, WebDAV, IEEE 802.1X and fax. Each
' section object is created when its field is declared and is exposed as a read/write property.
' XmlSerializer can therefore write and read the whole set, and the WebDav section is written
' under a WebDavSetting element. Copy and Equals both go through the same 32 sections and hand
' each one to that section's own Copy or Equals, so every section must hold an object before
' either is called.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter


Namespace AdminSetting
Public Class CDeviceNetworkSetting

	''' <summary>
	''' Every field gets its object when it is declared, so a new instance already holds a default
	''' object for each section. That includes an instance XmlSerializer builds through the empty
	''' constructor. A section missing from deserialized XML therefore keeps this default object and
	''' does not become Nothing.
	''' </summary>
	Private mySnmp As New CSnmp
	Private myTcpipGeneral As New CTcpipGeneral
	Private myLpr As New CLpr
	Private myRawPort As New CRawPort
	Private myIpp As New CIpp
	Private myFtpClient As New CFtpClient
	Private myHttp As New CHttp
	Private myMailSend As New CMailSend
	Private myMailReceive As New CMailReceive
	Private mySlp As New CSlp
	Private myLdap As New CLdap
	Private mySsl As New CSsl
	Private myNetWare As New CNetWare
	Private myAppleTalk As New CAppleTalk
	Private myWindowsNetwork As New CWindowsNetwork
	Private myFtpd As New CFtpd
	Private myOpenApiSetting As New COpenAPISetting
	Private myIPFiltering As New CIPFiltering
	Private myNtp As New CNtp
	Private myTcpSocket As New CTcpSocket
	Private myBonjour As New CBonjour
	Private myNetworkFax As New CNetworkFax
	Private myMailReceiveSmtp As New CMailReceiveSmtp
	Private mySmime As New CSmimeSetting
    Private myWebService As New CWebServiceSetting
    Private myWebDav As New CWebDavSetting
    Private myWebDavServer As New CWebDavServerSetting
	Private myIeee8021x As New CIeee8021x
	Private myCertificateVerification As New CCertificateVerification
	Private myBmlinksSetting As New CBmlinksSetting
	Private mySsdpSetting As New CSsdpSetting
	Private myDeviceFaxSetting As New CDeviceFaxSetting

	''' <summary>SNMP参照・更新用の変数</summary>
	Public Property Snmp() As CSnmp
		Get
			' The getter returns the live section object, not a copy. Any change made through it
			' changes this instance directly and shows up in later Copy and Equals calls.
			Return mySnmp
		End Get
        Set(ByVal value As CSnmp)
            ' The setter stores the given reference as it is, without copying or checking it. Copy
            ' and Equals read every section without testing for Nothing, so each property must
            ' hold an object by the time they run.
            mySnmp = value
        End Set
	End Property

	''' <summary>TCP/IP共通設定参照・更新用の変数</summary>
	Public Property TcpipGeneral() As CTcpipGeneral
		Get
			' Like every section property here, this one is public and read/write, which lets
			' XmlSerializer include it. By default its element name is the property name,
			' TcpipGeneral.
			Return myTcpipGeneral
		End Get
        Set(ByVal value As CTcpipGeneral)
            myTcpipGeneral = value
        End Set
	End Property

	''' <summary>LPR参照・更新用の変数</summary>
	Public Property Lpr() As CLpr
		Get
			Return myLpr
		End Get
        Set(ByVal value As CLpr)
            myLpr = value
        End Set
	End Property

	''' <summary>RawPort参照・更新用の変数</summary>
	Public Property RawPort() As CRawPort
		Get
			Return myRawPort
		End Get
        Set(ByVal value As CRawPort)
            myRawPort = value
        End Set
	End Property

	''' <summary>IPP参照・更新用の変数</summary>
	Public Property Ipp() As CIpp
		Get
			Return myIpp
		End Get
        Set(ByVal value As CIpp)
            myIpp = value
        End Set
	End Property

	''' <summary>FTPクライアント参照・更新用の変数</summary>
	Public Property FtpClient() As CFtpClient
		Get
			Return myFtpClient
		End Get
        Set(ByVal value As CFtpClient)
            myFtpClient = value
        End Set
	End Property

	''' <summary>HTTP参照・更新用の変数</summary>
	Public Property Http() As CHttp
		Get
			Return myHttp
		End Get
        Set(ByVal value As CHttp)
            myHttp = value
        End Set
	End Property

	''' <summary>メール送信参照・更新用の変数</summary>
	Public Property MailSend() As CMailSend
		Get
			Return myMailSend
		End Get
        Set(ByVal value As CMailSend)
            myMailSend = value
        End Set
	End Property

	''' <summary>メール受信参照・更新用の変数</summary>
	Public Property MailReceive() As CMailReceive
		Get
			Return myMailReceive
		End Get
        Set(ByVal value As CMailReceive)
            myMailReceive = value
        End Set
	End Property

	''' <summary>SLP参照・更新用の変数</summary>
	Public Property Slp() As CSlp
		Get
			Return mySlp
		End Get
        Set(ByVal value As CSlp)
            mySlp = value
        End Set
	End Property

	''' <summary>LDAP参照・更新用の変数</summary>
	Public Property Ldap() As CLdap
		Get
			Return myLdap
		End Get
        Set(ByVal value As CLdap)
            myLdap = value
        End Set
	End Property

	''' <summary>SSL参照・更新用の変数</summary>
	Public Property Ssl() As CSsl
		Get
			Return mySsl
		End Get
        Set(ByVal value As CSsl)
            mySsl = value
        End Set
	End Property

	''' <summary>NetWare参照・更新用の変数</summary>
	Public Property NetWare() As CNetWare
		Get
			Return myNetWare
		End Get
        Set(ByVal value As CNetWare)
            myNetWare = value
        End Set
	End Property

	''' <summary>AppleTalk参照・更新用の変数</summary>
	Public Property AppleTalk() As CAppleTalk
		Get
			Return myAppleTalk
		End Get
        Set(ByVal value As CAppleTalk)
            myAppleTalk = value
        End Set
	End Property

	''' <summary>WindowsNetwork参照・更新用の変数</summary>
	Public Property WindowsNetwork() As CWindowsNetwork
		Get
			Return myWindowsNetwork
		End Get
        Set(ByVal value As CWindowsNetwork)
            myWindowsNetwork = value
        End Set
	End Property

	''' <summary>FTPサーバ参照・更新用の変数</summary>
	Public Property Ftpd() As CFtpd
		Get
			Return myFtpd
		End Get
        Set(ByVal value As CFtpd)
            myFtpd = value
        End Set
	End Property

	''' <summary>OpenAPI設定参照・更新用の変数</summary>
	Public Property OpenApiSetting() As COpenAPISetting
		Get
			Return myOpenApiSetting
		End Get
        Set(ByVal value As COpenAPISetting)
            myOpenApiSetting = value
        End Set
	End Property

	''' <summary>IPFiltering参照・更新用の変数</summary>
	Public Property IPFiltering() As CIPFiltering
		Get
			Return myIPFiltering
		End Get
        Set(ByVal value As CIPFiltering)
            myIPFiltering = value
        End Set
	End Property

    'NTP対応
	''' <summary>NTP参照・更新用の変数</summary>
	Public Property Ntp() As CNtp
		Get
			' The getter and setter work exactly like those of the other sections. Ntp is also
			' copied in Copy and compared in Equals, at the same position in both.
			Return myNtp
		End Get
        Set(ByVal value As CNtp)
            myNtp = value
        End Set
	End Property
    'NTP対応 End

	''' <summary>TcpSocket参照・更新用の変数</summary>
	Public Property TcpSocket() As CTcpSocket
		Get
			Return myTcpSocket
		End Get
        Set(ByVal value As CTcpSocket)
            myTcpSocket = value
        End Set
	End Property

	''' <summary>Bonjour参照・更新用の変数</summary>
	Public Property Bonjour() As CBonjour
		Get
			Return myBonjour
		End Get
        Set(ByVal value As CBonjour)
            myBonjour = value
        End Set
	End Property

	''' <summary>NetworkFax参照・更新用の変数</summary>
	Public Property NetworkFax() As CNetworkFax
		Get
			Return myNetworkFax
		End Get
        Set(ByVal value As CNetworkFax)
            myNetworkFax = value
        End Set
	End Property

	''' <summary>MailReceiveSmtp参照・更新用の変数</summary>
	Public Property MailReceiveSmtp() As CMailReceiveSmtp
		Get
			Return myMailReceiveSmtp
		End Get
        Set(ByVal value As CMailReceiveSmtp)
            myMailReceiveSmtp = value
        End Set
	End Property

	''' <summary>S/MIME参照・更新用の変数</summary>
	Public Property Smime() As CSmimeSetting
		Get
			Return mySmime
		End Get
        Set(ByVal value As CSmimeSetting)
            mySmime = value
        End Set
	End Property

	''' <summary>WebService参照・更新用の変数</summary>
	Public Property WebService() As CWebServiceSetting
		Get
			Return myWebService
		End Get
        Set(ByVal value As CWebServiceSetting)
            myWebService = value
        End Set
	End Property

	''' <summary>Webdav設定参照・更新用の変数</summary>
	<XmlElement(ElementName := "WebDavSetting")> _
	Public Property WebDav() As CWebDavSetting
		Get
			' Because of the XmlElement attribute, this section is read from and written to an
			' element named WebDavSetting, not WebDav. XML that uses the name WebDav would not
			' bind to this property.
			Return myWebDav
		End Get
        Set(ByVal value As CWebDavSetting)
            myWebDav = value
        End Set
	End Property

    ''' <summary>WebdavSever設定参照・更新用の変数</summary>
    Public Property WebDavSever() As CWebDavServerSetting
        Get
            ' This property has no XmlElement attribute, so its serialized element name is the
            ' property name spelled exactly as WebDavSever. Renaming the property also renames the
            ' XML element.
            Return Me.myWebDavServer
        End Get
        Set(ByVal value As CWebDavServerSetting)
            Me.myWebDavServer = value
        End Set
    End Property

	''' <summary>IEEE802.1X設定参照・更新用の変数</summary>
	Public Property Ieee8021x() As CIeee8021x
		Get
			Return myIeee8021x
		End Get
        Set(ByVal value As CIeee8021x)
            myIeee8021x = value
        End Set
	End Property

	''' <summary>証明書検証機能設定参照・更新用の変数</summary>
	Public Property CertificateVerification() As CCertificateVerification
		Get
			Return myCertificateVerification
		End Get
        Set(ByVal value As CCertificateVerification)
            myCertificateVerification = value
        End Set
	End Property

	''' <summary>BMLinks設定参照・更新用の変数</summary>
	Public Property BmlinksSetting() As CBmlinksSetting
		Get
			Return myBmlinksSetting
		End Get
        Set(ByVal value As CBmlinksSetting)
            myBmlinksSetting = value
        End Set
	End Property

	''' <summary>SSDP設定参照・更新用の変数</summary>
	Public Property SsdpSetting() As CSsdpSetting
		Get
			Return mySsdpSetting
		End Get
        Set(ByVal value As CSsdpSetting)
            mySsdpSetting = value
        End Set
	End Property

	''' <summary>デバイスFAX参照・設定用の変数</summary>
	Public Property DeviceFaxSetting() As CDeviceFaxSetting
		Get
			Return myDeviceFaxSetting
		End Get
        Set(ByVal value As CDeviceFaxSetting)
            ' Assigning here replaces the whole fax section object. The object that was here
            ' before is no longer referenced by this instance, and no values are merged from it.
            myDeviceFaxSetting = value
        End Set
	End Property

	''' <summary>
	''' CDeviceNetworkSetting クラスのインスタンスを生成します
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' インスタンスの複製を行います。
	''' </summary>
	''' <returns>インスタンス</returns>
	Public Function Copy() As CDeviceNetworkSetting
		' The constructor already fills every field with a fresh default object. The With block
		' below replaces each one, so those default objects are thrown away.
		Dim objCopy As New CDeviceNetworkSetting()
		With objCopy
            ' Each section is copied by its own Copy method, so how deep the copy goes is decided
            ' separately by each section class. The assignments do not depend on one another,
            ' because each setter only stores a field.
            .Snmp = Me.Snmp.Copy()
            .TcpipGeneral = Me.TcpipGeneral.Copy()
            .Lpr = Me.Lpr.Copy()
            .RawPort = Me.RawPort.Copy()
            .Ipp = Me.Ipp.Copy()
            .FtpClient = Me.FtpClient.Copy()
            .Http = Me.Http.Copy()
            .MailSend = Me.MailSend.Copy()
            .MailReceive = Me.MailReceive.Copy()
            .Slp = Me.Slp.Copy()
            .Ldap = Me.Ldap.Copy()
            .Ssl = Me.Ssl.Copy()
            .NetWare = Me.NetWare.Copy()
            .AppleTalk = Me.AppleTalk.Copy()
            .WindowsNetwork = Me.WindowsNetwork.Copy()
            .Ftpd = Me.Ftpd.Copy()
            .OpenApiSetting = Me.OpenApiSetting.Copy()
            .IPFiltering = Me.IPFiltering.Copy()
            ' The Ntp section is copied in the same way as the others. The result holds whatever
            ' CNtp.Copy returns.
            .Ntp = Me.Ntp.Copy()    'NTP対応
            .TcpSocket = Me.TcpSocket.Copy()
            .Bonjour = Me.Bonjour.Copy()
            .NetworkFax = Me.NetworkFax.Copy()
            .MailReceiveSmtp = Me.MailReceiveSmtp.Copy()
            .Smime = Me.Smime.Copy()
            .WebService = Me.WebService.Copy()
            .WebDav = Me.WebDav.Copy()
            .WebDavSever = Me.WebDavSever.Copy()
            .Ieee8021x = Me.Ieee8021x.Copy()
            .CertificateVerification = Me.CertificateVerification.Copy()
            .BmlinksSetting = Me.BmlinksSetting.Copy()
            .SsdpSetting = Me.SsdpSetting.Copy()
            ' A new section field needs its own line here and a matching check in Equals. Without
            ' the line here, the copy would keep the constructor's default object for that section
            ' and not the current value. Without the check in Equals, differences in that section
            ' would be ignored.
            .DeviceFaxSetting = Me.DeviceFaxSetting.Copy()
		End With
		' The result is always a new top-level instance and never Me. Replacing a section on the
		' copy through its setter leaves this instance's fields unchanged.
		Return objCopy
	End Function

	''' <summary>
	''' 指定されたオブジェクトと等しいかどうか
	''' </summary>
	''' <param name="objInfo">比較するオブジェクト</param>
	''' <returns></returns>
	Public Overloads Function Equals(ByVal objInfo As CDeviceNetworkSetting) As Boolean
		' This method uses Overloads, not Overrides. It is chosen only when the argument's static
		' type is CDeviceNetworkSetting; a call through Object uses the inherited Equals. objInfo
		' must not be Nothing, because the With block reads its sections directly.
		With objInfo
            ' Sections are compared in a fixed order, and the method returns False at the first
            ' one that differs. For example, if only Ntp differs, the first 18 checks pass, the
            ' 19th returns False, and the remaining 13 sections are never compared.
            If Not Me.Snmp.Equals(.Snmp) Then Return False
            If Not Me.TcpipGeneral.Equals(.TcpipGeneral) Then Return False
            If Not Me.Lpr.Equals(.Lpr) Then Return False
            If Not Me.RawPort.Equals(.RawPort) Then Return False
            If Not Me.Ipp.Equals(.Ipp) Then Return False
            If Not Me.FtpClient.Equals(.FtpClient) Then Return False
            If Not Me.Http.Equals(.Http) Then Return False
            If Not Me.MailSend.Equals(.MailSend) Then Return False
            If Not Me.MailReceive.Equals(.MailReceive) Then Return False
            If Not Me.Slp.Equals(.Slp) Then Return False
            If Not Me.Ldap.Equals(.Ldap) Then Return False
            If Not Me.Ssl.Equals(.Ssl) Then Return False
            If Not Me.NetWare.Equals(.NetWare) Then Return False
            If Not Me.AppleTalk.Equals(.AppleTalk) Then Return False
            If Not Me.WindowsNetwork.Equals(.WindowsNetwork) Then Return False
            If Not Me.Ftpd.Equals(.Ftpd) Then Return False
            If Not Me.OpenApiSetting.Equals(.OpenApiSetting) Then Return False
            If Not Me.IPFiltering.Equals(.IPFiltering) Then Return False
            ' Ntp is compared with CNtp's own Equals, with this instance's section on the left
            ' side of the call.
            If Not Me.Ntp.Equals(.Ntp) Then Return False    'NTP対応
            If Not Me.TcpSocket.Equals(.TcpSocket) Then Return False
            If Not Me.Bonjour.Equals(.Bonjour) Then Return False
            If Not Me.NetworkFax.Equals(.NetworkFax) Then Return False
            If Not Me.MailReceiveSmtp.Equals(.MailReceiveSmtp) Then Return False
            If Not Me.Smime.Equals(.Smime) Then Return False
            If Not Me.WebService.Equals(.WebService) Then Return False
            If Not Me.WebDav.Equals(.WebDav) Then Return False
            If Not Me.WebDavSever.Equals(.WebDavSever) Then Return False
            If Not Me.Ieee8021x.Equals(.Ieee8021x) Then Return False
            If Not Me.CertificateVerification.Equals(.CertificateVerification) Then Return False
            If Not Me.BmlinksSetting.Equals(.BmlinksSetting) Then Return False
            If Not Me.SsdpSetting.Equals(.SsdpSetting) Then Return False
            ' The DeviceFaxSetting section is compared last. It is reached only when all 31
            ' earlier sections matched.
            If Not Me.DeviceFaxSetting.Equals(.DeviceFaxSetting) Then Return False
		End With
		' This line is reached only when every section's Equals returned True. The result is
		' therefore exactly as strict or as loose as the section classes' own comparisons.
		Return True
	End Function
End Class
End Namespace
