' Holds report settings for XmlSerializer: twelve string properties, one nested COutputTimeSetting
' object, and ReportPrintContents, whose default comes from a private constant. Copy and Equals
' cover all fourteen properties. For the nested object they call its own Copy and Equals, so
' copying and comparing this class also depend on that class's behaviour.
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter
''' -----------------------------------------------------
''' <summary>
''' 田御９『穴木Ｋ麻鼠斥及中５引及と
''' </summary>
''' <remarks>
''' XmlSerializer を使って serialize するためのクラスです．
''' XmlSerializer は public なフィールドとプロパティしか処理しません．
''' </remarks>
''' -----------------------------------------------------
Public Class CFaxPermanentReport
    ''' <summary>市谯レシ互晶げ</summary>
    Private myCommunicationList As String = ""
    Public Property CommunicationList() As String
        Get
            Return Me.myCommunicationList
        End Get
        Set(ByVal Value As String)
            Me.myCommunicationList = Value
        End Set
    End Property
    ''' <summary>市ケ屯准忒巨</summary>
    Private myResult As String = ""
    Public Property Result() As String
        Get
            Return Me.myResult
        End Get
        Set(ByVal Value As String)
            Me.myResult = Value
        End Set
    End Property
    ''' <summary>おぢ荔篊匹巨</summary>
    Private mySequential As String = ""
    Public Property Sequential() As String
        Get
            Return Me.mySequential
        End Get
        Set(ByVal Value As String)
            Me.mySequential = Value
        End Set
    End Property
    ''' <summary>涴月坌化嘿篁分白</summary>
    Private myTimerReserve As String = ""
    Public Property TimerReserve() As String
        Get
            Return Me.myTimerReserve
        End Get
        Set(ByVal Value As String)
            Me.myTimerReserve = Value
        End Set
    End Property
    ''' <summary>ゃ匹皿々藟卅衭正寧</summary>
    Private myConfidential As String = ""
    Public Property Confidential() As String
        Get
            Return Me.myConfidential
        End Get
        Set(ByVal Value As String)
            Me.myConfidential = Value
        End Set
    End Property
    ''' <summary>イ及ぐ中元月蜮</summary>
    Private myBoard As String = ""
    Public Property Board() As String
        Get
            Return Me.myBoard
        End Get
        Set(ByVal Value As String)
            Me.myBoard = Value
        End Set
    End Property
    ''' <summary>皿钒橾正寧</summary>
    Private myRelayResult As String = ""
    Public Property RelayResult() As String
        Get
            Return Me.myRelayResult
        End Get
        Set(ByVal Value As String)
            Me.myRelayResult = Value
        End Set
    End Property
    ''' <summary>皿钒橾久お及曰匏匹</summary>
    Private myRelayAccept As String = ""
    Public Property RelayAccept() As String
        Get
            Return Me.myRelayAccept
        End Get
        Set(ByVal Value As String)
            Me.myRelayAccept = Value
        End Set
    End Property
    ''' <summary>PC-FAX忒巨</summary>
    Private myPcFaxError As String = ""
    Public Property PcFaxError() As String
        Get
            Return Me.myPcFaxError
        End Get
        Set(ByVal Value As String)
            Me.myPcFaxError = Value
        End Set
    End Property
    ''' <summary>ず晶⑦筏正寧</summary>
    Private myBroadcast As String = ""
    Public Property Broadcast() As String
        Get
            Return Me.myBroadcast
        End Get
        Set(ByVal Value As String)
            Me.myBroadcast = Value
        End Set
    End Property
    ''' <summary>蜊赧與ロ敦煙</summary>
    Private myShowSendResult As String = ""
    Public Property ShowSendResult() As String
        Get
            Return Me.myShowSendResult
        End Get
        Set(ByVal Value As String)
            Me.myShowSendResult = Value
        End Set
    End Property
    ''' <summary>丟曰函膳んい抒もおぢ會握紊予</summary>
    Private myFeedTray As String = ""
    Public Property FeedTray() As String
        Get
            Return Me.myFeedTray
        End Get
        Set(ByVal Value As String)
            Me.myFeedTray = Value
        End Set
    End Property
    ''' <summary>出月中月腹及歹中屯尹允</summary>
    Private myOutputTimeSetting As New COutputTimeSetting
    Public Property OutputTimeSetting() As COutputTimeSetting
        Get
            Return Me.myOutputTimeSetting
        End Get
        Set(ByVal Value As COutputTimeSetting)
            Me.myOutputTimeSetting = Value
        End Set
    End Property
    ''' <summary>
    ''' Initialized from a constant declared below. Visual Basic constants are resolved at compile
    ''' time, so the declaration order does not matter. The setter stores any string without
    ''' checking it against the three constants, and because they are Private, callers cannot refer
    ''' to them.
    ''' </summary>
    Private myReportPrintContents As String = ReportPrintContents_Normal
    Private Const ReportPrintContents_Normal As String = "NormalReference"
    Private Const ReportPrintContents_User As String = "PriorityUserName"
    Private Const ReportPrintContents_Track As String = "PriorityTrackName"
    Public Property ReportPrintContents() As String
        Get
            Return Me.myReportPrintContents
        End Get
        Set(ByVal Value As String)
            Me.myReportPrintContents = Value
        End Set
    End Property
    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CFaxPermanentReport
        Dim objInfo As New CFaxPermanentReport
        With objInfo
            .CommunicationList = CommunicationList
            .Result = Result
            .Sequential = Sequential
            .TimerReserve = TimerReserve
            .Confidential = Confidential
            .Board = Board
            .RelayResult = RelayResult
            .RelayAccept = RelayAccept
            .PcFaxError = PcFaxError
            .Broadcast = Broadcast
            .ShowSendResult = ShowSendResult
            .FeedTray = FeedTray
            ' Assigns the result of OutputTimeSetting.Copy() instead of the same reference, so the
            ' new instance does not share the nested object with this one.
            .OutputTimeSetting = OutputTimeSetting.Copy()
            .ReportPrintContents = ReportPrintContents
        End With
        Return objInfo
    End Function
    ''' <summary>
    ''' Kunin処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CFaxPermanentReport) As Boolean
        ' Makes thirteen ordinal string comparisons plus one call to the nested object's Equals,
        ' and returns False at the first mismatch. objInfo must not be Nothing.
        If Not CommunicationList.Equals(objInfo.CommunicationList) Then Return False
        If Not Result.Equals(objInfo.Result) Then Return False
        If Not Sequential.Equals(objInfo.Sequential) Then Return False
        If Not TimerReserve.Equals(objInfo.TimerReserve) Then Return False
        If Not Confidential.Equals(objInfo.Confidential) Then Return False
        If Not Board.Equals(objInfo.Board) Then Return False
        If Not RelayResult.Equals(objInfo.RelayResult) Then Return False
        If Not RelayAccept.Equals(objInfo.RelayAccept) Then Return False
        If Not PcFaxError.Equals(objInfo.PcFaxError) Then Return False
        If Not Broadcast.Equals(objInfo.Broadcast) Then Return False
        If Not ShowSendResult.Equals(objInfo.ShowSendResult) Then Return False
        If Not FeedTray.Equals(objInfo.FeedTray) Then Return False
        If Not OutputTimeSetting.Equals(objInfo.OutputTimeSetting) Then Return False
        If Not ReportPrintContents.Equals(objInfo.ReportPrintContents) Then Return False
        Return True
    End Function
End Class
End Namespace
