' Holds two text values, for temporary boxes one and two, and both are empty by default. Copy
' duplicates them into a new instance. Equals compares them with case-sensitive String.Equals,
' starting with Tray1.
Namespace AdminSetting.Permanent.Parameter

	Public Class CBinSetting

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' テンポラリーボックス１
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Tray1() As String
			Get
				Return myTray1
			End Get
			Set(ByVal Value As String)
				myTray1 = Value
			End Set
		End Property
		Private myTray1 As String = ""

		''' <summary>
		''' テンポラリーボックス2
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Tray2() As String
			Get
				Return myTray2
			End Get
			Set(ByVal Value As String)
				myTray2 = Value
			End Set
		End Property
		Private myTray2 As String = ""

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CBinSetting
			Dim myClone As New CBinSetting

			With myClone
				.Tray1 = Me.Tray1
				.Tray2 = Me.Tray2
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
		Public Function Equals(ByVal objInfo As CBinSetting) As Boolean
			With objInfo
				' objInfo must be set, and Me.Tray1 must not be Nothing because Equals is called
				' on it. A Nothing on the other side simply yields False.
				If Not Me.Tray1.Equals(.Tray1) Then Return False
				If Not Me.Tray2.Equals(.Tray2) Then Return False
				Return True
			End With
		End Function
#End Region

	End Class
End Namespace
