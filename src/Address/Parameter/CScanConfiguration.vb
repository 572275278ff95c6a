' Holds the full set of scan job options. These are a mix of flag strings, format and mode
' strings, and owned sub-objects such as resolution, zoom, size and encryption settings, each
' created in the constructor. Copy deep-copies every sub-object through its own Copy and copies
' strings as they are. Equals walks the members in a fixed order, delegates to each sub-object's
' Equals, and returns False at the first mismatch. Several flags are stored as strings for XML and
' are also exposed through XmlIgnore'd Boolean Is* properties that read and write the same field,
' and Equals compares those flags through the Boolean views. SetDefault resets values in place and
' keeps the existing sub-object references.
Option Explicit On

Imports System.Xml.Serialization


Namespace Address.Parameter

    ''' <summary>scan configuration information</summary>
    <XmlType(TypeName:="ScanConfiguration")> _
    Public Class CScanConfiguration

#Region "Constant"
        '-----------------------------------------------------------------------
        '	COLLECTION Definition 
        '-----------------------------------------------------------------------
        ''' <summary>Duplex Mode TRUE(=Both Sides)</summary>
        Public Const Duplex_BothSide As Boolean = True
        ''' <summary>Duplex Mode FALSE(=One Side)</summary>
        Public Const Duplex_OneSide As Boolean = False

        ''' <summary>Output Page Mode (="PerPage")</summary>
        Public Const OutputPageMode_PerPage As String = "PerPage"
        ''' <summary>Output Page Mode (="AllPage")</summary>
        Public Const OutputPageMode_AllPage As String = "AllPage"
        ''' <summary>Output Page Mode (="SeparationPage")</summary>
        Public Const OutputPageMode_SeparationPage As String = "SeparationPage"

        'Scan Global Setting Type
        ''' <summary>Scan File Format(=Pdf) -> refer:CScanFaxType</summary>
        Public Const ScanFaxType_Pdf As String = "Pdf"
        ''' <summary>Scan File Format(=Jpeg) -> refer:CScanFaxType</summary>
        Public Const ScanType_Jpeg As String = "Jpeg"
        ''' <summary>Scan File Format(=CompactPdf) -> refer:CScanFaxType</summary>
        Public Const ScanType_CompactPdf As String = "CompactPdf"

        ''' <summary>Fax/I-Fax Format(=Tiff) -> refer:CFaxIfaxType</summary>
        Public Const FaxIfaxType_Tiff As String = "Tiff"

        ''' <summary>Fax/I-Fax Format(=TiffS) -> refer:CIfaxType</summary>
        Public Const IfaxType_TiffS As String = "TiffS"

        ''' <summary>Fax/I-Fax Format(=TiffF) -> refer:CIfaxType</summary>
        Public Const IfaxType_TiffF As String = "TiffF"

        ''' <summary>Fax/I-Fax Format(=TiffJ) -> refer:CIfaxType</summary>
        Public Const IfaxType_TiffJ As String = "TiffJ"

        ''' <summary>Scan File Format(=Xps) -> refer:CScanFaxType</summary>
        Public Const ScanType_Xps As String = "Xps"

        ''' <summary>Special Origin Mode(=ZFold)</summary>
        Public Const SpacialOrigin_ZFold As String = "ZFold"
        ''' <summary>Special Origin Mode(=LongOrigin)</summary>
        Public Const SpacialOrigin_LongOrigin As String = "LongOrigin"
        ''' <summary>Special Origin Mode(=MixedOrigin)</summary>
        Public Const SpacialOrigin_MixedOrigin As String = "MixedOrigin"
        ''' <summary>Special Origin Mode(=None)</summary>
        Public Const SpacialOrigin_None As String = "None"

        'Scan Global Setting Type
        ''' <summary>PDF File Merge Type (="Image") -> refer:CScanFaxType</summary>
        Public Const PdfMergeType_Image As String = "Image"
        ''' <summary>PDF File Merge Type(="Character") -> refer:CScanFaxType</summary>
        Public Const PdfMergeType_Character As String = "Character"

        ''' <summary>Scan File Format(=CompactXps) -> refer:CScanFaxType</summary>
        Public Const ScanFaxType_Compact_Xps As String = "CompactXps"

        'value
        Private Const COMMON_ON As String = "On"
        ''' <summary>
        ''' On and Off are the exact texts that CatalogShot and OutlinePdf hold. IsOutlinePdf
        ''' matches "On" case-sensitively, so "on" reads as False.
        ''' </summary>
        Private Const COMMON_OFF As String = "Off"
#End Region

#Region "Variable"

        '-----------------------------------------------------------------------
        ' リスト定義 (Definition of List) 	
        '-----------------------------------------------------------------------
        ''' <summary>With Print Setting</summary>
        Private myWithPrint As CWithPrint

        ''' <summary>Duplex Mode</summary>
        Private myDuplexMode As String
        ''' <summary>Cover and Duplex Mode</summary>
        Private myCoverAndDuplex As String
        ''' <summary>Divided Reading Mode</summary>
        Private myDividedReading As String
        ''' <summary>Thick Mode</summary>
        Private myThick As String
        ''' <summary>Mirror Mode</summary>
        Private myMirror As String
        ''' <summary>Negative/Positive Reverse Mode</summary>
        Private myNegPosReverse As String
        ''' <summary>No Image Area Erase Mode</summary>
        Private myNoImageAreaErase As String
        ''' <summary>Full Range Image Mode</summary>
        Private myFullRangeImage As String
        ''' <summary>Done Stamp</summary>
        Private myDoneStamp As String
        ''' <summary>Original Orientation</summary>
        Private myOriginalOrientation As COriginalOrientation
        ''' <summary>Original Image Information</summary>
        Private myOriginalImage As COriginalImage
        ''' <summary>Original Size Information</summary>
        Private myOriginalSize As COriginalSize
        ''' <summary>Special Origin Mode</summary>
        Private mySpecialOriginModeType As String
        ''' <summary>Resolution Setting</summary>
        Private myResolution As CResolution
        ''' <summary>File Format</summary>
        Private myFileFormat As String
        ''' <summary>Encipher Setting</summary> 
        Private myEncipherPdfSetting As CEncipherPdfSetting
        ''' <summary>PDF File Merge Type</summary>
        Private myPdfMergeType As String
        ''' <summary>Output Page Mode</summary>
        Private myOutputPageMode As String
        ''' <summary>Zoom Setting</summary>
        Private myZoom As CZoom
        ''' <summary>Original Erase Setting</summary>
        Private myOriginalErase As COriginalErase
        ''' <summary>Bind Setting</summary>
        Private myBind As CBind
        ''' <summary>Book Copy Setting</summary>
        Private myBookCopy As CBookCopy
        ''' <summary>Catalog Shot Mode</summary>
        Private myCatalogShot As String
        ''' <summary>Smime Setting</summary>
        Private mySmime As CSmime
        ''' <summary>Page Unit</summary>
        Private myPageUnit As String
        ''' <summary>Searchable Pdf Setting </summary>
        Private mySearchablePdf As CSearchablePdf
        ''' <summary>Outline Pdf Mode</summary>
        Private myOutlinePdf As String
#End Region

#Region "Property"

        '-----------------------------------------------------------------------
        '	PROPERTY Definition
        '-----------------------------------------------------------------------
        ''' <summary>Set/Get Property of With Print Setting</summary>
        Public Property WithPrint() As CWithPrint
            Get
                Return (myWithPrint)
            End Get
            Set(ByVal Value As CWithPrint)
                ' Like every sub-object property here, the setter stores the caller's reference,
                ' so that object becomes shared with this instance. Copy, Equals and SetDefault
                ' all dereference these members, so a Nothing assigned here makes them throw.
                myWithPrint = Value
            End Set
        End Property
        ''' <summary>Set/Get Property of Duplex Mode</summary>
        Public Property DuplexMode() As String
            Get
                ' Returns the stored text as is. Values written through IsDuplexMode arrive as
                ' "True" or "False" by the implicit Boolean-to-String conversion this file relies
                ' on.
                Return (myDuplexMode)
            End Get
            Set(ByVal Value As String)
                myDuplexMode = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Cover and Duplex Mode</summary>
        Public Property CoverAndDuplex() As String
            Get
                Return (myCoverAndDuplex)
            End Get
            Set(ByVal Value As String)
                myCoverAndDuplex = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Divided Reading Mode </summary>
        Public Property DividedReading() As String
            Get
                Return (myDividedReading)
            End Get
            Set(ByVal Value As String)
                myDividedReading = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Thick Mode</summary>
        Public Property Thick() As String
            Get
                ' An unset or empty Thick reads as "false" instead of "", so XmlSerializer and
                ' Copy both see a concrete value. A fresh instance therefore serializes Thick as
                ' "false" even though its field is empty.
                If myThick Is Nothing OrElse myThick.Length = 0 Then
                    Return ("false")
                End If
                Return (myThick)
            End Get
            Set(ByVal Value As String)
                myThick = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Mirror Mode</summary>
        Public Property Mirror() As String
            Get
                Return (myMirror)
            End Get
            Set(ByVal Value As String)
                myMirror = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Negative/Positive Reverse Mode</summary>
        Public Property NegPosReverse() As String
            Get
                'If request dataObject does not has negPosReverse,set it default value as False
                If myNegPosReverse Is Nothing OrElse myNegPosReverse.Length = 0 Then
                    Return ("false")
                End If
                ' Any non-empty text is returned untouched, including case variants such as
                ' "False" written by SetDefault. The getter does not normalize, it only fills in
                ' for empty.
                Return (myNegPosReverse)
            End Get
            Set(ByVal Value As String)
                myNegPosReverse = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of No Image Area Erase Mode</summary>
        Public Property NoImageAreaErase() As String
            Get
                'If request dataObject does not has noImageAreaErase,set it default value as False
                If myNoImageAreaErase Is Nothing OrElse myNoImageAreaErase.Length = 0 Then
                    Return ("false")
                End If
                ' Same fallback as NegPosReverse. The Boolean view IsNoImageAreaErase applies the
                ' matching rule, so empty text is off in both views.
                Return (myNoImageAreaErase)
            End Get
            Set(ByVal Value As String)
                myNoImageAreaErase = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Full Range Image Mode</summary>
        Public Property FullRangeImage() As String
            Get
                Return (myFullRangeImage)
            End Get
            Set(ByVal Value As String)
                myFullRangeImage = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Done Stamp Mode</summary>
        Public Property DoneStamp() As String
            Get
                Return (myDoneStamp)
            End Get
            Set(ByVal Value As String)
                myDoneStamp = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Original Orientation Mode</summary>
        Public Property OriginalOrientation() As COriginalOrientation
            Get
                Return (myOriginalOrientation)
            End Get
            Set(ByVal Value As COriginalOrientation)
                myOriginalOrientation = Value
            End Set
        End Property

        ''' <summary>Set/Get original Image Information</summary>
        Public Property OriginalImage() As COriginalImage
            Get
                Return (myOriginalImage)
            End Get
            Set(ByVal Value As COriginalImage)
                myOriginalImage = Value
            End Set
        End Property

        ''' <summary>Set/Get Original Size Information</summary>
        Public Property OriginalSize() As COriginalSize
            Get
                Return (myOriginalSize)
            End Get
            Set(ByVal Value As COriginalSize)
                myOriginalSize = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Special Origin Mode</summary>
        Public Property SpecialOriginModeType() As String
            Get
                Return (mySpecialOriginModeType)
            End Get
            Set(ByVal Value As String)
                mySpecialOriginModeType = Value
            End Set
        End Property

        ''' <summary>Set/Get Resolution Setting</summary>
        Public Property Resolution() As CResolution
            Get
                ' A new CResolution starts at type Dpi200x200, so that is the resolution of a
                ' freshly built configuration.
                Return (myResolution)
            End Get
            Set(ByVal Value As CResolution)
                myResolution = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of File Format Mode</summary>
        Public Property FileFormat() As String
            Get
                ' Equals compares this as exact text. The constants above give the expected
                ' spellings, such as "Pdf", "Jpeg" and "CompactXps".
                Return (myFileFormat)
            End Get
            Set(ByVal Value As String)
                myFileFormat = Value
            End Set
        End Property

        ''' <summary>Set/Get Encipher Setting</summary>
        Public Property EncipherPdfSetting() As CEncipherPdfSetting
            Get
                Return (myEncipherPdfSetting)
            End Get
            Set(ByVal Value As CEncipherPdfSetting)
                myEncipherPdfSetting = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of PDF File Merge Type </summary>
        Public Property PdfMergeType() As String
            Get
                Return (myPdfMergeType)
            End Get
            Set(ByVal Value As String)
                myPdfMergeType = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Output Page Mode</summary>
        Public Property OutputPageMode() As String
            Get
                ' Equals compares this as exact text. The constructor and SetDefault both set it
                ' to "AllPage".
                Return (myOutputPageMode)
            End Get
            Set(ByVal Value As String)
                myOutputPageMode = Value
            End Set
        End Property

        ''' <summary>Set/Get Page Unit</summary>
        Public Property PageUnit() As String
            Get
                ' Kept as a string and compared as text in Equals, so "01" and "1" count as
                ' different page units even though they name the same number.
                Return (myPageUnit)
            End Get
            Set(ByVal Value As String)
                myPageUnit = Value
            End Set
        End Property

        ''' <summary>Set/Get Zoom Setting</summary>
        Public Property Zoom() As CZoom
            Get
                Return (myZoom)
            End Get
            Set(ByVal Value As CZoom)
                myZoom = Value
            End Set
        End Property

        ''' <summary>Set/Get Original Erase Setting</summary>
        Public Property OriginalErase() As COriginalErase
            Get
                Return (myOriginalErase)
            End Get
            Set(ByVal Value As COriginalErase)
                myOriginalErase = Value
            End Set
        End Property

        ''' <summary>Set/Get Bind Setting </summary>
        Public Property Bind() As CBind
            Get
                Return (myBind)
            End Get
            Set(ByVal Value As CBind)
                myBind = Value
            End Set
        End Property

        ''' <summary>Set/Get Book Copy Setting</summary>
        Public Property BookCopy() As CBookCopy
            Get
                Return (myBookCopy)
            End Get
            Set(ByVal Value As CBookCopy)
                myBookCopy = Value
            End Set
        End Property

        ''' <summary>Set/Get of CatalogShot Mode</summary>
        Public Property CatalogShot() As String
            Get
                ' Holds "On" or "Off" text. There is no Boolean view for it here, and Equals
                ' compares it case-sensitively.
                Return (myCatalogShot)
            End Get
            Set(ByVal Value As String)
                myCatalogShot = Value
            End Set
        End Property

        ''' <summary>Set/Get Smime Setting </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="Smime")> _
        Public Property Smime() As CSmime
            Get
                Return (mySmime)
            End Get
            Set(ByVal Value As CSmime)
                mySmime = Value
            End Set
        End Property

        ''' <summary>Set/Get Searchable Pdf Setting</summary>
        Public Property SearchablePdf() As CSearchablePdf
            Get
                Return (mySearchablePdf)
            End Get
            Set(ByVal Value As CSearchablePdf)
                mySearchablePdf = Value
            End Set
        End Property

        ''' <summary>Set/Get Property of Pdf Outline Document Mode </summary>
        Public Property OutlinePdf() As String
            Get
                ' Shares its field with IsOutlinePdf. Setting this to "on" or "True" stores that
                ' text, and IsOutlinePdf then reads it as False because only the exact text "On"
                ' counts.
                Return (myOutlinePdf)
            End Get
            Set(ByVal Value As String)
                myOutlinePdf = Value
            End Set
        End Property

