' Holds general print-job defaults as strings, plus a nested CCommonResolution and a nested
' CSkipJob, and offers a value copy and a field-by-field comparison over all of them. Copy builds
' a fresh instance through the property setters and assigns whatever the two nested objects' own
' Copy methods return. Equals walks the same properties in the same order and stops at the first
' mismatch. The two Boolean properties at the end are views over the EdgeAdjustment and
' EdgeAdjustmentExt strings. They are excluded from XML serialization, so only the string forms
' are stored.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace AdminSetting.Permanent.Parameter
    Public Class CGeneralSetting
        Inherits Object

#Region "Declare Variable"
        ''' <summary>
        ''' Every string field starts as the empty string rather than Nothing, so a freshly built
        ''' instance can go straight through Equals, which calls String.Equals on each property on
        ''' this side without a null check; Equals therefore needs every property on this side to be
        ''' non-Nothing when it runs.
        ''' </summary>
        Private myDefaultPdl As String = ""
        Private myPaperSource As String = ""
        Private myDuplex As String = ""
        Private myCopies As String = ""
        Private myOrientation As String = ""
        Private mySizeCode As String = ""
        Private myStaple As String = ""
        Private myPunch As String = ""
        Private myBinding As String = ""
        Private mySpoolMode As String = ""
        Private myBanner As String = ""
        Private myBannerPageTray As String = ""
        Private myCopyJobTimeOut As String = ""
        Private myOutputOrder As String = ""
        Private myGeneralPageOrder As String = ""
        Private myCollate As String = ""
        Private myReplacePaper As String = ""
        Private myPagePerSheet As String = ""
        Private myBooklet As String = ""
        Private myPrintPositionWide As String = ""
        Private myTrayChain As String = ""
        ''' <summary>
        ''' Created here so that Copy and Equals, which call into Resolution without checking it,
        ''' find an object on any newly constructed instance; Copy then replaces this one with the
        ''' source's copy.
        ''' </summary>
        Private myResolution As New CCommonResolution
        Private myOffset As String = ""
        Private myStapleFoldTrimming As String = ""
        Private myLineAdjustment As String = ""
        Private myEdgeAdjustment As String = ""
        Private myEdgeAdjustmentExt As String = ""
        ''' <summary>
        ''' Created up front for the same reason as the resolution field, because Copy and Equals
        ''' call into SkipJob directly.
        ''' </summary>
        Private mySkipJob As New CSkipJob

#End Region

#Region "Properties"
        ''' <summary>
        ''' Setters store whatever text they are given; nothing in this class checks a value against
        ''' a set of allowed values.
        ''' </summary>
        Public Property DefaultPdl() As String
            Get
                Return (myDefaultPdl)
            End Get
            Set(ByVal value As String)
                myDefaultPdl = value
            End Set
        End Property

        Public Property PaperSource() As String
            Get
                Return (myPaperSource)
            End Get
            Set(ByVal value As String)
                myPaperSource = value
            End Set
        End Property

        Public Property Duplex() As String
            Get
                Return (myDuplex)
            End Get
            Set(ByVal value As String)
                myDuplex = value
            End Set
        End Property

        Public Property Copies() As String
            Get
                Return (myCopies)
            End Get
            Set(ByVal value As String)
                myCopies = value
            End Set
        End Property

        Public Property Orientation() As String
            Get
                Return (myOrientation)
            End Get
            Set(ByVal value As String)
                myOrientation = value
            End Set
        End Property

        Public Property SizeCode() As String
            Get
                Return (mySizeCode)
            End Get
            Set(ByVal value As String)
                mySizeCode = value
            End Set
        End Property

        Public Property Staple() As String
            Get
                Return (myStaple)
            End Get
            Set(ByVal value As String)
                myStaple = value
            End Set
        End Property

        Public Property Punch() As String
            Get
                Return (myPunch)
            End Get
            Set(ByVal value As String)
                myPunch = value
            End Set
        End Property

        Public Property Binding() As String
            Get
                Return (myBinding)
            End Get
            Set(ByVal value As String)
                myBinding = value
            End Set
        End Property

        Public Property SpoolMode() As String
            Get
                Return (mySpoolMode)
            End Get
            Set(ByVal value As String)
                mySpoolMode = value
            End Set
        End Property

        Public Property Banner() As String
            Get
                Return (myBanner)
            End Get
            Set(ByVal value As String)
                myBanner = value
            End Set
        End Property

        Public Property BannerPageTray() As String
            Get
                Return (myBannerPageTray)
            End Get
            Set(ByVal value As String)
                myBannerPageTray = value
            End Set
        End Property

        Public Property CopyJobTimeOut() As String
            Get
                Return (myCopyJobTimeOut)
            End Get
            Set(ByVal value As String)
                myCopyJobTimeOut = value
            End Set
        End Property


        Public Property OutputOrder() As String
            Get
                Return (myOutputOrder)
            End Get
            Set(ByVal value As String)
                myOutputOrder = value
            End Set
        End Property

        Public Property GeneralPageOrder() As String
            Get
                Return (myGeneralPageOrder)
            End Get
            Set(ByVal value As String)
                myGeneralPageOrder = value
            End Set
        End Property

        Public Property Collate() As String
            Get
                Return (myCollate)
            End Get
            Set(ByVal value As String)
                myCollate = value
            End Set
        End Property

        Public Property ReplacePaper() As String
            Get
                Return (myReplacePaper)
            End Get
            Set(ByVal value As String)
                myReplacePaper = value
            End Set
        End Property

        Public Property PagePerSheet() As String
            Get
                Return (myPagePerSheet)
            End Get
            Set(ByVal value As String)
                myPagePerSheet = value
            End Set
        End Property

        Public Property Booklet() As String
            Get
                Return (myBooklet)
            End Get
            Set(ByVal value As String)
                myBooklet = value
            End Set
        End Property

        Public Property PrintPositionWide() As String
            Get
                Return (myPrintPositionWide)
            End Get
            Set(ByVal value As String)
                myPrintPositionWide = value
            End Set
        End Property

        Public Property TrayChain() As String
            Get
                Return (myTrayChain)
            End Get
            Set(ByVal value As String)
                myTrayChain = value
            End Set
        End Property

        ''' <summary>
        ''' The setter accepts any reference, including Nothing, but Copy and Equals call members on
        ''' this value, so it must hold an object before either of them runs.
        ''' </summary>
        Public Property Resolution() As CCommonResolution
            Get
                Return (myResolution)
            End Get
            Set(ByVal value As CCommonResolution)
                myResolution = value
            End Set
        End Property

        Public Property Offset() As String
            Get
                Return (myOffset)
            End Get
            Set(ByVal value As String)
                myOffset = value
            End Set
        End Property

        Public Property StapleFoldTrimming() As String
            Get
                Return (myStapleFoldTrimming)
            End Get
            Set(ByVal value As String)
                myStapleFoldTrimming = value
            End Set
        End Property

        Public Property LineAdjustment() As String
            Get
                Return (myLineAdjustment)
            End Get
            Set(ByVal value As String)
                myLineAdjustment = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the text that IsEdgeAdjustment reads and writes; the Boolean view treats only the
        ''' value "On" as true.
        ''' </summary>
        Public Property EdgeAdjustment() As String
            Get
                Return (myEdgeAdjustment)
            End Get
            Set(ByVal value As String)
                myEdgeAdjustment = value
            End Set
        End Property

        Public Property EdgeAdjustmentExt() As String
            Get
                Return (myEdgeAdjustmentExt)
            End Get
            Set(ByVal value As String)
                myEdgeAdjustmentExt = value
            End Set
        End Property

        Public Property SkipJob() As CSkipJob
            Get
                Return (mySkipJob)
            End Get
            Set(ByVal value As CSkipJob)
                mySkipJob = value
            End Set
        End Property

#End Region

#Region "Constructor"
        ''' <summary>
        ''' Leaves every setting at its field default: empty strings plus newly created nested
        ''' objects.
        ''' </summary>
        Public Sub New()
            MyBase.New()

        End Sub
#End Region


#Region "Method"
        '****************************************************************
        ' Function. Copy Object
        '
        'Output:objectcopy
        '****************************************************************
        Public Function Copy() As CGeneralSetting

            ' Building through New gives the clone its own default nested objects, which the
            ' assignments below then overwrite.
            Dim temp As New CGeneralSetting
            With temp
                ' Strings are immutable, so assigning them leaves nothing that a later edit to
                ' either object could change in the other.
                .DefaultPdl = Me.DefaultPdl
                .PaperSource = Me.PaperSource
                .Duplex = Me.Duplex
                .Copies = Me.Copies
                .Orientation = Me.Orientation
                .SizeCode = Me.SizeCode
                .Staple = Me.Staple
                .Punch = Me.Punch
                .Binding = Me.Binding
                .SpoolMode = Me.SpoolMode
                .Banner = Me.Banner
                .BannerPageTray = Me.BannerPageTray
                .CopyJobTimeOut = Me.CopyJobTimeOut
                .OutputOrder = Me.OutputOrder
                .GeneralPageOrder = Me.GeneralPageOrder
                .Collate = Me.Collate
                .ReplacePaper = Me.ReplacePaper
                .PagePerSheet = Me.PagePerSheet
                .Booklet = Me.Booklet
                .PrintPositionWide = Me.PrintPositionWide
                .TrayChain = Me.TrayChain
                ' Nested objects go through their own Copy instead of being assigned directly, so
                ' the clone gets what CCommonResolution.Copy and CSkipJob.Copy return rather than
                ' this instance's own objects.
                .Resolution = Me.Resolution.Copy
                .Offset = Me.Offset
                .StapleFoldTrimming = Me.StapleFoldTrimming
                .LineAdjustment = Me.LineAdjustment
                .EdgeAdjustment = Me.EdgeAdjustment
                .EdgeAdjustmentExt = Me.EdgeAdjustmentExt
                .SkipJob = Me.SkipJob.Copy
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CGeneralSetting) As Boolean

            ' Strings are compared with String.Equals, which is ordinal and case-sensitive. For
            ' example, Duplex "On" against "on" returns False at that check without looking
            ' further. The argument must not be Nothing, since the With block reads its members
            ' directly. Because this overload takes CGeneralSetting rather than Object, calls made
            ' through an Object reference do not reach it.
            With objInfo
                If Not Me.DefaultPdl.Equals(.DefaultPdl) Then Return (False)
                If Not Me.PaperSource.Equals(.PaperSource) Then Return (False)
                If Not Me.Duplex.Equals(.Duplex) Then Return (False)
                If Not Me.Copies.Equals(.Copies) Then Return (False)
                If Not Me.Orientation.Equals(.Orientation) Then Return (False)
                If Not Me.SizeCode.Equals(.SizeCode) Then Return (False)
                If Not Me.Staple.Equals(.Staple) Then Return (False)
                If Not Me.Punch.Equals(.Punch) Then Return (False)
                If Not Me.Binding.Equals(.Binding) Then Return (False)
                If Not Me.SpoolMode.Equals(.SpoolMode) Then Return (False)
                If Not Me.Banner.Equals(.Banner) Then Return (False)
                If Not Me.BannerPageTray.Equals(.BannerPageTray) Then Return (False)
                If Not Me.CopyJobTimeOut.Equals(.CopyJobTimeOut) Then Return (False)
                If Not Me.OutputOrder.Equals(.OutputOrder) Then Return (False)
                If Not Me.GeneralPageOrder.Equals(.GeneralPageOrder) Then Return (False)
                If Not Me.Collate.Equals(.Collate) Then Return (False)
                If Not Me.ReplacePaper.Equals(.ReplacePaper) Then Return (False)
                If Not Me.PagePerSheet.Equals(.PagePerSheet) Then Return (False)
                If Not Me.Booklet.Equals(.Booklet) Then Return (False)
                If Not Me.PrintPositionWide.Equals(.PrintPositionWide) Then Return (False)
                If Not Me.TrayChain.Equals(.TrayChain) Then Return (False)
                ' Resolution and SkipJob are compared by their own Equals, so what counts as equal
                ' for them is decided by those types.
                If Not Me.Resolution.Equals(.Resolution) Then Return (False)
                If Not Me.Offset.Equals(.Offset) Then Return (False)
                If Not Me.StapleFoldTrimming.Equals(.StapleFoldTrimming) Then Return (False)
                If Not Me.LineAdjustment.Equals(.LineAdjustment) Then Return (False)
                If Not Me.EdgeAdjustment.Equals(.EdgeAdjustment) Then Return (False)
                If Not Me.EdgeAdjustmentExt.Equals(.EdgeAdjustmentExt) Then Return (False)
                If Not Me.SkipJob.Equals(.SkipJob) Then Return (False)
            End With

            ' Reached only when every check above has matched.
            Return (True)

        End Function

#End Region

#Region "Property"

        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of serialized XML; the persisted value is the
        ''' EdgeAdjustment string.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEdgeAdjustment() As Boolean
            Get
                ' Nothing and the empty string both read as False, and so does any text other than
                ' "On", such as "Off".
                If Me.EdgeAdjustment Is Nothing OrElse "".Equals(Me.EdgeAdjustment) = True Then
                    Return (False)
                ElseIf Me.EdgeAdjustment = "On" Then
                    Return (True)
                Else
                    Return (False)
                End If

            End Get
            Set(ByVal value As Boolean)
                ' Writing False stores "Off", not the empty string. An instance whose
                ' EdgeAdjustment started as "" therefore reads False both before and after setting
                ' False, yet Equals then reports it as different from an untouched instance,
                ' because "" and "Off" differ.
                If value = True Then
                    Me.EdgeAdjustment = "On"
                Else
                    Me.EdgeAdjustment = "Off"
                End If
            End Set
        End Property

        ''' <summary>
        ''' Uses the same mapping as IsEdgeAdjustment, but over EdgeAdjustmentExt: only "On" reads
        ''' True, and it is likewise left out of XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEdgeAdjustmentExt() As Boolean
            Get
                If Me.EdgeAdjustmentExt Is Nothing OrElse "".Equals(Me.EdgeAdjustmentExt) = True Then
                    Return (False)
                ElseIf Me.EdgeAdjustmentExt = "On" Then
                    Return (True)
                Else
                    Return (False)
                End If

            End Get
            Set(ByVal value As Boolean)
                ' A False write stores "Off", so after this setter runs EdgeAdjustmentExt holds
                ' either "On" or "Off".
                If value = True Then
                    Me.EdgeAdjustmentExt = "On"
                Else
                    Me.EdgeAdjustmentExt = "Off"
                End If
            End Set
        End Property

#End Region

    End Class
End Namespace
