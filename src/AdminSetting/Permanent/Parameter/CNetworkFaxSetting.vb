' Holds a fax type name, mono and color compression names, and two nested objects, a CSipFax and a
' CIPAddressFax from the imported namespace. Three read-only Boolean views test the type name
' against its constants, and the XML serializer skips them. The type name itself is serialized
' under the element Type. Copy rebuilds both nested objects through their own Copy. Equals checks
' the texts exactly and defers to the nested objects' Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent.Parameter
  Public Class CNetworkFaxSetting
#Region "Constant"
    ''' <summary>
    ''' TypeInfo_None and CompressColor_None share the text "None", so that value alone does not
    ''' tell which group it belongs to.
    ''' </summary>
    Public Const TypeInfo_SipFax As String = "SipFax"
    Public Const TypeInfo_IPAddressFax As String = "IPAddressFax"
    Public Const TypeInfo_None As String = "None"

    Public Const CompressMono_Mh As String = "Mh"
    Public Const CompressMono_Mr As String = "Mr"
    Public Const CompressMono_Mmr As String = "Mmr"

    Public Const CompressColor_None As String = "None"
    Public Const CompressColor_JpegColor As String = "JpegColor"
    Public Const CompressColor_JpegGray As String = "JpegGray"
#End Region


#Region "Property"
    Private myTypeInfo As String = TypeInfo_None
#Region "TypeInfo (Type)"
    <System.Xml.Serialization.XmlElement(ElementName:="Type")> _
    Public Property TypeInfo() As String
      Get
        Return myTypeInfo
      End Get
      Set(ByVal value As String)
        myTypeInfo = value
      End Set
    End Property

#Region "IsFaxTypeSipFax"
    <System.Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsFaxTypeSipFax() As Boolean
      Get
        ' Uses VB's = string operator, which follows the project's Option Compare setting, whereas
        ' Equals below uses String.Equals, an ordinal, case-sensitive comparison. A type text that
        ' matches no constant, such as an empty string, makes all three views False.
        If myTypeInfo = TypeInfo_SipFax Then
          Return True
        Else
          Return False
        End If
      End Get
    End Property
#End Region

#Region "IsFaxTypeIPAddressFax"
    <System.Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsFaxTypeIPAddressFax() As Boolean
      Get
        If myTypeInfo = TypeInfo_IPAddressFax Then
          Return True
        Else
          Return False
        End If
      End Get
    End Property
#End Region

#Region "IsFaxTypeNone"
    <System.Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property IsFaxTypeNone() As Boolean
      Get
        If myTypeInfo = TypeInfo_None Then
          Return True
        Else
          Return False
        End If
      End Get
    End Property
#End Region

#End Region
#End Region

#Region "Property"
    Private mySipFax As New CSipFax
#Region "SIPFax"
    Public Property SipFax() As CSipFax
      Get
        Return mySipFax
      End Get
      Set(ByVal value As CSipFax)
        mySipFax = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myCompressMono As String = CompressMono_Mh
#Region "CompressMono [from v2.00]"
    Public Property CompressMono() As String
      Get
        Return myCompressMono
      End Get
      Set(ByVal value As String)
        myCompressMono = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    ''' <summary>
    ''' Mono compression starts at the Mh constant, but color compression starts as empty text,
    ''' which matches none of the CompressColor constants.
    ''' </summary>
    Private myCompressColor As String = ""
#Region "CompressColor"
    Public Property CompressColor() As String
      Get
        Return myCompressColor
      End Get
      Set(ByVal value As String)
        myCompressColor = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myIPAddressFax As New CIPAddressFax
#Region "IPAddressFax"
    Public Property IPAddressFax() As CIPAddressFax
      Get
        Return myIPAddressFax
      End Get
      Set(ByVal value As CIPAddressFax)
        myIPAddressFax = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As CNetworkFaxSetting
      Dim objCopy As New CNetworkFaxSetting
      With objCopy
        .TypeInfo = Me.TypeInfo
        ' The nested objects are copied through their own Copy, so the copy holds separate
        ' instances. Assigning Nothing to either property makes Copy and Equals throw
        ' NullReferenceException.
        .SipFax = Me.SipFax.Copy()
        .CompressMono = Me.CompressMono
        .CompressColor = Me.CompressColor
        .IPAddressFax = Me.IPAddressFax.Copy()
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As CNetworkFaxSetting) As Boolean
      With objInfo
        If Not TypeInfo.Equals(.TypeInfo) Then Return False
        If Not SipFax.Equals(.SipFax) Then Return False
        If Not CompressMono.Equals(.CompressMono) Then Return False
        If Not CompressColor.Equals(.CompressColor) Then Return False
        If Not IPAddressFax.Equals(.IPAddressFax) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
