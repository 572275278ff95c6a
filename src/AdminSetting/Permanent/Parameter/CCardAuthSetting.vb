Namespace AdminSetting.Permanent.Parameter

	''' <summary>
	''' カード認証設定
	''' </summary>
	Public Class CCardAuthSetting

#Region "定数宣言"
		''' <summary>
		''' 非接触IC カードタイプを表す定数.
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeFelica As String = "Felica"
		''' <summary>
		''' 非接触IC カードタイプを表す定数.
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeMifare As String = "Mifare"
		''' <summary>
		''' 接触IC カードタイプを表す定数.
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeHID As String = "Hid"
		''' <summary>
		''' 非接触IC カードタイプを表す定数. * (ある場合はそれがカード認証設定のカード種類に紐づいているはず)
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeMifarePid As String = "MifarePid"
		''' <summary>
		''' 接触IC カードタイプを表す定数. * (ある場合はそれがカード認証設定のカード種類に紐づいているはず)
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeLegicPid As String = "LegicPid"
		''' <summary>
		''' 接触IC カードタイプを表す定数.  * (ある場合はそれがカード認証設定のカード種類に紐づいているはず)
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeSsfc As String = "Ssfc"
		''' <summary>
		''' FCF  * (ある場合はそれがカード認証設定のカード種類に紐づいているはず)
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeFcfGeneral As String = "FcfGeneral"
		''' <summary>
		''' FCF * (ある場合はそれがカード認証設定のカード種類に紐づいているはず)
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeFcfCampus As String = "FcfCampus"

		''' <summary>
		'''  ある場合はそれがカード認証設定のカード種類に紐づいているはず
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeHidIClass As String = "HidIClass"
		''' <summary>
		''' ある場合はそれがカード認証設定のカード種類に紐づいているはず
		''' </summary>
		''' <remarks></remarks>
		Public Const CardTypeFelicaPrivate As String = "FelicaPrivate"
#End Region

#Region "ﾌﾟﾛﾊﾟﾃｨ"

		''' <summary>
		'''  Contains one of the following value: [Blank/NotUse/Select]
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property CardActionSetting() As String
			Get
				Return myCardActionSetting
			End Get
			Set(ByVal Value As String)
				myCardActionSetting = Value
			End Set
		End Property
		Private myCardActionSetting As String = ""

		''' <summary>
		'''  Contains one of the following value: [Blank/Fcf/Mifare/Felica/Hid/Legic/MifarePid/LegicPid/SsfcGeneral/SsfcCampus]
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property CardType() As String
			Get
				Return myCardType
			End Get
			Set(ByVal Value As String)
				myCardType = Value
			End Set
		End Property
		''' <summary>
		''' The Is* properties below match CardType against the CardType* constants. Only the exact
		''' constant text counts: for example, "Fcf" makes neither IsFcfGeneral nor IsFcfCampus
		''' True.
		''' </summary>
		Private myCardType As String = ""

		''' <summary>
		'''  Contains one of the following value: [Blank/Fcf/Mifare/Felica/Hid/Legic/MifarePid/LegicPid/SsfcGeneral/SsfcCampus]
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property CardType2() As String
			Get
				Return myCardType2
			End Get
			Set(ByVal Value As String)
				myCardType2 = Value
			End Set
		End Property
		''' <summary>
		''' CardType2 is an optional second card type. Empty means none, which CanUseCardType2
		''' reports as False.
		''' </summary>
		Private myCardType2 As String = ""

		''' <summary>
		''' カード属性設定 * (ある場合はそれがカード認証設定のカード種類に紐づいているはず)
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property CardAuthAttributeSetting() As CCardAuthAttributeSetting
			Get
				Return myCardAuthAttributeSetting
			End Get
			Set(ByVal Value As CCardAuthAttributeSetting)
				myCardAuthAttributeSetting = Value
			End Set
		End Property
		''' <summary>
		''' Created at construction so Copy and Equals can call through it. It holds attributes for
		''' every card kind regardless of CardType.
		''' </summary>
		Private myCardAuthAttributeSetting As New CCardAuthAttributeSetting()

#End Region

#Region "Copy() 複製します。"
		''' <summary>
		''' このオブジェクトを複製します。
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function Copy() As CCardAuthSetting
			Dim myClone As New CCardAuthSetting

			With myClone
				.CardActionSetting = Me.CardActionSetting
				.CardType = Me.CardType
				.CardType2 = Me.CardType2
				' The attribute settings go through their own Copy. The three strings are assigned
				' directly.
				.CardAuthAttributeSetting = Me.CardAuthAttributeSetting.Copy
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
		Public Function Equals(ByVal objInfo As CCardAuthSetting) As Boolean
			With objInfo
				' All four properties must be non-Nothing on both objects. CardType and CardType2
				' are compared separately, so swapping their values makes the objects unequal.
				If Not Me.CardActionSetting.Equals(.CardActionSetting) Then Return False
				If Not Me.CardType.Equals(.CardType) Then Return False
				If Not Me.CardType2.Equals(.CardType2) Then Return False
				If Not Me.CardAuthAttributeSetting.Equals(.CardAuthAttributeSetting) Then Return False
				Return True
			End With
		End Function
