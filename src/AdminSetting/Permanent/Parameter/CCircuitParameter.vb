' Holds line parameters as text: dial type, receive type, receive count and time, redial count and
' interval, automatic line switching and call recording. It also holds nested objects for the
' outside line and the line monitor sound. Defaults come from the class constants, from
' CStr(False) or from "0". Copy copies the strings and takes each nested object through its own
' Copy, and Equals compares all ten members in declaration order. Two XML-ignored Boolean
' properties read and write the switching and recording flags through CBool and CStr.
Namespace AdminSetting.Permanent.Parameter

	''' <summary>
	''' The attribute gives the serialized type the name CircuitParameter instead of the class name.
	''' The Boolean wrapper properties below carry XmlIgnore, so only the string forms are written.
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(TypeName:="CircuitParameter")> _
	Public Class CCircuitParameter

#Region "定数宣言"
		''' <summary>
		''' ダイアル種別定数 - Pb
		''' </summary>
		''' <remarks></remarks>
		Public Const DialType_Pb As String = "Pb"
		''' <summary>
		''' ダイアル種別定数 - 10pps
		''' </summary>
		''' <remarks></remarks>
		Public Const DialType_Pps10 As String = "Pps10"
		''' <summary>
		''' ダイアル種別定数 - 20pps
		''' </summary>
		''' <remarks></remarks>
		Public Const DialType_Pps20 As String = "Pps20"

		''' <summary>
		''' 受信タイプ定数 - 自動受信
		''' </summary>
		''' <remarks></remarks>
		Public Const ReceiveType_Auto As String = "Auto"
		''' <summary>
		''' 受信タイプ定数 - 手動受信
		''' </summary>
		''' <remarks></remarks>
		Public Const ReceiveType_Manual As String = "Manual"
#End Region

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' ダイアル種別
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property DialType() As String
			Get
				Return myDialType
			End Get
			Set(ByVal Value As String)
				myDialType = Value
			End Set
		End Property
		''' <summary>
		''' Defaults to the constant DialType_Pb. The setter accepts any text, so values other than
		''' DialType_Pb, DialType_Pps10 and DialType_Pps20 are stored unchanged.
		''' </summary>
		Private myDialType As String = DialType_Pb

		''' <summary>
		''' 受信タイプ
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property ReceiveType() As String
			Get
				Return myReceiveType
			End Get
			Set(ByVal Value As String)
				myReceiveType = Value
			End Set
		End Property
		''' <summary>
		''' Starts as ReceiveType_Auto. As with DialType, nothing checks that later values are one
		''' of the two receive constants.
		''' </summary>
		Private myReceiveType As String = ReceiveType_Auto

		''' <summary>
		''' 受信回数
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property NumberOfReceive() As String
			Get
				Return myNumberOfReceive
			End Get
			Set(ByVal Value As String)
				myNumberOfReceive = Value
			End Set
		End Property
		Private myNumberOfReceive As String = ""

		''' <summary>
		''' 着信時間
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property TimeOfReceive() As String
			Get
				Return myTimeOfReceive
			End Get
			Set(ByVal Value As String)
				myTimeOfReceive = Value
			End Set
		End Property
		''' <summary>
		''' Unlike NumberOfReceive, NumberOfReDial and IntervalOfReDial, which start empty, this
		''' field defaults to "0".
		''' </summary>
		Private myTimeOfReceive As String = "0"

		''' <summary>
		''' 再ダイアル回数
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property NumberOfReDial() As String
			Get
				Return myNumberOfReDial
			End Get
			Set(ByVal Value As String)
				myNumberOfReDial = Value
			End Set
		End Property
		Private myNumberOfReDial As String = ""

		''' <summary>
		''' 再ダイアル間隔
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property IntervalOfReDial() As String
			Get
				Return myIntervalOfReDial
			End Get
			Set(ByVal Value As String)
				myIntervalOfReDial = Value
			End Set
		End Property
		Private myIntervalOfReDial As String = ""

		''' <summary>
		''' 自動回線切替
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property AutoCircuitChange() As String
			Get
				Return myAutoCircuitChange
			End Get
			Set(ByVal Value As String)
				myAutoCircuitChange = Value
			End Set
		End Property
		''' <summary>
		''' CStr(False) yields "False", the same text the IsAutoCircuitChange setter writes for
		''' False. A fresh instance and one set to False through the wrapper therefore compare
		''' equal.
		''' </summary>
		Private myAutoCircuitChange As String = CStr(False)

		''' <summary>
		''' 外線電話
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property OuterTelephone() As COuterTelephone
			Get
				Return myOuterTelephone
			End Get
			Set(ByVal Value As COuterTelephone)
				myOuterTelephone = Value
			End Set
		End Property
		Private myOuterTelephone As New COuterTelephone

		''' <summary>
		''' 通話録音
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property AnsweringDevice() As String
			Get
				Return myAnsweringDevice
			End Get
			Set(ByVal Value As String)
				myAnsweringDevice = Value
			End Set
		End Property
		Private myAnsweringDevice As String = CStr(False)

		''' <summary>
		''' 回線モニタ音
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property CircuitMonitorSound() As CCircuitMonitorSound
			Get
				Return myCircuitMonitorSound
			End Get
			Set(ByVal Value As CCircuitMonitorSound)
				myCircuitMonitorSound = Value
			End Set
		End Property
		Private myCircuitMonitorSound As New CCircuitMonitorSound

