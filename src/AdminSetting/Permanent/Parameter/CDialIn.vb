Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' ダイヤルイン情報
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CDialIn
        ''' <summary>有効(true/false)</summary>
        Private myEnable As String
        ''' <summary>FAX番号</summary>
        Private myFaxNo As String
        ''' <summary>TEL番号</summary>
        Private myTelNo As String
        ''' <summary>PC-FAX番号</summary>
        Private myPcFaxNo As String

        ''' <summary>有効(true/false)</summary>
        Public Property Enable() As String
            Set(ByVal value As String)
                ' Any text is accepted; nothing here limits Enable to "True" or "False", and this
                ' class never parses the value as a Boolean.
                Me.myEnable = value
            End Set
            Get
                Return Me.myEnable
            End Get
        End Property
        ''' <summary>FAX番号</summary>
        Public Property FaxNo() As String
            Set(ByVal value As String)
                ' Numbers are held as text exactly as entered, so separators and leading zeros are
                ' kept and take part in Equals.
                Me.myFaxNo = value
            End Set
            Get
                Return Me.myFaxNo
            End Get
        End Property
        ''' <summary>TEL番号</summary>
        Public Property TelNo() As String
            Set(ByVal value As String)
                Me.myTelNo = value
            End Set
            Get
                Return Me.myTelNo
            End Get
        End Property
        ''' <summary>PC-FAX番号</summary>
        Public Property PcFaxNo() As String
            Set(ByVal value As String)
                ' Like the other numbers, the value is stored unchecked; an empty string and
                ' Nothing are different values for Equals, and Nothing on this side makes Equals
                ' throw.
                Me.myPcFaxNo = value
            End Set
            Get
                Return Me.myPcFaxNo
            End Get
        End Property

        ''' <summary>
        ''' Every field gets a value that is not Nothing, which lets Equals run on a freshly built
        ''' object; two new instances compare equal.
        ''' </summary>
        Public Sub New()
            ' Enable uses "True"/"False" text, unlike the classes that use On/Off. The number
            ' fields start empty.
            Me.myEnable = "False"
            Me.myFaxNo = ""
            Me.myTelNo = ""
            Me.myPcFaxNo = ""
        End Sub

        ''' <summary>
        ''' Field-by-field copy of the four strings.
        ''' </summary>
        Public Function Copy() As CDialIn
            Dim mySelf As CDialIn
            ' A separate instance, so later changes through one object's setters do not reach the
            ' other; strings are immutable in .NET, so the two objects sharing the same string
            ' does not link them.
            mySelf = New CDialIn

            With mySelf
                .Enable = Me.Enable
                .FaxNo = Me.FaxNo
                .TelNo = Me.TelNo
                .PcFaxNo = Me.PcFaxNo
            End With

            Copy = mySelf
        End Function

        ''' <summary>
        ''' Plain text comparison: "False" and "false" differ, and so do "03-1234" and "031234".
        ''' objInfo and all fields must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CDialIn) As Boolean

            ' Order is Enable, FaxNo, TelNo, PcFaxNo, stopping at the first mismatch: Enable
            ' "True" against "False" returns False before any number is read.
            With objInfo
                If (Me.Enable.Equals(.Enable) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.FaxNo.Equals(.FaxNo) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.TelNo.Equals(.TelNo) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.PcFaxNo.Equals(.PcFaxNo) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With

            ' Reached only after all four fields match. This method does not override
            ' Object.Equals, so collections and calls through an Object reference still use
            ' reference equality.
            Equals = True
        End Function
    End Class
End Namespace