#End Region

		''' <summary>
		'''  該当カードタイプが HID かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsHid() As Boolean
			Get
				' Nothing or empty returns False before any comparison, so a fresh object with
				' CardType "" reports no card type. The match is ordinal and covers the whole
				' string: "HidIClass" does not count as "Hid", and "hid" does not match.
				If (myCardType Is Nothing) OrElse (myCardType.Length = 0) Then
					Return False
				ElseIf CardTypeHID.Equals(myCardType) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		'''  該当カードタイプが HidIClass かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsHidIClass() As Boolean
			Get
				' Same pattern as IsHid, matched against "HidIClass". A CardType of "Hid" gives
				' False here.
				If (myCardType Is Nothing) OrElse (myCardType.Length = 0) Then
					Return False
				ElseIf CardTypeHidIClass.Equals(myCardType) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' 該当カードタイプが MifarePid かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsMifarePid() As Boolean
			Get
				' "MifarePid" must match in full. Plain "Mifare" gives False.
				If (myCardType Is Nothing) OrElse (myCardType.Length = 0) Then
					Return False
				ElseIf CardTypeMifarePid.Equals(myCardType) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		'''  該当カードタイプが LegicPid かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsLegicPid() As Boolean
			Get
				' Only "LegicPid" matches. Other text, including "Legic", gives False.
				If (myCardType Is Nothing) OrElse (myCardType.Length = 0) Then
					Return False
				ElseIf CardTypeLegicPid.Equals(myCardType) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		'''  該当カードタイプが Ssfc かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsSsfc() As Boolean
			Get
				' Only "Ssfc" matches. Longer values such as "SsfcGeneral" give False because the
				' whole string is compared.
				If (myCardType Is Nothing) OrElse (myCardType.Length = 0) Then
					Return False
				ElseIf CardTypeSsfc.Equals(myCardType) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		'''  該当カードタイプが Fcf かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsFcfGeneral() As Boolean
			Get
				' Only "FcfGeneral" matches. "Fcf" alone gives False.
				If (myCardType Is Nothing) OrElse (myCardType.Length = 0) Then
					Return False
				ElseIf CardTypeFcfGeneral.Equals(myCardType) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		'''  該当カードタイプが Fcf_Campus かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsFcfCampus() As Boolean
			Get
				' Only "FcfCampus" matches, in exact case.
				If (myCardType Is Nothing) OrElse (myCardType.Length = 0) Then
					Return False
				ElseIf CardTypeFcfCampus.Equals(myCardType) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		'''  自己の CardType2 を使用可能かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property CanUseCardType2() As Boolean
			Get
				' True for any non-empty text, even text matching none of the constants. It does
				' not check which type is set, and whitespace-only " " also counts as usable.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				Else
					Return True
				End If
			End Get
		End Property

		''' <summary>
		'''  該当カードタイプが FelicaPrivate かどうか
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsFelicaPrivate() As Boolean
			Get
				' Only "FelicaPrivate" matches. "Felica" gives False.
				If (myCardType Is Nothing) OrElse (myCardType.Length = 0) Then
					Return False
				ElseIf CardTypeFelicaPrivate.Equals(myCardType) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が Felica かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsFelica2() As Boolean
			Get
				' Checks CardType2, not CardType. Only "Felica" matches, so "FelicaPrivate" gives
				' False.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeFelica.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が Mifare かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsMifare2() As Boolean
			Get
				' Only "Mifare" in CardType2 matches. "MifarePid" gives False.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeMifare.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が Hid かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsHid2() As Boolean
			Get
				' Only "Hid" in CardType2 matches. "HidIClass" gives False.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeHID.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が HidIClass かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsHidIClass2() As Boolean
			Get
				' Only the exact text "HidIClass" in CardType2 matches.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeHidIClass.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が MifarePid かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsMifarePid2() As Boolean
			Get
				' Only the exact text "MifarePid" in CardType2 matches. "Mifare" gives False.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeMifarePid.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が LegicPid かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsLegicPid2() As Boolean
			Get
				' Only the exact text "LegicPid" in CardType2 matches.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeLegicPid.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が Ssfc かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsSsfc2() As Boolean
			Get
				' Only the exact text "Ssfc" in CardType2 matches.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeSsfc.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が Fcf かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsFcfGeneral2() As Boolean
			Get
				' Only "FcfGeneral" in CardType2 matches. "Fcf" gives False.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeFcfGeneral.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が Fcf_Campus かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsFcfCampus2() As Boolean
			Get
				' Only "FcfCampus" in CardType2 matches, in exact case.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeFcfCampus.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' CardType2 が FelicaPrivate かどうか.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public ReadOnly Property IsFelicaPrivate2() As Boolean
			Get
				' Only "FelicaPrivate" in CardType2 matches. "Felica" gives False.
				If (myCardType2 Is Nothing) OrElse (myCardType2.Length = 0) Then
					Return False
				ElseIf CardTypeFelicaPrivate.Equals(myCardType2) Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property

	End Class
End Namespace
