Option Explicit On
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter

Namespace Address.Parameter


#Region "CFaxResolution"
    ''' <summary>Fax Resolution information</summary>
    <XmlType(TypeName:="Resolution")> _
    Public Class CResolution

#Region "Constant"

        '-----------------------------------------------------------------------
        ' リスト定義 (Definition of Fax Resolution)
        '-----------------------------------------------------------------------
        ''' <summary>Fax Resolution string(=Normal)</summary>
        Public Const FaxType_Normal As String = "Normal"
        ''' <summary>Fax Resolution string(=Fine)</summary>
        Public Const FaxType_Fine As String = "Fine"
        ''' <summary>Fax Resolution string(=SemiSuperFine)</summary>
        Public Const FaxType_SemiSuperFine As String = "SemiSuperFine"
        ''' <summary>Fax Resolution string(=SuperFine)</summary>
        Public Const FaxType_SuperFine As String = "SuperFine"
        ''' <summary>Fax Resolution(=UltraSuperFine)</summary>
        Public Const FaxType_UltraSuperFine As String = "UltraSuperFine"
#End Region

#Region "Variable"

        '-----------------------------------------------------------------------
        ' リスト定義 (Definition of Scan Resolution)
        '-----------------------------------------------------------------------
        ' -	Scan Resolution Define (Design) 
        ' 200  x < 100  dpi
        ' 200  x < 200  dpi
        ' 300  x << 300  dpi
        ' 400  x << 400  dpi
        ' 600  x << 600  dpi
        '-----------------------------------------------------------------------

        ''' <summary>Scan Resolution Dpi information</summary>
        Private myDpi As CDpi
        ''' <summary>Scan Resolution information</summary>
        Private myType As String

#End Region

#Region "Constant"
        ''' <summary>Scan Resolution string(=Dpi200x100)</summary>
        Public Const ScanType_Dpi_200_100 As String = "Dpi200x100"
        ''' <summary>Scan Resolution string(=Dpi200x200)</summary>
        Public Const ScanType_Dpi_200_200 As String = "Dpi200x200"
        ''' <summary>Scan Resolution string(=Dpi300x300)</summary>
        Public Const ScanType_Dpi_300_300 As String = "Dpi300x300"
        ''' <summary>Scan Resolution string(=Dpi400x400)</summary>
        Public Const ScanType_Dpi_400_400 As String = "Dpi400x400"
        ''' <summary>Scan Resolution string(=Dpi600x600)</summary>
        Public Const ScanType_Dpi_600_600 As String = "Dpi600x600"
        ''' <summary>Scan Resolution Other string </summary>
        Public Const ScanType_Other As String = "Other" 'Not Use
#End Region

#Region "Property"

        '-----------------------------------------------------------------------
        '	PROPERTY Definition
        '-----------------------------------------------------------------------
        ''' <summary>Set/Get Scan Dpi Resolution</summary>
        Public Property Dpi() As CDpi
            Get
                Return (myDpi)
            End Get
            Set(ByVal Value As CDpi)
                myDpi = Value
            End Set
        End Property
        ''' <summary>Set/Get Scan Resolution</summary>
        Public Property Type() As String
            Get
                Return (myType)
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

#End Region

