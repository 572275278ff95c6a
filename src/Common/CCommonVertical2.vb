' Holds a direction and a value as text, with the usual member-wise Copy and ordinal Equals;
' nothing checks that the direction belongs to a fixed set.
Namespace Common

    Public Class CCommonVertical2

        Private myDirection As String = ""
        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal Value As String)
                myDirection = Value
            End Set
        End Property

        Private myValue As String = ""
        ''' <summary>
        ''' The setter's parameter shares the property's name, so inside the setter Value means the
        ''' incoming text, and myValue is assigned from it.
        ''' </summary>
        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal Value As String)
                myValue = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonVertical2
            Dim buf As New CCommonVertical2
            With buf
                .Direction = Direction
                .Value = Value
            End With
            Return buf
        End Function

        Public Overloads Function Equals(ByVal objInfo As CCommonVertical2) As Boolean
            With objInfo
                If Not Direction.Equals(.Direction) Then
                    Return False
                ElseIf Not Value.Equals(.Value) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
