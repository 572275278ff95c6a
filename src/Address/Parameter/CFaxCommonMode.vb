' Holds common fax settings under the XML type name FaxCommonMode. On/off flags are kept as text
' fields, and two nested objects hold the line and the outside line. Boolean literals assigned to
' the String fields are converted to "True" or "False" text, and the Is-prefixed Boolean
' properties convert them back. XmlIgnore keeps those Boolean views out of the XML, so only the
' text properties are serialized. Equals compares the flags without regard to case, so "true" from
' XML matches "True" written by code. SetDefault resets the nested objects in place rather than
' replacing them.
Namespace Address.Parameter
    ''' <summary>
    ''' FaxCommonMode.vb
    ''' FAX共通設定
    ''' VSIP1.5
    ''' 2012.02.20
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="FaxCommonMode")> _
  Public Class CFaxCommonMode

#Region "Declaration"

        ''' <summary>
        ''' FaxCapability, Overseas, Ecm, V34Modem and Check carry Boolean text. The Is properties
        ''' read them with an implicit conversion, so they must hold text that converts to Boolean,
        ''' such as "True" or "False".
        ''' </summary>
        Private myFaxCapability As String       'Faxチェックマーク
        Private myCommLine As CCommLine         '通信回線
        Private myOverseas As String            '海外使用
        Private myEcm As String                 'ECM
        Private myV34Modem As String            'V.34 modem
        Private myInOutSide As CInOutSide       '契約外線
        Private myNumberOfOriginal As String    '外線番号
        Private myCheck As String               '使用停止

#End Region

#Region "Property"

        ''' <summary>
        ''' Faxチェックマーク
        ''' </summary>
        Public Property FaxCapability() As String
            Get
                Return (myFaxCapability)
            End Get
            Set(ByVal Value As String)
                myFaxCapability = Value
            End Set
        End Property

        ''' <summary>
        ''' 通信回線
        ''' </summary>
        Public Property CommLine() As CCommLine
            Get
                Return (myCommLine)
            End Get
            Set(ByVal Value As CCommLine)
                myCommLine = Value
            End Set
        End Property

        ''' <summary>
        ''' 海外使用
        ''' </summary>
        Public Property Overseas() As String
            Get
                Return (myOverseas)
            End Get
            Set(ByVal Value As String)
                myOverseas = Value
            End Set
        End Property

        ''' <summary>
        ''' ECM
        ''' </summary>
        Public Property Ecm() As String
            Get
                Return (myEcm)
            End Get
            Set(ByVal Value As String)
                myEcm = Value
            End Set
        End Property

        ''' <summary>
        ''' V.34 modem
        ''' </summary>
        Public Property V34Modem() As String
            Get
                Return (myV34Modem)
            End Get
            Set(ByVal Value As String)
                myV34Modem = Value
            End Set
        End Property

        ''' <summary>
        ''' 契約外線
        ''' </summary>
        Public Property InOutSide() As CInOutSide
            Get
                Return (myInOutSide)
            End Get
            Set(ByVal Value As CInOutSide)
                myInOutSide = Value
            End Set
        End Property

        ''' <summary>
        ''' 外線番号
        ''' </summary>
        Public Property NumberOfOriginal() As String
            Get
                Return (myNumberOfOriginal)
            End Get
            Set(ByVal Value As String)
                myNumberOfOriginal = Value
            End Set
        End Property

        ''' <summary>
        ''' 使用停止
        ''' </summary>
        Public Property Check() As String
            Get
                Return (myCheck)
            End Get
            Set(ByVal Value As String)
                myCheck = Value
            End Set
        End Property

#End Region

#Region "Constructor"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()

            ' Boolean values stored in String fields become "False" or "True", so a new object has
            ' Ecm "True" and the other flags "False".
            myFaxCapability = False
            myCommLine = New CCommLine
            myOverseas = False
            myEcm = True
            myV34Modem = False
            myInOutSide = New CInOutSide
            ' The only plain text field besides the nested objects. It starts empty and is empty
            ' again after SetDefault.
            myNumberOfOriginal = ""
            myCheck = False

        End Sub
#End Region

