' Holds two text settings for box errors: one for a number over four digits and one for an
' unregistered box. Copy moves both strings into a new instance, and Equals compares them in
' order.
Namespace AdminSetting.Permanent.Parameter
	Public Class CBoxError

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' 4桁超え
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Over4Digit() As String
			Get
				Return myOver4Digit
			End Get
			Set(ByVal Value As String)
				myOver4Digit = Value
			End Set
		End Property
		''' <summary>
		''' Both fields start empty instead of Nothing, which lets Equals call String.Equals on a
		''' freshly created instance without a null check.
		''' </summary>
		Private myOver4Digit As String = ""

		''' <summary>
		''' 未登録BOX
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property UnregisteredBox() As String
			Get
				Return myUnregisteredBox
			End Get
			Set(ByVal Value As String)
				myUnregisteredBox = Value
			End Set
		End Property
		Private myUnregisteredBox As String = ""

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CBoxError
			Dim myClone As New CBoxError

			With myClone
				.Over4Digit = Me.Over4Digit
				.UnregisteredBox = Me.UnregisteredBox
			End With
			Return myClone
		End Function
#End Region

#Region "Equals() 比較します"
		''' <summary>
		''' 内容などが等しいかどうかを比較します。
		''' </summary>
		''' <param name="objInfo">比較対象</param>
		''' <returns>比較結果</returns>
		''' <remarks></remarks>
		Public Function Equals(ByVal objInfo As CBoxError) As Boolean
			With objInfo
				' A result of True means both strings match exactly, character by character and
				' including case.
				If Not Me.Over4Digit.Equals(.Over4Digit) Then Return False
				If Not Me.UnregisteredBox.Equals(.UnregisteredBox) Then Return False
				Return True
			End With
		End Function
#End Region

	End Class
End Namespace
