' Bundles the text-printing options for a job into eight parts: stamp, numbering, date stamp, page
' stamp, watermark, tint block watermark, overlay and header/footer stamp. Each part is created
' along with the bundle. Copy fills a new bundle from each part's Copy, Equals compares the parts
' one after another and stops at the first difference, and SetDefault resets some parts in place.
' None of the parts may be Nothing when these methods run.
Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' XmlSerializer uses "TextPrintInfo" as the XML type name for this class.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="TextPrintInfo")> _
    Public Class CTextPrintInfo
        '----- Definition of field name of XML
        Private myStamp As New CStamp                                                           ' Element: Stamp
        ''' <summary>
        ''' These fields and the stamp field above start as new instances, so a fresh bundle can be
        ''' copied, compared or reset straight away.
        ''' </summary>
        Private myNumbering As New CNumbering                                                   ' Element: Numbering
        Private myDateStamp As New CDateStamp                                                   ' Element: DateStamp
        Private myPageStamp As New CPageStamp                                                   ' Element: PageStamp
        Private myWatermark As New CWatermark                                                   ' Element: Watermark
        ''' <summary>
        ''' The tint block part holds no values: its Copy returns a new empty object and its Equals
        ''' always returns True, so it never makes two bundles unequal.
        ''' </summary>
        Private myTintBlockWatermark As New CTintBlockWatermark                                 ' Element: TintBlockWatermark
        Private myOverlay As New COverlay                                                       ' Element: Overlay
        Private myHeaderFooterStamp As New CHeaderFooterStamp                                   ' Element: HeaderFooterStamp

        '----- Definition of property

        ''' <summary>
        ''' Stamp property
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="Stamp")> _
        Public Property Stamp() As CStamp
            Get
                Return myStamp
            End Get
            Set(ByVal Value As CStamp)
                ' The setter keeps the reference given, so the caller and this bundle share one
                ' stamp; a Nothing stored here makes Copy, Equals and SetDefault throw.
                myStamp = Value
            End Set
        End Property

        ''' <summary>
        ''' Numbering property
        ''' </summary>
        Public Property Numbering() As CNumbering
            Get
                Return myNumbering
            End Get
            Set(ByVal Value As CNumbering)
                myNumbering = Value
            End Set
        End Property

        ''' <summary>
        ''' DateStamp property
        ''' </summary>
        Public Property DateStamp() As CDateStamp
            Get
                Return myDateStamp
            End Get
            Set(ByVal Value As CDateStamp)
                myDateStamp = Value
            End Set
        End Property

        ''' <summary>
        ''' PageStamp property
        ''' </summary>
        Public Property PageStamp() As CPageStamp
            Get
                Return myPageStamp
            End Get
            Set(ByVal Value As CPageStamp)
                myPageStamp = Value
            End Set
        End Property

        ''' <summary>
        ''' Watermark property
        ''' </summary>
        Public Property Watermark() As CWatermark
            Get
                Return myWatermark
            End Get
            Set(ByVal Value As CWatermark)
                myWatermark = Value
            End Set
        End Property

        ''' <summary>
        ''' TintBlockWatermark property
        ''' </summary>
        Public Property TintBlockWatermark() As CTintBlockWatermark
            Get
                Return myTintBlockWatermark
            End Get
            Set(ByVal Value As CTintBlockWatermark)
                myTintBlockWatermark = Value
            End Set
        End Property

        ''' <summary>
        ''' Overlay property
        ''' </summary>
        Public Property Overlay() As COverlay
            Get
                Return myOverlay
            End Get
            Set(ByVal Value As COverlay)
                myOverlay = Value
            End Set
        End Property


        ''' <summary>
        ''' HeaderFooterStamp property
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="HeaderFooterStamp")> _
        Public Property HeaderFooterStamp() As CHeaderFooterStamp
            Get
                Return myHeaderFooterStamp
            End Get
            Set(ByVal Value As CHeaderFooterStamp)
                myHeaderFooterStamp = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy a CTextPrintInfo instance
        ''' </summary>
        ''' <returns>CTextPrintInfo instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTextPrintInfo
            ' The new bundle's constructor builds eight parts that the assignments below replace.
            Dim buf As New CTextPrintInfo
            With buf
                ' Each part comes from its own Copy instead of the source's reference, so
                ' replacing a part on the source later does not change the copy.
                .Stamp = Stamp.Copy
                .Numbering = Numbering.Copy
                .DateStamp = DateStamp.Copy
                .PageStamp = PageStamp.Copy
                .Watermark = Watermark.Copy
                .TintBlockWatermark = TintBlockWatermark.Copy
                .Overlay = Overlay.Copy
                .HeaderFooterStamp = HeaderFooterStamp.Copy

            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CTextPrintInfo instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTextPrintInfo) As Boolean
            With objInfo
                ' Parts compare in the order stamp, numbering, date stamp, page stamp, watermark,
                ' tint block watermark, overlay, header/footer; the first difference returns
                ' False, and objInfo must not be Nothing.
                If Not (Stamp.Equals(.Stamp)) Then
                    Return False
                End If
                If Not (Numbering.Equals(.Numbering)) Then
                    Return False
                End If
                If Not (DateStamp.Equals(.DateStamp)) Then
                    Return False
                End If
                If Not (PageStamp.Equals(.PageStamp)) Then
                    Return False
                End If
                If Not (Watermark.Equals(.Watermark)) Then
                    Return False
                End If
                If Not (TintBlockWatermark.Equals(.TintBlockWatermark)) Then
                    Return False
                End If
                If Not (Overlay.Equals(.Overlay)) Then
                    Return False
                End If
                If Not (HeaderFooterStamp.Equals(.HeaderFooterStamp)) Then
                    Return False
                End If

            End With
            Return True
        End Function

        ''' <summary>
        ''' Set default value
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub SetDefault()
            ' Only the date stamp, page stamp, stamp and header/footer stamp are reset, each in
            ' place, so numbering, watermark, tint block watermark and overlay keep their current
            ' values; after this call, for example, the stamp's Enable reads "False" and its
            ' position is "RightTop".
            myDateStamp.SetDefault()
            myPageStamp.SetDefault()
            myStamp.SetDefault()
            myHeaderFooterStamp.SetDefault()
        End Sub

    End Class
End Namespace