#Region "Public Method"
        ''' <summary>
        ''' コピーする
        ''' </summary>
        ''' <returns>コピー情報</returns>
        Public Function Copy() As CFaxCommonMode

            Dim result As New CFaxCommonMode

            With result
                .FaxCapability = Me.FaxCapability
                ' Nested objects go through their own Copy rather than sharing this object's
                ' reference.
                .CommLine = Me.CommLine.Copy
                .Overseas = Me.Overseas
                .Ecm = Me.Ecm
                .V34Modem = Me.V34Modem
                .InOutSide = Me.InOutSide.Copy
                .NumberOfOriginal = Me.NumberOfOriginal
                .Check = Me.Check
            End With

            Return (result)

        End Function

        ''' <summary>
        ''' 等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">比較対象</param>
        ''' <returns>等しいかどうか</returns>
        Public Overloads Function Equals(ByVal objInfo As CFaxCommonMode) As Boolean

            '2015/01/16 チェック条件修正
            With objInfo
                ' ToUpper makes the flag checks case-insensitive, so "true" and "TRUE" both become
                ' "TRUE" and match.
                If Me.FaxCapability.ToUpper.Equals(.FaxCapability.ToUpper) = False Then Return (False)
                ' Delegated to CCommLine's Equals, and InOutSide is handled the same way further
                ' down. Both nested objects must be non-null on each side.
                If Me.CommLine.Equals(.CommLine) = False Then Return (False)
                If Me.Overseas.ToUpper.Equals(.Overseas.ToUpper) = False Then Return (False)
                If Me.Ecm.ToUpper.Equals(.Ecm.ToUpper) = False Then Return (False)
                If Me.V34Modem.ToUpper.Equals(.V34Modem.ToUpper) = False Then Return (False)
                If Me.InOutSide.Equals(.InOutSide) = False Then Return (False)
                ' Compared exactly as text, unlike the flags around it.
                If Me.NumberOfOriginal.Equals(.NumberOfOriginal) = False Then Return (False)
                If Me.Check.ToUpper.Equals(.Check.ToUpper) = False Then Return (False)
            End With

            Return (True)

        End Function

        ''' <summary>
        ''' Faxチェックボックスのオン/オフ状態を示します。
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsFaxCapability() As Boolean
            Get
                ' Implicit String to Boolean conversion, so "True" or "true" reads as True.
                Return (myFaxCapability)
            End Get
            Set(ByVal Value As Boolean)
                myFaxCapability = Value
            End Set
        End Property

        ''' <summary>
        ''' 海外が使用可能かどうかを示します。
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsOverseas() As Boolean
            Get
                Return (myOverseas)
            End Get
            Set(ByVal Value As Boolean)
                myOverseas = Value
            End Set
        End Property

        ''' <summary>
        ''' ECMがOFFかどうかを示します。
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEcmOFF() As Boolean
            Get
                ' Inverted view of Ecm. Setting IsEcmOFF to True stores "False" in myEcm, and
                ' reading it back gives Not CBool("False"), which is True again.
                Return (Not CBool(myEcm))
            End Get
            Set(ByVal Value As Boolean)
                myEcm = Not Value
            End Set
        End Property

        ''' <summary>
        ''' V.34 modem がOFFかどうかを示します。
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsV34ModemOFF() As Boolean
            Get
                ' Same inversion as IsEcmOFF, so a V34Modem value of "True" reads as False here.
                Return (Not CBool(myV34Modem))
            End Get
            Set(ByVal Value As Boolean)
                myV34Modem = Not Value
            End Set
        End Property

        ''' <summary>
        ''' 使用停止のオン/オフ状態を示します。
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsCheck() As Boolean
            Get
                ' Reads the stop flag through the same Boolean conversion as IsFaxCapability.
                Return (myCheck)
            End Get
            Set(ByVal Value As Boolean)
                myCheck = Value
            End Set
        End Property

        ''' <summary>
        ''' Writes the same flag values as the constructor. It calls SetDefault on the existing
        ''' CommLine and InOutSide objects instead of creating new ones, so references held
        ''' elsewhere see the reset.
        ''' </summary>
        Public Sub SetDefault()

            myFaxCapability = False
            ' Requires myCommLine to be non-null. The constructor sets it, but a caller can
            ' replace it through the CommLine setter.
            myCommLine.SetDefault()
            myOverseas = False
            myEcm = True
            myV34Modem = False
            myInOutSide.SetDefault()
            myNumberOfOriginal = ""
            myCheck = False

        End Sub

#End Region


    End Class
End Namespace
