' Stores three text settings for automatic erasing: an enable flag, a type and a density. Copy
' transfers all three to a new instance. Equals compares them one by one and returns False at the
' first difference.
Namespace AdminSetting.Permanent.Parameter

	''' <summary>
	''' 自動消去
	''' </summary>
	Public Class CAutoErase

#Region "ｺﾝｽﾄﾗｸﾀ"
		''' <summary>
		''' コンストラクタ
		''' </summary>
		Public Sub New()
		End Sub
#End Region

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' 自動消去有無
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
		''' Enable starts as the literal "False", the same text that Boolean.FalseString gives,
		''' while the other two start empty. A fresh instance therefore equals any other fresh
		''' instance.
		''' </summary>
		Private myEnable As String = "False"

		''' <summary>
		''' 消去種類
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Type() As String
			Get
				Return myType
			End Get
			Set(ByVal Value As String)
				myType = Value
			End Set
		End Property
		Private myType As String = ""

		''' <summary>
		''' 消去濃度
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Density() As String
			Get
				Return myDensity
			End Get
			Set(ByVal Value As String)
				myDensity = Value
			End Set
		End Property
		Private myDensity As String = ""

#End Region

#Region "Copy() 複製します()"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CAutoErase
			Dim myClone As New CAutoErase

			With myClone
				' The unqualified names resolve to this instance's properties, not the clone's,
				' because With applies only to members written with a leading dot.
				.Enable = Enable
				.Type = Type
				.Density = Density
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
		Public Function Equals(ByVal objInfo As CAutoErase) As Boolean
			With objInfo
				' The comparison is case-sensitive, so "False" and "false" are treated as
				' different values.
				If Not Me.Enable.Equals(.Enable) Then Return False
				If Not Me.Type.Equals(.Type) Then Return False
				If Not Me.Density.Equals(.Density) Then Return False
				Return True
			End With
		End Function
#End Region

	End Class
End Namespace
