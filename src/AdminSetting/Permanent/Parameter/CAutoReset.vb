' Groups four auto-reset settings, for copy, scan, fax and box, and each is a CReset created at
' construction. Copy asks each CReset for its own Copy. Equals delegates to each CReset's Equals
' in the same order, so both operations depend on those CReset members.
Namespace AdminSetting.Permanent.Parameter

	''' <summary>
	''' 自動リセット　クラス
	''' </summary>
	Public Class CAutoReset

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		''' コピー
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property CopyInfo() As CReset
			Get
				Return myCopy
			End Get
			Set(ByVal Value As CReset)
				myCopy = Value
			End Set
		End Property
		''' <summary>
		''' Each field starts with its own New CReset, so none of the four properties is Nothing on
		''' a fresh instance and Copy and Equals can call into them at once. A setter given Nothing
		''' would make those calls throw.
		''' </summary>
		Private myCopy As New CReset

		''' <summary>
		''' スキャン
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Scan() As CReset
			Get
				Return myScan
			End Get
			Set(ByVal Value As CReset)
				myScan = Value
			End Set
		End Property
		Private myScan As New CReset

		''' <summary>
		''' FAX
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Fax() As CReset
			Get
				Return myFax
			End Get
			Set(ByVal Value As CReset)
				myFax = Value
			End Set
		End Property
		Private myFax As New CReset

		''' <summary>
		''' ボックス　
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property Box() As CReset
			Get
				Return myBox
			End Get
			Set(ByVal Value As CReset)
				myBox = Value
			End Set
		End Property
		Private myBox As New CReset

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CAutoReset
			Dim myClone As New CAutoReset

			With myClone
				' CopyInfo is the property that holds the copy setting. The Copy called on it here
				' is the CReset method, not this class's Copy.
				.CopyInfo = Me.CopyInfo.Copy
				.Scan = Me.Scan.Copy
				.Fax = Me.Fax.Copy
				.Box = Me.Box.Copy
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
		Public Function Equals(ByVal objInfo As CAutoReset) As Boolean
			With objInfo
				' The checks stop at the first group that differs, so later groups are not
				' compared once a mismatch is found.
				If Not Me.CopyInfo.Equals(.CopyInfo) Then Return False
				If Not Me.Scan.Equals(.Scan) Then Return False
				If Not Me.Fax.Equals(.Fax) Then Return False
				If Not Me.Box.Equals(.Box) Then Return False
				Return True
			End With
		End Function
#End Region

	End Class
End Namespace
