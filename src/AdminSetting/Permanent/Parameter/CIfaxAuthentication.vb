' Carries five Internet fax authentication values: type, interval, name, password and realm. All
' are plain strings that default to "". Nothing is parsed or validated here, so Interval stays
' text even when it holds a number. Copy makes a field-by-field duplicate and Equals compares all
' five, so a caller can tell whether an edited copy differs from the stored one.
Imports System
Namespace AdminSetting.Permanent.Parameter

    ''' <summary> Ifax Authentication </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/05/30	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CIfaxAuthentication

        ''' <summary>Type</summary>
        Private myType As String = ""
        ''' <summary>Interval</summary>
        Private myInterval As String = ""
        ''' <summary>Name</summary>
        Private myName As String = ""
        ''' <summary>Password</summary>
        Private myPassword As String = ""
        ''' <summary>Realm</summary>
        Private myRealm As String = ""

        ''' <summary> Type Access methods </summary>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property
        ''' <summary> Interval Access methods </summary>
        Public Property Interval() As String
            Get
                Return myInterval
            End Get
            Set(ByVal Value As String)
                myInterval = Value
            End Set
        End Property
        ''' <summary> Name Access methods </summary>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property
        ''' <summary> Password Access methods </summary>
        Public Property Password() As String
            Get
                ' Kept, copied and compared as plain text, the same as the other four fields.
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property
        ''' <summary> Realm Access methods </summary>
        Public Property Realm() As String
            Get
                Return myRealm
            End Get
            Set(ByVal Value As String)
                myRealm = Value
            End Set
        End Property


        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CIfaxAuthentication
            ' Strings are immutable, so sharing the same references between the original and the
            ' copy still gives an independent duplicate.
            Dim obj As New CIfaxAuthentication
            With obj
                .Type = Me.Type
                .Interval = Me.Interval
                .Name = Me.Name
                .Password = Me.Password
                .Realm = Me.Realm
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxAuthentication) As Boolean
            With objInfo
                ' Checks run in declaration order and stop at the first difference. For example,
                ' two objects that differ only in Realm pass four tests and fail the fifth. Each
                ' field on this side must be non-Nothing, which holds unless a caller assigns
                ' Nothing.
                If Not Me.Type.Equals(.Type) Then
                    Return False
                End If
                If Not Me.Interval.Equals(.Interval) Then
                    Return False
                End If
                If Not Me.Name.Equals(.Name) Then
                    Return False
                End If
                If Not Me.Password.Equals(.Password) Then
                    Return False
                End If
                If Not Me.Realm.Equals(.Realm) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
