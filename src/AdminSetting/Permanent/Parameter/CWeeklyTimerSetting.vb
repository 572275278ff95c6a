' Describes one weekday's energy-saving timer (enable text, weekday code, and the on and off
' times) plus a CollectionBase list of such entries for XML serialization. The list's Copy copies
' each entry, and each entry copies its two time values through their own Copy, so a copied list
' shares no entry or time object with the source. The list's Equals compares entries pairwise by
' position, and GetItemByWeek finds an entry by a weekday code such as "Mon".
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' 週間タイマー設定情報
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("WeeklyTimerSetting")> _
    <Serializable()> _
    Public Class CWeeklyTimerSetting

#Region " Member "
        '-------------------------------------------------------------------------
        ' メンバー
        '-------------------------------------------------------------------------

        ''' <summary>有効/無効</summary>
        Private myEnable As String
        ''' <summary>曜日</summary>
        Private myWeek As String
        ''' <summary>省エネ解除時間</summary>
        Private myOnTime As CCommonTimeAccessValue
        ''' <summary>省エネ移行時間</summary>
        Private myOffTime As CCommonTimeAccessValue
#End Region

#Region " Constants "
        '-------------------------------------------------------------------------
        ' 定数定義
        '-------------------------------------------------------------------------
        ''' <summary>月曜日</summary>
        Public Const Week_Monday As String = "Mon"
        ''' <summary>火曜日</summary>
        Public Const Week_Tuesday As String = "Tue"
        ''' <summary>水曜日</summary>
        Public Const Week_Wednesday As String = "Wed"
        ''' <summary>木曜日</summary>
        Public Const Week_Thursday As String = "Thu"
        ''' <summary>金曜日</summary>
        Public Const Week_Friday As String = "Fri"
        ''' <summary>土曜日</summary>
        Public Const Week_Saturday As String = "Sat"
        ''' <summary>日曜日</summary>
        Public Const Week_Sunday As String = "Sun"
#End Region

#Region " Constractor "
        '-------------------------------------------------------------------------
        ' コンストラクタ
        '-------------------------------------------------------------------------
        ''' <summary>
        ''' デフォルトコンストラクタ（各メンバを初期値で初期化する）
        ''' </summary>
        Public Sub New()
            ' vbFalseString is "False", the same text the IsEnable setter writes for False, so the
            ' default reads back as False. Week starts empty and matches none of the Week_
            ' constants.
            myEnable = vbFalseString
            myWeek = ""
            myOnTime = New CCommonTimeAccessValue()
            myOffTime = New CCommonTimeAccessValue()
        End Sub
#End Region

#Region " Property "
        '-------------------------------------------------------------------------
        ' 公開プロパティ
        '-------------------------------------------------------------------------
        ''' <summary>有効/無効</summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property
        ''' <summary>曜日</summary>
        Public Property Week() As String
            Get
                Return myWeek
            End Get
            Set(ByVal value As String)
                myWeek = value
            End Set
        End Property
        ''' <summary>省エネ解除時間</summary>
        Public Property OnTime() As CCommonTimeAccessValue
            Get
                Return myOnTime
            End Get
            Set(ByVal value As CCommonTimeAccessValue)
                myOnTime = value
            End Set
        End Property
        ''' <summary>省エネ移行時間</summary>
        Public Property OffTime() As CCommonTimeAccessValue
            Get
                Return myOffTime
            End Get
            Set(ByVal value As CCommonTimeAccessValue)
                myOffTime = value
            End Set
        End Property
#End Region

#Region " Function "
        '-------------------------------------------------------------------------
        ' 公開関数
        '-------------------------------------------------------------------------
        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CWeeklyTimerSetting
            Dim instance As New CWeeklyTimerSetting
            With instance
                .Enable = Me.Enable
                .Week = Me.Week
                ' The time values are copied through their own Copy, so editing the copy's OnTime
                ' or OffTime does not affect this instance. The strings are shared, which does no
                ' harm because strings are immutable.
                .OnTime = Me.OnTime.Copy()
                .OffTime = Me.OffTime.Copy()
            End With

            Return instance
        End Function

        ''' <summary>
        ''' Checks Enable, Week, OnTime and OffTime in that order and returns False at the first
        ''' difference. The strings use ordinal comparison, so "False" and "false" count as
        ''' different. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWeeklyTimerSetting) As Boolean
            With objInfo
                If Enable.Equals(.Enable) = False Then Return False
                If Week.Equals(.Week) = False Then Return False
                If OnTime.Equals(.OnTime) = False Then Return False
                If OffTime.Equals(.OffTime) = False Then Return False
            End With

            Return True
        End Function
