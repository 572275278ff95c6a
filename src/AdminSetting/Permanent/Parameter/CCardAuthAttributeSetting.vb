' Bundles the attribute settings for each card type, with one object each for Ssfc, LegicPid,
' MifarePid, HidIClass and FelicaPrivate. Every field is created at construction, so a new
' instance already has five sub-objects to copy and compare. Copy fills a new instance with the
' result of each sub-object's own Copy. Equals calls each sub-object's Equals in the same fixed
' order, so adding a card type means changing the field, Copy and Equals together.
Namespace AdminSetting.Permanent.Parameter

	''' <summary>
	''' カード属性設定
	''' </summary>
	Public Class CCardAuthAttributeSetting

#Region "ﾌﾟﾛﾊﾟﾃｨ"
		''' <summary>
		''' カード属性設定 * (ある場合はそれがカード認証設定のカード種類に紐づいているはず)
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Ssfc() As CSsfc
			Get
				Return mySsfc
			End Get
			Set(ByVal Value As CSsfc)
				mySsfc = Value
			End Set
		End Property
		''' <summary>
		''' The object is created up front so the property is not Nothing until a caller assigns it.
		''' Copy and Equals both call straight into it.
		''' </summary>
		Private mySsfc As New CSsfc()

		''' <summary>
		''' カード属性設定 * (ある場合はそれがカード認証設定のカード種類に紐づいているはず)
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property LegicPid() As CLegicPid
			Get
				Return myLegicPid
			End Get
			Set(ByVal Value As CLegicPid)
				myLegicPid = Value
			End Set
		End Property
		Private myLegicPid As New CLegicPid()

		''' <summary>
		'''  設定
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property MifarePid() As CMifarePid
			Get
				Return myMifarePid
			End Get
			Set(ByVal Value As CMifarePid)
				myMifarePid = Value
			End Set
		End Property
		Private myMifarePid As New CMifarePid()

		''' <summary>
		'''  設定
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property HidIClass() As CHidIClass
			Get
				Return myHidIClass
			End Get
			Set(ByVal Value As CHidIClass)
				myHidIClass = Value
			End Set
		End Property
		Private myHidIClass As New CHidIClass()

		''' <summary>
		'''  設定
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property FelicaPrivate() As CFelicaPrivate
			Get
				Return myFelicaPrivate
			End Get
			Set(ByVal Value As CFelicaPrivate)
				myFelicaPrivate = Value
			End Set
		End Property
		Private myFelicaPrivate As New CFelicaPrivate()

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CCardAuthAttributeSetting
			Dim myClone As New CCardAuthAttributeSetting

			With myClone
				' The clone's constructor already makes five empty sub-objects, and these
				' assignments replace them with copies of this instance's values.
				.Ssfc = Me.Ssfc.Copy
				.LegicPid = Me.LegicPid.Copy
				.MifarePid = Me.MifarePid.Copy
				.HidIClass = Me.HidIClass.Copy
				.FelicaPrivate = Me.FelicaPrivate.Copy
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
		Public Function Equals(ByVal objInfo As CCardAuthAttributeSetting) As Boolean
			With objInfo
				' The comparison runs through Ssfc, LegicPid, MifarePid, HidIClass and
				' FelicaPrivate, and returns False at the first sub-object that reports a
				' difference. objInfo and each of its sub-objects are read directly.
				If Not Me.Ssfc.Equals(.Ssfc) Then Return False
				If Not Me.LegicPid.Equals(.LegicPid) Then Return False
				If Not Me.MifarePid.Equals(.MifarePid) Then Return False
				If Not Me.HidIClass.Equals(.HidIClass) Then Return False
				If Not Me.FelicaPrivate.Equals(.FelicaPrivate) Then Return False
				Return True
			End With
		End Function
#End Region

	End Class
End Namespace
