' Holds a version as two text parts, Maior and Minor, with a field-wise Copy and Equals that
' CCommonWsdl calls when copying and comparing its version.
Namespace Common

    Public Class CCommonWsdlVersion
        Private myMaior As String = ""
        Public Property Maior() As String
            Get
                Return myMaior
            End Get
            Set(ByVal Value As String)
                myMaior = Value
            End Set
        End Property

        Private myMinor As String = ""
        Public Property Minor() As String
            Get
                Return myMinor
            End Get
            Set(ByVal Value As String)
                myMinor = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonWsdlVersion
            Dim buf As New CCommonWsdlVersion
            With buf
                .Maior = Maior
                .Minor = Minor
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Both parts must match ordinally, and Maior is checked before Minor. objInfo must not be
        ''' Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonWsdlVersion) As Boolean
            With objInfo
                If Not Maior.Equals(.Maior) Then
                    Return False
                ElseIf Not Minor.Equals(.Minor) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