#End Region

#Region " Parameter "
        '-------------------------------------------------------------------------
        ' パラメータ
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' 有効/無効
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Converts the stored text with Visual Basic's implicit string-to-Boolean
                ' conversion: "True" gives True and the default "False" gives False.
                Return myEnable
            End Get
            Set(ByVal value As Boolean)
                ' Assigning the Boolean to the string field stores its text form, "True" or
                ' "False", which the getter converts back.
                myEnable = value
            End Set
        End Property
#End Region

    End Class

    ''' <summary>
    ''' 週間タイマー
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("WeeklyTimerSettingList")> _
    <Serializable()> _
    Public Class CWeeklyTimerSettingCollection
        Inherits CollectionBase


#Region " Property "
        '-------------------------------------------------------------------------
        ' 公開プロパティ
        '-------------------------------------------------------------------------
        ''' <summary>
        ''' 週間タイマー設定情報へのアクセスを提供します
        ''' </summary>
        ''' <param name="index"></param>
        Default Public Property Item(ByVal index As Integer) As CWeeklyTimerSetting
            Get
                ' Casts the stored object back to CWeeklyTimerSetting. An index outside 0 to Count
                ' - 1 raises ArgumentOutOfRangeException from the underlying list.
                Return CType(MyBase.List(index), CWeeklyTimerSetting)
            End Get
            Set(ByVal value As CWeeklyTimerSetting)
                MyBase.List(index) = value
            End Set
        End Property

#End Region

#Region " Function "
        '-------------------------------------------------------------------------
        ' 公開関数
        '-------------------------------------------------------------------------

        Public Function Add(ByVal value As CWeeklyTimerSetting) As Integer
            Return (MyBase.List.Add(value))
        End Function

        ''' <summary>
        ''' The Overloads Equals on CWeeklyTimerSetting does not override Object.Equals, so IndexOf,
        ''' Contains and Remove find entries by reference, not by matching field values. A copy made
        ''' with Copy is therefore not found.
        ''' </summary>
        Public Function IndexOf(ByVal value As CWeeklyTimerSetting) As Integer
            Return (MyBase.List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CWeeklyTimerSetting)
            MyBase.List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Removing an instance that is not in the list makes CollectionBase raise
        ''' ArgumentException.
        ''' </summary>
        Public Sub Remove(ByVal value As CWeeklyTimerSetting)
            MyBase.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CWeeklyTimerSetting) As Boolean
            Return (MyBase.List.Contains(value))
        End Function

        ''' <summary>
        ''' Builds a new list of copies made by each entry's Copy, in the same order.
        ''' </summary>
        Public Function Copy() As CWeeklyTimerSettingCollection
            Dim returnvalue As New CWeeklyTimerSettingCollection

            For index = 0 To Me.Count - 1
                returnvalue.Add(Me.Item(index).Copy)
            Next

            Return returnvalue
        End Function

        ''' <summary>
        ''' Returns False for Nothing or a different Count before reading any entry, then compares
        ''' entries at the same index. The same settings in a different order are therefore unequal,
        ''' and a list that holds Nothing entries raises NullReferenceException.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWeeklyTimerSettingCollection) As Boolean
            'Is it the same?
            If objInfo Is Nothing Then Return False
            If Not (objInfo.Count = Me.Count) Then Return False

            'Compare data that existed
            With objInfo
                For ii As Integer = 0 To Me.Count - 1
                    If Not (.Item(ii).Equals(Me.Item(ii))) Then Return False
                Next
            End With

            Return True
        End Function

        ''' <summary>
        ''' 曜日を指定して設定データを返す
        ''' </summary>
        ''' <param name="_Week"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetItemByWeek(ByVal _Week As String) As CWeeklyTimerSetting
            ' Scans from index 0 and returns the first entry whose Week equals _Week, so if two
            ' entries share a weekday the later one is never returned. The result is the stored
            ' instance, not a copy, so changing it changes the list.
            For ii As Integer = 0 To Me.Count - 1
                If Me.Item(ii).Week = _Week Then
                    Return Me.Item(ii)
                End If
            Next

            ' Nothing means no entry has the requested weekday, so callers must check for it
            ' before use.
            Return Nothing
        End Function

#End Region

    End Class
End Namespace
