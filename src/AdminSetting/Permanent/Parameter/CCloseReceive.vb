' Holds two text settings for closed receiving, the CloseOn value and a password, and both are
' empty by default. Copy duplicates them into a new instance. Equals compares CloseOn first, then
' Password.
Namespace AdminSetting.Permanent.Parameter

	Public Class CCloseReceive

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' 指定するパスワード
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property CloseOn() As String
			Get
				Return myCloseOn
			End Get
			Set(ByVal Value As String)
				myCloseOn = Value
			End Set
		End Property
		Private myCloseOn As String = ""

		''' <summary>
		''' パスワード
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Password() As String
			Get
				Return myPassword
			End Get
			Set(ByVal Value As String)
				myPassword = Value
			End Set
		End Property
		Private myPassword As String = ""

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CCloseReceive
			Dim myClone As New CCloseReceive

			With myClone
				.CloseOn = Me.CloseOn
				' The password text is assigned as it is, so the clone and this instance share the
				' same immutable string.
				.Password = Me.Password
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
		Public Function Equals(ByVal objInfo As CCloseReceive) As Boolean
			With objInfo
				' Both values are compared exactly with String.Equals. objInfo must not be
				' Nothing, because its members are read directly.
				If Not Me.CloseOn.Equals(.CloseOn) Then Return False
				If Not Me.Password.Equals(.Password) Then Return False
				Return True
			End With
		End Function
#End Region

	End Class

End Namespace
