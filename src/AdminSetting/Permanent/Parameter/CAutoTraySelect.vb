' Holds the automatic tray switch flag, a per-tray settings object and a tray priority collection.
' Copy takes the flag text as it is and gets the other two through their own Copy methods. Equals
' checks the flag, the per-tray settings and the priority list, in that order.
Namespace AdminSetting.Permanent.Parameter

	Public Class CAutoTraySelect

#Region "ｺﾝｽﾄﾗｸﾀ"

		Public Sub New()
		End Sub

#End Region

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' 自動切替有無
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
		''' Boolean.FalseString is "False", so the flag text matches what CStr(False) produces and
		''' what CBool can read back.
		''' </summary>
		Private myEnable As String = Boolean.FalseString

		''' <summary>
		''' 各トレイ
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property EachTray() As CEachTray
			Get
				Return myEachTray
			End Get
			Set(ByVal Value As CEachTray)
				myEachTray = Value
			End Set
		End Property
		Private myEachTray As New CEachTray

		''' <summary>
		''' トレイ優先順位設定
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property PriorityTrayList() As CPriorityTrayCollection
			Get
				Return myPriorityTrayList
			End Get
			Set(ByVal Value As CPriorityTrayCollection)
				myPriorityTrayList = Value
			End Set
		End Property
		Private myPriorityTrayList As New CPriorityTrayCollection

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CAutoTraySelect
			Dim myClone As New CAutoTraySelect

			With myClone
				.Enable = Me.Enable
				' EachTray.Copy is written without parentheses and PriorityTrayList.Copy() with
				' them, but in Visual Basic both forms call the method.
				.EachTray = Me.EachTray.Copy
				.PriorityTrayList = Me.PriorityTrayList.Copy()
			End With
			Return myClone
		End Function
#End Region

#Region "Equals() 比較します"
		''' <summary>
		''' 内容などが等しいかどうかを比較します。
		''' </summary>
		''' <param name="objInfo">比較対称</param>
		''' <returns>比較結果</returns>
		''' <remarks></remarks>
		Public Function Equals(ByVal objInfo As CAutoTraySelect) As Boolean
			With objInfo
				If Not Me.Enable.Equals(.Enable) Then Return False
				If Not Me.EachTray.Equals(.EachTray) Then Return False
				' Collection equality comes from CPriorityTrayCollection.Equals, so that class
				' decides what counts as a matching list, including any role of order.
				If Not Me.PriorityTrayList.Equals(.PriorityTrayList) Then Return False
				Return True
			End With
		End Function
#End Region

	End Class
End Namespace
