' Carries an operator's user type, name and password as plain strings, with Copy giving an
' independent instance and Equals comparing all three.
Namespace Common

    Public Class CCommonOperatorInf

        Private myUserType As String = ""
        Public Property UserType() As String
            Get
                Return myUserType
            End Get
            Set(ByVal value As String)
                myUserType = value
            End Set
        End Property

        Private myUserName As String = ""
        Public Property UserName() As String
            Get
                Return myUserName
            End Get
            Set(ByVal value As String)
                myUserName = value
            End Set
        End Property

        Private myPassword As String = ""
        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal value As String)
                myPassword = value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Password is copied along with the other fields, so the copy holds the same credential
        ''' text as the source.
        ''' </summary>
        Public Function Copy() As CCommonOperatorInf
            Dim buf As New CCommonOperatorInf
            With buf
                .UserType = UserType
                .UserName = UserName
                .Password = Password
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Two records are equal only when type, name and password all match ordinally, so a
        ''' different password alone makes them unequal. objInfo must not be Nothing, and this
        ''' overloads rather than overrides Object.Equals.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonOperatorInf) As Boolean
            With objInfo
                If Not UserType.Equals(.UserType) Then
                    Return False
                ElseIf Not UserName.Equals(.UserName) Then
                    Return False
                ElseIf Not Password.Equals(.Password) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
