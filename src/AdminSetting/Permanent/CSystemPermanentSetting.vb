' Groups two permanent system settings, a nested device name/address object and a key-mode text,
' with constructor defaults, Copy and Equals. Copy deep-copies the nested object through its own
' Copy and assigns the string. Equals checks the nested object first, then the key mode.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
	Public Class CSystemPermanentSetting
		'''  privateメンバー変数  ''''''''''''''''''''''''''''''''''''''''''
        Private myDeviceNameAddrSetting As CDeviceNameAddrSetting               '   0: DeviceNameAddrSetting
		''' <summary>
		''' Expected to hold one of the KEYMODE_ constants, but the constructor leaves it "" and the
		''' setter accepts any text.
		''' </summary>
		Private myKeyMode As String												'   1: Keyの位置

		'''''''''''''''''''''''
		' パブリック メンバー変数
		'''''''''''''''''''''''
		' Keymode区分
		Public Const KEYMODE_NONE As String = "None"							'   Keymode区分：未設定
		''' <summary>
		''' KEYMODE_NONE is "None", which differs from the constructor's "" default, so Equals
		''' treats the two as different.
		''' </summary>
		Public Const KEYMODE_KEY_COUNTER As String = "KeyCounter"       		'	Keymode区分：KeyCounter
		Public Const KEYMODE_ADMIN_MACHINE As String = "AdminMachine"   		'	Keymode区分：AdminMachine(本体位置)
		Public Const KEYMODE_VENDOR As String = "Vendor"						'	Keymode区分：Vendor
		Public Const KEYMODE_ADMIN_MACHINE_KM As String = "AdminMachineKM"		'	Keymode区分：本体位置(Admin+KM)
		Public Const KEYMODE_VENDOR_KM As String = "VendorKM"					'	Keymode区分：Vendor(KM)
		Public Const KEYMODE_PAGEACCESS As String = "PageAccess"				'	Keymode区分：PageAccess
		Public Const KEYMODE_KEY_COUNTER_IFVENDOR As String = "KeyCounterIFVendor"	'	Keymode区分：KeyCounterIFVendor

		''''''''''''''''''''''
		' パブリック プロパティ定義
		''''''''''''''''''''''
		' 0: DeviceNameAddrSetting
        Public Property DeviceNameAddrSetting() As CDeviceNameAddrSetting
			Get
				Return myDeviceNameAddrSetting
			End Get
			Set(ByVal Value As CDeviceNameAddrSetting)
				myDeviceNameAddrSetting = Value
			End Set
		End Property

		' 1: Keyの位置設定
		Public Property KeyMode() As String
			Get
				Return myKeyMode
			End Get
			Set(ByVal Value As String)
				myKeyMode = Value
			End Set
		End Property

		''''''''''''''''''''''''
		' コンストラクタ
		''''''''''''''''''''''''
		Public Sub New()
            myDeviceNameAddrSetting = New CDeviceNameAddrSetting()                                 ' 0
			myKeyMode = ""					    ' 1
		End Sub

		''''''''''''''''''''''''
		' オブジェクトコピー
		''''''''''''''''''''''''
		Public Function Copy() As CSystemPermanentSetting
			' ｲﾝｽﾀﾝｽ生成
			Dim obj As New CSystemPermanentSetting()
			With obj
				' プロパティコピー
                .DeviceNameAddrSetting = DeviceNameAddrSetting.Copy()  ' 0
				.KeyMode = KeyMode                                     ' 1
			End With

			' パラメータオブジェクトを返す
			Return obj
		End Function

		'''''''''''''''''''''''''
		' オブジェクト比較
		'''''''''''''''''''''''''
		Public Function Equals( _
		 ByVal objInfo As CSystemPermanentSetting _
		) As Boolean

			With objInfo
                ' DeviceNameAddrSetting 判定
                If Me.DeviceNameAddrSetting.Equals(.DeviceNameAddrSetting) = False Then Return False ' 0
				' Uses ordinal string comparison; a Nothing KeyMode on this side throws, while one
				' on objInfo's side returns False.
				If Me.KeyMode.Equals(.KeyMode) = False Then Return False ' 1
			End With

			Return True			' すべて一致している

		End Function

	End Class

End Namespace
