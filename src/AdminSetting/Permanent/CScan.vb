' Holds the permanent scan configuration as one XML-serializable object. Nested collections and
' objects cover content, subject, prefix and suffix settings, print-in-sending, function,
' defaults, USB and searchable-PDF languages. String options cover compression, compact-PDF
' quality, OCR mode and graphic outline. Copy builds a new instance by calling each nested
' object's own Copy and assigning the strings directly, and Equals walks the same members in the
' same order. Every field is initialised at its declaration, so a new instance is ready to
' serialize, copy or compare. Any member added later must be wired into both Copy and Equals.
Option Explicit On 
Option Strict On
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent
    ''' <summary>
    ''' Gives the serialized type the name Scan instead of the class name.
    ''' </summary>
    <XmlType(TypeName:="Scan")> _
    Public Class CScan

        ''' <summary>
        ''' Each reference-typed field is created at its declaration because Copy and Equals call
        ''' members on it without checking for Nothing. If a setter is given Nothing, those calls
        ''' throw.
        ''' </summary>
        Private myContentSettingList As New CContentSettingCollection

        Private mySubjectSettingList As New CSubjectSettingCollection
        Private myPrefixSettingList As New CPrefixSettingCollection
        Private mySuffixSettingList As New CSuffixSettingCollection

        Private myPrintInSending As New CPrintInSending

        Private myScanFunction As New CScanPermanentFunction
        Private myScanDefault As New CScanDefault
        ''' <summary>
        ''' Strings can be assigned as they are because .NET strings are immutable. Every other
        ''' member gets the object returned by its own Copy method.
        ''' </summary>
        Public Function Copy() As CScan
            Dim objInfo As New CScan
            With objInfo
                .ContentSettingList = ContentSettingList.Copy
                .SubjectSettingList = SubjectSettingList.Copy
                .PrefixSettingList = PrefixSettingList.Copy
                .SuffixSettingList = SuffixSettingList.Copy
                .PrintInSending = PrintInSending.Copy
                .ScanFunction = ScanFunction.Copy
                .ScanDefault = ScanDefault.Copy

                ' A string option left out of this block would keep its declared default in the
                ' copy. For example, without this line a source whose CompressMono is "Mh" would
                ' copy as "Mmr".
                .CompressMono = CompressMono
                .CompressJpeg = CompressJpeg
                .CompactPdfQuality = CompactPdfQuality
                ' ScanToUsb and SearchablePdfLanguageList sit among the string options but are
                ' objects, so they go through Copy like the nested settings above.
                .ScanToUsb = ScanToUsb.Copy

                .OcrSetting = OcrSetting
                .SearchablePdfLanguageList = SearchablePdfLanguageList.Copy()

                .GraphicOutline = GraphicOutline
            End With
            Return objInfo
        End Function
        ''' <summary>
        ''' Compares member by member and returns False at the first mismatch, so later members are
        ''' not evaluated. A Nothing argument throws on the first read through With.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CScan) As Boolean
            With objInfo
                If Me.ContentSettingList.Equals(.ContentSettingList) = False Then Return False
                If Me.SubjectSettingList.Equals(.SubjectSettingList) = False Then Return False
                If Me.PrefixSettingList.Equals(.PrefixSettingList) = False Then Return False
                If Me.SuffixSettingList.Equals(.SuffixSettingList) = False Then Return False
                If Me.PrintInSending.Equals(.PrintInSending) = False Then Return False
                If Me.ScanFunction.Equals(.ScanFunction) = False Then Return False
                If Me.ScanDefault.Equals(.ScanDefault) = False Then Return False

                ' String options use String.Equals, which is ordinal and case-sensitive, so
                ' "Standard" and "standard" count as different. A property set to Nothing throws
                ' here.
                If Me.CompressMono.Equals(.CompressMono) = False Then Return False
                If Me.CompressJpeg.Equals(.CompressJpeg) = False Then Return False
                If Me.CompactPdfQuality.Equals(.CompactPdfQuality) = False Then Return False
                If Me.ScanToUsb.Equals(.ScanToUsb) = False Then Return False

                If Me.OcrSetting.Equals(.OcrSetting) = False Then Return False
                If Me.SearchablePdfLanguageList.Equals(.SearchablePdfLanguageList) = False Then Return False

                If Me.GraphicOutline.Equals(.GraphicOutline) = False Then Return False

            End With
            Return True
        End Function
        Public Property ContentSettingList() As CContentSettingCollection
            Get
                Return myContentSettingList
            End Get
            Set(ByVal Value As CContentSettingCollection)
                myContentSettingList = Value
            End Set
        End Property

        Public Property SubjectSettingList() As CSubjectSettingCollection
            Get
                Return mySubjectSettingList
            End Get
            Set(ByVal Value As CSubjectSettingCollection)
                mySubjectSettingList = Value
            End Set
        End Property
        Public Property PrefixSettingList() As CPrefixSettingCollection
            Get
                Return myPrefixSettingList
            End Get
            Set(ByVal Value As CPrefixSettingCollection)
                myPrefixSettingList = Value
            End Set
        End Property
        Public Property SuffixSettingList() As CSuffixSettingCollection
            Get
                Return mySuffixSettingList
            End Get
            Set(ByVal Value As CSuffixSettingCollection)
                mySuffixSettingList = Value
            End Set
        End Property

        Public Property PrintInSending() As CPrintInSending
            Get
                Return myPrintInSending
            End Get
            Set(ByVal Value As CPrintInSending)
                myPrintInSending = Value
            End Set
        End Property

        ''' <summary>
        ''' Serialized under the element name Function rather than the property name.
        ''' </summary>
        <XmlElement(ElementName:="Function")> _
        Public Property ScanFunction() As CScanPermanentFunction
            Get
                Return myScanFunction
            End Get
            Set(ByVal Value As CScanPermanentFunction)
                myScanFunction = Value
            End Set
        End Property
        Public Property ScanDefault() As CScanDefault
            Get
                Return myScanDefault
            End Get
            Set(ByVal Value As CScanDefault)
                myScanDefault = Value
            End Set
        End Property

        ''' <summary>
        ''' These are the intended values for the mono compression, JPEG compression and compact-PDF
        ''' quality options. The properties accept any string, so the constants are conventions
        ''' rather than checks. The JPEG and PDF constants share the texts Low, Standard and High,
        ''' so either option compares equal to the other's matching constant.
        ''' </summary>
        Public Const CompressMono_Mmr As String = "Mmr"
        Public Const CompressMono_Mh As String = "Mh"
        Public Const CompressJpeg_Low As String = "Low"
        Public Const CompressJpeg_Standard As String = "Standard"
        Public Const CompressJpeg_High As String = "High"
        Public Const CompactPdfQuality_Low As String = "Low"
        Public Const CompactPdfQuality_Standard As String = "Standard"
        Public Const CompactPdfQuality_High As String = "High"

        ''' <summary>
        ''' A new instance starts with Mmr mono compression, Standard JPEG compression and Standard
        ''' compact-PDF quality.
        ''' </summary>
        Private myCompressMono As String = CompressMono_Mmr
        Private myCompressJpeg As String = CompressJpeg_Standard
        Private myCompactPdfQuality As String = CompactPdfQuality_Standard

        Private myScanToUsb As New CScanToUsb
        ''' <summary>
        ''' The OCR mode is Speed or Precision by convention and starts at Speed.
        ''' </summary>
        Public Const OcrSetting_Speed As String = "Speed"
        Public Const OcrSetting_Precision As String = "Precision"
        Private myOcrSetting As String = OcrSetting_Speed
        Private mySearchablePdfLanguageList As New CSearchablePdfLanguageCollection


        Public Property CompressMono() As String
            Get
                Return myCompressMono
            End Get
            Set(ByVal Value As String)
                myCompressMono = Value
            End Set
        End Property
        Public Property CompressJpeg() As String
            Get
                Return myCompressJpeg
            End Get
            Set(ByVal Value As String)
                myCompressJpeg = Value
            End Set
        End Property
        Public Property CompactPdfQuality() As String
            Get
                Return myCompactPdfQuality
            End Get
            Set(ByVal Value As String)
                myCompactPdfQuality = Value
            End Set
        End Property
        Public Property ScanToUsb() As CScanToUsb
            Get
                Return myScanToUsb
            End Get
            Set(ByVal Value As CScanToUsb)
                myScanToUsb = Value
            End Set
        End Property


        Public Property OcrSetting() As String
            Get
                Return myOcrSetting
            End Get
            Set(ByVal Value As String)
                myOcrSetting = Value
            End Set
        End Property

        Public Property SearchablePdfLanguageList() As CSearchablePdfLanguageCollection
            Get
                Return mySearchablePdfLanguageList
            End Get
            Set(ByVal Value As CSearchablePdfLanguageCollection)
                mySearchablePdfLanguageList = Value
            End Set
        End Property

        ''' <summary>
        ''' Graphic outline levels run Off, Low, Middle and High, and a new instance starts at Off.
        ''' </summary>
        Public Const GraphicOutline_Off As String = "Off"
        Public Const GraphicOutline_Low As String = "Low"
        Public Const GraphicOutline_Middle As String = "Middle"
        Public Const GraphicOutline_High As String = "High"
        Private myGraphicOutline As String = GraphicOutline_Off
        Public Property GraphicOutline() As String
            Get
                Return myGraphicOutline
            End Get
            Set(ByVal Value As String)
                myGraphicOutline = Value
            End Set
        End Property

    End Class
End Namespace
