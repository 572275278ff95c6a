Namespace AdminSetting.Permanent.Parameter
	Public Class CCircuitMonitorSound

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' 回線モニタ音
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal Value As String)
				myEnable = Value
			End Set
		End Property
		''' <summary>
		''' Starts as "False" so IsEnable can be read on a fresh object.
		''' </summary>
		Private myEnable As String = Boolean.FalseString

		''' <summary>
		''' 音量 - 何かしらの値
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Volume() As String
			Get
				Return myVolume
			End Get
			Set(ByVal Value As String)
				myVolume = Value
			End Set
		End Property
		''' <summary>
		''' Volume is free text with no range check. It starts empty.
		''' </summary>
		Private myVolume As String = ""

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CCircuitMonitorSound
			Dim myClone As New CCircuitMonitorSound
			With myClone
				.Enable = Me.Enable
				.Volume = Me.Volume
			End With
			Return myClone
		End Function
#End Region

#Region "Equals() 比較します"
		''' <summary>
		''' 内容などが等しいかを比較します。
		''' </summary>
		''' <param name="objInfo">比較対象</param>
		''' <returns>比較結果</returns>
		''' <remarks></remarks>
		Public Function Equals(ByVal objInfo As CCircuitMonitorSound) As Boolean
			With objInfo
				' Text comparison, so "True" and "true" are unequal here even though IsEnable
				' reads both as True.
				If Not Me.Enable.Equals(.Enable) Then Return False
				If Not Me.Volume.Equals(.Volume) Then Return False
				Return True
			End With
		End Function
#End Region

		''' <summary>
		''' Enable の値を true / false で取得または設定します.
		''' XML 直列化時には無視されます.
		''' </summary>
		''' <value>true / false</value>
		''' <returns>true / false</returns>
		<System.Xml.Serialization.XmlIgnoreAttribute()>
		Public Property IsEnable() As Boolean
			Get
				' CBool accepts "True" or "False" in any case, and numeric text such as "0". Empty
				' or other text throws InvalidCastException, so Enable must hold such a value
				' before this getter is read.
				Dim result As Boolean = CBool(myEnable)
				Return result
			End Get
			Set(ByVal value As Boolean)
				' CStr of a Boolean gives "True" or "False", so the getter can always read back
				' what this setter writes.
				myEnable = CStr(value)
			End Set
		End Property

	End Class
End Namespace
