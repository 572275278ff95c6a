' Holds a size as X and Y text values. It follows the same Copy and Equals pattern as the other
' common value classes: a new instance is filled field by field, and both fields are compared
' ordinally.
Namespace Common

    Public Class CCommonSize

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

        Public Function Copy() As CCommonSize
            Dim buf As New CCommonSize
            With buf
                .X = X
                .Y = Y
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Returns True only when both X and Y match exactly; an empty X equals only another empty
        ''' X.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonSize) As Boolean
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
