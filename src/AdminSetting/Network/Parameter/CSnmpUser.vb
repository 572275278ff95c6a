' Holds one SNMP user entry, serialized under the XML type name User, with every field kept as a
' string. The two enable flags are stored as the text CStr gives for a Boolean, and they are
' exposed as Booleans through IsEnableAuthPassword and IsEnablePrivacyPassword, which are left out
' of XML. Copy and Equals both cover the nine serialized fields. The two re-entry fields declared
' last are ignored by XML, Copy and Equals alike, so a copy starts with them empty.
Option Explicit On
Option Strict On
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
	<XmlType(TypeName:="User")> _
    Public Class CSnmpUser
#Region "Public property"
        Private myIndex As String
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

		Private myUserName As String
		Public Property UserName() As String
			Get
				Return myUserName
			End Get
			Set(ByVal Value As String)
				myUserName = Value
			End Set
		End Property

		Private myAuthPassword As String
		Public Property AuthPassword() As String
			Get
				Return myAuthPassword
			End Get
			Set(ByVal Value As String)
				myAuthPassword = Value
			End Set
		End Property

		Private myPrivacyPassword As String
		Public Property PrivacyPassword() As String
			Get
				Return myPrivacyPassword
			End Get
			Set(ByVal Value As String)
				myPrivacyPassword = Value
			End Set
		End Property

		Private myAccessType As String
		''' <summary>
		''' AccessType is not checked against these values; its setter stores any text.
		''' </summary>
		Public Const AccessType_ReadWrite As String = "ReadWrite"
		Public Const AccessType_ReadOnly As String = "ReadOnly"
		Public Const AccessType_Discovery As String = "Discovery"
		Public Property AccessType() As String
			Get
				Return myAccessType
			End Get
			Set(ByVal Value As String)
				myAccessType = Value
			End Set
		End Property

		Private myEnableAuthPassword As String
		Public Property EnableAuthPassword() As String
			Get
				Return myEnableAuthPassword
			End Get
			Set(ByVal Value As String)
				myEnableAuthPassword = Value
			End Set
		End Property

		Private myEnablePrivacyPassword As String
		Public Property EnablePrivacyPassword() As String
			Get
				Return myEnablePrivacyPassword
			End Get
			Set(ByVal Value As String)
				myEnablePrivacyPassword = Value
			End Set
		End Property

		Private myCurrentAuthPassword As String
		Public Property CurrentAuthPassword() As String
			Get
				Return myCurrentAuthPassword
			End Get
			Set(ByVal Value As String)
				myCurrentAuthPassword = Value
			End Set
		End Property

		Private myCurrentPrivacyPassword As String
		Public Property CurrentPrivacyPassword() As String
			Get
				Return myCurrentPrivacyPassword
			End Get
			Set(ByVal Value As String)
				myCurrentPrivacyPassword = Value
			End Set
		End Property

		''' <summary>
		''' Both enable flags start as the text "False" from CStr(False), which CBool reads back, so
		''' a new user reports both as disabled. Every other field starts empty rather than Nothing.
		''' </summary>
		Public Sub New()
			myIndex = String.Empty
			myUserName = String.Empty
			myAuthPassword = String.Empty
			myPrivacyPassword = String.Empty
			myAccessType  = String.Empty
			myEnableAuthPassword = CStr(False)
			myEnablePrivacyPassword = CStr(False)
			myCurrentAuthPassword = String.Empty
			myCurrentPrivacyPassword = String.Empty
		End Sub

		Public Function Copy() As CSnmpUser
			Dim objInfo As CSnmpUser = New CSnmpUser
			With objInfo
				.Index = Me.Index
				.UserName  = Me.UserName 
				.AuthPassword = Me.AuthPassword
				.PrivacyPassword = Me.PrivacyPassword
				.AccessType  = Me.AccessType 
				.EnableAuthPassword  = Me.EnableAuthPassword 
				.EnablePrivacyPassword  = Me.EnablePrivacyPassword 
				.CurrentAuthPassword = Me.CurrentAuthPassword
				.CurrentPrivacyPassword = Me.CurrentPrivacyPassword
			End With
			Return objInfo
		End Function

		''' <summary>
		''' Each serialized field is compared ordinally and case-sensitively, returning at the first
		''' mismatch. Flag text "False" and "false" therefore count as different, even though both
		''' read as False through the Boolean properties. A Nothing argument or field raises
		''' NullReferenceException.
		''' </summary>
		Public Function Equals(ByVal objInfo As CSnmpUser) As Boolean
			With objInfo
				If Me.Index.Equals(.Index) = False Then Return False
				If Me.UserName.Equals(.UserName) = False  Then Return False
				If Me.AuthPassword.Equals(.AuthPassword) = False Then Return False
				If Me.PrivacyPassword.Equals(.PrivacyPassword) = False Then Return False
				If Me.AccessType.Equals(.AccessType) = False Then Return False
				If Me.EnableAuthPassword.Equals(.EnableAuthPassword) = False Then Return False
				If Me.EnablePrivacyPassword.Equals(.EnablePrivacyPassword) = False Then Return False
				If Me.CurrentAuthPassword.Equals(.CurrentAuthPassword) = False Then Return False
				If Me.CurrentPrivacyPassword.Equals(.CurrentPrivacyPassword) = False Then Return False
			End With

			Return True
		End Function

<XmlIgnore()> _
Public Property IsEnableAuthPassword() As Boolean
	Get
		' CBool parses the stored text, so "True" and "False" in any letter case work. Text it
		' cannot parse, such as an empty string read from XML, raises InvalidCastException.
		Return CBool(myEnableAuthPassword)
	End Get
	Set(ByVal value As Boolean)
		myEnableAuthPassword = CStr(value)
	End Set
	End Property
<XmlIgnore()> _
Public Property IsEnablePrivacyPassword() As Boolean
	Get
		Return CBool(myEnablePrivacyPassword)
	End Get
	Set(ByVal value As Boolean)
		myEnablePrivacyPassword = CStr(value)
	End Set
End Property
#End Region

		''' <summary>
		''' Initialized inline so it is empty even before the constructor runs; excluded from XML
		''' and not carried over by Copy.
		''' </summary>
		Private myAuthPasswordRe As String = ""
		<XmlIgnore()> Public Property AuthPasswordRe() As String
			Get
				Return myAuthPasswordRe
			End Get
			Set(ByVal value As String)
				myAuthPasswordRe = value
			End Set
		End Property
		Private myPrivacyPasswordRe As String = ""
		<XmlIgnore()> Public Property PrivacyPasswordRe() As String
			Get
				Return myPrivacyPasswordRe
			End Get
			Set(ByVal value As String)
				myPrivacyPasswordRe = value
			End Set
		End Property
End Class
End Namespace
