' Holds X and Y zoom values as text, with the same Copy and Equals pattern as CCommonSize and
' CCommonResolution: a fresh instance filled per field, and ordinal comparison.
Namespace Common

    Public Class CCommonZoom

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

        Public Function Copy() As CCommonZoom
            Dim buf As New CCommonZoom
            With buf
                .X = X
                .Y = Y
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Zoom "100" and "100.0" are unequal, since the text is never parsed. objInfo must not be
        ''' Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonZoom) As Boolean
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
