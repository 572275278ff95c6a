' Wraps a single TSI setting entry with its enable flag and no-box action, using constructor
' defaults, a deep Copy and a field-by-field Equals.
Option Explicit On 
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent
	Public Class CTsiInf

		''' <summary>
		''' Holds Boolean text, "False" by default, like Enable in CTsi.
		''' </summary>
		Private myEnable As String			'  0: 利用するかどうか
		Private myNotExistSpecifiedBox As String	'  1: 未登録時の処理
		Private myTsiSetting As CTsiSetting		'  2: tsi設定

		''''''''''''''''''''''''
		' パブリックプロパティ定義
		''''''''''''''''''''''''

		' 0: 利用するかどうか
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal Value As String)
				myEnable = Value
			End Set
		End Property

		' 1: 未登録時の処理
		Public Property NotExistSpecifiedBox() As String
			Get
				Return myNotExistSpecifiedBox
			End Get
			Set(ByVal Value As String)
				myNotExistSpecifiedBox = Value
			End Set
		End Property

		' 2: tsi設定
		Public Property SetTsiInf() As CTsiSetting
			Get
				Return myTsiSetting
			End Get
			Set(ByVal Value As CTsiSetting)
				myTsiSetting = Value
			End Set
		End Property

		''''''''''''''''
		' コンストラクタ
		''''''''''''''''
		Public Sub New()
			myEnable = "False"              ' 0
			' Unlike CTsi, whose NotExistSpecifiedBox starts as "", this field defaults to
			' "Print".
			myNotExistSpecifiedBox = "Print"' 1
			myTsiSetting = New CTsiSetting()    ' 2
		End Sub

		'''''''''''''''''''''
		' オブジェクトコピー
		'''''''''''''''''''''
		Public Function Copy() As CTsiInf
			' ｲﾝｽﾀﾝｽ生成
			Dim obj As New CTsiInf()
			With obj
				' プロパティコピー
				.Enable = Enable							' 0
				.NotExistSpecifiedBox = NotExistSpecifiedBox' 1
				' The single setting object is deep-copied through its own Copy; Nothing here
				' raises NullReferenceException.
				.SetTsiInf = SetTsiInf.Copy()				' 2
			End With
			' パラメータオブジェクトを返す
			Return obj
		End Function

		''''''''''''''''''''''
		' オブジェクト比較
		''''''''''''''''''''''
		Public Function Equals(ByVal objInfo As CTsiInf) As Boolean
			' Stops at the first mismatch. A Nothing objInfo, or a Nothing field on this side,
			' throws, while a Nothing string on objInfo's side gives False.
			With objInfo
				' Enable 判定
				If Me.Enable.Equals(.Enable) = False Then Return False	    				' 0
				' NotExistSpecifiedBox 判定
				If Me.NotExistSpecifiedBox.Equals(.NotExistSpecifiedBox) = False Then Return False ' 1
				' TsiSetting 判定
				If Me.SetTsiInf.Equals(.SetTsiInf) = False Then Return False ' 2
			End With

			Return True			' すべて一致している
		End Function
	End Class

End Namespace
