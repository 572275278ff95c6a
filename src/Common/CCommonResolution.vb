' Holds an X and a Y resolution as text, with a member-wise Copy and an Equals that requires both
' to match.
Namespace Common

    Public Class CCommonResolution

        Private myX As String = ""
        Public Property X() As String
            Get
                Return myX
            End Get
            Set(ByVal Value As String)
                myX = Value
            End Set
        End Property

        Private myY As String = ""
        Public Property Y() As String
            Get
                Return myY
            End Get
            Set(ByVal Value As String)
                myY = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonResolution
            Dim buf As New CCommonResolution
            With buf
                .X = X
                .Y = Y
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Compares X first, then Y, ordinally; "600" and "0600" are unequal because nothing is
        ''' parsed. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonResolution) As Boolean
            With objInfo
                If Not X.Equals(.X) Then
                    Return False
                ElseIf Not Y.Equals(.Y) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
