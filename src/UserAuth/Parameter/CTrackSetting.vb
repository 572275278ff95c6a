' Holds the configuration of one track: identity and text fields, a password flag and password
' kept as strings, five limit sub-objects, and an account-stop switch stored as "On" or "Off". The
' object XML-serializes under the type name Track. The XmlIgnore properties IsAccountStop and
' DispTrackID are derived views over the stored strings and are not written. Copy and Equals walk
' the same twelve properties in the same order, and SetDefault resets most of them, so a new field
' has to be added in each place.
Imports System.Xml.Serialization
Namespace UserAuth.Parameter
    ''' <summary>
    ''' Track Setting.
    ''' </summary>
    <XmlType(TypeName:="Track")> _
    Public Class CTrackSetting
        ''' <summary>The length of user ID number.</summary>
        Public Const LENGTH_NUMBER As Integer = 4
        ''' <summary>Function availability On</summary>
        Public Const FUNC_ON As String = "On"
        ''' <summary>Function availability Off</summary>
        Public Const FUNC_OFF As String = "Off"

        ''' <summary>Track ID.</summary>
        Private myTrackID As String = ""
        ''' <summary>Track type.</summary>
        Private myTrackType As String = "Private"
        ''' <summary>Track name.</summary>
        Private myTrackName As String = ""
        ''' <summary>Track info.</summary>
        Private myTrackInfo As String = ""
        '''<summary>Enable track password.</summary> 
        Private myEnableTrackPassword As String = "True"
        ''' <summary>Track password.</summary>
        Private myTrackPassword As String = ""
        ''' <summary>Total print limit setting.</summary>
        Private myTotalPrint As New CTotalPrint
        ''' <summary>B/W print limit setting.</summary>
        Private myBwPrint As New CBwPrint
        ''' <summary>Color print limit setting.</summary>
        Private myColorPrint As New CColorPrint
        ''' <summary>Color send limit setting.</summary>
        Private myColorSend As New CTrackColorSend
        ''' <summary>Box number limit setting.</summary>
        Private myBoxNumberLimit As New CTrackBoxLimit
        ''' <summary>Account Stop setting.</summary>
        Private myAccountStop As String = FUNC_OFF