#End Region

#Region "ｺﾝｽﾄﾗｸﾀ"
		''' <summary>
		''' コンストラクタ
		''' </summary>
		''' <remarks></remarks>
		Public Sub New()
		End Sub
#End Region

#Region "Copy() 複製します"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CCircuitParameter
			Dim myClone As New CCircuitParameter
			With myClone
				' Names without a leading dot read this instance's properties; only the dotted
				' names on the left refer to the clone.
				.DialType = DialType
				.ReceiveType = ReceiveType
				.NumberOfReceive = NumberOfReceive
				.TimeOfReceive = TimeOfReceive
				.NumberOfReDial = NumberOfReDial
				.IntervalOfReDial = IntervalOfReDial
				.AutoCircuitChange = AutoCircuitChange
				' The two nested objects go through their own Copy methods rather than being
				' assigned. The eight strings can be assigned directly because strings are
				' immutable.
				.OuterTelephone = OuterTelephone.Copy()
				.AnsweringDevice = AnsweringDevice
				.CircuitMonitorSound = CircuitMonitorSound.Copy
			End With
			Return myClone
		End Function
#End Region

#Region "Equals() 比較します"
		''' <summary>
		''' 内容などが等しいかどうかを比較します
		''' </summary>
		''' <param name="objInfo">比較対象</param>
		''' <returns>比較結果</returns>
		''' <remarks></remarks>
		Public Function Equals(ByVal objInfo As CCircuitParameter) As Boolean
			With objInfo
				' The comparison is ordinal and case-sensitive. "False" written by CStr and
				' "false" from another source count as different, even though CBool reads both as
				' False.
				If Not Me.DialType.Equals(.DialType) Then Return False
				If Not Me.ReceiveType.Equals(.ReceiveType) Then Return False
				If Not Me.NumberOfReceive.Equals(.NumberOfReceive) Then Return False
				If Not Me.TimeOfReceive.Equals(.TimeOfReceive) Then Return False
				If Not Me.NumberOfReDial.Equals(.NumberOfReDial) Then Return False
				If Not Me.IntervalOfReDial.Equals(.IntervalOfReDial) Then Return False
				If Not Me.AutoCircuitChange.Equals(.AutoCircuitChange) Then Return False
				' Nested equality is delegated to COuterTelephone.Equals here and to
				' CCircuitMonitorSound.Equals two checks later.
				If Not Me.OuterTelephone.Equals(.OuterTelephone) Then Return False
				If Not Me.AnsweringDevice.Equals(.AnsweringDevice) Then Return False
				If Not Me.CircuitMonitorSound.Equals(.CircuitMonitorSound) Then Return False
				Return True
			End With
		End Function
#End Region

		''' <summary>
		''' AutoCircuitChange の値を true / false で取得または設定します.
		''' XML 直列化時には無視されます.
		''' </summary>
		''' <value>true / false</value>
		''' <returns>true / false</returns>
		<System.Xml.Serialization.XmlIgnoreAttribute()>
		Public Property IsAutoCircuitChange() As Boolean
			Get
				' CBool parses the stored text: "True" or "False" in any case, or a number, where
				' zero gives False. An empty or other string makes CBool throw
				' InvalidCastException. For example, after IsAutoCircuitChange = True the field
				' holds "True" and this getter returns True.
				Dim result As Boolean = CBool(myAutoCircuitChange)
				Return result
			End Get
			Set(ByVal value As Boolean)
				' CStr on a Boolean gives "True" or "False", so this setter always stores text
				' that CBool can read back.
				myAutoCircuitChange = CStr(value)
			End Set
		End Property

		''' <summary>
		''' AnsweringDevice の値を true / false で取得または設定します.
		''' XML 直列化時には無視されます.
		''' </summary>
		''' <value>true / false</value>
		''' <returns>true / false</returns>
		<System.Xml.Serialization.XmlIgnoreAttribute()>
		Public Property IsAnsweringDevice() As Boolean
			Get
				' The same rules apply as for IsAutoCircuitChange: the default CStr(False) reads
				' as False, and text CBool cannot parse raises InvalidCastException.
				Dim result As Boolean = CBool(myAnsweringDevice)
				Return result
			End Get
			Set(ByVal value As Boolean)
				myAnsweringDevice = CStr(value)
			End Set
		End Property

	End Class

End Namespace
