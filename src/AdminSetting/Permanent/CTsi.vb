' Holds TSI settings: an enable flag, the action when no box is registered, a box number, a
' collection of per-TSI setting entries and an extra configuration object. Copy and Equals follow
' the field order, deep-copying and comparing the collection and the extra configuration through
' their own methods. The three IsLinkedTo functions scan the collection and report whether any
' entry refers to a given abbreviation, group abbreviation or box, leaving the match test to each
' entry. IsPrintAfterReceived maps the print-after-receive text to a Boolean.
Option Explicit On 
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent
	Public Class CTsi

		''' <summary>
		''' Holds Boolean text; the constructor stores "False", not the "On"/"Off" pair used by
		''' PrintAfterReceived.
		''' </summary>
		Private myEnable As String			'  0: 利用するかどうか
		Private myNotExistSpecifiedBox As String	'  1: 未登録時の処理
		Private myBoxNo As String		'  2: ボックス
		Private myTsiList As CTsiCollection			'  3: TSIリスト
		Private myPrintAfterReceived As String		'  4: 受信後すぐプリント
		Private myTsiConfiguration2 As CTsiConfiguration2 '  5: TSI追加設定

		' 定数定義
		Private Const COMMON_ON As String = "On"
		''' <summary>
		''' These texts are private to CTsi and are used only by IsPrintAfterReceived.
		''' </summary>
		Private Const COMMON_OFF As String = "Off"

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

		' 2: ボックス
		Public Property BoxNo() As String
			Get
				Return myBoxNo
			End Get
			Set(ByVal Value As String)
				myBoxNo = Value
			End Set
		End Property

		' 3: TSIリスト
		Public Property TsiList() As CTsiCollection
			Get
				Return myTsiList
			End Get
			Set(ByVal Value As CTsiCollection)
				myTsiList = Value
			End Set
		End Property

		' 4: 受信後すぐプリント
		Public Property PrintAfterReceived() As String
			Get
				Return myPrintAfterReceived
			End Get
			Set(ByVal Value As String)
				myPrintAfterReceived = Value
			End Set
		End Property

		' 5: TSI追加設定
		Public Property TsiConfiguration2() As CTsiConfiguration2
			Get
				Return myTsiConfiguration2
			End Get
			Set(ByVal Value As CTsiConfiguration2)
				myTsiConfiguration2 = Value
			End Set
		End Property

		''''''''''''''''
		' コンストラクタ
		''''''''''''''''
		Public Sub New()
			' Empty text for fields 1, 2 and 4 means no choice is set until a caller assigns one.
			myEnable = "False"              ' 0
			myNotExistSpecifiedBox = ""     ' 1
			myBoxNo = ""                    ' 2
			myTsiList = New CTsiCollection()    ' 3
			myPrintAfterReceived = ""       ' 4
			myTsiConfiguration2 = New CTsiConfiguration2() ' 5

		End Sub

		'''''''''''''''''''''
		' オブジェクトコピー
		'''''''''''''''''''''
		Public Function Copy() As CTsi
			' ｲﾝｽﾀﾝｽ生成
			Dim obj As New CTsi()
			With obj
				' プロパティコピー
				.Enable = Enable							' 0
				.NotExistSpecifiedBox = NotExistSpecifiedBox' 1
				.BoxNo = BoxNo								' 2
				' TsiList and TsiConfiguration2 are copied through their own Copy; a Nothing value
				' in either raises NullReferenceException.
				.TsiList = TsiList.Copy()					' 3
				.PrintAfterReceived = PrintAfterReceived	' 4
				.TsiConfiguration2 = TsiConfiguration2.Copy()  ' 5
			End With
			' パラメータオブジェクトを返す
			Return obj
		End Function

		''''''''''''''''''''''
		' オブジェクト比較
		''''''''''''''''''''''
		Public Function Equals(ByVal objInfo As CTsi) As Boolean
			' Stops at the first mismatch; a Nothing objInfo, or a Nothing field on this side,
			' throws NullReferenceException.
			With objInfo
				' Enable 判定
				If Me.Enable.Equals(.Enable) = False Then Return False						' 0
				' NotExistSpecifiedBox 判定
				If Me.NotExistSpecifiedBox.Equals(.NotExistSpecifiedBox) = False Then Return False ' 1
				' BoxNo 判定
				If Me.BoxNo.Equals(.BoxNo) = False Then Return False							   ' 2
				' TsiList 判定
				If Me.TsiList.Equals(.TsiList) = False Then Return False						   ' 3
				' PrintAfterReceived 判定
				If Me.PrintAfterReceived.Equals(.PrintAfterReceived) = False Then Return False	   ' 4
				' TsiConfiguration2 判定
				If Me.TsiConfiguration2.Equals(.TsiConfiguration2) = False Then Return False   ' 5
			End With

			Return True			' すべて一致している
		End Function

		''' <summary>
		''' Is Tsi Linked To Abbr
		''' </summary>
		Public Function IsLinkedToAbbr(ByVal abbrNo As String) As Boolean
			Dim tsiSetting As CTsiSetting
			' Stops at the first entry that reports a link; an empty TsiList returns False without
			' calling anything, and a Nothing TsiList raises NullReferenceException.
			For Each tsiSetting In TsiList
				If (tsiSetting.IsLinkedToAbbr(abbrNo)) Then
					Return True
				End If
			Next
			Return False
		End Function
		''' <summary>
		''' Is Tsi Linked To Group Abbr
		''' </summary>
		Public Function IsLinkedToGroupAbbr(ByVal groupAbbrNo As String) As Boolean
			Dim tsiSetting As CTsiSetting
			' Uses the same first-match scan as IsLinkedToAbbr, with each entry's
			' group-abbreviation test.
			For Each tsiSetting In TsiList
				If (tsiSetting.IsLinkedToGroupAbbr(groupAbbrNo)) Then
					Return True
				End If
			Next
			Return False
		End Function

		''' <summary>
		''' Is Tsi Linked To Box
		''' </summary>
		Public Function IsLinkedToBox(ByVal boxID As String) As Boolean
			Dim tsiSetting As CTsiSetting
			' Uses the same scan with each entry's box test.
			For Each tsiSetting In TsiList
				If (tsiSetting.IsLinkedToBox(boxID)) Then
					Return True
				End If
			Next
			Return False
		End Function

		' 4: 受信後すぐプリント
		<XmlIgnore()> _
		Public Property IsPrintAfterReceived() As Boolean
			Get
				' Unlike the getters in CSecurity, empty or Nothing text returns False without
				' writing "Off" back, so reading leaves Equals results unchanged.
				If myPrintAfterReceived Is Nothing OrElse myPrintAfterReceived.Length = 0 Then
					Return False
				End If

				If myPrintAfterReceived.Equals(COMMON_ON) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal Value As Boolean)
				' Writes "On" or "Off", so after any set the field is no longer "".
				If Value = True Then
					myPrintAfterReceived = COMMON_ON
				Else
					myPrintAfterReceived = COMMON_OFF
				End If
			End Set
		End Property
	End Class
End Namespace