#Region "Method"
        '-----------------------------------------------------------------------
        '	CONSTRUCTOR Definition
        '-----------------------------------------------------------------------
        ''' <summary>Initialize Class</summary>
        Public Sub New()
            myDpi = New CDpi()
            ' A new instance starts at Dpi200x200, the same Type that SetDefault picks. Equals
            ' compares Type as exact text, so a freshly built instance and a reset one have
            ' equal Type.
            myType = CResolution.ScanType_Dpi_200_200
        End Sub

        ''' <summary>Copy The Instance of Scan Resolution Info</summary>
        ''' <returns>instance of Scan Resolution information</returns>
        Public Function Copy() As CResolution
            ' Dpi goes through its own Copy instead of sharing the reference. Dpi must not be
            ' Nothing here.
            Dim objInfo As New CResolution
            With objInfo
                .Dpi = Me.Dpi.Copy
                .Type = Me.Type
            End With
            Return (objInfo)
        End Function

        ''' <summary>Compare CResolution with its instance</summary>
        ''' <param name="objInfo">Selected Scan Resolution information</param>
        ''' <returns>Value indicating whether the two object are equal or not</returns>
        Public Overloads Function Equals(ByVal objInfo As CResolution) As Boolean
            ' This is declared Overloads, not Overrides, so calls typed as Object still use
            ' reference equality. objInfo, its Dpi and this Type must not be Nothing.
            Dim compObjInfo As CResolution = objInfo
            '解像度(Dpi) (Another Object)
            If Not Me.Dpi.Equals(compObjInfo.Dpi) Then
                Return (False)
            End If
            ' 解像度（Dpi） (Another Equipment Type)
            If Not Me.Type.Equals(compObjInfo.Type) Then
                Return (False)
            End If
            Return (True)
        End Function

        ''' <summary>Reset default value to The member values of the class</summary>
        Public Sub SetDefault()
            ' Dpi is reset in place, so it must already exist.
            myDpi.SetDefault()
            myType = ScanType_Dpi_200_200
        End Sub

#End Region

    End Class
#End Region

#Region "CFaxResolutionCapability"
    ''' <summary>Fax Resolution Capability information</summary>
    <XmlType(TypeName:="ResolutionCapability")> _
    Public Class CResolutionCapability

#Region "Variable"
        '-----------------------------------------------------------------------
        ' リスト定義 (Definition of List)
        '-----------------------------------------------------------------------
        ''' <summary>flgFKResol200_100</summary>
        Private myResol200_100 As String
        ''' <summary>flgFKResol200_200</summary>
        Private myResol200_200 As String
        ''' <summary>flgFKResol300_300</summary>
        Private myResol300_300 As String
        ''' <summary> flgFKResol400_400</summary>
        Private myResol400_400 As String
        ''' <summary> flgFKResol600_600</summary>
        Private myResol600_600 As String

#End Region

#Region "Property"
        '-----------------------------------------------------------------------
        '	PROPERTY Definition
        '-----------------------------------------------------------------------
        ''' <summary>Set/Get flgFKResol200_100</summary>
        Public Property Resol200_100() As String
            Get
                Return (myResol200_100)
            End Get
            Set(ByVal Value As String)
                myResol200_100 = Value
            End Set
        End Property

        ''' <summary>Set/Get flgFKResol200_200</summary>
        Public Property Resol200_200() As String
            Get
                Return (myResol200_200)
            End Get
            Set(ByVal Value As String)
                myResol200_200 = Value
            End Set
        End Property

        ''' <summary>Set/Get flgFKResol300_300</summary>
        Public Property Resol300_300() As String
            Get
                Return (myResol300_300)
            End Get
            Set(ByVal Value As String)
                myResol300_300 = Value
            End Set
        End Property

        ''' <summary>Set/Get flgFKResol400_400</summary>
        Public Property Resol400_400() As String
            Get
                Return (myResol400_400)
            End Get
            Set(ByVal Value As String)
                myResol400_400 = Value
            End Set
        End Property

        ''' <summary>Set/Get flgFKResol600_600</summary>
        Public Property Resol600_600() As String
            Get
                Return (myResol600_600)
            End Get
            Set(ByVal Value As String)
                myResol600_600 = Value
            End Set
        End Property

#End Region

