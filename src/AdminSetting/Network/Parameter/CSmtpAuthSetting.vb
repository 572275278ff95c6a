' Holds authentication settings as five text fields. User, Password and Realm are free text,
' PasswordEnable uses the "True"/"False" form, and UseUserAuthentication uses the "On"/"Off" form.
' The class has no XmlType attribute, so XML serialization uses the class name. The constructor
' sets the free-text fields empty, PasswordEnable to "False" and UseUserAuthentication to "Off".
' Copy duplicates all five strings and Equals compares them ordinally, Password included. The two
' Is* properties, excluded from XML, convert the flag fields to Boolean, each by its own text
' form.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CSmtpAuthSetting Class </summary> 
  ''' <remarks></remarks>
  Public Class CSmtpAuthSetting
    
#Region "Property"
#Region "Member Variable"
        Private myUser As String
        Private myPassword As String
        Private myRealm As String
        ''' <summary>
        ''' Two flag conventions coexist in this class: this field holds "True"/"False" and the next
        ''' holds "On"/"Off". Writing one form into the other field makes its Is* property throw or
        ''' read differently.
        ''' </summary>
        Private myPasswordEnable As String
        Private myUseUserAuthentication As String
#End Region

#Region "User Property"
    ''' <summary> User Property </summary> 
    Public Property User() As String
        Get
            Return myUser
        End Get
        Set(ByVal value As String)

            myUser = value
        End Set
    End Property
#End Region
#Region "Password Property"
    ''' <summary> Password Property </summary> 
    Public Property Password() As String
        Get
            Return myPassword
        End Get
        Set(ByVal value As String)

            myPassword = value
        End Set
    End Property
#End Region
#Region "Realm Property"
    ''' <summary> Realm Property </summary> 
    Public Property Realm() As String
        Get
            Return myRealm
        End Get
        Set(ByVal value As String)

            myRealm = value
        End Set
    End Property
#End Region
#Region "PasswordEnable Property"
    ''' <summary> PasswordEnable Property </summary> 
    Public Property PasswordEnable() As String
        Get
            Return myPasswordEnable
        End Get
        Set(ByVal value As String)

            myPasswordEnable = value
        End Set
    End Property
#End Region
#Region "UseUserAuthentication Property"
    ''' <summary> UseUserAuthentication Property </summary> 
    Public Property UseUserAuthentication() As String
        Get
            Return myUseUserAuthentication
        End Get
        Set(ByVal value As String)

            myUseUserAuthentication = value
        End Set
    End Property
#End Region
#End Region
    Public Sub New()
        Me.myUser = String.Empty
        Me.myPassword = String.Empty
        Me.myRealm = String.Empty
        Me.myPasswordEnable = CStr(False)
        Me.myUseUserAuthentication = "Off"
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CSmtpAuthSetting
        Dim returnObj As New CSmtpAuthSetting
        With returnObj
            .User = Me.User
            .Password = Me.Password
            .Realm = Me.Realm
            .PasswordEnable = Me.PasswordEnable
            .UseUserAuthentication = Me.UseUserAuthentication
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CSmtpAuthSetting) As Boolean

        ' objInfo must not be Nothing. All five fields, including Password, are compared as exact
        ' case-sensitive text.
        With objInfo
            If Not (Me.User.Equals(.User)) Then
                Return False
            End If

            If Not (Me.Password.Equals(.Password)) Then
                Return False
            End If

            If Not (Me.Realm.Equals(.Realm)) Then
                Return False
            End If

            If Not (Me.PasswordEnable.Equals(.PasswordEnable)) Then
                Return False
            End If

            If Not (Me.UseUserAuthentication.Equals(.UseUserAuthentication)) Then
                Return False
            End If

            Return True
        End With
    End Function

    ''' <summary> IsPasswordEnable Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsPasswordEnable() As Boolean
        Get
            ' CBool reads "True"/"False" or numeric text, so "On" or "Off" stored here raises
            ' InvalidCastException.
            Return CBool(Me.myPasswordEnable)
        End Get
        Set(ByVal value As Boolean)
            Me.myPasswordEnable = CStr(value)
        End Set
    End Property
        ''' <summary> IsUseUserAuthentication Property. </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsUseUserAuthentication() As Boolean
            Get
                ' Any text other than exactly "Off" counts as True, so an empty
                ' UseUserAuthentication reads as enabled. This getter does not normalize the
                ' field.
                If Me.myUseUserAuthentication = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Writes the same literal "On"/"Off" text that the getter tests and the
                ' constructor uses as its default.
                If value Then
                    Me.myUseUserAuthentication = "On"
                Else
                    Me.myUseUserAuthentication = "Off"
                End If
            End Set
        End Property
End Class
End Namespace
