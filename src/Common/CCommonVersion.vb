' Holds a version as major and minor text, with a field-wise Copy and Equals;
' CCommonSupportVersionList relies on both to copy and compare its items.
Namespace Common

    Public Class CCommonVersion
        Private myMajor As String = ""
        Public Property Major() As String
            Get
                Return myMajor
            End Get
            Set(ByVal Value As String)
                myMajor = Value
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

        Public Function Copy() As CCommonVersion
            Dim buf As New CCommonVersion
            With buf
                .Major = Major
                .Minor = Minor
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Compares text, so Major "1" and "01" differ and nothing is parsed as a number. objInfo
        ''' must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonVersion) As Boolean
            With objInfo
                If Not Major.Equals(.Major) Then
                    Return False
                ElseIf Not Minor.Equals(.Minor) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
