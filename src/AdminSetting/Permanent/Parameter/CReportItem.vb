' Holds sixteen report settings, one per printer condition or event, each as a string, plus the
' two shared constants COMMON_ON and COMMON_OFF. The constructor sets every setting to an empty
' string, and Copy moves each value into a new instance through its property. Equals compares the
' sixteen values in declaration order and returns False at the first mismatch. The constructor,
' Copy and Equals each list the settings by hand, so a setting added to one list and missed in
' another would be left out of copying or comparison.
Namespace AdminSetting.Permanent.Parameter
    Public Class CReportItem
#Region " Field "

        ''' <summary>On</summary>
        Public Const COMMON_ON As String = "On"

        ''' <summary>Off</summary>
        Public Const COMMON_OFF As String = "Off"

        ''' <summary>No Paper</summary>
        Private myNoPaper As String

        ''' <summary>Jam</summary>
        Private myJam As String

        ''' <summary>Maintenance</summary>
        Private myMaintenance As String

        ''' <summary>No Staple</summary>
        Private myNoStaple As String

        ''' <summary>No Toner</summary>
        Private myNoToner As String

        ''' <summary>Output Full</summary>
        Private myOutputFull As String

        ''' <summary>Service Call</summary>
        Private myServiceCall As String

        ''' <summary>JobDone</summary>
        Private myJobDone As String

        ''' <summary>UnCompletedJob</summary>
        Private myUnCompletedJob As String

        ''' <summary>PunchDustFull</summary>
        Private myPunchDustFull As String

        ''' <summary>Waste Toner Box Full</summary>
        Private myWasteTonerBoxFull As String

        ''' <summary>Imaging Unit Life</summary>
        Private myImagingUnitLife As String

        ''' <summary>Fuser Unit Life</summary>
        Private myFuserUnitLife As String

        ''' <summary>Transfer Roller Unit Life</summary>
        Private myTransferRollerUnitLife As String

        ''' <summary>Transfer Belt Unit Life</summary>
        Private myTransferBeltUnitLife As String

        ''' <summary>Cleaner/Ozon Filter Life</summary>
        Private myCleanerOzonFilterLife As String

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]No Paper
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NoPaper() As String
            Get
                ' Returns whatever text was stored, since nothing here maps it to COMMON_ON or
                ' COMMON_OFF. Callers that compare with those constants must match the stored text
                ' exactly.
                Return myNoPaper
            End Get
            Set(ByVal Value As String)
                ' Any string is accepted, including Nothing. If Nothing is stored here, Equals on
                ' this instance throws NullReferenceException at the NoPaper check.
                myNoPaper = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Jam
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Jam() As String
            Get
                ' Like every getter here, this returns the stored reference as is, so a value set
                ' to Nothing comes back as Nothing rather than as an empty string.
                Return myJam
            End Get
            Set(ByVal Value As String)
                ' The value is stored as given, with no check against COMMON_ON or COMMON_OFF, so
                ' other spellings pass through Copy and Equals unchanged.
                myJam = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Maintenance
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Maintenance() As String
            Get
                Return myMaintenance
            End Get
            Set(ByVal Value As String)
                myMaintenance = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]No Staple
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NoStaple() As String
            Get
                Return myNoStaple
            End Get
            Set(ByVal Value As String)
                myNoStaple = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]No Toner
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NoToner() As String
            Get
                Return myNoToner
            End Get
            Set(ByVal Value As String)
                myNoToner = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Output Full
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property OutputFull() As String
            Get
                Return myOutputFull
            End Get
            Set(ByVal Value As String)
                myOutputFull = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Service Call
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ServiceCall() As String
            Get
                Return myServiceCall
            End Get
            Set(ByVal Value As String)
                myServiceCall = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]JobDone
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property JobDone() As String
            Get
                ' JobDone and UnCompletedJob are separate values. Setting one never changes the
                ' other, and each is copied and compared on its own.
                Return myJobDone
            End Get
            Set(ByVal Value As String)
                myJobDone = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]UnCompletedJob
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property UnCompletedJob() As String
            Get
                Return myUnCompletedJob
            End Get
            Set(ByVal Value As String)
                myUnCompletedJob = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]PunchDustFull
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PunchDustFull() As String
            Get
                Return myPunchDustFull
            End Get
            Set(ByVal Value As String)
                myPunchDustFull = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Waste Toner Box Full
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property WasteTonerBoxFull() As String
            Get
                Return myWasteTonerBoxFull
            End Get
            Set(ByVal Value As String)
                myWasteTonerBoxFull = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Imaging Unit Life
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ImagingUnitLife() As String
            Get
                ' The five Life settings are plain strings like the event settings. No number or
                ' percentage is parsed from them here.
                Return myImagingUnitLife
            End Get
            Set(ByVal Value As String)
                myImagingUnitLife = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Fuser Unit Life
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property FuserUnitLife() As String
            Get
                Return myFuserUnitLife
            End Get
            Set(ByVal Value As String)
                myFuserUnitLife = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Transfer Roller Unit Life
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TransferRollerUnitLife() As String
            Get
                Return myTransferRollerUnitLife
            End Get
            Set(ByVal Value As String)
                myTransferRollerUnitLife = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Transfer Belt Unit Life
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TransferBeltUnitLife() As String
            Get
                Return myTransferBeltUnitLife
            End Get
            Set(ByVal Value As String)
                myTransferBeltUnitLife = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Cleaner/Ozon Filter Life
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CleanerOzonFilterLife() As String
            Get
                Return myCleanerOzonFilterLife
            End Get
            Set(ByVal Value As String)
                myCleanerOzonFilterLife = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' These are empty strings, not COMMON_OFF, so a new item differs from one whose
            ' settings were all set to "Off". Equals can still call String.Equals on every field
            ' without a null check.
            Me.myNoPaper = ""
            Me.myJam = ""
            Me.myMaintenance = ""
            Me.myNoStaple = ""
            Me.myNoToner = ""
            Me.myOutputFull = ""
            Me.myServiceCall = ""
            Me.myJobDone = ""
            Me.myUnCompletedJob = ""
            Me.myPunchDustFull = ""
            Me.myWasteTonerBoxFull = ""
            Me.myImagingUnitLife = ""
            Me.myFuserUnitLife = ""
            Me.myTransferRollerUnitLife = ""
            Me.myTransferBeltUnitLife = ""
            ' All sixteen settings are set above. Copy and Equals rely on this to read each
            ' property of a fresh instance without hitting Nothing.
            Me.myCleanerOzonFilterLife = ""
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CReportItem

            ' The new instance first gets empty strings from the constructor, and each line below
            ' overwrites one of them.
            Dim objNew As New CReportItem
            With objNew

                ' Copying the string references is enough, since strings are immutable. The order
                ' of these assignments does not matter, because the setters only store the value.
                .NoPaper = Me.NoPaper
                .Jam = Me.Jam
                .Maintenance = Me.Maintenance
                .NoStaple = Me.NoStaple
                .NoToner = Me.NoToner
                .OutputFull = Me.OutputFull
                .ServiceCall = Me.ServiceCall
                ' JobDone and UnCompletedJob are copied through their own properties, so the copy
                ' keeps them independent just as the original does.
                .JobDone = Me.JobDone
                .UnCompletedJob = Me.UnCompletedJob
                .PunchDustFull = Me.PunchDustFull
                .WasteTonerBoxFull = Me.WasteTonerBoxFull
                .ImagingUnitLife = Me.ImagingUnitLife
                .FuserUnitLife = Me.FuserUnitLife
                .TransferRollerUnitLife = Me.TransferRollerUnitLife
                .TransferBeltUnitLife = Me.TransferBeltUnitLife
                ' This is the last of the sixteen assignments. A setting missing from this block
                ' would keep the constructor's empty string in the copy.
                .CleanerOzonFilterLife = Me.CleanerOzonFilterLife

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CReportItem) As Boolean

            ' objInfo must not be Nothing: the first member access inside this block would throw
            ' NullReferenceException.
            With objInfo

                ' Each check uses String.Equals, which is ordinal and case-sensitive, so "On" and
                ' "on" count as different, as do "Off" and "".
                If Not Me.NoPaper.Equals(.NoPaper) Then
                    Return False
                End If
                ' Reached only after NoPaper matched. The checks run in field declaration order,
                ' which decides where a mismatch is found first but not the final result.
                If Not Me.Jam.Equals(.Jam) Then
                    Return False
                End If
                If Not Me.Maintenance.Equals(.Maintenance) Then
                    Return False
                End If
                If Not Me.NoStaple.Equals(.NoStaple) Then
                    Return False
                End If
                If Not Me.NoToner.Equals(.NoToner) Then
                    Return False
                End If
                If Not Me.OutputFull.Equals(.OutputFull) Then
                    Return False
                End If
                If Not Me.ServiceCall.Equals(.ServiceCall) Then
                    Return False
                End If
                ' JobDone and UnCompletedJob are compared independently, so one can match while
                ' the other does not.
                If Not Me.JobDone.Equals(.JobDone) Then
                    Return False
                End If
                If Not Me.UnCompletedJob.Equals(.UnCompletedJob) Then
                    Return False
                End If
                If Not Me.PunchDustFull.Equals(.PunchDustFull) Then
                    Return False
                End If
                If Not Me.WasteTonerBoxFull.Equals(.WasteTonerBoxFull) Then
                    Return False
                End If
                ' The five Life settings are compared last, after all the event settings.
                If Not Me.ImagingUnitLife.Equals(.ImagingUnitLife) Then
                    Return False
                End If
                If Not Me.FuserUnitLife.Equals(.FuserUnitLife) Then
                    Return False
                End If
                If Not Me.TransferRollerUnitLife.Equals(.TransferRollerUnitLife) Then
                    Return False
                End If
                If Not Me.TransferBeltUnitLife.Equals(.TransferBeltUnitLife) Then
                    Return False
                End If
                ' For example, two items that differ only in CleanerOzonFilterLife, "On" against
                ' "Off", pass the fifteen checks above and return False here.
                If Not Me.CleanerOzonFilterLife.Equals(.CleanerOzonFilterLife) Then
                    Return False
                End If

            End With

            ' Reached only when all sixteen pairs match exactly, for example for two fresh
            ' instances holding empty strings throughout.
            Return True

        End Function
#End Region

    End Class
End Namespace
