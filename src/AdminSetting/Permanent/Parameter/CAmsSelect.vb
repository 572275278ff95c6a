' Holds two text settings, one for the platen and one for the ADF, and both default to an empty
' string. Copy assigns both strings to a new instance, and Equals compares them in turn with
' String.Equals.
Namespace AdminSetting.Permanent.Parameter

	Public Class CAmsSelect

#Region "ｺﾝｽﾄﾗｸﾀ"

		Public Sub New()
		End Sub

#End Region

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' 原稿台メモリ送信
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Platen() As String
			Get
				Return myPlaten
			End Get
			Set(ByVal Value As String)
				myPlaten = Value
			End Set
		End Property
		Private myPlaten As String = ""

		''' <summary>
		''' ADFメモリ送信
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Adf() As String
			Get
				Return myAdf
			End Get
			Set(ByVal Value As String)
				myAdf = Value
			End Set
		End Property
		Private myAdf As String = ""

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CAmsSelect
			Dim myClone As New CAmsSelect

			With myClone
				' Plain assignment gives a full copy here because both members are immutable
				' strings.
				.Platen = Me.Platen
				.Adf = Me.Adf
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
		Public Function Equals(ByVal objInfo As CAmsSelect) As Boolean
			With objInfo
				' The comparison is ordinal and case-sensitive, so "On" and "on" count as
				' different. objInfo must not be Nothing, because the With block reads its members
				' directly.
				If Not Me.Platen.Equals(.Platen) Then Return False
				If Not Me.Adf.Equals(.Adf) Then Return False
				Return True
			End With
		End Function
#End Region

	End Class
End Namespace
