Namespace AdminSetting.Permanent.Parameter

	''' <summary>
	''' Security levels run from "1" (lowest) to "5" (highest), held as strings. Device types are
	''' "Au101" and "Au102". The setters do not check values against these constants, so any text
	''' can be stored.
	''' </summary>
	Public Class CBiometricAuthSetting

#Region "定数定義"

		'' Security Level
		''' <summary>
		''' セキュリティレベルの最高レベル設定値
		''' </summary>
		''' <remarks></remarks>
		Public Const SecurityLevel_Highest As String = "5"
		''' <summary>
		''' セキュリティレベルの高レベル設定値
		''' </summary>
		''' <remarks></remarks>
		Public Const SecurityLevel_High As String = "4"
		''' <summary>
		''' セキュリティレベルの中レベル設定値
		''' </summary>
		''' <remarks></remarks>
		Public Const SecurityLevel_Middle As String = "3"
		''' <summary>
		''' セキュリティレベルの低レベル設定値
		''' </summary>
		''' <remarks></remarks>
		Public Const SecurityLevel_Low As String = "2"
		''' <summary>
		''' セキュリティレベルの最低レベル設定値
		''' </summary>
		''' <remarks></remarks>
		Public Const SecurityLevel_Lowest As String = "1"

		'' BiometricAuthDeviceType
		''' <summary>
		''' Fingerprint タイプ設定値
		''' </summary>
		''' <remarks></remarks>
		Public Const BiometricAuthDeviceType_Au101 As String = "Au101"
		''' <summary>
		''' VeinPalm タイプ設定値
		''' </summary>
		''' <remarks></remarks>
		Public Const BiometricAuthDeviceType_Au102 As String = "Au102"

#End Region

#Region "Constructors"

		''' <summary>
		''' デフォルトコンストラクタ.
		''' </summary>
		Public Sub New()
		End Sub

#End Region

#Region "Properties"

		''' <summary>
		''' Biometric Action Setting
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property BioActionSetting() As String
			Get
				Return myBioActionSetting
			End Get
			Set(ByVal value As String)
				myBioActionSetting = value
			End Set
		End Property
		Private myBioActionSetting As String = ""

		''' <summary>
		''' アラーム音
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property AlarmSound() As String
			Get
				Return myAlarmSound
			End Get
			Set(ByVal value As String)
				myAlarmSound = value
			End Set
		End Property
		Private myAlarmSound As String = ""

		''' <summary>
		''' Security Level
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property SecurityLevel() As String
			Get
				Return mySecurityLevel
			End Get
			Set(ByVal value As String)
				mySecurityLevel = value
			End Set
		End Property
		''' <summary>
		''' A new object starts at SecurityLevel_Middle, "3". The other properties start empty.
		''' </summary>
		Private mySecurityLevel As String = CBiometricAuthSetting.SecurityLevel_Middle

		''' <summary>
		''' Biometric Auth Device Type
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property BiometricAuthDeviceType() As String
			Get
				Return myBiometricAuthDeviceType
			End Get
			Set(ByVal value As String)
				myBiometricAuthDeviceType = value
			End Set
		End Property
		Private myBiometricAuthDeviceType As String = ""

#End Region

#Region "Public Functions"

		''' <summary>
		''' インスタンスを複製する.
		''' </summary>
		''' <returns>複製したインスタンス</returns>
		''' <remarks></remarks>
		Public Function Copy() As CBiometricAuthSetting
			' All four properties are strings, so plain assignment is enough for the clone.
			Dim myClone As New CBiometricAuthSetting

			With myClone
				.BioActionSetting = Me.BioActionSetting
				.AlarmSound = Me.AlarmSound
				.SecurityLevel = Me.SecurityLevel
				.BiometricAuthDeviceType = Me.BiometricAuthDeviceType
			End With

			Return myClone
		End Function

		''' <summary>
		''' 内容などが等しいかどうかを比較する.
		''' </summary>
		''' <param name="objInfo">比較対象</param>
		''' <returns>true:等しい場合　false:等しいでない場合</returns>
		''' <remarks></remarks>
		Public Function Equals(ByVal objInfo As CBiometricAuthSetting) As Boolean
			' objInfo and all four properties must be non-Nothing. The comparison is ordinal, so
			' "au101" does not equal "Au101".
			With objInfo
				If Not Me.BioActionSetting.Equals(.BioActionSetting) Then Return False
				If Not Me.AlarmSound.Equals(.AlarmSound) Then Return False
				If Not Me.SecurityLevel.Equals(.SecurityLevel) Then Return False
				If Not Me.BiometricAuthDeviceType.Equals(.BiometricAuthDeviceType) Then Return False
				Return True
			End With
		End Function

#End Region

#Region "Properties(Not XML-Serialized)"

		''' <summary>
		''' AlarmSound の値を bool で取得または設定します.
		''' AlarmSound が null、空文字、または不正値の場合、 property の取得時 false が返却されます
		''' XML 直列化時には無視されます.
		''' </summary>
		''' <value>true / false</value>
		''' <returns></returns>
		<System.Xml.Serialization.XmlIgnoreAttribute()>
		Public Property IsAlarmSound() As Boolean
			Get
				' A Nothing or empty AlarmSound reads as False rather than throwing.
				If myAlarmSound Is Nothing OrElse "".Equals(myAlarmSound) Then Return False

				' Only the text "On" reads as True. "Off", "1" or any other text reads as False.
				If myAlarmSound = "On" Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' The setter writes only "On" or "Off", so after any assignment AlarmSound is
				' never empty. Equals then reports a difference from an object still holding "".
				If value Then
					myAlarmSound = "On"
				Else
					myAlarmSound = "Off"
				End If
			End Set
		End Property

#End Region

	End Class

End Namespace