#Region "Method"

        '-----------------------------------------------------------------------
        '	CONSTRUCTOR Definition
        '-----------------------------------------------------------------------
        ''' <summary>Initialize Class</summary>
        Public Sub New()
            ' This file does not turn on Option Strict, so these Booleans are stored as the text
            ' "True" or "False". By default only the 200x100 and 200x200 resolutions are enabled.
            myResol200_100 = True
            myResol200_200 = True
            myResol300_300 = False
            myResol400_400 = False
            myResol600_600 = False
        End Sub

        ''' <summary>Copy The Instance of Fax Resolution Capability Info</summary>
        ''' <returns>instance of Fax Resolution Capability information</returns>
        Public Function Copy() As CResolutionCapability
            Dim objInfo As New CResolutionCapability
            With objInfo
                .Resol200_100 = Me.Resol200_100
                .Resol200_200 = Me.Resol200_200
                .Resol300_300 = Me.Resol300_300
                .Resol400_400 = Me.Resol400_400
                .Resol600_600 = Me.Resol600_600
            End With
            Return (objInfo)
        End Function

        ''' <summary>Compare CResolutionCapability with its instance</summary>
        ''' <param name="objInfo">Selected Fax Resolution Capability information</param>
        ''' <returns>Value indicating whether the two object are equal or not</returns>
        Public Overloads Function Equals(ByVal objInfo As CResolutionCapability) As Boolean
            Dim compObjInfo As CResolutionCapability = objInfo
            '解像度(200 X 100) (Allow Reading @ "200 X 100")
            If Not Me.Resol200_100.ToUpper().Equals(compObjInfo.Resol200_100.ToUpper()) Then
                Return (False)
            End If
            '解像度 (200 X 200)  (Allow Reading @ "200 X 200")
            If Not Me.Resol200_200.ToUpper().Equals(compObjInfo.Resol200_200.ToUpper()) Then
                Return (False)
            End If
            '解像度(300 X 300)  (Allow Reading @ "300 X 300")
            If Not Me.Resol300_300.ToUpper().Equals(compObjInfo.Resol300_300.ToUpper()) Then
                Return (False)
            End If
            '解像度(400 X 400)  (Allow Reading @ "400 X 400")
            If Not Me.Resol400_400.ToUpper().Equals(compObjInfo.Resol400_400.ToUpper()) Then
                Return (False)
            End If
            '解像度(600 X 600)  (Allow Reading @ "600 X 600")
            If Not Me.Resol600_600.ToUpper().Equals(compObjInfo.Resol600_600.ToUpper()) Then
                Return (False)
            End If
            Return (True)
        End Function

        ''' <summary>Reset default value to The member values of the class</summary>
        Public Sub SetDefault()
            ' These are the same five values the constructor sets.
            myResol200_100 = True
            myResol200_200 = True
            myResol300_300 = False
            myResol400_400 = False
            myResol600_600 = False
        End Sub

#End Region

#Region "Property As String Type Changed To Boolean Type"
        ''' <summary>
        ''' XmlIgnore keeps the Boolean views out of the XML; only the Resol* text is serialized.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property IsResol200_100() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, or numeric text. An empty or other
                ' string raises InvalidCastException.
                Return (CBool(myResol200_100))
            End Get
            Set(ByVal Value As Boolean)
                ' The text "True" or "False" is stored through implicit conversion.
                myResol200_100 = Value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property IsResol200_200() As Boolean
            Get
                Return (CBool(myResol200_200))
            End Get
            Set(ByVal Value As Boolean)
                myResol200_200 = Value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property IsResol300_300() As Boolean
            Get
                Return (CBool(myResol300_300))
            End Get
            Set(ByVal Value As Boolean)
                myResol300_300 = Value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property IsResol400_400() As Boolean
            Get
                Return (CBool(myResol400_400))
            End Get
            Set(ByVal Value As Boolean)
                myResol400_400 = Value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property IsResol600_600() As Boolean
            Get
                Return (CBool(myResol600_600))
            End Get
            Set(ByVal Value As Boolean)
                myResol600_600 = Value
            End Set
        End Property
#End Region

    End Class

#End Region

End Namespace
