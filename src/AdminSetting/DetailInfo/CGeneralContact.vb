' Holds a device's contact and link strings as a serializable data object, and CDeviceGeneralInfo
' uses it for its GeneralContact property. The XmlType attribute gives its XML type the name
' GeneralContact. Each of the ten properties wraps a private string that starts empty. Copy and
' Equals both cover all ten, and CDeviceGeneralInfo calls them when cloning or comparing its own
' contents.
Imports System
Imports System.Xml.Serialization
Namespace AdminSetting.DetailInfo

''' <summary>
''' ëºâÔé–òAóçêÊèÓïÒÉNÉâÉX   <br>
''' ê∂ê¨åπ : CGeneralContact.xsd
''' </summary>
<XmlType(TypeName:="GeneralContact")> _
Public Class CGeneralContact

    ''' <summary>âÔé–ñº</summary>
    Public Property SiteName() As String
        Get
            Return mySiteName
        End Get
        Set(ByVal Value As String)
            mySiteName = Value
        End Set
    End Property
    ''' <summary>
    ''' Empty default rather than Nothing, because Equals calls .Equals on this instance's strings.
    ''' A Nothing here makes Equals throw, while Nothing only on the compared object yields False.
    ''' This applies to every field in the class.
    ''' </summary>
    Private mySiteName As String = ""

    ''' <summary>àÁì‡</summary>
    Public Property Info() As String
        Get
            Return myInfo
        End Get
        Set(ByVal Value As String)
            myInfo = Value
        End Set
    End Property
    Private myInfo As String = ""

    ''' <summary>ê˘ïiâÔé–ÉzÅ[ÉÄÉyÅ[ÉWURL</summary>
    Public Property ProductHelpUrl() As String
        Get
            Return myProductHelpUrl
        End Get
        Set(ByVal Value As String)
            myProductHelpUrl = Value
        End Set
    End Property
    Private myProductHelpUrl As String = ""

    ''' <summary>âÔé–ÉzÅ[ÉÄÉyÅ[ÉWURL</summary>
    Public Property CorpUrl() As String
        Get
            Return myCorpUrl
        End Get
        Set(ByVal Value As String)
            myCorpUrl = Value
        End Set
    End Property
    Private myCorpUrl As String = ""

    ''' <summary>ïKóvè¡ñÒïi</summary>
    Public Property SupplyInfo() As String
        Get
            Return mySupplyInfo
        End Get
        Set(ByVal Value As String)
            mySupplyInfo = Value
        End Set
    End Property
    Private mySupplyInfo As String = ""

    ''' <summary>ìdòbî‘çÜ</summary>
    Public Property PhoneNumber() As String
        Get
            Return myPhoneNumber
        End Get
        Set(ByVal Value As String)
            myPhoneNumber = Value
        End Set
    End Property
    Private myPhoneNumber As String = ""

    ''' <summary>ÉÅÅ[ÉãÉAÉhÉåÉX</summary>
    Public Property EmailAddress() As String
        Get
            Return myEmailAddress
        End Get
        Set(ByVal Value As String)
            myEmailAddress = Value
        End Set
    End Property
    Private myEmailAddress As String = ""

    ''' <summary>Utility Link</summary>
    Public Property UtilityLink() As String
        Get
            Return myUtilityLink
        End Get
        Set(ByVal Value As String)
            myUtilityLink = Value
        End Set
    End Property
    Private myUtilityLink As String = ""

    ''' <summary>Online Help URL</summary>
    Public Property OnlineHelpUrl() As String
        Get
            Return myOnlineHelpUrl
        End Get
        Set(ByVal Value As String)
            myOnlineHelpUrl = Value
        End Set
    End Property
    Private myOnlineHelpUrl As String = ""

    ''' <summary>Driver URL</summary>
    Public Property DriverUrl() As String
        Get
            Return myDriverUrl
        End Get
        Set(ByVal Value As String)
            myDriverUrl = Value
        End Set
    End Property
    Private myDriverUrl As String = ""

    '''<summary>
    ''' ÉRÉsÅ[
    ''' </summary>
    Public Function Copy() As CGeneralContact

        ' Every property is an immutable string, so direct assignment gives a copy that shares no
        ' mutable state with the original. A property of a reference type added later would need
        ' its own Copy call here.
        Dim obj As New CGeneralContact
        With obj
            .SiteName = Me.SiteName
            .Info = Me.Info
            .ProductHelpUrl = Me.ProductHelpUrl
            .CorpUrl = Me.CorpUrl
            .SupplyInfo = Me.SupplyInfo
            .PhoneNumber = Me.PhoneNumber
            .EmailAddress = Me.EmailAddress
            .UtilityLink = Me.UtilityLink
            .OnlineHelpUrl = Me.OnlineHelpUrl
            .DriverUrl = Me.DriverUrl
        End With

        Return obj
    End Function

    ''' <summary>
    ''' ìÒèdëŒè€îªíËÉÅÉ\ÉbÉh<br>
    ''' </summary>
    ''' <param name="objInfo">îªíËëŒè€ÉInfo</param>
    Public Function Equals(ByVal objInfo As CGeneralContact) As Boolean
        ' Checks the ten strings in declaration order with ordinal, case-sensitive String.Equals
        ' and returns False at the first mismatch. For example, PhoneNumber "123" versus "123 "
        ' differs by the trailing space, so the sixth check returns False. A Nothing argument
        ' throws a NullReferenceException at the first member access.
        With objInfo

            If (Not Me.SiteName.Equals(.SiteName)) Then
                Return False
            End If
            If (Not Me.Info.Equals(.Info)) Then
                Return False
            End If
            If (Not Me.ProductHelpUrl.Equals(.ProductHelpUrl)) Then
                Return False
            End If
            If (Not Me.CorpUrl.Equals(.CorpUrl)) Then
                Return False
            End If
            If (Not Me.SupplyInfo.Equals(.SupplyInfo)) Then
                Return False
            End If
            If (Not Me.PhoneNumber.Equals(.PhoneNumber)) Then
                Return False
            End If
            If (Not Me.EmailAddress.Equals(.EmailAddress)) Then
                Return False
            End If
            If (Not Me.UtilityLink.Equals(.UtilityLink)) Then
                Return False
            End If
            If (Not Me.OnlineHelpUrl.Equals(.OnlineHelpUrl)) Then
                Return False
            End If
            If (Not Me.DriverUrl.Equals(.DriverUrl)) Then
                Return False
            End If
        End With
        ' Reached only when all ten strings matched exactly.
        Return True
    End Function
End Class

End Namespace
