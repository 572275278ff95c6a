' Holds the weekly timer settings: an enable text plus a schedule collection and lunch-time,
' overtime and permission objects. The constructor creates each nested object, Copy rebuilds them
' with their own Copy methods, and Equals compares in field order, stopping at the first
' difference. IsEnable is an XmlIgnore Boolean view that converts the enable text with CBool and
' CStr.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
	''' <summary>
	''' XmlType makes XmlSerializer use "WeeklyTimer" as the XML type name instead of the class
	''' name.
	''' </summary>
	<XmlType("WeeklyTimer")> _
	Public Class CWeeklyTimer


		''' <summary>
		''' Holds Boolean text such as "True"/"False", not "On"/"Off", because IsEnable converts it
		''' with CBool.
		''' </summary>
		Private myEnable As String										'  0: on/off
		Private myWeeklyTimerSettingList As CWeeklyTimerSettingCollection'  1: 電源スケジュール設定	
		Private myLunchTime As CLunchTime								'  2: ランチタイム時間	
		Private myOverTime As COverTime									'  3: 残業設定	
		Private myPermission As CPermission 							'  4: 利用許可設定	

		''''''''''''''''''''''''
		' Public プロパティ定義
		''''''''''''''''''''''''
		' 0: on/off	
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal Value As String)
				myEnable = Value
			End Set
		End Property
		' 1: 電源スケジュール設定	
		Public Property WeeklyTimerSettingList() As CWeeklyTimerSettingCollection
			Get
				Return myWeeklyTimerSettingList
			End Get
			Set(ByVal Value As CWeeklyTimerSettingCollection)
				myWeeklyTimerSettingList = Value
			End Set
		End Property
		' 2: ランチタイム時間	
		Public Property LunchTime() As CLunchTime
			Get
				Return myLunchTime
			End Get
			Set(ByVal Value As CLunchTime)
				myLunchTime = Value
			End Set
		End Property
		' 3: 残業設定	
		Public Property OverTime() As COverTime
			Get
				Return myOverTime
			End Get
			Set(ByVal Value As COverTime)
				myOverTime = Value
			End Set
		End Property
		' 4: 利用許可設定	
		Public Property Permission() As CPermission
			Get
				Return myPermission
			End Get
			Set(ByVal Value As CPermission)
				myPermission = Value
			End Set
		End Property


		''''''''''''''''''''''''
		' コンストラクタ
		''''''''''''''''''''''''
		Public Sub New()
			' "False" is the text that CStr(False) produces, so IsEnable reads this default as
			' False.
			myEnable = "False"                                                       ' 0
			myWeeklyTimerSettingList = New CWeeklyTimerSettingCollection()           ' 1
			myLunchTime = New CLunchTime()                                          ' 2
			myOverTime = New COverTime()											' 3
			myPermission = New CPermission()                                        ' 4
		End Sub


		'''''''''''''''''''''''''''''
		' オブジェクトコピー
		'''''''''''''''''''''''''''''
		Public Function Copy() As CWeeklyTimer
			' ｲﾝｽﾀﾝｽ生成
			Dim obj As New CWeeklyTimer
			' プロパティコピー
			With obj
				.Enable = Enable											' 0
				' Each nested object is copied through its own Copy; a Nothing one raises
				' NullReferenceException.
				.WeeklyTimerSettingList = WeeklyTimerSettingList.Copy()		' 1
				.LunchTime = LunchTime.Copy()								' 2
				.OverTime = OverTime.Copy()									' 3
				.Permission = Permission.Copy()								' 4
			End With

			' パラメータオブジェクトを返す
			Return obj

		End Function

		'''''''''''''''''''''''''''
		' オブジェクト比較
		'''''''''''''''''''''''''''
		Public Function Equals(ByVal objInfo As CWeeklyTimer) As Boolean
			' Nested objects are compared through their own Equals; a Nothing objInfo throws on
			' the first check.
			With objInfo
				' Enable
				If Me.Enable.Equals(.Enable) = False Then Return False				  '  0: on/off	
				' WeeklyTimerSettingList
				If Me.WeeklyTimerSettingList.Equals(.WeeklyTimerSettingList) = False Then Return False '  1: 電源スケジュール設定	
				' LunchTime
				If Me.LunchTime.Equals(.LunchTime) = False Then Return False		   '  2: ランチタイム時間	
				' OverTime
				If Me.OverTime.Equals(.OverTime) = False Then Return False			  '  3: 残業設定	
				' Permission
				If Me.Permission.Equals(.Permission) = False Then Return False		  '  4: 利用許可設定	
			End With
			Return True			' すべて一致している

		End Function

		'0: on/off	
		<XmlIgnore()> _
		Public Property IsEnable() As Boolean
			Get
				' CBool accepts "True"/"False" in any letter case, and numeric text; "" or "On"
				' raises InvalidCastException.
				Return CBool(myEnable)
			End Get
			Set(ByVal Value As Boolean)
				' Stores "True" or "False", which the getter can read back.
				myEnable = CStr(Value)
			End Set
		End Property
	End Class

End Namespace