#Region "Property"
        ''' <summary>
        '''  Track ID
        ''' </summary>
        Public Property TrackID() As String
            Get
                Return myTrackID
            End Get
            Set(ByVal value As String)
                myTrackID = value
            End Set
        End Property

        ''' <summary>
        '''  Track Type
        '''  Public/Private Track
        ''' </summary>
        Public Property TrackType() As String
            Get
                Return myTrackType
            End Get
            Set(ByVal value As String)
                myTrackType = value
            End Set
        End Property

        ''' <summary>
        '''  Track Name
        ''' </summary>
        Public Property TrackName() As String
            Get
                Return myTrackName
            End Get
            Set(ByVal value As String)
                myTrackName = value
            End Set
        End Property

        ''' <summary>
        '''  Track Information
        ''' </summary>
        Public Property TrackInfo() As String
            Get
                Return myTrackInfo
            End Get
            Set(ByVal value As String)
                myTrackInfo = value
            End Set
        End Property

        ''' <summary>
        '''  Use Track Password
        ''' </summary>
        Public Property EnableTrackPassword() As String
            Get
                ' Kept as text with an initial value of "True". Nothing in this class parses it,
                ' and Equals compares it as text, so "True" and "true" count as different.
                Return myEnableTrackPassword
            End Get
            Set(ByVal value As String)
                myEnableTrackPassword = value
            End Set
        End Property


        ''' <summary>
        '''  Track Password
        ''' </summary>
        ''' <remarks>Encrypted password</remarks>
        Public Property TrackPassword() As String
            Get
                Return myTrackPassword
            End Get
            Set(ByVal value As String)
                ' The value is stored, copied and compared exactly as given; this class does no
                ' encoding of its own.
                myTrackPassword = value
            End Set
        End Property

        ''' <summary>
        '''  Total Print
        ''' </summary>
        Public Property TotalPrint() As CTotalPrint
            Get
                Return myTotalPrint
            End Get
            Set(ByVal value As CTotalPrint)
                ' The sub-object setters accept Nothing. Copy, Equals and SetDefault all call
                ' methods on these objects and would then throw NullReferenceException.
                myTotalPrint = value
            End Set
        End Property

        ''' <summary>
        '''  B/W Print
        ''' </summary>
        Public Property BwPrint() As CBwPrint
            Get
                Return myBwPrint
            End Get
            Set(ByVal value As CBwPrint)
                myBwPrint = value
            End Set
        End Property

        ''' <summary>
        '''  Color Print
        ''' </summary>
        Public Property ColorPrint() As CColorPrint
            Get
                Return myColorPrint
            End Get
            Set(ByVal value As CColorPrint)
                myColorPrint = value
            End Set
        End Property
        ''' <summary>
        '''  Color Send
        ''' </summary>
        Public Property ColorSend() As CTrackColorSend
            Get
                Return myColorSend
            End Get
            Set(ByVal value As CTrackColorSend)
                myColorSend = value
            End Set
        End Property
        ''' <summary>
        '''  Box Number Limit
        ''' </summary>
        Public Property BoxNumberLimit() As CTrackBoxLimit
            Get
                Return myBoxNumberLimit
            End Get
            Set(ByVal value As CTrackBoxLimit)
                myBoxNumberLimit = value
            End Set
        End Property
        ''' <summary>
        '''  Account Stop Setting
        ''' </summary>
        Public Property AccountStop() As String
            Get
                Return myAccountStop
            End Get
            Set(ByVal value As String)
                ' Any text is accepted here. IsAccountStop treats empty as "Off" and matches "On"
                ' ignoring case, while Equals does not, so "on" and "On" both read as stopped yet
                ' compare unequal.
                myAccountStop = value
            End Set
        End Property
#End Region

