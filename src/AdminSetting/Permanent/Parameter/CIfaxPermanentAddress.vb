' Holds the permanent Internet fax address entry: mail address, box number, password, forwarding
' and shortening options, and the forward destination. All are strings that default to "". The
' class parses nothing, and ForwardOn and ShortenOn are stored as given, with no Boolean view.
' Copy and Equals visit the six fields in the same order. A new field must be added to both, or
' copies will drop it and comparisons will ignore it.
Imports System
Namespace AdminSetting.Permanent.Parameter

    ''' <summary> Ifax Permanent Address </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/05/30	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CIfaxPermanentAddress

        ''' <summary>Mail Address</summary>
        Private myMailAddress As String = ""
        ''' <summary>Box No</summary>
        Private myBoxNo As String = ""
        ''' <summary>Password</summary>
        Private myPassword As String = ""
        ''' <summary>Forward On</summary>
        Private myForwardOn As String = ""
        ''' <summary>ShortenOn</summary>
        Private myShortenOn As String = ""
        ''' <summary>Forward To</summary>
        Private myForwardTo As String = ""

#Region "Propery Access methods"
        ''' <summary>
        ''' Each property passes its value straight to its backing field, with no trimming or
        ''' checking, so Nothing can be stored. A Nothing field makes Equals throw when it is called
        ''' on this instance.
        ''' </summary>
        Public Property MailAddress() As String
            Get
                Return myMailAddress
            End Get
            Set(ByVal Value As String)
                myMailAddress = Value
            End Set
        End Property
        Public Property BoxNo() As String
            Get
                Return myBoxNo
            End Get
            Set(ByVal Value As String)
                myBoxNo = Value
            End Set
        End Property
        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property
        ''' <summary>
        ''' Stored as raw text. This class gives the value no meaning and converts nothing.
        ''' </summary>
        Public Property ForwardOn() As String
            Get
                Return myForwardOn
            End Get
            Set(ByVal Value As String)
                myForwardOn = Value
            End Set
        End Property
        Public Property ShortenOn() As String
            Get
                Return myShortenOn
            End Get
            Set(ByVal Value As String)
                myShortenOn = Value
            End Set
        End Property
        Public Property ForwardTo() As String
            Get
                Return myForwardTo
            End Get
            Set(ByVal Value As String)
                myForwardTo = Value
            End Set
        End Property
#End Region


        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CIfaxPermanentAddress
            ' Strings are immutable, so copying the references gives a duplicate whose later edits
            ' do not affect this instance.
            Dim obj As New CIfaxPermanentAddress
            With obj
                .MailAddress = Me.MailAddress
                .BoxNo = Me.BoxNo
                .Password = Me.Password
                .ForwardOn = Me.ForwardOn
                .ShortenOn = Me.ShortenOn
                .ForwardTo = Me.ForwardTo
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxPermanentAddress) As Boolean
            With objInfo
                ' Returns False at the first differing field, in the order listed. Two entries
                ' with the same address but box numbers "1" and "2" stop at the second check.
                If Not Me.MailAddress.Equals(.MailAddress) Then
                    Return False
                End If
                If Not Me.BoxNo.Equals(.BoxNo) Then
                    Return False
                End If
                If Not Me.Password.Equals(.Password) Then
                    Return False
                End If
                If Not Me.ForwardOn.Equals(.ForwardOn) Then
                    Return False
                End If
                If Not Me.ShortenOn.Equals(.ShortenOn) Then
                    Return False
                End If
                ' ForwardTo is checked last, so it only affects the result when all five earlier
                ' fields match.
                If Not Me.ForwardTo.Equals(.ForwardTo) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
