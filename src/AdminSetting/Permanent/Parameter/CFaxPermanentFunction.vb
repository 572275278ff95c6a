' Holds function switches as strings for XmlSerializer, plus a second set of XmlIgnore'd Boolean
' properties that convert between those strings and True/False for calling code. Only the string
' properties reach the XML, so a field holds whatever text was deserialized or assigned, while the
' Boolean setters always store FUNC_STAUS_ON or FUNC_STAUS_OFF. Copy and Equals work on the string
' properties only, so a value set through a Boolean wrapper is copied and compared in its string
' form.
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter
''' -----------------------------------------------------
''' <summary>
''' 田御９『穴木Ｋ甘个┗Ｅ３マ曹匹
''' </summary>
''' <remarks>
''' XmlSerializer を使って serialize するためのクラスです．
''' XmlSerializer は public なフィールドとプロパティしか処理しません．
''' </remarks>
''' -----------------------------------------------------
Public Class CFaxPermanentFunction
    ''' <summary>F┗</summary>
    Private myFCode As String = ""
    Public Property FCode() As String
        Get
            Return Me.myFCode
        End Get
        Set(ByVal Value As String)
            Me.myFCode = Value
        End Set
    End Property
    ''' <summary>市5鹵⑩郡と屈</summary>
    Private myNumberDisplay As String = ""
    Public Property NumberDisplay() As String
        Get
            Return Me.myNumberDisplay
        End Get
        Set(ByVal Value As String)
            Me.myNumberDisplay = Value
        End Set
    End Property
    ''' <summary>市5鹵⑩名前と屈</summary>
    Private myNameDisplay As String = ""
    Public Property NameDisplay() As String
        Get
            Return Me.myNameDisplay
        End Get
        Set(ByVal Value As String)
            Me.myNameDisplay = Value
        End Set
    End Property
    ''' <summary>ⓒ括グ卞友中匹</summary>
    Private myBind As String = ""
    Public Property Bind() As String
        Get
            Return Me.myBind
        End Get
        Set(ByVal Value As String)
            Me.myBind = Value
        End Set
    End Property
    ''' <summary>
    ''' The Boolean wrappers write only these two constants. Their getters test only against
    ''' FUNC_STAUS_OFF, so any other text reads as on.
    ''' </summary>
    Public Const FUNC_STAUS_ON As String = "On"
    Public Const FUNC_STAUS_OFF As String = "Off"
    ''' <summary>2井互辆向皿（屯匹毛褡月）</summary>
    Private myInputTwiceSend As String = FUNC_STAUS_OFF
    Public Property InputTwiceSend() As String
        Get
            Return Me.myInputTwiceSend
        End Get
        Set(ByVal Value As String)
            Me.myInputTwiceSend = Value
        End Set
    End Property
    ''' <summary>2井互辆向皿（丟請⑩市5鹵⑩戈反屯匹毛褡月）</summary>
    Private myInputTwiceRegistration As String = FUNC_STAUS_OFF
    Public Property InputTwiceRegistration() As String
        Get
            Return Me.myInputTwiceRegistration
        End Get
        Set(ByVal Value As String)
            Me.myInputTwiceRegistration = Value
        End Set
    End Property
    ''' <summary>皿钒橾</summary>
    Private myRelay As String = ""
    Public Property Relay() As String
        Get
            Return Me.myRelay
        End Get
        Set(ByVal Value As String)
            Me.myRelay = Value
        End Set
    End Property
    ''' <summary>皿钒橾び塀</summary>
    Private myRelayPrinting As String = ""
    Public Property RelayPrinting() As String
        Get
            Return Me.myRelayPrinting
        End Get
        Set(ByVal Value As String)
            Me.myRelayPrinting = Value
        End Set
    End Property
    ''' <summary>丟請互晶引毛及屯手さ屯</summary>
    Private myDisplayDestinationCheck As String = ""
    Public Property DisplayDestinationCheck() As String
        Get
            Return Me.myDisplayDestinationCheck
        End Get
        Set(ByVal Value As String)
            Me.myDisplayDestinationCheck = Value
        End Set
    End Property
    ''' <summary>＂げ卞樘</summary>
    Private myCancelStampSetting As String = ""
    Public Property CancelStampSetting() As String
        Get
            Return Me.myCancelStampSetting
        End Get
        Set(ByVal Value As String)
            Me.myCancelStampSetting = Value
        End Set
    End Property
    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CFaxPermanentFunction
        ' All values are immutable strings, so the returned instance shares nothing changeable
        ' with this one.
        Dim objInfo As New CFaxPermanentFunction
        With objInfo
            .FCode = FCode
            .NumberDisplay = NumberDisplay
            .NameDisplay = NameDisplay
            .Bind = Bind
            .InputTwiceSend = InputTwiceSend
            .InputTwiceRegistration = InputTwiceRegistration
            .InputTwiceSend = InputTwiceSend
            .InputTwiceRegistration = InputTwiceRegistration
            .Relay = Relay
            .RelayPrinting = RelayPrinting
            .DisplayDestinationCheck = DisplayDestinationCheck
            .CancelStampSetting = CancelStampSetting
        End With
        Return objInfo
    End Function
    ''' <summary>
    ''' Kunin処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CFaxPermanentFunction) As Boolean
        ' Compares the ten string properties ordinally and stops at the first difference. The
        ' Boolean wrappers add nothing here because they only read these same fields. objInfo must
        ' not be Nothing.
        If Not FCode.Equals(objInfo.FCode) Then Return False
        If Not NumberDisplay.Equals(objInfo.NumberDisplay) Then Return False
        If Not NameDisplay.Equals(objInfo.NameDisplay) Then Return False
        If Not Bind.Equals(objInfo.Bind) Then Return False
        If Not InputTwiceSend.Equals(objInfo.InputTwiceSend) Then Return False
        If Not InputTwiceRegistration.Equals(objInfo.InputTwiceRegistration) Then Return False
        If Not Relay.Equals(objInfo.Relay) Then Return False
        If Not RelayPrinting.Equals(objInfo.RelayPrinting) Then Return False
        If Not DisplayDestinationCheck.Equals(objInfo.DisplayDestinationCheck) Then Return False
        If Not CancelStampSetting.Equals(objInfo.CancelStampSetting) Then Return False
        Return True
    End Function


#Region " XMLシリアライズ用 "
    ''' <summary>2井互辆向皿（屯匹毛褡月）</summary>
    <XmlIgnore()> Public Property IsInputTwiceSend() As Boolean
        Get
            ' The test is "equal to Off", not "equal to On". "Off" gives False, while "On", "" or
            ' any other text gives True; for example, a value of "" reads as True.
            If Me.myInputTwiceSend = FUNC_STAUS_OFF Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Writing through this property replaces any previous text with exactly "On" or "Off",
            ' so reading it back returns the value that was set.
            If Value Then
                Me.myInputTwiceSend = FUNC_STAUS_ON
            Else
                Me.myInputTwiceSend = FUNC_STAUS_OFF
            End If
        End Set
    End Property
    ''' <summary>2井互辆向皿（丟請⑩市5鹵⑩戈反屯匹毛褡月）</summary>
    <XmlIgnore()> Public Property IsInputTwiceRegistration() As Boolean
        Get
            If Me.myInputTwiceRegistration = FUNC_STAUS_OFF Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myInputTwiceRegistration = FUNC_STAUS_ON
            Else
                Me.myInputTwiceRegistration = FUNC_STAUS_OFF
            End If
        End Set
    End Property


    ''' <summary>皿钒橾</summary>
    <XmlIgnore()> Public Property IsmyRelay() As Boolean
        Get
            ' Same Off test as the wrappers above. Because myRelay starts as "", this returns True
            ' until a setter or deserialization stores "Off".
            If Me.myRelay = FUNC_STAUS_OFF Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myRelay = FUNC_STAUS_ON
            Else
                Me.myRelay = FUNC_STAUS_OFF
            End If
        End Set
    End Property

    ''' <summary>皿钒橾び塀</summary>
    <XmlIgnore()> Public Property IsRelayPrinting() As Boolean
        Get
            If Me.myRelayPrinting = FUNC_STAUS_OFF Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Assigning False stores "Off", which is the only way this getter can later return
            ' False.
            If Value Then
                Me.myRelayPrinting = FUNC_STAUS_ON
            Else
                Me.myRelayPrinting = FUNC_STAUS_OFF
            End If
        End Set
    End Property

    ''' <summary>丟請互晶引毛及屯手さ屯</summary>
    <XmlIgnore()> Public Property IsmyDisplayDestinationCheck() As Boolean
        Get
            If Me.myDisplayDestinationCheck = FUNC_STAUS_OFF Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myDisplayDestinationCheck = FUNC_STAUS_ON
            Else
                Me.myDisplayDestinationCheck = FUNC_STAUS_OFF
            End If
        End Set
    End Property

    ''' <summary>＂げ卞樘</summary>
    <XmlIgnore()> Public Property IsCancelStampSetting() As Boolean
        Get
            ' Same Off test: CancelStampSetting starts as "", so this reads True on a new
            ' instance.
            If Me.myCancelStampSetting = FUNC_STAUS_OFF Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myCancelStampSetting = FUNC_STAUS_ON
            Else
                Me.myCancelStampSetting = FUNC_STAUS_OFF
            End If
        End Set
    End Property
#End Region
End Class
End Namespace
