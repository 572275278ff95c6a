Option Explicit On 
Option Strict On
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent
    ''' <summary>
    ''' Every child setting is created here, so a new object has no Nothing members. Copy and Equals
    ''' call into each child and would throw on Nothing.
    ''' </summary>
    Public Class CPrintSetting
        ''' <summary>
        ''' Each child is created with the instance, but the setters below store whatever they are
        ''' given without checking, so a caller must not assign Nothing to any of these properties.
        ''' </summary>
        Private myGeneralSetting As New CGeneralSetting
        Private myPclSetting As New CPclSetting
        Private myPsSetting As New CPsSetting
        Private myTiffSetting As New CTiffSetting
        Private myUsbPrint As New CUsbPrint
        '*************************************************************************************
        Public Property GeneralSetting() As CGeneralSetting
            Get
                Return myGeneralSetting
            End Get
            Set(ByVal Value As CGeneralSetting)
                ' Stores the given object itself, not a copy, so later changes made through the
                ' caller's reference show up here; pass GeneralSetting.Copy instead if the two
                ' must stay separate.
                myGeneralSetting = Value
            End Set
        End Property
        '-------------------------------------------------------------------------------------
        Public Property PclSetting() As CPclSetting
            Get
                Return myPclSetting
            End Get
            Set(ByVal Value As CPclSetting)
                myPclSetting = Value
            End Set
        End Property
        '-------------------------------------------------------------------------------------
        Public Property PsSetting() As CPsSetting
            Get
                Return myPsSetting
            End Get
            Set(ByVal Value As CPsSetting)
                myPsSetting = Value
            End Set
        End Property
        '-------------------------------------------------------------------------------------
        Public Property TiffSetting() As CTiffSetting
            Get
                Return myTiffSetting
            End Get
            Set(ByVal Value As CTiffSetting)
                myTiffSetting = Value
            End Set
        End Property
        '-------------------------------------------------------------------------------------
        Public Property UsbPrint() As CUsbPrint
            Get
                Return myUsbPrint
            End Get
            Set(ByVal Value As CUsbPrint)
                myUsbPrint = Value
            End Set
        End Property
        '-------------------------------------------------------------------------------------
        Private myPswcDirectPrint As String = ""
        ''' <summary>
        ''' Stored as text. IsPswcDirectPrint reads and writes the same field.
        ''' </summary>
        Public Property PswcDirectPrint() As String
            Get
                ' Returns the raw text as stored, which may be something other than "On" or "Off",
                ' because the setter accepts any string.
                Return myPswcDirectPrint
            End Get
            Set(ByVal Value As String)
                ' Text other than "On" or "Off" is kept as given, is compared case-sensitively by
                ' Equals, and reads as True through IsPswcDirectPrint. Assigning Nothing makes
                ' Equals throw when this object is the one being asked.
                myPswcDirectPrint = Value
            End Set
        End Property
        '*************************************************************************************
        Private myDriverPasswordSetting As New CDriverPasswordSetting
        ''' <summary>
        ''' Kept apart from the other children but handled the same way by Copy and Equals, so a new
        ''' member must be added to both methods as well.
        ''' </summary>
        Public Property DriverPasswordSetting() As CDriverPasswordSetting
            Get
                Return myDriverPasswordSetting
            End Get
            Set(ByVal Value As CDriverPasswordSetting)
                myDriverPasswordSetting = Value
            End Set
        End Property


        '-------------------------------------------------------------------------------------
        Public Function Copy() As CPrintSetting
            ' The new instance's own default children are replaced one by one below, so the
            ' defaults are discarded and only copies of this object's members remain.
            Dim objInfo As New CPrintSetting
            With objInfo
                .GeneralSetting = GeneralSetting.Copy
                .PclSetting = PclSetting.Copy
                .PsSetting = PsSetting.Copy
                .TiffSetting = TiffSetting.Copy
                .UsbPrint = UsbPrint.Copy
                ' Strings are immutable, so sharing the same string still leaves the copy
                ' independent of this object.
                .PswcDirectPrint = PswcDirectPrint
                .DriverPasswordSetting = DriverPasswordSetting.Copy()
            End With
            Return objInfo
        End Function
        '-------------------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CPrintSetting) As Boolean
            ' objInfo must not be Nothing, because the With block reads its members directly. A
            ' caller holding either object as Object reaches Object.Equals instead, which compares
            ' references, so a copy would compare unequal there.
            With objInfo
                ' Stops at the first differing member. Each child must compare by value, or a
                ' fresh Copy would compare unequal.
                If Me.GeneralSetting.Equals(.GeneralSetting) = False Then Return False
                If Me.PclSetting.Equals(.PclSetting) = False Then Return False
                If Me.PsSetting.Equals(.PsSetting) = False Then Return False
                If Me.TiffSetting.Equals(.TiffSetting) = False Then Return False
                If Me.UsbPrint.Equals(.UsbPrint) = False Then Return False
                ' String.Equals is ordinal and case-sensitive, so "on" and "On" differ here.
                If Me.PswcDirectPrint.Equals(.PswcDirectPrint) = False Then Return False
                If Me.DriverPasswordSetting.Equals(.DriverPasswordSetting) = False Then Return False
            End With
            ' Reached only when all seven members matched, so two objects that differ only in
            ' PswcDirectPrint casing still return False earlier.
            Return True
        End Function

        '-------------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property IsPswcDirectPrint() As Boolean
            Get
                ' Only the exact text "Off" reads as False. Any other text reads as True,
                ' including an unset value.
                If myPswcDirectPrint = "Off" Then Return False Else Return True
            End Get
            Set(ByVal value As Boolean)
                ' Writes only "On" or "Off", so a read after a write returns the written value.
                If value Then
                    ' After this, Equals treats an object set through IsPswcDirectPrint as
                    ' different from one whose text was written directly as "on" or "ON", even
                    ' though both read as True.
                    myPswcDirectPrint = "On"
                Else
                    myPswcDirectPrint = "Off"
                End If
            End Set
        End Property
    End Class
End Namespace
