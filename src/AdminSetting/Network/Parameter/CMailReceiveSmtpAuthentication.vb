' Holds the receive-side SMTP authentication settings as XML-serializable objects: a mode string,
' four per-mechanism On/Off switches, and a list of user entries. State is kept as strings so
' XmlSerializer writes plain text, while XmlIgnore-marked Boolean properties convert to and from
' that text for code. Copy on each class builds a new object and calls Copy on every nested
' object, so the result shares no mutable object with its source. Equals walks the same tree field
' by field and stops at the first difference. IsSetPassword reads down into the entry list to
' report whether any entry has its password flag on.
Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' Root of this settings tree. A new instance is in mode "Off", has all four mechanisms
    ''' switched "On" and has an empty entry list. AuthenticationType is free text, and its setter
    ''' does not limit it to the two constants.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Authentication")> _
    Public Class CMailReceiveSmtpAuthentication
        ''' <summary>
        ''' Defaults to the constant declared below, so a fresh instance reads "Off".
        ''' </summary>
        Private myAuthenticationType As String = AuthenticationType_Off
        Public Const AuthenticationType_Off As String = "Off"
        Public Const AuthenticationType_SmtpAuthentication As String = "SmtpAuthentication"
        ''' <summary>
        ''' Both nested objects are created eagerly because Copy and Equals call into them without a
        ''' Nothing check, so they must stay set.
        ''' </summary>
        Private myAuthenticationMethod As CMailReceiveSmtpAuthenticationMethod = New CMailReceiveSmtpAuthenticationMethod
        Private mySmtpAuthSettingList As CMailReceiveSmtpAuthSettingList = New CMailReceiveSmtpAuthSettingList
        Property AuthenticationType() As String
            Get
                Return myAuthenticationType
            End Get
            Set(ByVal value As String)
                myAuthenticationType = value
            End Set
        End Property
        Property AuthenticationMethod() As CMailReceiveSmtpAuthenticationMethod
            Get
                Return myAuthenticationMethod
            End Get
            Set(ByVal value As CMailReceiveSmtpAuthenticationMethod)
                myAuthenticationMethod = value
            End Set
        End Property
        Property SmtpAuthSettingList() As CMailReceiveSmtpAuthSettingList
            Get
                Return mySmtpAuthSettingList
            End Get
            Set(ByVal value As CMailReceiveSmtpAuthSettingList)
                mySmtpAuthSettingList = value
            End Set
        End Property


        Public Sub New()
        End Sub

        ''' <summary>
        ''' AuthenticationType is an immutable string, so plain assignment is enough. The two nested
        ''' objects go through their own Copy, so later edits to the copy cannot reach this
        ''' instance.
        ''' </summary>
        Public Function Copy() As CMailReceiveSmtpAuthentication
            Dim ret As New CMailReceiveSmtpAuthentication
            With ret
                .AuthenticationType = Me.AuthenticationType
                .AuthenticationMethod = Me.AuthenticationMethod.Copy
                .SmtpAuthSettingList = Me.SmtpAuthSettingList.Copy
            End With
            Return ret

        End Function

        ''' <summary>
        ''' This is an overload, not an override of Object.Equals, so collections and Object-typed
        ''' comparisons still compare by reference. String.Equals is ordinal and case-sensitive, so
        ''' "off" and "Off" differ. objInfo must not be Nothing, because the With block dereferences
        ''' it at once.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpAuthentication) As Boolean
            With objInfo
                If Me.AuthenticationType.Equals(.AuthenticationType) = False Then Return False
                If Me.AuthenticationMethod.Equals(.AuthenticationMethod) = False Then Return False
                If Me.SmtpAuthSettingList.Equals(.SmtpAuthSettingList) = False Then Return False
            End With
            Return True

        End Function

        'PAのPasswordを設定済みかどうかを調べる関数
        Public Function IsSetPassword() As Boolean
            ' Scans the entries in list order and stops at the first whose IsPasswordEnable is
            ' True. For example, entries with PasswordEnable "False" then "True" return True on
            ' the second entry, and an empty list returns False. Entry text that does not convert
            ' to Boolean makes IsPasswordEnable throw InvalidCastException.
            Dim list As CMailReceiveSmtpAuthSetting
            For Each list In SmtpAuthSettingList
                If list.IsPasswordEnable = True Then
                    Return True ' 一個でも設定されていればTrue
                End If
            Next
            Return False
        End Function
    End Class

    ''' <summary>
    ''' Four mechanism switches, each stored as "On" or "Off" text for XML and each "On" by default.
    ''' The string properties accept any text. The Is* views below read only an exact "Off" as
    ''' disabled.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="AuthenticationMethod")> _
    Public Class CMailReceiveSmtpAuthenticationMethod
        Private myLoginUse As String = "On"
        Private myPlainUse As String = "On"
        Private myCramMd5Use As String = "On"
        Private myDigestMd5Use As String = "On"
        Property LoginUse() As String
            Get
                Return myLoginUse
            End Get
            Set(ByVal value As String)
                myLoginUse = value
            End Set
        End Property
        Property PlainUse() As String
            Get
                Return myPlainUse
            End Get
            Set(ByVal value As String)
                myPlainUse = value
            End Set
        End Property
        Property CramMd5Use() As String
            Get
                Return myCramMd5Use
            End Get
            Set(ByVal value As String)
                myCramMd5Use = value
            End Set
        End Property
        Property DigestMd5Use() As String
            Get
                Return myDigestMd5Use
            End Get
            Set(ByVal value As String)
                myDigestMd5Use = value
            End Set
        End Property


        Public Sub New()
        End Sub

        ''' <summary>
        ''' There are no nested objects, only four immutable strings, so a new instance holding the
        ''' same strings is a fully independent copy.
        ''' </summary>
        Public Function Copy() As CMailReceiveSmtpAuthenticationMethod
            Dim ret As New CMailReceiveSmtpAuthenticationMethod
            With ret
                .LoginUse = Me.LoginUse
                .PlainUse = Me.PlainUse
                .CramMd5Use = Me.CramMd5Use
                .DigestMd5Use = Me.DigestMd5Use
            End With
            Return ret

        End Function

        ''' <summary>
        ''' Compares the raw text, not its Is* meaning. "On" and "Yes" are therefore unequal here,
        ''' even though IsLoginUse reads both as True. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpAuthenticationMethod) As Boolean
            With objInfo
                If Me.LoginUse.Equals(.LoginUse) = False Then Return False
                If Me.PlainUse.Equals(.PlainUse) = False Then Return False
                If Me.CramMd5Use.Equals(.CramMd5Use) = False Then Return False
                If Me.DigestMd5Use.Equals(.DigestMd5Use) = False Then Return False
            End With
            Return True

        End Function

        ''' <summary>
        ''' Hidden from XML so that only the LoginUse text is written. Get returns False for exactly
        ''' "Off" and True for any other text, so "On" gives True and "Yes" gives True. Set writes
        ''' back only "On" or "Off", so a Boolean round trip normalises the stored text.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Property IsLoginUse() As Boolean
            Get
                If myLoginUse = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myLoginUse = "On"
                Else
                    myLoginUse = "Off"
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same mapping as IsLoginUse, applied to PlainUse.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Property IsPlainUse() As Boolean
            Get
                If myPlainUse = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myPlainUse = "On"
                Else
                    myPlainUse = "Off"
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same mapping as IsLoginUse, applied to CramMd5Use.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Property IsCramMd5Use() As Boolean
            Get
                If myCramMd5Use = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myCramMd5Use = "On"
                Else
                    myCramMd5Use = "Off"
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same mapping as IsLoginUse, applied to DigestMd5Use.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Property IsDigestMd5Use() As Boolean
            Get
                If myDigestMd5Use = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myDigestMd5Use = "On"
                Else
                    myDigestMd5Use = "Off"
                End If
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One user entry. Entry and PasswordEnable hold Boolean text for XML, and IsEntry and
    ''' IsPasswordEnable expose those same fields as Boolean for code. Index is a string key, not
    ''' the entry's position in its list.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="SmtpAuthSetting")> _
    Public Class CMailReceiveSmtpAuthSetting
        Private myIndex As String = ""
        Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal value As String)
                myIndex = value
            End Set
        End Property
        ''' <summary>
        ''' IsEntry and Entry both read and write this one field, so setting either one changes the
        ''' other.
        ''' </summary>
        Private myEntry As String = Boolean.FalseString
        <System.Xml.Serialization.XmlIgnore()> _
        Property IsEntry() As Boolean
            Get
                ' Relies on implicit String-to-Boolean conversion. "True" and "False" convert,
                ' while text that is neither Boolean nor numeric throws InvalidCastException.
                ' Setting a Boolean stores "True" or "False".
                Return myEntry
            End Get
            Set(ByVal value As Boolean)
                myEntry = value
            End Set
        End Property
        Property Entry() As String
            Get
                Return myEntry
            End Get
            Set(ByVal value As String)
                myEntry = value
            End Set
        End Property
        Private myUser As String = ""
        Property User() As String
            Get
                Return myUser
            End Get
            Set(ByVal value As String)
                myUser = value
            End Set
        End Property
        Private myPassword As String = ""
        Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal value As String)
                myPassword = value
            End Set
        End Property
        ''' <summary>
        ''' False.ToString() gives "False", the same text as Boolean.FalseString used for Entry.
        ''' </summary>
        Private myPasswordEnable As String = False.ToString()
        <System.Xml.Serialization.XmlIgnore()> _
        Property IsPasswordEnable() As Boolean
            Get
                ' Same conversion rules as IsEntry. Only this flag, and not whether Password holds
                ' text, decides what IsSetPassword reports.
                Return myPasswordEnable
            End Get
            Set(ByVal value As Boolean)
                myPasswordEnable = value
            End Set
        End Property
        Property PasswordEnable() As String
            Get
                Return myPasswordEnable
            End Get
            Set(ByVal value As String)
                myPasswordEnable = value
            End Set
        End Property

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies through the string properties rather than the Boolean views, so the text is
        ''' carried over verbatim, even text that would not convert.
        ''' </summary>
        Public Function Copy() As CMailReceiveSmtpAuthSetting
            Dim ret As New CMailReceiveSmtpAuthSetting
            With ret
                .Index = Me.Index
                .Entry = Me.Entry
                .User = Me.User
                .Password = Me.Password
                .PasswordEnable = Me.PasswordEnable
            End With
            Return ret

        End Function

        ''' <summary>
        ''' Compares the stored text with ordinal String.Equals rather than comparing Boolean
        ''' meaning. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpAuthSetting) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.Entry.Equals(.Entry) = False Then Return False
                If Me.User.Equals(.User) = False Then Return False
                If Me.Password.Equals(.Password) = False Then Return False
                If Me.PasswordEnable.Equals(.PasswordEnable) = False Then Return False
            End With
            Return True

        End Function


    End Class

    ''' <summary>
    ''' Typed wrapper over CollectionBase for user entries. Each member casts or forwards to the
    ''' inner IList.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="SmtpAuthSettingList")> _
    Public Class CMailReceiveSmtpAuthSettingList
        Inherits CollectionBase

        ''' <summary>
        ''' Upper bound of 10 entries. Add and Insert here do not consult it.
        ''' </summary>
        Public Const MAX_COUNT As Integer = 10
        Default Property Item(ByVal index As Integer) As CMailReceiveSmtpAuthSetting
            Get
                ' An index outside 0 to Count-1 makes the inner list throw
                ' ArgumentOutOfRangeException.
                Return CType(Me.List.Item(index), CMailReceiveSmtpAuthSetting)
            End Get
            Set(ByVal Value As CMailReceiveSmtpAuthSetting)
                Me.List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the zero-based position of the new entry. CollectionBase rejects Nothing with
        ''' ArgumentNullException.
        ''' </summary>
        Public Function Add(ByVal value As CMailReceiveSmtpAuthSetting) As Integer
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Contains and Remove use Object.Equals. Because entries only overload Equals,
        ''' matching is by reference, so a Copy of a stored entry is not found. Removing an entry
        ''' that is not in the list throws ArgumentException.
        ''' </summary>
        Public Function IndexOf(ByVal value As CMailReceiveSmtpAuthSetting) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CMailReceiveSmtpAuthSetting)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CMailReceiveSmtpAuthSetting)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CMailReceiveSmtpAuthSetting) As Boolean
            Return Me.List.Contains(value)
        End Function

        ''' <summary>
        ''' Builds a new list holding a Copy of each entry in the same order. An empty list gives an
        ''' empty list.
        ''' </summary>
        Public Function Copy() As CMailReceiveSmtpAuthSettingList
            Dim ret As New CMailReceiveSmtpAuthSettingList
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ret.Add(Me.Item(i).Copy)
            Next
            Return ret

        End Function

        ''' <summary>
        ''' Nothing or a different Count gives False. After that, entries are compared by position,
        ''' so lists holding [A, B] and [B, A] are unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpAuthSettingList) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False
            Dim i As Integer
            For i = 0 To Count - 1
                If objInfo.Item(i).Equals(Item(i)) = False Then Return False
            Next
            Return True

        End Function
    End Class
End Namespace
