' Holds network administration settings as objects that XmlSerializer can read and write, one
' class per service, each mapped to an XML element name by its XmlType attribute. Every class
' follows the same pattern: the constructor seeds each string and creates each nested parameter
' object, so Copy and Equals can run on a new instance without hitting Nothing. Copy builds a
' fresh instance and moves every field across, handing nested objects to their own Copy instead of
' sharing the reference. Equals walks the same fields and stops at the first mismatch. All values
' are kept as strings; where a Boolean view exists, it is an XmlIgnore property that converts to
' and from the stored text, so only the text reaches the XML.
Option Explicit On 
Option Strict On

Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42

Namespace AdminSetting.Network

    ''' <summary>
    ''' Serialized under the element name BmlinksSetting. The properties are plain string holders
    ''' with no validation, so any text is stored, serialized and compared exactly as given,
    ''' including text outside the constants declared below.
    ''' </summary>
    <XmlType("BmlinksSetting")> _
    Public Class CBmlinksSetting

        ''' <summary>
        ''' Leaves the flags, names and cache age empty, but gives the four port fields "1" and both
        ''' timeouts "30". A fresh object therefore already differs from one whose ports or timeouts
        ''' were set otherwise. SetupInfo gets its own instance so Copy and Equals can call into it.
        ''' </summary>
        Public Sub New()
            Me.myEnableBmlinks = String.Empty
            Me.myEnablePrintSsl = String.Empty
            Me.mySoapPortNo = "1"
            Me.myTiffPortNo = "1"
            Me.mySoapSslPortNo = "1"
            Me.myTiffSslPortNo = "1"
            Me.myClientRequestTimeOut = "30"
            Me.myClientResponseTimeOut = "30"
            Me.myAdvertiseCacheMaxAge = String.Empty
            Me.myPrintServiceName = String.Empty
            Me.myFriendlyName = String.Empty

            Me.mySetupInfo = New DataObjectV42.Device.AdminSetting.Network.Parameter.CSetupInfo

            Me.myEnableNotification = String.Empty
        End Sub

        ''' <summary>
        ''' Assigns every string directly, which shares nothing mutable because strings are
        ''' immutable. SetupInfo alone goes through its own Copy. If SetupInfo has been set to
        ''' Nothing, this raises NullReferenceException before the copy is returned.
        ''' </summary>
        Public Function Copy() As CBmlinksSetting
            Dim wkCopy As New CBmlinksSetting()

            With wkCopy
                .EnableBmlinks = Me.EnableBmlinks
                .EnablePrintSsl = Me.EnablePrintSsl
                .SoapPortNo = Me.SoapPortNo
                .TiffPortNo = Me.TiffPortNo
                .SoapSslPortNo = Me.SoapSslPortNo
                .TiffSslPortNo = Me.TiffSslPortNo
                .ClientRequestTimeOut = Me.ClientRequestTimeOut
                .ClientResponseTimeOut = Me.ClientResponseTimeOut
                .AdvertiseCacheMaxAge = Me.AdvertiseCacheMaxAge
                .PrintServiceName = Me.PrintServiceName
                .FriendlyName = Me.FriendlyName

                ' Any nested object added to this class needs the same Copy call here and a
                ' matching Equals call below, or the copy will share it with the original.
                .SetupInfo = Me.SetupInfo.Copy()

                .EnableNotification = Me.EnableNotification
            End With

            Return wkCopy
        End Function

        ''' <summary>
        ''' Compares fields in declaration order with String.Equals, which is ordinal and
        ''' case-sensitive: "Enable" against "enable" returns False at the first check. A Nothing
        ''' objInfo, or a Nothing string on this side, raises NullReferenceException; a Nothing
        ''' string on the other side just gives False. This takes a typed argument and does not
        ''' override Object.Equals, so calls through an Object reference or from collections fall
        ''' back to reference equality.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CBmlinksSetting) As Boolean
            With objInfo
                If Not Me.EnableBmlinks.Equals(.EnableBmlinks) Then Return False
                If Not Me.EnablePrintSsl.Equals(.EnablePrintSsl) Then Return False
                If Not Me.SoapPortNo.Equals(.SoapPortNo) Then Return False
                If Not Me.TiffPortNo.Equals(.TiffPortNo) Then Return False
                If Not Me.SoapSslPortNo.Equals(.SoapSslPortNo) Then Return False
                If Not Me.TiffSslPortNo.Equals(.TiffSslPortNo) Then Return False
                If Not Me.ClientRequestTimeOut.Equals(.ClientRequestTimeOut) Then Return False
                If Not Me.ClientResponseTimeOut.Equals(.ClientResponseTimeOut) Then Return False
                If Not Me.AdvertiseCacheMaxAge.Equals(.AdvertiseCacheMaxAge) Then Return False
                If Not Me.PrintServiceName.Equals(.PrintServiceName) Then Return False
                If Not Me.FriendlyName.Equals(.FriendlyName) Then Return False

                ' Equality of the nested block is whatever CSetupInfo.Equals decides; only the
                ' remaining EnableNotification check follows it.
                If Not Me.SetupInfo.Equals(.SetupInfo) Then Return False

                If Not Me.EnableNotification.Equals(.EnableNotification) Then Return False
            End With
            Return True
        End Function

        'XmlTypeの表現
        Public Const BMLINKS_ENABLE As String = "Enable"                '有効
        ''' <summary>
        ''' PrintDisable and Disable carry the same 無効 label but are different strings, so Equals
        ''' treats them as different settings.
        ''' </summary>
        Public Const BMLINKS_PRINTDISABLE As String = "PrintDisable"    '無効
        Public Const BMLINKS_DISABLE As String = "Disable"              '無効
        ''' <summary>
        ''' Texts meant for EnablePrintSsl. The constructor leaves that field empty, which matches
        ''' none of them until a value is assigned.
        ''' </summary>
        Public Const PRINTSSL_OFF As String = "Off"
        Public Const PRINTSSL_SSLONLY As String = "SslOnly"
        Public Const PRINTSSL_SSLBOTH As String = "SslBoth"
        ''' <summary>
        ''' Texts meant for AdvertiseCacheMaxAge. The constructor leaves it empty, and the setter
        ''' accepts anything, so nothing forces the field into this set.
        ''' </summary>
        Public Const ADVERTISECACHEMAXAGE_30MIN As String = "30Min"
        Public Const ADVERTISECACHEMAXAGE_1HR As String = "1Hr"
        Public Const ADVERTISECACHEMAXAGE_3HR As String = "3Hr"
        Public Const ADVERTISECACHEMAXAGE_6HR As String = "6Hr"
        Public Const ADVERTISECACHEMAXAGE_12HR As String = "12Hr"
        Public Const ADVERTISECACHEMAXAGE_24HR As String = "24Hr"
        ''' <summary>
        ''' Same texts as BMLINKS_ENABLE and BMLINKS_DISABLE, but each constant is only compared
        ''' within its own field, so sharing the text causes no clash.
        ''' </summary>
        Public Const NOTIFICATION_ENABLE As String = "Enable"           '有効
        Public Const NOTIFICATION_DISABLE As String = "Disable"         '無効

        '管理者共通
        Private myEnableBmlinks As String
        ''' <summary>
        ''' Stored as raw text with no Boolean view, unlike the Enable fields of most service
        ''' classes below.
        ''' </summary>
        Public Property EnableBmlinks() As String
            Get
                Return myEnableBmlinks
            End Get
            Set(ByVal value As String)
                myEnableBmlinks = value
            End Set
        End Property

        Private myEnablePrintSsl As String
        Public Property EnablePrintSsl() As String
            Get
                Return myEnablePrintSsl
            End Get
            Set(ByVal value As String)
                myEnablePrintSsl = value
            End Set
        End Property

        ''' <summary>
        ''' Port numbers are text: no numeric parse or range check happens here, so "abc" is stored
        ''' and serialized as given.
        ''' </summary>
        Private mySoapPortNo As String
        Public Property SoapPortNo() As String
            Get
                Return mySoapPortNo
            End Get
            Set(ByVal value As String)
                mySoapPortNo = value
            End Set
        End Property

        Private myTiffPortNo As String
        Public Property TiffPortNo() As String
            Get
                Return myTiffPortNo
            End Get
            Set(ByVal value As String)
                myTiffPortNo = value
            End Set
        End Property

        Private mySoapSslPortNo As String
        Public Property SoapSslPortNo() As String
            Get
                Return mySoapSslPortNo
            End Get
            Set(ByVal value As String)
                mySoapSslPortNo = value
            End Set
        End Property

        Private myTiffSslPortNo As String
        Public Property TiffSslPortNo() As String
            Get
                Return myTiffSslPortNo
            End Get
            Set(ByVal value As String)
                myTiffSslPortNo = value
            End Set
        End Property

        ''' <summary>
        ''' Held as text like the ports. The "30" default from New is never converted to a number in
        ''' this class.
        ''' </summary>
        Private myClientRequestTimeOut As String
        Public Property ClientRequestTimeOut() As String
            Get
                Return myClientRequestTimeOut
            End Get
            Set(ByVal value As String)
                myClientRequestTimeOut = value
            End Set
        End Property

        Private myClientResponseTimeOut As String
        Public Property ClientResponseTimeOut() As String
            Get
                Return myClientResponseTimeOut
            End Get
            Set(ByVal value As String)
                myClientResponseTimeOut = value
            End Set
        End Property

        Private myAdvertiseCacheMaxAge As String
        Public Property AdvertiseCacheMaxAge() As String
            Get
                Return myAdvertiseCacheMaxAge
            End Get
            Set(ByVal value As String)
                myAdvertiseCacheMaxAge = value
            End Set
        End Property

        Private myPrintServiceName As String
        Public Property PrintServiceName() As String
            Get
                Return myPrintServiceName
            End Get
            Set(ByVal value As String)
                myPrintServiceName = value
            End Set
        End Property

        Private myFriendlyName As String
        Public Property FriendlyName() As String
            Get
                Return myFriendlyName
            End Get
            Set(ByVal value As String)
                myFriendlyName = value
            End Set
        End Property

        ''' <summary>
        ''' The setter accepts Nothing, after which Copy and Equals on this object raise
        ''' NullReferenceException at the SetupInfo step.
        ''' </summary>
        Private mySetupInfo As Parameter.CSetupInfo
        Public Property SetupInfo() As Parameter.CSetupInfo
            Get
                Return mySetupInfo
            End Get
            Set(ByVal value As Parameter.CSetupInfo)
                mySetupInfo = value
            End Set
        End Property

        Private myEnableNotification As String
        Public Property EnableNotification() As String
            Get
                Return myEnableNotification
            End Get
            Set(ByVal value As String)
                myEnableNotification = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Serialized as Bonjour. Enable starts as "False" so IsEnable can convert it on a new object;
    ''' BonjourName starts empty.
    ''' </summary>
    <XmlType("Bonjour")> _
    Public Class CBonjour

        Public Sub New()
            myEnable = "False"
            myBonjourName = ""
        End Sub
        ''' <summary>
        ''' Both fields are strings, so this is a complete copy with nothing shared that could be
        ''' mutated.
        ''' </summary>
        Public Function Copy() As CBonjour
            Dim wkCopy As New CBonjour()

            With wkCopy
                .Enable = Me.Enable
                .BonjourName = Me.BonjourName
            End With

            Return wkCopy
        End Function

        ''' <summary>
        ''' Uses the same ordinal, stop-at-first-difference comparison as the other classes. "False"
        ''' and "false" compare unequal here, even though IsEnable reads both as False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CBonjour) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.BonjourName.Equals(.BonjourName) Then Return False
            End With
            Return True
        End Function

        '管理共通項目

        Private myEnable As String
        ''' <summary>
        ''' Converts the stored text with VB's CType. It accepts "True" or "False" in any case and
        ''' numeric text, where nonzero means True; empty or other text raises InvalidCastException.
        ''' The setter writes "True" or "False", so a value set here always reads back. XmlIgnore
        ''' keeps this out of the XML, leaving Enable as the serialized form.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myEnable = CType(value, String)
            End Set
        End Property
        ''' <summary>
        ''' Text written here is what IsEnable converts. Setting "On" or "" makes the next IsEnable
        ''' read raise InvalidCastException.
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myBonjourName As String
        Public Property BonjourName() As String
            Get
                Return myBonjourName
            End Get
            Set(ByVal Value As String)
                myBonjourName = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Uses "On"/"Off" text for Enable, not the "True"/"False" text of Bonjour, FtpClient, Ftpd,
    ''' Ipp and Ldap. Every string starts empty, and the proxy gets its own instance.
    ''' </summary>
    <XmlType("CertificateVerification")> _
    Public Class CCertificateVerification
        '有効無効の表現
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        Public Sub New()
            myEnable = ""
            myTimeOut = ""
            myServiceAddress = ""
            myProxy = New Parameter.CProxy
        End Sub
        ''' <summary>
        ''' Proxy goes through its own Copy; the three strings are assigned directly. A Nothing
        ''' Proxy raises NullReferenceException here.
        ''' </summary>
        Public Function Copy() As CCertificateVerification
            Dim wkCopy As New CCertificateVerification()

            With wkCopy
                .Enable = Me.Enable
                .TimeOut = Me.TimeOut
                .ServiceAddress = Me.ServiceAddress
                .Proxy = Me.Proxy.Copy
            End With

            Return wkCopy
        End Function

        ''' <summary>
        ''' Compares the raw Enable text, so an empty Enable and "Off" differ here even though
        ''' IsEnable reports False for both.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CCertificateVerification) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.TimeOut.Equals(.TimeOut) Then Return False
                If Not Me.ServiceAddress.Equals(.ServiceAddress) Then Return False
                If Not Me.Proxy.Equals(.Proxy) Then Return False
            End With
            Return True
        End Function

        '管理共通項目

        Private myEnable As String
        ''' <summary>
        ''' Reading has a side effect: a Nothing or empty Enable is rewritten to "Off" before the
        ''' test. After one read the object serializes "Off", and Equals against an unread copy
        ''' whose Enable is still "" returns False.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                If myEnable Is Nothing OrElse myEnable.Length = 0 Then
                    myEnable = COMMON_OFF
                End If
                ' Only an exact, case-sensitive "On" yields True; "on", "True" or any other text
                ' yields False, without an exception.
                If myEnable.Equals(COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' Writes only the two constants, so a value set here reads back unchanged and
                ' Enable then holds "On" or "Off".
                If value Then
                    myEnable = COMMON_ON
                Else
                    myEnable = COMMON_OFF
                End If
            End Set
        End Property
        ''' <summary>
        ''' Accepts any text. IsEnable then reports True only for "On", and Equals compares whatever
        ''' was written.
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property


        Private myTimeOut As String
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal Value As String)
                myTimeOut = Value
            End Set
        End Property


        Private myServiceAddress As String
        Public Property ServiceAddress() As String
            Get
                Return myServiceAddress
            End Get
            Set(ByVal Value As String)
                myServiceAddress = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter accepts Nothing, after which Copy and Equals on this object raise
        ''' NullReferenceException at the Proxy step.
        ''' </summary>
        Private myProxy As Parameter.CProxy
        Public Property Proxy() As Parameter.CProxy
            Get
                Return myProxy
            End Get
            Set(ByVal Value As Parameter.CProxy)
                myProxy = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Uses the "True"/"False" text scheme for Enable, which starts as "False" so IsEnable converts
    ''' without error. Timeout, passive mode and port start empty and have no Boolean view.
    ''' </summary>
    <XmlType("FtpClient")> _
    Public Class CFtpClient
        Public Sub New()
            myEnable = "False"
            myProxy = New Parameter.CFtpClientProxy
            myTimeOut = ""
            myPassiveMode = ""
            myPortNo = ""
        End Sub
        Public Function Copy() As CFtpClient
            Dim wkCopy As New CFtpClient()

            With wkCopy
                .Enable = Me.Enable
                .Proxy = Me.Proxy.Copy
                .TimeOut = Me.TimeOut
                .PassiveMode = Me.PassiveMode
                .PortNo = Me.PortNo
            End With

            Return wkCopy
        End Function

        ''' <summary>
        ''' Proxy is compared second, through its own Equals. A Nothing Proxy on this side raises
        ''' NullReferenceException before the remaining strings are checked.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CFtpClient) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Proxy.Equals(.Proxy) Then Return False
                If Not Me.TimeOut.Equals(.TimeOut) Then Return False
                If Not Me.PassiveMode.Equals(.PassiveMode) Then Return False
                If Not Me.PortNo.Equals(.PortNo) Then Return False
            End With
            Return True
        End Function

        '管理共通項目

        Private myEnable As String
        ''' <summary>
        ''' Same conversion rules as CBonjour.IsEnable: text set through Enable such as "On" or ""
        ''' makes this getter raise InvalidCastException.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myEnable = CType(value, String)
            End Set
        End Property
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property


        Private myProxy As Parameter.CFtpClientProxy
        Public Property Proxy() As Parameter.CFtpClientProxy
            Get
                Return myProxy
            End Get
            Set(ByVal Value As Parameter.CFtpClientProxy)
                myProxy = Value
            End Set
        End Property


        Private myTimeOut As String
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal Value As String)
                myTimeOut = Value
            End Set
        End Property

        ''' <summary>
        ''' Raw text with no Boolean view, unlike Enable; any string is stored and compared as is.
        ''' </summary>
        Private myPassiveMode As String
        Public Property PassiveMode() As String
            Get
                Return myPassiveMode
            End Get
            Set(ByVal Value As String)
                myPassiveMode = Value
            End Set
        End Property
        Private myPortNo As String
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                myPortNo = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds a single flag, so Copy and Equals reduce to copying and comparing the Enable text.
    ''' </summary>
    <XmlType("Ftpd")> _
    Public Class CFtpd

        Public Sub New()
            myEnable = "False"
        End Sub

        Public Function Copy() As CFtpd
            Dim wkCopy As New CFtpd()

            With wkCopy
                .Enable = Me.Enable
            End With

            Return wkCopy
        End Function

        Public Function Equals(ByVal objInfo As CFtpd) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
            End With
            Return True
        End Function

        '管理共通項目

        Private myEnable As String
        ''' <summary>
        ''' A new object reads False from its "False" default. After IsEnable = True the stored text
        ''' is "True", and Equals then reports a difference from a copy still holding "False".
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myEnable = CType(value, String)
            End Set
        End Property

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Enable has no Boolean view here, so callers read and write the "True"/"False" text directly.
    ''' The port list and WebDAV settings are nested objects created in New so Copy and Equals can
    ''' call them.
    ''' </summary>
    <XmlType("Http")> _
    Public Class CHttp
        Public Sub New()
            myEnable = "False"
            myPortList = New Parameter.CPortList
            myWebDavServerSetting = New Parameter.CWebDavServerSetting
        End Sub
        ''' <summary>
        ''' Both nested objects go through their own Copy; only Enable is assigned directly.
        ''' </summary>
        Public Function Copy() As CHttp
            Dim wkCopy As New CHttp()

            With wkCopy
                .Enable = Me.Enable
                .PortList = Me.PortList.Copy
                .WebDavServerSetting = Me.WebDavServerSetting.Copy
            End With

            Return wkCopy
        End Function

        Public Function Equals(ByVal objInfo As CHttp) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.PortList.Equals(.PortList) Then Return False
                If Not Me.WebDavServerSetting.Equals(.WebDavServerSetting) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Defaults to "False", but nothing here checks the text, so any string set is stored and
        ''' serialized as given.
        ''' </summary>
        Private myEnable As String
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myPortList As Parameter.CPortList
        Public Property PortList() As Parameter.CPortList
            Get
                Return myPortList
            End Get
            Set(ByVal Value As Parameter.CPortList)
                myPortList = Value
            End Set
        End Property

        Private myWebDavServerSetting As Parameter.CWebDavServerSetting
        Public Property WebDavServerSetting() As Parameter.CWebDavServerSetting
            Get
                Return myWebDavServerSetting
            End Get
            Set(ByVal Value As Parameter.CWebDavServerSetting)
                myWebDavServerSetting = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Same "On"/"Off" scheme as CCertificateVerification. Enable and LanStop start empty, and the
    ''' supplicant gets its own instance.
    ''' </summary>
    <XmlType("Ieee8021x")> _
    Public Class CIeee8021x
        '有効無効の表現
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        Public Sub New()
            myEnable = ""
            mySupplicant = New Parameter.CSupplicant
            myLanStop = ""
        End Sub
        ''' <summary>
        ''' Supplicant is copied through its own Copy between the two string assignments; a Nothing
        ''' Supplicant raises NullReferenceException.
        ''' </summary>
        Public Function Copy() As CIeee8021x
            Dim wkCopy As New CIeee8021x()

            With wkCopy
                .Enable = Me.Enable
                .Supplicant = Me.Supplicant.Copy
                .LanStop = Me.LanStop
            End With

            Return wkCopy
        End Function

        Public Function Equals(ByVal objInfo As CIeee8021x) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Supplicant.Equals(.Supplicant) Then Return False
                If Not Me.LanStop.Equals(.LanStop) Then Return False
            End With
            Return True
        End Function

        '管理共通項目

        Private myEnable As String
        ''' <summary>
        ''' As in CCertificateVerification, reading turns a Nothing or empty Enable into "Off". A
        ''' read therefore changes the serialized text and the result of Equals against an unread
        ''' copy.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                If myEnable Is Nothing OrElse myEnable.Length = 0 Then
                    myEnable = COMMON_OFF
                End If
                If myEnable.Equals(COMMON_ON) Then
                    Return True
                End If
                Return False

            End Get
            Set(ByVal value As Boolean)
                If value Then
                    myEnable = COMMON_ON
                Else
                    myEnable = COMMON_OFF
                End If
            End Set
        End Property
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property


        Private mySupplicant As Parameter.CSupplicant
        Public Property Supplicant() As Parameter.CSupplicant
            Get
                Return mySupplicant
            End Get
            Set(ByVal Value As Parameter.CSupplicant)
                mySupplicant = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain text with no On/Off conversion; this class does not tie it to Enable in any way.
        ''' </summary>
        Private myLanStop As String
        Public Property LanStop() As String
            Get
                Return myLanStop
            End Get
            Set(ByVal Value As String)
                myLanStop = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Serialized as Filtering rather than by the class name. It holds only two nested objects, so
    ''' Copy and Equals fully delegate to theirs.
    ''' </summary>
    <XmlType("Filtering")> _
    Public Class CIPFiltering
        Public Sub New()
            myAdmission = New Parameter.CAdmission
            myRejection = New Parameter.CRejection
        End Sub
        ''' <summary>
        ''' Admission is copied before Rejection. If either is Nothing, NullReferenceException is
        ''' raised and no copy is returned.
        ''' </summary>
        Public Function Copy() As CIPFiltering
            Dim wkCopy As New CIPFiltering()

            With wkCopy
                .Admission = Me.Admission.Copy
                .Rejection = Me.Rejection.Copy
            End With

            Return wkCopy
        End Function

        Public Function Equals(ByVal objInfo As CIPFiltering) As Boolean
            With objInfo
                If Not Me.Admission.Equals(.Admission) Then Return False
                If Not Me.Rejection.Equals(.Rejection) Then Return False
            End With
            Return True
        End Function

        Private myAdmission As Parameter.CAdmission
        Public Property Admission() As Parameter.CAdmission
            Get
                Return myAdmission
            End Get
            Set(ByVal Value As Parameter.CAdmission)
                myAdmission = Value
            End Set
        End Property

        Private myRejection As Parameter.CRejection
        Public Property Rejection() As Parameter.CRejection
            Get
                Return myRejection
            End Get
            Set(ByVal Value As Parameter.CRejection)
                myRejection = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Two flags, Enable and AcceptingJob, use "True"/"False" text with Boolean views. The
    ''' authentication block and both lists are nested objects created in New.
    ''' </summary>
    <XmlType("Ipp")> _
    Public Class CIpp
        ''' <summary>
        ''' Upper bounds exposed to callers; nothing in this class checks PrinterUriList or
        ''' OperationList against them.
        ''' </summary>
        Public Const PrinterUriList_MAX As Integer = 6
        Public Const OperationList_MAX As Integer = 6

        Public Sub New()
            myEnable = "False"
            myPrinterName = ""
            myLocation = ""
            myInfo = ""
            myAcceptingJob = "False"
            myIppAuthentication = New Parameter.CIppAuthentication
            myPrinterUriList = New Parameter.CPrinterUriList
            myOperationList = New Parameter.COperationList
        End Sub
        ''' <summary>
        ''' The five strings are assigned directly; the authentication block and the two lists each
        ''' go through their own Copy.
        ''' </summary>
        Public Function Copy() As CIpp
            Dim wkCopy As New CIpp()

            With wkCopy
                .Enable = Me.Enable
                .PrinterName = Me.PrinterName
                .Location = Me.Location
                .Info = Me.Info
                .AcceptingJob = Me.AcceptingJob
                .IppAuthentication = Me.IppAuthentication.Copy
                .PrinterUriList = Me.PrinterUriList.Copy
                .OperationList = Me.OperationList.Copy
            End With

            Return wkCopy
        End Function

        ''' <summary>
        ''' Checks the five strings before the three nested objects, so a text difference returns
        ''' False without calling into any nested Equals.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CIpp) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.PrinterName.Equals(.PrinterName) Then Return False
                If Not Me.Location.Equals(.Location) Then Return False
                If Not Me.Info.Equals(.Info) Then Return False
                If Not Me.AcceptingJob.Equals(.AcceptingJob) Then Return False
                If Not Me.IppAuthentication.Equals(.IppAuthentication) Then Return False
                If Not Me.PrinterUriList.Equals(.PrinterUriList) Then Return False
                If Not Me.OperationList.Equals(.OperationList) Then Return False
            End With
            Return True
        End Function

        Private myEnable As String
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myEnable = CType(value, String)
            End Set
        End Property
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myPrinterName As String
        Public Property PrinterName() As String
            Get
                Return myPrinterName
            End Get
            Set(ByVal Value As String)
                myPrinterName = Value
            End Set
        End Property

        Private myLocation As String
        Public Property Location() As String
            Get
                Return myLocation
            End Get
            Set(ByVal Value As String)
                myLocation = Value
            End Set
        End Property

        Private myInfo As String
        Public Property Info() As String
            Get
                Return myInfo
            End Get
            Set(ByVal Value As String)
                myInfo = Value
            End Set
        End Property


        Private myAcceptingJob As String
        ''' <summary>
        ''' Same conversion as IsEnable, on its own field. Both start as "False", so a new object
        ''' reads False for each; setting "" through AcceptingJob makes this getter raise
        ''' InvalidCastException.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsAcceptingJob() As Boolean
            Get
                Return CType(myAcceptingJob, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myAcceptingJob = CType(value, String)
            End Set
        End Property
        Public Property AcceptingJob() As String
            Get
                Return myAcceptingJob
            End Get
            Set(ByVal Value As String)
                myAcceptingJob = Value
            End Set
        End Property

        Private myIppAuthentication As Parameter.CIppAuthentication
        Public Property IppAuthentication() As Parameter.CIppAuthentication
            Get
                Return myIppAuthentication
            End Get
            Set(ByVal Value As Parameter.CIppAuthentication)
                myIppAuthentication = Value
            End Set
        End Property

        Private myPrinterUriList As Parameter.CPrinterUriList
        Public Property PrinterUriList() As Parameter.CPrinterUriList
            Get
                Return myPrinterUriList
            End Get
            Set(ByVal Value As Parameter.CPrinterUriList)
                myPrinterUriList = Value
            End Set
        End Property

        Private myOperationList As Parameter.COperationList
        Public Property OperationList() As Parameter.COperationList
            Get
                Return myOperationList
            End Get
            Set(ByVal Value As Parameter.COperationList)
                myOperationList = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Enable uses "True"/"False" text with a Boolean view. DefaultServer holds one of the key
    ''' strings "1" to "5" and starts at "1".
    ''' </summary>
    <XmlType("Ldap")> _
    Public Class CLdap
        ''' <summary>
        ''' Five keys match the maximum of five. The class does not check that DefaultServer names a
        ''' server present in ServerList, nor that the list stays within the maximum.
        ''' </summary>
        Public Const LDAPServerList_MAX As Integer = 5
        Public Const LdapServer1 As String = "1"
        Public Const LdapServer2 As String = "2"
        Public Const LdapServer3 As String = "3"
        Public Const LdapServer4 As String = "4"
        Public Const LdapServer5 As String = "5"

        Public Sub New()
            myEnable = "False"
            myDefaultServer = LdapServer1
            myServerList = New Parameter.CLDAPServerList
        End Sub
        ''' <summary>
        ''' DefaultServer is copied as text, so the copy points at the same key, while ServerList
        ''' goes through its own Copy.
        ''' </summary>
        Public Function Copy() As CLdap
            Dim wkCopy As New CLdap()

            With wkCopy
                .Enable = Me.Enable
                .DefaultServer = Me.DefaultServer
                .ServerList = Me.ServerList.Copy
            End With

            Return wkCopy
        End Function

        Public Function Equals(ByVal objInfo As CLdap) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.DefaultServer.Equals(.DefaultServer) Then Return False
                If Not Me.ServerList.Equals(.ServerList) Then Return False
            End With
            Return True
        End Function

        Private myEnable As String
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myEnable = CType(value, String)
            End Set
        End Property
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property


        Private myDefaultServer As String
        Public Property DefaultServer() As String
            Get
                Return myDefaultServer
            End Get
            Set(ByVal Value As String)
                myDefaultServer = Value
            End Set
        End Property

        Private myServerList As Parameter.CLDAPServerList
        ''' <summary>
        ''' Serialized as a ServerList element whose children are Server elements of type
        ''' CLdapServer, all written without namespace qualification. Renaming the property or
        ''' changing the item name changes the XML that older data must match.
        ''' </summary>
        <XmlArray(Form:=Xml.Schema.XmlSchemaForm.Unqualified), XmlArrayItem("Server", GetType(Parameter.CLdapServer), Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ServerList() As Parameter.CLDAPServerList
            Get
                Return myServerList
            End Get
            Set(ByVal Value As Parameter.CLDAPServerList)
                myServerList = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Like CHttp, Enable has no Boolean view. The port starts empty and the queue list gets its
    ''' own instance.
    ''' </summary>
    <XmlType("Lpr")> _
    Public Class CLpr
        Public Sub New()
            myEnable = "False"
            myPortNo = ""
            myQueueList = New Parameter.CLprQueueList
        End Sub
        ''' <summary>
        ''' Enable and PortNo are assigned directly; QueueList goes through its own Copy, raising
        ''' NullReferenceException if it is Nothing.
        ''' </summary>
        Public Function Copy() As CLpr
            Dim wkCopy As New CLpr()

            With wkCopy
                .Enable = Me.Enable
                .PortNo = Me.PortNo
                .QueueList = Me.QueueList.Copy()
            End With

            Return wkCopy
        End Function

        ''' <summary>
        ''' Stops at the first mismatch, with QueueList compared last through its own Equals; a
        ''' Nothing objInfo raises NullReferenceException at the first check.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CLpr) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.PortNo.Equals(.PortNo) Then Return False
                If Not Me.QueueList.Equals(.QueueList) Then Return False
            End With
            Return True
        End Function

        Private myEnable As String
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myPortNo As String
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                myPortNo = Value
            End Set
        End Property

        Private myQueueList As Parameter.CLprQueueList
        Public Property QueueList() As Parameter.CLprQueueList
            Get
                Return myQueueList
            End Get
            Set(ByVal Value As Parameter.CLprQueueList)
                myQueueList = Value
            End Set
        End Property

    End Class

End Namespace