#End Region

#Region "Method"

        '-----------------------------------------------------------------------
        '	CONSTRUCTOR Definition 
        '-----------------------------------------------------------------------
        ''' <summary>
        ''' Initialize Class
        ''' </summary>
        ''' <remarks>No Details</remarks>
        Public Sub New()
            ' Every sub-object is created here, so Copy, Equals and SetDefault can call into them
            ' without Nothing checks for as long as callers do not replace them with Nothing.
            myWithPrint = New CWithPrint()
            ' DuplexMode, CoverAndDuplex and Mirror receive the Boolean False, which is stored as
            ' the string "False". Their Is* getters pass the text straight to CBool with no empty
            ' check, so these fields need parseable text from the start.
            myDuplexMode = False
            myCoverAndDuplex = False
            myDividedReading = "" 'Initial not_Call_DB_when_Set. 
            ' Thick, NegPosReverse and NoImageAreaErase start empty. Their string getters return
            ' "false" and their Is* getters return False for empty text, so the flags are off
            ' without any text stored.
            myThick = ""
            myMirror = False
            myNegPosReverse = ""
            myNoImageAreaErase = ""
            myFullRangeImage = ""
            myDoneStamp = "" 'Initial not_Call_DB_when_Set. 
            myOriginalOrientation = New COriginalOrientation()
            myOriginalImage = New COriginalImage()
            myOriginalSize = New COriginalSize()
            ' SpecialOriginModeType starts empty here, while SetDefault sets it to "None". Because
            ' Equals compares this text exactly, a new instance and a reset one are unequal on
            ' this member.
            mySpecialOriginModeType = ""
            myResolution = New CResolution()
            ' FileFormat, PdfMergeType and OutputPageMode start at Pdf, Image and AllPage, the
            ' same values SetDefault restores.
            myFileFormat = ScanFaxType_Pdf
            myEncipherPdfSetting = New CEncipherPdfSetting()
            myPdfMergeType = PdfMergeType_Image
            myOutputPageMode = OutputPageMode_AllPage
            myPageUnit = "1" 'set default
            myZoom = New CZoom()
            myOriginalErase = New COriginalErase()
            myBind = New CBind()
            myBookCopy = New CBookCopy()
            ' CatalogShot and OutlinePdf start as "Off", so IsOutlinePdf is False on a new
            ' instance.
            myCatalogShot = COMMON_OFF
            mySmime = New CSmime()
            mySearchablePdf = New CSearchablePdf()
            myOutlinePdf = COMMON_OFF
        End Sub

        ''' <summary>Copy The Instance of Scan Configuration Info</summary>
        ''' <returns>instance of Scan Configuration information</returns>
        ''' <remarks>No Details</remarks>
        Public Function Copy() As CScanConfiguration
            ' Builds a new configuration and then overwrites each member. The sub-objects the
            ' constructor created are replaced by copies of this instance's sub-objects, so the
            ' two configurations share no sub-object reference.
            Dim instance As New CScanConfiguration()
            With instance
                .WithPrint = Me.WithPrint.Copy()

                .DuplexMode = Me.DuplexMode
                .CoverAndDuplex = Me.CoverAndDuplex
                .DividedReading = Me.DividedReading
                ' Thick, NegPosReverse and NoImageAreaErase are read through their getters, which
                ' turn empty into "false". A copy of a fresh instance therefore holds "false"
                ' where the source held "", but the Is* views and Equals still treat both as off.
                .Thick = Me.Thick
                .Mirror = Me.Mirror
                .NegPosReverse = Me.NegPosReverse
                .NoImageAreaErase = Me.NoImageAreaErase
                .FullRangeImage = Me.FullRangeImage
                .DoneStamp = Me.DoneStamp

                .OriginalOrientation = Me.OriginalOrientation.Copy()
                .OriginalImage = Me.OriginalImage.Copy()

                .OriginalSize = Me.OriginalSize.Copy()

                .SpecialOriginModeType = Me.SpecialOriginModeType

                .Resolution = Me.Resolution.Copy()

                .FileFormat = Me.FileFormat
                .EncipherPdfSetting = Me.EncipherPdfSetting.Copy()
                .PdfMergeType = Me.PdfMergeType

                .OutputPageMode = Me.OutputPageMode
                .PageUnit = Me.PageUnit
                .Zoom = Me.Zoom.Copy()
                .OriginalErase = Me.OriginalErase.Copy()
                .Bind = Me.Bind.Copy()
                .BookCopy = Me.BookCopy.Copy()
                .CatalogShot = Me.CatalogShot
                .Smime = Me.Smime.Copy()
                .SearchablePdf = Me.SearchablePdf.Copy()
                .OutlinePdf = Me.OutlinePdf
            End With
            Return (instance)
        End Function

        ''' <summary>Compare CScanConfiguration with its instance</summary>
        ''' <param name="objInfo">Selected Scan Configuration Info</param>
        ''' <returns>Value indicating whether the two object are equal or not</returns>
        ''' <remarks>No Details</remarks>
        Public Overloads Function Equals(ByVal objInfo As CScanConfiguration) As Boolean
            ' A Nothing argument throws at the first read. The checks run in member order and
            ' return at the first mismatch, so later sub-objects' Equals are not called once an
            ' earlier member differs.
            Dim compObjInfo As CScanConfiguration = objInfo
            If (Not Me.WithPrint.Equals(compObjInfo.WithPrint)) Then
                Return (False)
            End If
            ' Flags are compared through their Boolean views, so DuplexMode "False" on one side
            ' and "false" on the other both convert to False and count as equal. These views call
            ' CBool on the stored text.
            If (Not Me.IsDuplexMode.Equals(compObjInfo.IsDuplexMode)) Then
                Return (False)
            End If
            If (Not Me.IsCoverAndDuplex.Equals(compObjInfo.IsCoverAndDuplex)) Then
                Return (False)
            End If
            If (Not Me.IsDividedReading.Equals(compObjInfo.IsDividedReading)) Then
                Return (False)
            End If
            ' IsThick maps empty text to False. A fresh instance's "" and its copy's "false"
            ' therefore both give False and compare equal here.
            If (Not Me.IsThick.Equals(compObjInfo.IsThick)) Then
                Return (False)
            End If

            If (Not Me.IsMirror.Equals(compObjInfo.IsMirror)) Then
                Return (False)
            End If

            If (Not Me.IsNegPosReverse.Equals(compObjInfo.IsNegPosReverse)) Then
                Return (False)
            End If

            If (Not Me.IsNoImageAreaErase.Equals(compObjInfo.IsNoImageAreaErase)) Then
                Return (False)
            End If

            If (Not Me.IsDoneStamp.Equals(compObjInfo.IsDoneStamp)) Then
                Return (False)
            End If
            ' Sub-objects are compared by their own Equals, so what counts as equal for
            ' orientation, image, size and the later settings is decided inside those classes.
            If (Not Me.OriginalOrientation.Equals(compObjInfo.OriginalOrientation)) Then
                Return (False)
            End If

            If (Not Me.OriginalImage.Equals(compObjInfo.OriginalImage)) Then
                Return (False)
            End If

            If (Not Me.OriginalSize.Equals(compObjInfo.OriginalSize)) Then
                Return (False)
            End If

            ' From here on, string members are compared as exact, case-sensitive text. For
            ' example, FileFormat "pdf" against "Pdf" returns False.
            If (Not Me.SpecialOriginModeType.Equals(compObjInfo.SpecialOriginModeType)) Then
                Return (False)
            End If

            If (Not Me.Resolution.Equals(compObjInfo.Resolution)) Then
                Return (False)
            End If

            If (Not Me.FileFormat.Equals(compObjInfo.FileFormat)) Then
                Return (False)
            End If

            If (Not Me.EncipherPdfSetting.Equals(compObjInfo.EncipherPdfSetting)) Then
                Return (False)
            End If
            If (Not Me.PdfMergeType.Equals(compObjInfo.PdfMergeType)) Then
                Return (False)
            End If

            ' OutputPageMode and PageUnit are compared as plain text, with no normalization of
            ' case or numbers.
            If (Not Me.OutputPageMode.Equals(compObjInfo.OutputPageMode)) Then
                Return (False)
            End If

            If (Not Me.PageUnit.Equals(compObjInfo.PageUnit)) Then
                Return (False)
            End If

            If (Not Me.Zoom.Equals(compObjInfo.Zoom)) Then
                Return (False)
            End If
            If (Not Me.OriginalErase.Equals(compObjInfo.OriginalErase)) Then
                Return (False)
            End If
            If (Not Me.Bind.Equals(compObjInfo.Bind)) Then
                Return (False)
            End If
            If (Not Me.BookCopy.Equals(compObjInfo.BookCopy)) Then
                Return (False)
            End If
            ' CatalogShot is compared as text, so "Off" and "off" differ here.
            If (Not Me.CatalogShot.Equals(compObjInfo.CatalogShot)) Then
                Return (False)
            End If
            If (Not Me.Smime.Equals(compObjInfo.Smime)) Then
                Return (False)
            End If
            If (Not Me.SearchablePdf.Equals(compObjInfo.SearchablePdf)) Then
                Return (False)
            End If
            ' OutlinePdf is compared as text, not through IsOutlinePdf. "Off" and "" therefore
            ' differ here, although both read as False.
            If (Not Me.OutlinePdf.Equals(compObjInfo.OutlinePdf)) Then
                Return (False)
            End If
            Return (True)
        End Function

        ''' <summary>Reset default value to The member values of the class</summary>
        ''' <remarks>No Details</remarks>
        Public Sub SetDefault()

            ' Flags are set from the Boolean False and stored as "False", including the ones the
            ' constructor leaves empty. Their Is* getters give False either way, so the flag state
            ' matches a new instance.
            myDuplexMode = False
            myCoverAndDuplex = False
            myDividedReading = False 'Initial not_Call_DB_when_Set. 
            myThick = False
            myMirror = False
            myNegPosReverse = False
            myNoImageAreaErase = False
            myDoneStamp = False 'Initial not_Call_DB_when_Set. 

            'Set default Value of every SubClass
            myOriginalOrientation.SetDefault()
            ' Sub-objects are reset through their own SetDefault rather than replaced. Any
            ' reference a caller holds to one of them sees the reset values.
            myOriginalImage.SetDefault()
            myOriginalSize.SetDefault()
            'set Default SpecialOriginModeType
            mySpecialOriginModeType = SpacialOrigin_None
            ' CResolution.SetDefault resets its Dpi object and sets the type back to Dpi200x200.
            myResolution.SetDefault()

            myFileFormat = ScanFaxType_Pdf
            myOutputPageMode = OutputPageMode_AllPage
            myPageUnit = "1" 'set default

            myZoom.SetDefault()
            myOriginalErase.SetDefault()
            myBind.SetDefault()
            myBookCopy.SetDefault()

            ' CatalogShot and OutlinePdf go back to "Off". PdfMergeType and the scalar defaults
            ' above repeat the constructor's values.
            myCatalogShot = COMMON_OFF

            myPdfMergeType = PdfMergeType_Image

            'Initialize it with default(OFF)
            mySearchablePdf.SetDefault()

            ' With OutlinePdf at "Off", IsOutlinePdf reads False after a reset.
            myOutlinePdf = COMMON_OFF
        End Sub
#End Region

#Region "Property As String Type Changed To Boolean Type"
        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of serialization, and it reads and writes the same
        ''' field as DuplexMode. CBool accepts "True"/"False" in any case and numeric text, so "1"
        ''' reads as True and "0" as False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsDuplexMode() As Boolean
            Get
                Return (CBool(myDuplexMode))
            End Get
            Set(ByVal Value As Boolean)
                ' True is stored as "True" and False as "False", which the string property
                ' DuplexMode then returns and XmlSerializer writes.
                myDuplexMode = Value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as IsDuplexMode, with no empty check before CBool.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsCoverAndDuplex() As Boolean
            Get
                Return (CBool(myCoverAndDuplex))
            End Get
            Set(ByVal Value As Boolean)
                myCoverAndDuplex = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike IsDuplexMode, this getter checks for empty text first, so an unset Thick reads as
        ''' False without reaching CBool.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsThick() As Boolean
            Get
                If myThick Is Nothing OrElse myThick.Length = 0 Then
                    Return (False)
                End If
                Return (CBool(myThick))
            End Get
            Set(ByVal Value As Boolean)
                myThick = Value
            End Set
        End Property

        ''' <summary>
        ''' Same empty-means-False rule as IsThick. NegPosReverse starts empty in the constructor,
        ''' so this is False on a new instance.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsNegPosReverse() As Boolean
            Get
                If myNegPosReverse Is Nothing OrElse myNegPosReverse.Length = 0 Then
                    Return (False)
                End If
                Return CBool(myNegPosReverse)
            End Get
            Set(ByVal Value As Boolean)
                ' Stores "True" or "False". After this, the NegPosReverse getter returns that text
                ' instead of its "false" fallback.
                myNegPosReverse = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsNoImageAreaErase() As Boolean
            Get
                If myNoImageAreaErase Is Nothing OrElse myNoImageAreaErase.Length = 0 Then
                    Return (False)
                End If
                Return CBool(myNoImageAreaErase)
            End Get
            Set(ByVal Value As Boolean)
                myNoImageAreaErase = Value
            End Set
        End Property

        ''' <summary>
        ''' DividedReading starts empty and SetDefault stores "False", and both read as False here.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsDividedReading() As Boolean
            Get
                If myDividedReading Is Nothing OrElse myDividedReading.Length = 0 Then
                    Return (False)
                End If
                Return (CBool(myDividedReading))
            End Get
            Set(ByVal Value As Boolean)
                myDividedReading = Value
            End Set
        End Property

        ''' <summary>
        ''' DoneStamp follows the same rule: empty or "False" reads as off.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsDoneStamp() As Boolean
            Get
                If myDoneStamp Is Nothing OrElse myDoneStamp.Length = 0 Then
                    Return (False)
                End If
                Return (CBool(myDoneStamp))
            End Get
            Set(ByVal Value As Boolean)
                myDoneStamp = Value
            End Set
        End Property

        ''' <summary>
        ''' No empty check here. Mirror holds "False" from both the constructor and SetDefault,
        ''' which CBool reads as False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsMirror() As Boolean
            Get
                Return (CBool(myMirror))
            End Get
            Set(ByVal Value As Boolean)
                myMirror = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other Is* views, OutlinePdf uses "On"/"Off" text rather than "True"/"False".
        ''' The getter matches "On" exactly, so any other text, including "True", reads as False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsOutlinePdf() As Boolean
            Get
                If Me.myOutlinePdf Is Nothing OrElse Me.myOutlinePdf.Length = 0 Then
                    Return (False)
                End If

                If (Me.myOutlinePdf.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Writes the On/Off constants, so the serialized OutlinePdf value stays in that
                ' form whichever view set it.
                If Value Then
                    Me.myOutlinePdf = COMMON_ON
                Else
                    Me.myOutlinePdf = COMMON_OFF
                End If
            End Set
        End Property
#End Region
    End Class

End Namespace