#Region "Method"
        ''' <summary>
        '''  Create instance
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        '''  Copy this instance
        ''' </summary>
        Public Function Copy() As CTrackSetting
            ' Strings are immutable, so assigning them shares nothing that can change. The five
            ' sub-objects go through their own Copy methods rather than sharing the reference.
            Dim tmp As New CTrackSetting
            With tmp
                .TrackID = Me.TrackID
                .TrackType = Me.TrackType
                .TrackName = Me.TrackName
                .TrackInfo = Me.TrackInfo
                .EnableTrackPassword = Me.EnableTrackPassword
                .TrackPassword = Me.TrackPassword
                .TotalPrint = Me.TotalPrint.Copy()
                .BwPrint = Me.BwPrint.Copy()
                .ColorPrint = Me.ColorPrint.Copy()
                .ColorSend = Me.ColorSend.Copy()
                .BoxNumberLimit = Me.BoxNumberLimit.Copy()
                ' AccountStop is copied as raw text, so an empty value stays empty in the copy
                ' instead of being turned into "Off".
                .AccountStop = Me.AccountStop()

            End With
            Return tmp
        End Function

        ''' <summary>
        '''  Compare objects
        ''' </summary>
        ''' <param name="objInfo">Source Object</param>
        ''' <returns>True:Equal False:Different</returns>
        Public Function Equals(ByVal objInfo As CTrackSetting) As Boolean
            ' objInfo must not be Nothing, and each string property on this side must be
            ' non-Nothing, since String.Equals is called on it. Comparisons are ordinal and
            ' case-sensitive and stop at the first difference.
            Dim target As CTrackSetting = objInfo

            If (Not (Me.TrackID.Equals(target.TrackID))) Then
                Return False
            End If
            If (Not (Me.TrackType.Equals(target.TrackType))) Then
                Return False
            End If
            If (Not (Me.TrackName.Equals(target.TrackName))) Then
                Return False
            End If
            If (Not (Me.TrackInfo.Equals(target.TrackInfo))) Then
                Return False
            End If
            If (Not (Me.EnableTrackPassword.Equals(target.EnableTrackPassword))) Then
                Return False
            End If
            If (Not (Me.TrackPassword.Equals(target.TrackPassword))) Then
                Return False
            End If
            ' Sub-object equality is decided by their own Equals overloads, each taking the other
            ' instance's object as its argument.
            If (Not (Me.TotalPrint.Equals(target.TotalPrint))) Then
                Return False
            End If
            If (Not (Me.BwPrint.Equals(target.BwPrint))) Then
                Return False
            End If
            If (Not (Me.ColorPrint.Equals(target.ColorPrint))) Then
                Return False
            End If
            If (Not (Me.ColorSend.Equals(target.ColorSend))) Then
                Return False
            End If
            If (Not (Me.BoxNumberLimit.Equals(target.BoxNumberLimit))) Then
                Return False
            End If
            If (Not (Me.AccountStop.Equals(target.AccountStop))) Then
                Return False
            End If
            Return True
        End Function


#End Region

#Region "Virtual Property"
        ''' <summary>
        '''  AccountStopSetting
        ''' </summary>
        ''' <returns>
        '''  True:Account stop On
        '''  False:Account stop Off
        ''' </returns>
        <XmlIgnore()> _
        Public Property IsAccountStop() As Boolean
            Get
                ' Reading has a side effect: a Nothing or empty AccountStop is overwritten with
                ' "Off". Example: after AccountStop = "", IsAccountStop returns False and
                ' AccountStop now holds "Off". This also changes the result of Equals against a
                ' copy taken before the read.
                If Me.myAccountStop Is Nothing OrElse Me.myAccountStop.Length = 0 Then
                    Me.myAccountStop = FUNC_OFF
                End If

                ' Upper-casing both sides makes the match case-insensitive: "on", "On" and "ON"
                ' give True. Any other text, such as "Yes", gives False and is left unchanged.
                If Me.myAccountStop.ToUpper.Equals(FUNC_ON.ToUpper) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    ' The setter writes only the exact values "On" or "Off".
                    Me.myAccountStop = FUNC_ON
                Else
                    Me.myAccountStop = FUNC_OFF
                End If
            End Set
        End Property

        ''' <summary>SetDefault</summary>
        Public Sub SetDefault()
            ' Resets every field except EnableTrackPassword, which keeps its value. TrackType
            ' becomes empty rather than the initial "Private", so a reset instance does not Equal
            ' a fresh one.
            Me.myTrackID = ""
            Me.myTrackType = ""
            Me.myTrackName = ""
            Me.myTrackInfo = ""
            Me.myTrackPassword = ""
            ' The existing sub-objects are reset through their own SetDefault rather than
            ' replaced, so references to them held elsewhere stay attached to this setting. Unlike
            ' the plain fields, a Nothing sub-object here throws.
            Me.myTotalPrint.SetDefault()
            Me.myBwPrint.SetDefault()
            Me.myColorPrint.SetDefault()
            Me.myColorSend.SetDefault()
            Me.myBoxNumberLimit.SetDefault()
            Me.myAccountStop = FUNC_OFF
        End Sub

        ''' <summary>If track ID is a number,change 4 digit number by zero padding.</summary>
        ''' <returns>Track ID</returns>
        <XmlIgnore()> _
        Public ReadOnly Property DispTrackID() As String
            Get
                ' IsNumeric also accepts signed, decimal and space-padded text, and PadLeft only
                ' pads, never truncates. Examples: "7" gives "0007", "12345" stays "12345", "-3"
                ' gives "00-3", and a non-numeric or empty ID gives "". The width is LENGTH_NUMBER.
                If IsNumeric(Me.myTrackID) Then
                    ' Zero Padding
                    Return Me.myTrackID.PadLeft(LENGTH_NUMBER, "0"c)
                Else
                    Return ""
                End If
            End Get
        End Property
#End Region
    End Class
End Namespace
