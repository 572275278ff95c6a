' Pairs a start and a length, both kept as unparsed text, and offers a field-by-field Copy and
' Equals that the condition classes embedding it call.
Namespace Common

    Public Class CCommonOffsetRange
        ''' <summary>
        ''' Both fields default to empty text, so a new range compares equal to any other new range.
        ''' </summary>
        Private myStart As String = ""
        Public Property Start() As String
            Get
                Return myStart
            End Get
            Set(ByVal Value As String)
                myStart = Value
            End Set
        End Property

        Private myLength As String = ""
        Public Property Length() As String
            Get
                Return myLength
            End Get
            Set(ByVal Value As String)
                myLength = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonOffsetRange
            Dim buf As New CCommonOffsetRange
            With buf
                .Start = Start
                .Length = Length
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Compares the text, not the numbers it may hold: Start "1" and "01" are unequal, because
        ''' nothing is parsed here. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonOffsetRange) As Boolean
            With objInfo
                If Not Start.Equals(.Start) Then
                    Return False
                ElseIf Not Length.Equals(.Length) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
