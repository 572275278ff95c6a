' Holds the general information about one device as an XML data object: identity strings, contact
' details, a time object, market areas, feature strings and a version list. Each value sits in a
' private field behind a plain get/set property. XmlSerializer can read and write these
' properties, and the field initializers give every one a non-Nothing default. The four nested
' parts are separate data objects with their own Copy and Equals, and this class's Copy and Equals
' call them, so cloning or comparing walks the whole tree. Any property added here must be added
' to both Copy and Equals to be cloned and compared.
Imports System
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo
''' <summary>
''' ó{ëÃä÷òAèÓïÒÉNÉâÉX   <br>
''' ê∂ê¨åπ : CDeviceGeneralInfo.xsd
''' </summary>
<XmlType(Namespace:="DataObjectV42.Device.AdminSetting.DetailInfo")> _
Public Class CDeviceGeneralInfo

    ''' <summary>âÔé–</summary>
    Public Property Company() As String
        Get
            Return myCompany
        End Get
        Set(ByVal Value As String)
            myCompany = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty string rather than Nothing because Equals calls .Equals on this
    ''' instance's value. Assigning Nothing through the setter makes Equals throw a
    ''' NullReferenceException, while Nothing only on the compared object's side simply yields
    ''' False. The same holds for every string field below.
    ''' </summary>
    Private myCompany As String = ""

    ''' <summary>OEM</summary>
    Public Property Oem() As String
        Get
            Return myOem
        End Get
        Set(ByVal Value As String)
            myOem = Value
        End Set
    End Property
    Private myOem As String = ""

    ''' <summary>äÓéÌñº</summary>
    Public Property ProductName() As String
        Get
            Return myProductName
        End Get
        Set(ByVal Value As String)
            myProductName = Value
        End Set
    End Property
    Private myProductName As String = ""

    ''' <summary>êªïiID</summary>
    Public Property ProductID() As String
        Get
            Return myProductID
        End Get
        Set(ByVal Value As String)
            myProductID = Value
        End Set
    End Property
    Private myProductID As String = ""

    ''' <summary>ÉVÉäÉAÉãî‘çÜ</summary>
    Public Property SerialNumber() As String
        Get
            Return mySerialNumber
        End Get
        Set(ByVal Value As String)
            mySerialNumber = Value
        End Set
    End Property
    Private mySerialNumber As String = ""


    ''' <summary>äOïîIFÉÇÅ[Éh</summary>
    Public Property ExternalIfMode() As String
        Get
            Return myExternalIfMode
        End Get
        Set(ByVal Value As String)
            myExternalIfMode = Value
        End Set
    End Property
    Private myExternalIfMode As String = ""

    ''' <summary>ëºâÔé–òAóçêÊèÓïÒ</summary>
    Public Property GeneralContact() As CGeneralContact
        Get
            Return myGeneralContact
        End Get
        Set(ByVal Value As CGeneralContact)
            myGeneralContact = Value
        End Set
    End Property
    ''' <summary>
    ''' Created eagerly because Copy and Equals call into it directly; setting the property to
    ''' Nothing makes both of them throw a NullReferenceException.
    ''' </summary>
    Private myGeneralContact As New CGeneralContact

    ''' <summary>ë„ï\í˘òAóçêÊèÓïÒ</summary>
    <XmlElement(ElementName:="UserContact")> _
    Public Property UserContanct() As CUserContanct
        Get
            Return myUserContanct
        End Get
        Set(ByVal Value As CUserContanct)
            myUserContanct = Value
        End Set
    End Property
    ''' <summary>
    ''' The XmlElement attribute on this property maps it to the element UserContact, so the XML
    ''' name differs from the property name UserContanct. Renaming the property leaves the XML
    ''' unchanged as long as the attribute stays.
    ''' </summary>
    Private myUserContanct As New CUserContanct

    ''' <summary>é╪ñú</summary>
    Public Property Time() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime
        Get
            Return myTime
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime)
            myTime = Value
        End Set
    End Property
    Private myTime As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTime

    ''' <summary>Greek Language Enable</summary>
    Public Property GreekEnable() As String
        Get
            Return myGreekEnable
        End Get
        Set(ByVal Value As String)
            myGreekEnable = Value
        End Set
    End Property
    Private myGreekEnable As String = ""

    ''' <summary>Hebrew Language Enable</summary>
    Public Property HebrewEnable() As String
        Get
            Return myHebrewEnable
        End Get
        Set(ByVal Value As String)
            myHebrewEnable = Value
        End Set
    End Property
    Private myHebrewEnable As String = ""

    ''' <summary>Market Area</summary>
    Public Property MarketArea() As String
        Get
            Return myMarketArea
        End Get
        Set(ByVal Value As String)
            myMarketArea = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter does no validation, so any string is stored. The empty default matches none of
    ''' the named values below.
    ''' </summary>
    Private myMarketArea As String = ""
    ''' <summary>Market Area</summary>
    Public Const MarketArea_Japan As String = "Japan"
    Public Const MarketArea_NorthAmerica As String = "NorthAmerica"
    Public Const MarketArea_Europe As String = "Europe"
    ''' <summary>Fax Market Area</summary>
    Public Property FaxMarketArea() As String
        Get
            Return myFaxMarketArea
        End Get
        Set(ByVal Value As String)
            myFaxMarketArea = Value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to FaxMarketArea_OT rather than an empty string. A new instance reports "OT", and
    ''' so does a deserialized one whose XML lacks this element, since XmlSerializer starts from the
    ''' default constructor. The constant can be used before its declaration because constants are
    ''' resolved at compile time.
    ''' </summary>
    Private myFaxMarketArea As String = FaxMarketArea_OT

    ''' <summary>Fls Enable</summary>
    Public Const Fls_Fls1 As String = "Fls1"
    Public Const Fls_Fls2 As String = "Fls2"
    Public Const Fls_Fls3 As String = "Fls3"
    Public Const Fls_Fls4 As String = "Fls4"
    Public Const Fls_Fls5 As String = "Fls5"
    Public Const Fls_Fls6 As String = "Fls6"
    Public Property Fls() As String
        Get
            Return myFls
        End Get
        Set(ByVal Value As String)
            myFls = Value
        End Set
    End Property
    Private myFls As String = ""

    ''' <summary>Fax Market Area</summary>
    Public Const FaxMarketArea_JP As String = "JP"
    Public Const FaxMarketArea_AU As String = "AU"
    Public Const FaxMarketArea_NZ As String = "NZ"
    Public Const FaxMarketArea_EU As String = "EU"
    Public Const FaxMarketArea_DE As String = "DE"
    Public Const FaxMarketArea_GB As String = "GB"
    Public Const FaxMarketArea_FR As String = "FR"
    Public Const FaxMarketArea_CH As String = "CH"
    Public Const FaxMarketArea_NL As String = "NL"
    Public Const FaxMarketArea_BE As String = "BE"
    Public Const FaxMarketArea_BR As String = "BR"
    Public Const FaxMarketArea_AT As String = "AT"
    Public Const FaxMarketArea_NO As String = "NO"
    Public Const FaxMarketArea_SE As String = "SE"
    Public Const FaxMarketArea_FI As String = "FI"
    Public Const FaxMarketArea_IE As String = "IE"
    Public Const FaxMarketArea_DK As String = "DK"
    Public Const FaxMarketArea_IT As String = "IT"
    Public Const FaxMarketArea_ES As String = "ES"
    Public Const FaxMarketArea_PT As String = "PT"
    Public Const FaxMarketArea_PL As String = "PL"
    Public Const FaxMarketArea_ZA As String = "ZA"
    Public Const FaxMarketArea_TW As String = "TW"
    Public Const FaxMarketArea_SA As String = "SA"
    Public Const FaxMarketArea_CN As String = "CN"
    Public Const FaxMarketArea_MY As String = "MY"
    Public Const FaxMarketArea_SG As String = "SG"
    Public Const FaxMarketArea_KR As String = "KR"
    Public Const FaxMarketArea_US As String = "US"
    Public Const FaxMarketArea_CA As String = "CA"
    Public Const FaxMarketArea_AR As String = "AR"
    Public Const FaxMarketArea_HK As String = "HK"
    Public Const FaxMarketArea_OT As String = "OT"

    ''' <summary>é˘çÏî {Çc</summary>
    Public Property Type8K() As String
        Get
            Return myType8K
        End Get
        Set(ByVal Value As String)
            myType8K = Value
        End Set
    End Property
    Private myType8K As String = ""

    ''' <summary>é˘çÏî {â</summary>
    Public Property Type16K() As String
        Get
            Return myType16K
        End Get
        Set(ByVal Value As String)
            myType16K = Value
        End Set
    End Property
    Private myType16K As String = ""

    ''' <summary>îƒÅXÉoÅ[ÉWÉáÉìóÒ</summary>
    Public Property VersionList() As CVersionCollection
        Get
            Return myVersionList
        End Get
        Set(ByVal value As CVersionCollection)
            myVersionList = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty collection; Copy and Equals delegate to the collection's own methods, so
    ''' that type decides how element order and element equality count.
    ''' </summary>
    Private myVersionList As New CVersionCollection

    ''' <summary>èÍèäÇhÇc</summary>
    Public Property DeviceID() As String
        Get
            Return myDeviceID
        End Get
        Set(ByVal Value As String)
            myDeviceID = Value
        End Set
    End Property
    Private myDeviceID As String = ""

    '''<summary>
    ''' ÉRÉsÅ[
    ''' </summary>
    Public Function Copy() As CDeviceGeneralInfo

        ' Builds a fresh instance and overwrites each of its defaults. Strings are assigned
        ' directly since .NET strings are immutable. GeneralContact, UserContanct, Time and
        ' VersionList are replaced with the results of their own Copy instead of this instance's
        ' references. A nested property set to Nothing makes this throw a NullReferenceException.
        Dim obj As New CDeviceGeneralInfo
        With obj
            .Company = Me.Company
            .Oem = Me.Oem
            .ProductName = Me.ProductName
            .ProductID = Me.ProductID
            .SerialNumber = Me.SerialNumber
            .ExternalIfMode = Me.ExternalIfMode
            .GeneralContact = Me.GeneralContact.Copy
            .UserContanct = Me.UserContanct.Copy
            .Time = Me.Time.Copy
            .GreekEnable = Me.GreekEnable
            .HebrewEnable = Me.HebrewEnable
            .MarketArea = Me.MarketArea
            .FaxMarketArea = Me.FaxMarketArea
            .Fls = Me.Fls
            .Type8K = Me.Type8K
            .Type16K = Me.Type16K
            .VersionList = Me.VersionList.Copy
            .DeviceID = Me.DeviceID
        End With

        Return obj
    End Function


    ''' <summary>
    ''' ìÒèdëŒè€îªíËÉÅÉ\ÉbÉh<br>
    ''' </summary>
    ''' <param name="objInfo">îªíËëŒè€ÉInfo</param>
    Public Function Equals(ByVal objInfo As CDeviceGeneralInfo) As Boolean
        ' Checks the 18 properties in declaration order and returns False at the first difference;
        ' strings use ordinal, case-sensitive String.Equals. For example, two objects differing
        ' only in SerialNumber "A1" versus "a1" pass four checks and fail the fifth. Passing
        ' Nothing throws at the first member access through With.
        With objInfo

            If (Not Me.Company.Equals(.Company)) Then
                Return False
            End If
            If (Not Me.Oem.Equals(.Oem)) Then
                Return False
            End If
            If (Not Me.ProductName.Equals(.ProductName)) Then
                Return False
            End If
            If (Not Me.ProductID.Equals(.ProductID)) Then
                Return False
            End If
            If (Not Me.SerialNumber.Equals(.SerialNumber)) Then
                Return False
            End If
            If (Not Me.ExternalIfMode.Equals(.ExternalIfMode)) Then
                Return False
            End If
            ' Nested parts are judged by their own Equals, so equality here is only as deep as
            ' those methods make it.
            If (Not Me.GeneralContact.Equals(.GeneralContact)) Then
                Return False
            End If
            If (Not Me.UserContanct.Equals(.UserContanct)) Then
                Return False
            End If
            If (Not Me.Time.Equals(.Time)) Then
                Return False
            End If
            If (Not Me.GreekEnable.Equals(.GreekEnable)) Then
                Return False
            End If
            If (Not Me.HebrewEnable.Equals(.HebrewEnable)) Then
                Return False
            End If
            If (Not Me.MarketArea.Equals(.MarketArea)) Then
                Return False
            End If
            If (Not Me.FaxMarketArea.Equals(.FaxMarketArea)) Then
                Return False
            End If
            If (Not Me.Fls.Equals(.Fls)) Then
                Return False
            End If
            If (Not Me.Type8K.Equals(.Type8K)) Then
                Return False
            End If
            If (Not Me.Type16K.Equals(.Type16K)) Then
                Return False
            End If
            If (Not Me.VersionList.Equals(.VersionList)) Then
                Return False
            End If
            If (Not Me.DeviceID.Equals(.DeviceID)) Then
                Return False
            End If
        End With
        ' Reached only when all 18 checks matched.
        Return True
    End Function
End Class
End Namespace
