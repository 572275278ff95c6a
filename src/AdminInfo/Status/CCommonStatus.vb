' Holds device run-time status as string fields: power modes, printer and scanner state, system
' modes, and per-part availability values. Every class pairs Copy, which builds a new instance
' field by field, with a typed Equals that compares the same fields in order and returns False at
' the first difference. CPrinterStatus and CScannerStatus also turn the raw State text into a
' nested enum through StatusByEnum. Their GetStatusDisplayString uses that enum to decide whether
' Detail is appended in parentheses. The two state classes repeat the same logic with separate
' enum types, so a change to one mapping does not reach the other.
Namespace AdminInfo.Status

    ' <summary>
    ' 電源状態保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Status")> _
    Public Class CPowerStatus
        ''' <summary>
        ''' Sub-power, sleep and low-power modes are held as raw text with no allowed values
        ''' checked. Whatever the source supplies, including unusual casing, is stored as given and
        ''' later compared ordinally.
        ''' </summary>
        Private mySubPower As String = ""
        Private mySleep As String = ""
        Private myLowPower As String = ""

        Public Property SubPower() As String
            Get
                Return mySubPower
            End Get
            Set(ByVal value As String)
                mySubPower = value
            End Set
        End Property
        Public Property Sleep() As String
            Get
                Return mySleep
            End Get
            Set(ByVal value As String)
                mySleep = value
            End Set
        End Property
        Public Property LowPower() As String
            Get
                Return myLowPower
            End Get
            Set(ByVal value As String)
                myLowPower = value
            End Set
        End Property

        ''' <summary>
        ''' Copies the three strings into a new instance. Sharing the string references is harmless
        ''' because .NET strings cannot be changed in place.
        ''' </summary>
        Public Function Copy() As CPowerStatus
            Dim ret As New CPowerStatus
            With ret
                .SubPower = SubPower()
                .Sleep = Sleep()
                .LowPower = LowPower()
            End With

            Return ret

        End Function

        ''' <summary>
        ''' Ordinal, case-sensitive comparison per field, so Sleep "ON" against "On" returns False.
        ''' objInfo must not be Nothing, and a field set to Nothing on this instance throws
        ''' NullReferenceException rather than comparing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPowerStatus) As Boolean
            With objInfo
                If Not SubPower.Equals(objInfo.SubPower) Then Return False
                If Not Sleep.Equals(objInfo.Sleep) Then Return False
                If Not LowPower.Equals(objInfo.LowPower) Then Return False
            End With

            Return True
        End Function

    End Class

    ' <summary>
    ' プリンタ状態保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Status")> _
    Public Class CPrinterStatus
        ''' <summary>
        ''' State feeds StatusByEnum and the display string, and Detail is shown beside it for any
        ''' state other than Ready. ErrorCode and Description are only stored, copied and compared
        ''' here.
        ''' </summary>
        Private myState As String = ""
        Private myDetail As String = ""
        Private myErrorCode As String = ""
        Private myDescription As String = ""

        Public Property State() As String
            Get
                Return myState
            End Get
            Set(ByVal value As String)
                myState = value
            End Set
        End Property
        Public Property Detail() As String
            Get
                Return myDetail
            End Get
            Set(ByVal value As String)
                myDetail = value
            End Set
        End Property
        Public Property ErrorCode() As String
            Get
                Return myErrorCode
            End Get
            Set(ByVal value As String)
                myErrorCode = value
            End Set
        End Property
        Public Property Description() As String
            Get
                Return myDescription
            End Get
            Set(ByVal value As String)
                myDescription = value
            End Set
        End Property

        ''' <summary>
        ''' Copies all four strings, so a copy reports the same StatusByEnum and display string as
        ''' its source.
        ''' </summary>
        Public Function Copy() As CPrinterStatus
            Dim ret As New CPrinterStatus
            With ret
                .State = State()
                .Detail = Detail()
                .ErrorCode = ErrorCode()
                .Description = Description()
            End With

            Return ret
        End Function

        ''' <summary>
        ''' All four fields take part, so two printers in the same State but with different
        ''' Description text are unequal. objInfo must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPrinterStatus) As Boolean
            With objInfo

                If Not State.Equals(objInfo.State) Then Return False
                If Not Detail.Equals(objInfo.Detail) Then Return False
                If Not ErrorCode.Equals(objInfo.ErrorCode) Then Return False
                If Not Description.Equals(objInfo.Description) Then Return False

            End With

            Return True
        End Function


        ''' <summary>
        ''' Nested inside CPrinterStatus, so callers name it CPrinterStatus.EDevicePrinterStatus.
        ''' Its first seven names match, one for one, the State strings that StatusByEnum
        ''' recognises, and Unknown is the catch-all.
        ''' </summary>
        Public Enum EDevicePrinterStatus
            Attention
            Caution
            Error1
            Error2
            Fatal
            NotReady
            Ready
            Unknown
        End Enum

        ''' <summary>
        ''' Derived from myState on every read rather than stored, so it always follows the latest
        ''' State assignment. Being read-only, it is skipped by XmlSerializer.
        ''' </summary>
        Public ReadOnly Property StatusByEnum() As EDevicePrinterStatus
            Get

                Dim ret As EDevicePrinterStatus

                ' Guards Nothing and empty text first, so this property, unlike Equals, does not
                ' throw on a missing State; both cases give Unknown.
                If (myState Is Nothing) OrElse (myState.Equals("")) Then
                    ret = EDevicePrinterStatus.Unknown
                Else
                    ' Each State text is matched against the listed names: "Error2" gives Error2,
                    ' while an unlisted value such as "Warming", or even the literal "Unknown",
                    ' falls through to Case Else and gives Unknown.
                    Select Case myState
                        Case "Attention"
                            ret = EDevicePrinterStatus.Attention
                        Case "Caution"
                            ret = EDevicePrinterStatus.Caution
                        Case "Error1"
                            ret = EDevicePrinterStatus.Error1
                        Case "Error2"
                            ret = EDevicePrinterStatus.Error2
                        Case "Fatal"
                            ret = EDevicePrinterStatus.Fatal
                        Case "NotReady"
                            ret = EDevicePrinterStatus.NotReady
                        Case "Ready"
                            ret = EDevicePrinterStatus.Ready
                        Case Else
                            ret = EDevicePrinterStatus.Unknown
                    End Select

                End If

                Return ret
            End Get
        End Property

        ''' <summary>
        ''' Declared without an access modifier, which in a VB class makes it Public.
        ''' </summary>
        Function GetStatusDisplayString() As String
            Dim status As String

            ' Ready shows State alone, and every other result, Unknown included, appends Detail in
            ' parentheses. State "Error1" with Detail "Jam" gives "Error1(Jam)", and an empty
            ' State with empty Detail gives "()".
            If StatusByEnum = EDevicePrinterStatus.Ready Then
                status = State
            Else
                status = State & "(" & Detail & ")"
            End If

            Return status
        End Function

    End Class

    ' <summary>
    ' スキャナー状態保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Status")> _
    Public Class CScannerStatus
        ''' <summary>
        ''' Same four-field layout as CPrinterStatus, with its own enum and mapping. The two are
        ''' independent types, so these typed Equals overloads cannot compare a CScannerStatus with
        ''' a CPrinterStatus.
        ''' </summary>
        Private myState As String = ""
        Private myDetail As String = ""
        Private myErrorCode As String = ""
        Private myDescription As String = ""

        Public Property State() As String
            Get
                Return myState
            End Get
            Set(ByVal value As String)
                myState = value
            End Set
        End Property
        Public Property Detail() As String
            Get
                Return myDetail
            End Get
            Set(ByVal value As String)
                myDetail = value
            End Set
        End Property
        Public Property ErrorCode() As String
            Get
                Return myErrorCode
            End Get
            Set(ByVal value As String)
                myErrorCode = value
            End Set
        End Property
        Public Property Description() As String
            Get
                Return myDescription
            End Get
            Set(ByVal value As String)
                myDescription = value
            End Set
        End Property

        ''' <summary>
        ''' Field-by-field copy of all four strings, so StatusByEnum and GetStatusDisplayString give
        ''' the same results on the copy.
        ''' </summary>
        Public Function Copy() As CScannerStatus
            Dim ret As New CScannerStatus
            With ret
                .State = State()
                .Detail = Detail()
                .ErrorCode = ErrorCode()
                .Description = Description()
            End With

            Return ret
        End Function

        ''' <summary>
        ''' Same precondition as the other Equals: objInfo must be non-Nothing, and each field is
        ''' compared ordinally, State first.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CScannerStatus) As Boolean
            With objInfo

                If Not State.Equals(objInfo.State) Then Return False
                If Not Detail.Equals(objInfo.Detail) Then Return False
                If Not ErrorCode.Equals(objInfo.ErrorCode) Then Return False
                If Not Description.Equals(objInfo.Description) Then Return False

            End With

            Return True
        End Function


        ''' <summary>
        ''' Mirrors EDevicePrinterStatus name for name, but as a separate type its values cannot be
        ''' assigned to the printer enum without a conversion.
        ''' </summary>
        Public Enum EDeviceScannerStatus
            Attention
            Caution
            Error1
            Error2
            Fatal
            NotReady
            Ready
            Unknown
        End Enum

        Public ReadOnly Property StatusByEnum() As EDeviceScannerStatus
            Get

                Dim ret As EDeviceScannerStatus

                ' Nothing and "" both map to Unknown before Select Case is reached, so the lookup
                ' never sees a missing value.
                If (myState Is Nothing) OrElse (myState.Equals("")) Then
                    ret = EDeviceScannerStatus.Unknown
                Else
                    ' For example, "NotReady" yields NotReady, while "Not Ready" with a space
                    ' matches no case and yields Unknown.
                    Select Case myState
                        Case "Attention"
                            ret = EDeviceScannerStatus.Attention
                        Case "Caution"
                            ret = EDeviceScannerStatus.Caution
                        Case "Error1"
                            ret = EDeviceScannerStatus.Error1
                        Case "Error2"
                            ret = EDeviceScannerStatus.Error2
                        Case "Fatal"
                            ret = EDeviceScannerStatus.Fatal
                        Case "NotReady"
                            ret = EDeviceScannerStatus.NotReady
                        Case "Ready"
                            ret = EDeviceScannerStatus.Ready
                        Case Else
                            ret = EDeviceScannerStatus.Unknown
                    End Select

                End If

                Return ret
            End Get
        End Property

        Function GetStatusDisplayString() As String
            Dim status As String

            ' Only Ready suppresses the Detail suffix. State "NotReady" with Detail "CoverOpen"
            ' displays as "NotReady(CoverOpen)", and a Nothing Detail concatenates as empty,
            ' giving "NotReady()".
            If StatusByEnum = EDeviceScannerStatus.Ready Then
                status = State
            Else
                status = State & "(" & Detail & ")"
            End If

            Return status
        End Function

    End Class

    ' <summary>
    ' システム稼働状態保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Status")> _
    Public Class CSystemStatus
        ''' <summary>
        ''' Six mode and lock flags held as text with no validation. Each starts empty so Equals can
        ''' run on a fresh instance without meeting Nothing.
        ''' </summary>
        Private myServiceMode As String = ""
        Private myAdminMode As String = ""
        Private myDeviceLock As String = ""
        Private myTwainLock As String = ""
        Private myProgramUpdate As String = ""
        Private myInterrupt As String = ""

        Public Property ServiceMode() As String
            Get
                Return myServiceMode
            End Get
            Set(ByVal value As String)
                myServiceMode = value
            End Set
        End Property
        Public Property AdminMode() As String
            Get
                Return myAdminMode
            End Get
            Set(ByVal value As String)
                myAdminMode = value
            End Set
        End Property
        Public Property DeviceLock() As String
            Get
                Return myDeviceLock
            End Get
            Set(ByVal value As String)
                myDeviceLock = value
            End Set
        End Property
        Public Property TwainLock() As String
            Get
                Return myTwainLock
            End Get
            Set(ByVal value As String)
                myTwainLock = value
            End Set
        End Property
        Public Property ProgramUpdate() As String
            Get
                Return myProgramUpdate
            End Get
            Set(ByVal value As String)
                myProgramUpdate = value
            End Set
        End Property
        Public Property Interrupt() As String
            Get
                Return myInterrupt
            End Get
            Set(ByVal value As String)
                myInterrupt = value
            End Set
        End Property

        ''' <summary>
        ''' Field-by-field copy of all six values. A property added to the class must also be added
        ''' here and in Equals, or copies and comparisons will ignore it.
        ''' </summary>
        Public Function Copy() As CSystemStatus
            Dim ret As New CSystemStatus
            With ret
                .ServiceMode = ServiceMode()
                .AdminMode = AdminMode()
                .DeviceLock = DeviceLock()
                .TwainLock = TwainLock()
                .ProgramUpdate = ProgramUpdate()
                .Interrupt = Interrupt()
            End With

            Return ret
        End Function

        ''' <summary>
        ''' Returns False on the first differing flag, checking ServiceMode first and Interrupt
        ''' last. objInfo must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSystemStatus) As Boolean
            With objInfo

                If Not ServiceMode.Equals(objInfo.ServiceMode) Then Return False
                If Not AdminMode.Equals(objInfo.AdminMode) Then Return False
                If Not DeviceLock.Equals(objInfo.DeviceLock) Then Return False
                If Not TwainLock.Equals(objInfo.TwainLock) Then Return False
                If Not ProgramUpdate.Equals(objInfo.ProgramUpdate) Then Return False
                If Not Interrupt.Equals(objInfo.Interrupt) Then Return False

            End With

            Return True
        End Function

    End Class

    ' <summary>
    ' 部品一般供給情報保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Status")> _
    Public Class CTemporaryRescue
        ''' <summary>
        ''' One text value per part or port, eighteen in all, stored without interpretation. The
        ''' field list, the Copy assignments and the Equals checks are kept in step only by hand.
        ''' </summary>
        Private myTray1 As String = ""
        Private myTray2 As String = ""
        Private myTray3 As String = ""
        Private myTray4 As String = ""
        Private myLct As String = ""
        Private myIrEdh As String = ""
        Private myManualTray As String = ""
        Private myYMCUnit As String = ""
        Private myAdf As String = ""
        Private myHdd As String = ""
        Private myPaperInputTray As String = ""
        Private myPunch As String = ""
        Private myPZFolder As String = ""
        Private myFolder As String = ""
        Private myFax As String = ""
        Private myNetwork As String = ""
        Private myParallel As String = ""
        Private myUsb As String = ""

        Public Property Tray1() As String
            Get
                Return myTray1
            End Get
            Set(ByVal value As String)
                myTray1 = value
            End Set
        End Property
        Public Property Tray2() As String
            Get
                Return myTray2
            End Get
            Set(ByVal value As String)
                myTray2 = value
            End Set
        End Property
        Public Property Tray3() As String
            Get
                Return myTray3
            End Get
            Set(ByVal value As String)
                myTray3 = value
            End Set
        End Property
        Public Property Tray4() As String
            Get
                Return myTray4
            End Get
            Set(ByVal value As String)
                myTray4 = value
            End Set
        End Property
        Public Property Lct() As String
            Get
                Return myLct
            End Get
            Set(ByVal value As String)
                myLct = value
            End Set
        End Property
        Public Property IrEdh() As String
            Get
                Return myIrEdh
            End Get
            Set(ByVal value As String)
                myIrEdh = value
            End Set
        End Property
        Public Property ManualTray() As String
            Get
                Return myManualTray
            End Get
            Set(ByVal value As String)
                myManualTray = value
            End Set
        End Property
        Public Property YMCUnit() As String
            Get
                Return myYMCUnit
            End Get
            Set(ByVal value As String)
                myYMCUnit = value
            End Set
        End Property
        Public Property Adf() As String
            Get
                Return myAdf
            End Get
            Set(ByVal value As String)
                myAdf = value
            End Set
        End Property
        Public Property Hdd() As String
            Get
                Return myHdd
            End Get
            Set(ByVal value As String)
                myHdd = value
            End Set
        End Property
        Public Property PaperInputTray() As String
            Get
                Return myPaperInputTray
            End Get
            Set(ByVal value As String)
                myPaperInputTray = value
            End Set
        End Property
        Public Property Punch() As String
            Get
                Return myPunch
            End Get
            Set(ByVal value As String)
                myPunch = value
            End Set
        End Property
        Public Property PZFolder() As String
            Get
                Return myPZFolder
            End Get
            Set(ByVal value As String)
                myPZFolder = value
            End Set
        End Property
        Public Property Folder() As String
            Get
                Return myFolder
            End Get
            Set(ByVal value As String)
                myFolder = value
            End Set
        End Property
        Public Property Fax() As String
            Get
                Return myFax
            End Get
            Set(ByVal value As String)
                myFax = value
            End Set
        End Property
        Public Property Network() As String
            Get
                Return myNetwork
            End Get
            Set(ByVal value As String)
                myNetwork = value
            End Set
        End Property
        Public Property Parallel() As String
            Get
                Return myParallel
            End Get
            Set(ByVal value As String)
                myParallel = value
            End Set
        End Property
        Public Property Usb() As String
            Get
                Return myUsb
            End Get
            Set(ByVal value As String)
                myUsb = value
            End Set
        End Property

        ''' <summary>
        ''' Assigns all eighteen properties onto a fresh instance. A field left out of this list
        ''' would keep its empty default in the copy.
        ''' </summary>
        Public Function Copy() As CTemporaryRescue
            Dim ret As New CTemporaryRescue
            With ret
                .Tray1 = Tray1()
                .Tray2 = Tray2()
                .Tray3 = Tray3()
                .Tray4 = Tray4()
                .Lct = Lct()
                .IrEdh = IrEdh()
                .ManualTray = ManualTray()
                .YMCUnit = YMCUnit()
                .Adf = Adf()
                .Hdd = Hdd()
                .PaperInputTray = PaperInputTray()
                .Punch = Punch()
                .PZFolder = PZFolder()
                .Folder = Folder()
                .Fax = Fax()
                .Network = Network()
                .Parallel = Parallel()
                .Usb = Usb()
            End With

            Return ret

        End Function

        ''' <summary>
        ''' Compares the eighteen fields in declaration order and stops at the first mismatch, so
        ''' for two instances differing only in Usb all seventeen earlier checks run first.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTemporaryRescue) As Boolean
            With objInfo

                If Not Tray1.Equals(objInfo.Tray1) Then Return False
                If Not Tray2.Equals(objInfo.Tray2) Then Return False
                If Not Tray3.Equals(objInfo.Tray3) Then Return False
                If Not Tray4.Equals(objInfo.Tray4) Then Return False
                If Not Lct.Equals(objInfo.Lct) Then Return False
                If Not IrEdh.Equals(objInfo.IrEdh) Then Return False
                If Not ManualTray.Equals(objInfo.ManualTray) Then Return False
                If Not YMCUnit.Equals(objInfo.YMCUnit) Then Return False
                If Not Adf.Equals(objInfo.Adf) Then Return False
                If Not Hdd.Equals(objInfo.Hdd) Then Return False
                If Not PaperInputTray.Equals(objInfo.PaperInputTray) Then Return False
                If Not Punch.Equals(objInfo.Punch) Then Return False
                If Not PZFolder.Equals(objInfo.PZFolder) Then Return False
                If Not Folder.Equals(objInfo.Folder) Then Return False
                If Not Fax.Equals(objInfo.Fax) Then Return False
                If Not Network.Equals(objInfo.Network) Then Return False
                If Not Parallel.Equals(objInfo.Parallel) Then Return False
                If Not Usb.Equals(objInfo.Usb) Then Return False

            End With

            Return True

        End Function

    End Class

End Namespace
