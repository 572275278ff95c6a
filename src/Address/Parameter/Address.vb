' Holds address-parameter settings that XmlSerializer reads and writes under the type names given
' in each class's attribute. Each class keeps its scalar values as text, and Copy builds a
' separate instance field by field. The typed Equals overload compares fields in a fixed order and
' returns False at the first difference. Boolean views such as IsEnable, IsProxy, IsSsl and
' IsAutoInfo are XmlIgnore, so only the text form reaches the XML, and the view converts that text
' on every get and set. Nested objects are copied through their own Copy and compared through
' their own Equals, and SetDefault, where a class has it, restores the constructor's values.
Option Strict On

Imports System
Imports System.Xml.Serialization

Namespace Address.Parameter

	<Xml.Serialization.XmlTypeAttribute(TypeName:="UserTrackName")> _
	Public Class CUserTrackName

		Public Sub New()
			' Enable starts as an empty string rather than Nothing, so Equals can call
			' Enable.Equals on a fresh instance without a null reference.
			myEnable = ""
		End Sub

		''' <summary>
		''' Strings are immutable, so assigning Enable across is enough for the copy to change
		''' independently of this instance.
		''' </summary>
		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CUserTrackName
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CUserTrackName()

			' プロパティの設定
			With ret
				.Enable = Enable
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		''' <summary>
		''' Only Enable is compared, by ordinal case-sensitive string equality, so "On" and "on"
		''' differ; a Nothing argument or a Nothing Enable raises NullReferenceException.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CUserTrackName) As Boolean
			With objInfo
				If Me.Enable.Equals(.Enable) = False Then
					Return False
				End If

			End With

			Return True
		End Function

		Private myEnable As String
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal Value As String)
				myEnable = Value
			End Set
		End Property

	End Class

	<Xml.Serialization.XmlTypeAttribute(TypeName:="Vertical")> _
	Public Class CVertical

		''' <summary>
		''' These are the named Direction texts; the class itself never checks Direction against
		''' them.
		''' </summary>
		Public Const ComComVerticalDirectionTop As String = "Top"
		Public Const ComComVerticalDirectionBottom As String = "Bottom"

		Public Sub New()
			' Enable holds the text of a Boolean, "False" here, so IsEnable can parse it with
			' CBool.
			myEnable = CStr(False)
			myDirection = ""
			myValue = ""
		End Sub

		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CVertical
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CVertical()

			' プロパティの設定
			With ret
				.Enable = Enable
				.Direction = Direction
				.Value = Value
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		''' <summary>
		''' Enable is compared through IsEnable, so any two texts CBool reads as the same Boolean
		''' match, and text CBool cannot read raises InvalidCastException.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CVertical) As Boolean
			With objInfo
				If Me.IsEnable.Equals(.IsEnable) = False Then
					Return False
				ElseIf Me.Direction.Equals(.Direction) = False Then
					Return False
				ElseIf IsNumeric(Me.Value) And IsNumeric(.Value) Then
					If CDbl(Me.Value).ToString().Equals(CDbl(.Value).ToString()) = False Then
						Return False
					End If
				ElseIf Me.Value.Equals(.Value) = False Then
					Return False
				End If
			End With

			Return True
		End Function

		''' <summary>
		''' 初期値を設定します。(Freeの初期値(デバイスの初期値)を設定します)
		''' </summary>
		Public Sub SetDefault()
			' Resets to exactly the constructor's values, so a reused instance compares equal to a
			' new one.
			myEnable = CStr(False)
			myDirection = ""
			myValue = ""
		End Sub

		Private myEnable As String
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal Value As String)
				myEnable = Value
			End Set
		End Property
		''' <summary>
		''' Not serialized: reads and writes the same myEnable text as Enable through CBool and
		''' CStr, so setting True stores "True" in the XML form.
		''' </summary>
		<Xml.Serialization.XmlIgnore()> _
		Public Property IsEnable() As Boolean
			Get
				Return CBool(myEnable)
			End Get
			Set(ByVal Value As Boolean)
				myEnable = CStr(Value)
			End Set
		End Property
		Private myDirection As String
		Public Property Direction() As String
			Get
				Return myDirection
			End Get
			Set(ByVal Value As String)
				myDirection = Value
			End Set
		End Property
		Private myValue As String
		Public Property Value() As String
			Get
				Return myValue
			End Get
			Set(ByVal Value As String)
				myValue = Value
			End Set
		End Property

	End Class

	<Xml.Serialization.XmlTypeAttribute(TypeName:="Watermark")> _
	Public Class CWatermark

		Public Sub New()
			' Every string starts empty and PositionAdjust gets its own instance, so Copy and
			' Equals can call into it on a fresh object.
			myEnable = ""
			myType = ""
			myDensity = ""
			myPositionAdjust = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CPositionAdjust
		End Sub

		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWatermark
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWatermark()

			' プロパティの設定
			With ret
				.Enable = Enable
				.Type = Type
				.Density = Density
				' PositionAdjust goes through its own Copy, so the copy does not share the nested
				' object with this instance.
				.PositionAdjust = PositionAdjust.Copy()
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		''' <summary>
		''' The three strings are compared ordinally before PositionAdjust is handed to its own
		''' Equals; the first mismatch returns False.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWatermark) As Boolean
			With objInfo
				If Me.Enable.Equals(.Enable) = False Then
					Return False
				ElseIf Me.Type.Equals(.Type) = False Then
					Return False
				ElseIf Me.Density.Equals(.Density) = False Then
					Return False
				ElseIf Me.PositionAdjust.Equals(.PositionAdjust) = False Then
					Return False
				End If

			End With

			Return True
		End Function

		Private myEnable As String
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal Value As String)
				myEnable = Value
			End Set
		End Property
		Private myType As String
		Public Property Type() As String
			Get
				Return myType
			End Get
			Set(ByVal Value As String)
				myType = Value
			End Set
		End Property
		Private myDensity As String
		Public Property Density() As String
			Get
				Return myDensity
			End Get
			Set(ByVal Value As String)
				myDensity = Value
			End Set
		End Property
		Private myPositionAdjust As CPositionAdjust
		Public Property PositionAdjust() As CPositionAdjust
			Get
				Return myPositionAdjust
			End Get
			Set(ByVal Value As CPositionAdjust)
				myPositionAdjust = Value
			End Set
		End Property

	End Class

	<Xml.Serialization.XmlTypeAttribute(TypeName:="WebDavMode")> _
	Public Class CWebDavMode

		''' <summary>
		''' Proxy and Ssl each hold one of these texts; both pairs use the same spelling, so IsProxy
		''' and IsSsl treat the same text as on.
		''' </summary>
		Public Const WebDavProxy_ON As String = "On"
		Public Const WebDavProxy_OFF As String = "Off"
		Public Const WebDavSsl_ON As String = "On"
		Public Const WebDavSsl_OFF As String = "Off"

		Public Sub New()
			myUser = ""
			myPassword = ""
			myFolder = ""
			myAddress = ""
			' PortNo is text and starts at "80"; IsProxy and IsSsl go through their setters,
			' storing "Off" in both.
			myPortNo = "80"
			IsProxy = False
			IsSsl = False
		End Sub

		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWebDavMode
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWebDavMode()

			' プロパティの設定
			With ret
				.User = User
				.Password = Password
				.Folder = Folder
				.Address = Address
				.PortNo = PortNo
				' Proxy and Ssl are copied as raw text, so a value other than "On" or "Off"
				' survives the copy unchanged.
				.Proxy = Proxy
				.Ssl = Ssl
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		''' <summary>
		''' All seven fields, Password included, are compared as ordinal text. Proxy "Off" and an
		''' empty Proxy are therefore unequal, even though IsProxy reads both as False.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWebDavMode) As Boolean
			With objInfo
				If Me.User.Equals(.User) = False Then
					Return False
				ElseIf Me.Password.Equals(.Password) = False Then
					Return False
				ElseIf Me.Folder.Equals(.Folder) = False Then
					Return False
				ElseIf Me.Address.Equals(.Address) = False Then
					Return False
				ElseIf Me.PortNo.Equals(.PortNo) = False Then
					Return False
				ElseIf Me.Proxy.Equals(.Proxy) = False Then
					Return False
				ElseIf Me.Ssl.Equals(.Ssl) = False Then
					Return False
				End If

			End With

			Return True
		End Function

		''' <summary>
		''' 初期値を設定します。(Freeの初期値(デバイスの初期値)を設定します)
		''' </summary>
		Public Sub SetDefault()
			' Same values as the constructor, so after SetDefault the instance equals a new one
			' and yields the same key.
			myUser = ""
			myPassword = ""
			myFolder = ""
			myAddress = ""
			myPortNo = "80"
			IsProxy = False
			IsSsl = False
		End Sub

		Private myUser As String
		Public Property User() As String
			Get
				Return myUser
			End Get
			Set(ByVal Value As String)
				myUser = Value
			End Set
		End Property
		Private myPassword As String
		Public Property Password() As String
			Get
				Return myPassword
			End Get
			Set(ByVal Value As String)
				myPassword = Value
			End Set
		End Property
		Private myFolder As String
		Public Property Folder() As String
			Get
				Return myFolder
			End Get
			Set(ByVal Value As String)
				myFolder = Value
			End Set
		End Property
		Private myAddress As String
		Public Property Address() As String
			Get
				Return myAddress
			End Get
			Set(ByVal Value As String)
				myAddress = Value
			End Set
		End Property
		Private myPortNo As String
		Public Property PortNo() As String
			Get
				Return myPortNo
			End Get
			Set(ByVal Value As String)
				myPortNo = Value
			End Set
		End Property
		Private myProxy As String
		Public Property Proxy() As String
			Get
				Return myProxy
			End Get
			Set(ByVal Value As String)
				myProxy = Value
			End Set
		End Property
		<Xml.Serialization.XmlIgnore()> _
		Public Property IsProxy() As Boolean
			Get
				' Only the exact text "On" reads as True; "Off", an empty string, Nothing or any
				' other text reads as False.
				If myProxy = WebDavProxy_ON Then
					Return True
				End If
				Return False
			End Get
			Set(ByVal Value As Boolean)
				' The setter always writes one of the two constants, so after a set the text is
				' normalized to "On" or "Off".
				If Value = True Then
					myProxy = WebDavProxy_ON
				Else
					myProxy = WebDavProxy_OFF
				End If
			End Set
		End Property
		Private mySsl As String
		Public Property Ssl() As String
			Get
				Return mySsl
			End Get
			Set(ByVal Value As String)
				mySsl = Value
			End Set
		End Property
		<Xml.Serialization.XmlIgnore()> _
		Public Property IsSsl() As Boolean
			Get
				If mySsl = WebDavSsl_ON Then
					Return True
				End If
				Return False
			End Get
			Set(ByVal Value As Boolean)
				If Value = True Then
					mySsl = WebDavSsl_ON
				Else
					mySsl = WebDavSsl_OFF
				End If
			End Set
		End Property

		''' <summary>
		''' キーとして利用する文字列を生成して返します。
		''' </summary>
		Public Function GetKeyString() As String
			' Appends the seven fields in the same order Equals compares them, each followed by
			' CRLF, so instances that pass Equals give the same key. For example, the defaults
			' yield four bare CRLFs, then "80", "Off" and "Off", each with its own CRLF.
			Dim retBuf As New System.Text.StringBuilder

			retBuf.Append(myUser)
			retBuf.Append(vbCrLf)
			retBuf.Append(myPassword)
			retBuf.Append(vbCrLf)
			retBuf.Append(myFolder)
			retBuf.Append(vbCrLf)
			retBuf.Append(myAddress)
			retBuf.Append(vbCrLf)
			retBuf.Append(myPortNo)
			retBuf.Append(vbCrLf)
			retBuf.Append(myProxy)
			retBuf.Append(vbCrLf)
			retBuf.Append(mySsl)
			retBuf.Append(vbCrLf)

			GetKeyString = retBuf.ToString()
		End Function

	End Class

	<Xml.Serialization.XmlTypeAttribute(TypeName:="WithPrint")> _
	Public Class CWithPrint

		Public Const ComOnOffEnabledOff As String = "Off"
		Public Const ComOnOffEnabledOn As String = "On"

		Public Sub New()
			' Enable starts as "Off", so IsEnable reads False on a new instance.
			myEnable = CWithPrint.ComOnOffEnabledOff
		End Sub

		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWithPrint
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWithPrint()

			' プロパティの設定
			With ret
				.Enable = Enable
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CWithPrint) As Boolean
			With objInfo
				If Me.Enable.Equals(.Enable) = False Then
					Return False
				End If

			End With

			Return True
		End Function

		''' <summary>
		''' 初期値を設定します。(Freeの初期値(デバイスの初期値)を設定します)
		''' </summary>
		Public Sub SetDefault()
			myEnable = CWithPrint.ComOnOffEnabledOff
		End Sub

		Private myEnable As String
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal Value As String)
				myEnable = Value
			End Set
		End Property

		<Xml.Serialization.XmlIgnore()> _
		Public Property IsEnable() As Boolean
			Get
				' Only exact "On" is True; any other text, including one outside the two
				' constants, reads False.
				If myEnable = CWithPrint.ComOnOffEnabledOn Then
					Return True
				End If
				Return False
			End Get
			Set(ByVal Value As Boolean)
				If Value = True Then
					myEnable = CWithPrint.ComOnOffEnabledOn
				Else
					myEnable = CWithPrint.ComOnOffEnabledOff
				End If
			End Set
		End Property


	End Class

	<Xml.Serialization.XmlTypeAttribute(TypeName:="XYZoom")> _
	Public Class CXYZoom

		Public Sub New()
			' Both factors start as the text "1", and SetDefault restores the same pair.
			myX = "1"
			myY = "1"
		End Sub

		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CXYZoom
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CXYZoom()

			' プロパティの設定
			With ret
				.X = X
				.Y = Y
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		''' <summary>
		''' X and Y are compared as raw text, unlike CVertical.Value, so "1" and "1.0" are unequal
		''' here.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CXYZoom) As Boolean
			With objInfo
				If Me.X.Equals(.X) = False Then
					Return False
				ElseIf Me.Y.Equals(.Y) = False Then
					Return False
				End If

			End With

			Return True
		End Function

		''' <summary>
		''' 初期値を設定します。(Freeの初期値(デバイスの初期値)を設定します)
		''' </summary>
		Public Sub SetDefault()
			myX = "1"
			myY = "1"
		End Sub

		Private myX As String
		Public Property X() As String
			Get
				Return myX
			End Get
			Set(ByVal Value As String)
				myX = Value
			End Set
		End Property
		Private myY As String
		Public Property Y() As String
			Get
				Return myY
			End Get
			Set(ByVal Value As String)
				myY = Value
			End Set
		End Property

	End Class

	<Xml.Serialization.XmlTypeAttribute(TypeName:="Zoom")> _
	Public Class CZoom

		Public Sub New()
			myMagType = ""
			' AutoInfo holds Boolean text for IsAutoInfo to parse, and XYZoom gets its own
			' instance so Copy, Equals and SetDefault can call into it.
			myAutoInfo = CStr(False)
			myXYZoom = New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CXYZoom()
		End Sub

		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CZoom
			' インスタンス生成
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CZoom()

			' プロパティの設定
			With ret
				.MagType = MagType
				.AutoInfo = AutoInfo
				' XYZoom is copied through its own Copy rather than shared.
				.XYZoom = XYZoom.Copy()
			End With

			' 戻り値の設定
			Copy = ret
		End Function

		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter.CZoom) As Boolean
			With objInfo
				' MagType and AutoInfo are compared as text, so "False" and "false" differ here;
				' XYZoom is then compared by its own Equals.
				If Me.MagType.Equals(.MagType) = False Then
					Return False
				ElseIf Me.AutoInfo.Equals(.AutoInfo) = False Then
					Return False
				ElseIf Me.XYZoom.Equals(.XYZoom) = False Then
					Return False
				End If

			End With

			Return True
		End Function

		''' <summary>
		''' 初期値を設定します。(Freeの初期値(デバイスの初期値)を設定します)
		''' </summary>
		Public Sub SetDefault()
			myMagType = ""
			myAutoInfo = CStr(False)
			' The existing XYZoom is reset in place rather than replaced, so any other holder of
			' that reference sees the reset too.
			myXYZoom.SetDefault()
		End Sub

		Private myMagType As String
		Public Property MagType() As String
			Get
				Return myMagType
			End Get
			Set(ByVal Value As String)
				myMagType = Value
			End Set
		End Property
		Private myAutoInfo As String
		''' <summary>
		''' Serialized under the element name "Auto" instead of the property name.
		''' </summary>
		<Xml.Serialization.XmlElement(ElementName:="Auto")> _
		Public Property AutoInfo() As String
			Get
				Return myAutoInfo
			End Get
			Set(ByVal Value As String)
				myAutoInfo = Value
			End Set
		End Property
		Private myXYZoom As CXYZoom
		Public Property XYZoom() As CXYZoom
			Get
				Return myXYZoom
			End Get
			Set(ByVal Value As CXYZoom)
				myXYZoom = Value
			End Set
		End Property

		''' <summary>
		''' Not serialized: parses myAutoInfo with CBool on get, so text that is not a Boolean
		''' raises InvalidCastException.
		''' </summary>
		<Xml.Serialization.XmlIgnore()> _
		Public Property IsAutoInfo() As Boolean
			Get
				Return CBool(myAutoInfo)
			End Get
			Set(ByVal Value As Boolean)
				myAutoInfo = CStr(Value)
			End Set
		End Property

	End Class

End Namespace
