' Holds one year and month, both as text, together with the working-day settings collection for
' that month. Copy builds a new instance whose collection comes from the collection's own Copy.
' Equals compares Year, Month and then the collection, and returns False at the first mismatch.
Namespace AdminSetting.Permanent

	Public Class CWorkingDaySetting


#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' 年
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Year() As String
			Get
				Return myYear
			End Get
			Set(ByVal value As String)
				Me.myYear = value
			End Set
		End Property
		''' <summary>
		''' Year and Month start as empty strings rather than Nothing, so Equals can call
		''' String.Equals on them in a freshly created instance.
		''' </summary>
		Private myYear As String = ""

		''' <summary>
		''' 月
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Month() As String
			Get
				Return myMonth
			End Get
			Set(ByVal value As String)
				Me.myMonth = value
			End Set
		End Property
		Private myMonth As String = ""

		''' <summary>
		''' 稼動日設定情報
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property WorkingDaySettingList() As Parameter.CWorkingDaySettingCollection
			Get
				Return myWorkingDaySettingList
			End Get
			Set(ByVal value As Parameter.CWorkingDaySettingCollection)
				Me.myWorkingDaySettingList = value
			End Set
		End Property
		Private myWorkingDaySettingList As New Parameter.CWorkingDaySettingCollection()

#End Region

#Region "コンストラクタ"

		''' <summary>
		''' コンストラクタ
		''' </summary>
		''' <remarks></remarks>
		Public Sub New()
		End Sub

#End Region

		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CWorkingDaySetting
			Dim myClone As New CWorkingDaySetting

			With myClone
				.Year = Me.Year
				.Month = Me.Month
				' The list goes through the collection's own Copy instead of being assigned
				' directly. The two strings can simply be assigned because .NET strings are
				' immutable.
				.WorkingDaySettingList = Me.WorkingDaySettingList.Copy()

			End With
			Return myClone
		End Function


		Public Function Equals(ByVal objInfo As CWorkingDaySetting) As Boolean
			With objInfo
				' String.Equals is ordinal and case-sensitive, so "5" and "05" differ. objInfo
				' must not be Nothing, and neither may Me.Year. A Nothing on the objInfo side only
				' yields False.
				If Not Me.Year.Equals(.Year) Then Return False
				If Not Me.Month.Equals(.Month) Then Return False
				If Not Me.WorkingDaySettingList.Equals(.WorkingDaySettingList) Then Return False

				Return True
			End With

		End Function

	End Class
End Namespace
