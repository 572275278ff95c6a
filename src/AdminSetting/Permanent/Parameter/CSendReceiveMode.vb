Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Every setting is kept as text, so Equals treats "1" and "01" as different values.
    ''' </summary>
    Public Class CSendReceiveMode

        ''' <summary>
        ''' Each string field starts as the empty string, so a new object holds no Nothing values
        ''' and can go straight into Copy or Equals. The setters below store whatever they are
        ''' given, Nothing included.
        ''' </summary>
        Private mySendMode As String = ""
        ''' <summary>
        ''' Like every string property here, the getter and setter only read and write the backing
        ''' field. Nothing is trimmed, validated or converted, so the caller decides what text each
        ''' mode holds.
        ''' </summary>
        Public Property SendMode() As String
            Get
                Return Me.mySendMode
            End Get
            Set(ByVal Value As String)
                Me.mySendMode = Value
            End Set
        End Property

        Private myReceiveMode As String = ""
        Public Property ReceiveMode() As String
            Get
                Return Me.myReceiveMode
            End Get
            Set(ByVal Value As String)
                Me.myReceiveMode = Value
            End Set
        End Property

        Private myReceive2in1 As String = ""
        Public Property Receive2in1() As String
            Get
                Return Me.myReceive2in1
            End Get
            Set(ByVal Value As String)
                Me.myReceive2in1 = Value
            End Set
        End Property

        Private myOutputTray As String = ""
        Public Property OutputTray() As String
            Get
                Return Me.myOutputTray
            End Get
            Set(ByVal Value As String)
                Me.myOutputTray = Value
            End Set
        End Property

        Private myPowerSave As String = ""
        Public Property PowerSave() As String
            Get
                Return Me.myPowerSave
            End Get
            Set(ByVal Value As String)
                Me.myPowerSave = Value
            End Set
        End Property

        Private myInchPaper As String = ""
        Public Property InchPaper() As String
            Get
                Return Me.myInchPaper
            End Get
            Set(ByVal Value As String)
                Me.myInchPaper = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts with an instance so Copy and Equals can call into it. Setting it to Nothing makes
        ''' both throw NullReferenceException. The same holds for BoxError.
        ''' </summary>
        Private myPaperSelect As New CPaperSelect
        ''' <summary>
        ''' The setter keeps the reference it is given, so the caller and this object then share one
        ''' CPaperSelect. Changes made through either one show in both until Copy is used.
        ''' </summary>
        Public Property PaperSelect() As CPaperSelect
            Get
                Return Me.myPaperSelect
            End Get
            Set(ByVal Value As CPaperSelect)
                Me.myPaperSelect = Value
            End Set
        End Property

        Private myMinimumMagnification As String = ""
        Public Property MinimumMagnification() As String
            Get
                Return Me.myMinimumMagnification
            End Get
            Set(ByVal Value As String)
                Me.myMinimumMagnification = Value
            End Set
        End Property

        Private myPageSplit As String = ""
        Public Property PageSplit() As String
            Get
                Return Me.myPageSplit
            End Get
            Set(ByVal Value As String)
                Me.myPageSplit = Value
            End Set
        End Property

        Private myFeedTray As String = ""
        Public Property FeedTray() As String
            Get
                Return Me.myFeedTray
            End Get
            Set(ByVal Value As String)
                Me.myFeedTray = Value
            End Set
        End Property

        Private myDeleteAfterPolling As String = ""
        Public Property DeleteAfterPolling() As String
            Get
                Return Me.myDeleteAfterPolling
            End Get
            Set(ByVal Value As String)
                Me.myDeleteAfterPolling = Value
            End Set
        End Property

        Private myCopies As String = ""
        Public Property Copies() As String
            Get
                Return Me.myCopies
            End Get
            Set(ByVal Value As String)
                Me.myCopies = Value
            End Set
        End Property

        Private myRefuse As String = ""
        Public Property Refuse() As String
            Get
                Return Me.myRefuse
            End Get
            Set(ByVal Value As String)
                Me.myRefuse = Value
            End Set
        End Property


        Private myDuplexPrint As String = ""
        Public Property DuplexPrint() As String
            Get
                Return Me.myDuplexPrint
            End Get
            Set(ByVal Value As String)
                Me.myDuplexPrint = Value
            End Set
        End Property

        ''' <summary>
        ''' As with PaperSelect, assigning an existing CBoxError here links both holders to the same
        ''' object. Copy is what separates them.
        ''' </summary>
        Private myBoxError As New CBoxError
        Public Property BoxError() As CBoxError
            Get
                Return Me.myBoxError
            End Get
            Set(ByVal Value As CBoxError)
                Me.myBoxError = Value
            End Set
        End Property

        Private myAddressCheckDisplay As String = ""
        Public Property AddressCheckDisplay() As String
            Get
                Return Me.myAddressCheckDisplay
            End Get
            Set(ByVal Value As String)
                Me.myAddressCheckDisplay = Value
            End Set
        End Property

        Private myProhibitMultiSend As String = ""
        Public Property ProhibitMultiSend() As String
            Get
                Return Me.myProhibitMultiSend
            End Get
            Set(ByVal Value As String)
                Me.myProhibitMultiSend = Value
            End Set
        End Property

        ''' <summary>
        ''' The field initializers run before this empty body, so a new instance already has empty
        ''' strings plus its own CPaperSelect and CBoxError.
        ''' </summary>
        Public Sub New()
            
        End Sub

        ''' <summary>
        ''' Must list every property. One left out here is reset to its default in the copy.
        ''' </summary>
        Public Function Copy() As CSendReceiveMode
            ' tmp begins with its own default nested objects. The two nested Copy calls below
            ' replace them with whatever CPaperSelect.Copy and CBoxError.Copy return.
            Dim tmp As New CSendReceiveMode

            With tmp
                ' Strings are assigned by reference. That is enough, because .NET strings cannot
                ' be changed in place, so setting a property on either object later leaves the
                ' other untouched.
                .SendMode = Me.SendMode
                .ReceiveMode = Me.ReceiveMode
                .Receive2in1 = Me.Receive2in1
                .OutputTray = Me.OutputTray
                .PowerSave = Me.PowerSave
                .InchPaper = Me.InchPaper
                ' Nested objects go through their own Copy so the copy shares no mutable object
                ' with this one.
                .PaperSelect = Me.PaperSelect.Copy
                .MinimumMagnification = Me.MinimumMagnification
                .PageSplit = Me.PageSplit
                .FeedTray = Me.FeedTray
                .DeleteAfterPolling = Me.DeleteAfterPolling
                .Copies = Me.Copies
                .Refuse = Me.Refuse
                .DuplexPrint = Me.DuplexPrint
                .BoxError = Me.BoxError.Copy
                .AddressCheckDisplay = Me.AddressCheckDisplay
                .ProhibitMultiSend = Me.ProhibitMultiSend
            End With

            ' Assigning to the function name sets the return value, the same as Return tmp.
            Copy = tmp
        End Function

        ''' <summary>
        ''' Must list every property, because one left out is ignored when comparing. objInfo must
        ''' not be Nothing, and neither may any property on this side, since each check calls Equals
        ''' on it. A Nothing on the objInfo side just compares unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSendReceiveMode) As Boolean
            ' The checks run in declaration order and stop at the first mismatch. A Nothing later
            ' on this side is reached only when every earlier property matches. For example, with
            ' SendMode "1" here and "2" in objInfo, the method returns False at once, even if this
            ' PaperSelect is Nothing.
            With objInfo
                ' Ordinal, case-sensitive comparison: "On" does not equal "on".
                If Not Me.SendMode.Equals(.SendMode) Then Return False
                If Not Me.ReceiveMode.Equals(.ReceiveMode) Then Return False
                If Not Me.Receive2in1.Equals(.Receive2in1) Then Return False
                If Not Me.OutputTray.Equals(.OutputTray) Then Return False
                If Not Me.PowerSave.Equals(.PowerSave) Then Return False
                If Not Me.InchPaper.Equals(.InchPaper) Then Return False
                ' The nested settings are compared by calling Equals on this side's object, so
                ' whether two PaperSelect values count as equal follows CPaperSelect's own
                ' comparison. BoxError below works the same way with CBoxError.
                If Not Me.PaperSelect.Equals(.PaperSelect) Then Return False
                If Not Me.MinimumMagnification.Equals(.MinimumMagnification) Then Return False
                If Not Me.PageSplit.Equals(.PageSplit) Then Return False
                If Not Me.FeedTray.Equals(.FeedTray) Then Return False
                If Not Me.DeleteAfterPolling.Equals(.DeleteAfterPolling) Then Return False
                If Not Me.Copies.Equals(.Copies) Then Return False
                If Not Me.Refuse.Equals(.Refuse) Then Return False
                If Not Me.DuplexPrint.Equals(.DuplexPrint) Then Return False
                ' BoxError is checked only after fourteen earlier properties have matched.
                If Not Me.BoxError.Equals(.BoxError) Then Return False
                If Not Me.AddressCheckDisplay.Equals(.AddressCheckDisplay) Then Return False
                If Not Me.ProhibitMultiSend.Equals(.ProhibitMultiSend) Then Return False
            End With

            ' Reached only after all seventeen checks pass. Because the method is declared
            ' Overloads rather than Overrides, a call made through an Object reference, such as
            ' Object.Equals(a, b), does not reach this comparison and uses reference equality
            ' instead.
            Return True
        End Function

    End Class

End Namespace
