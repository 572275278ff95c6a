' Pairs an Enable text with a CCommonWsdlVersion. Copy also duplicates the version object, and
' Equals checks Enable first and then the version fields.
Namespace Common

    Public Class CCommonWsdl

        Private myEnable As String = ""
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts as a new version object rather than Nothing, so Copy and Equals can call it
        ''' without a check.
        ''' </summary>
        Private myVersion As New CCommonWsdlVersion
        Public Property Version() As CCommonWsdlVersion
            Get
                Return myVersion
            End Get
            Set(ByVal Value As CCommonWsdlVersion)
                myVersion = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonWsdl
            Dim buf As New CCommonWsdl
            With buf
                .Enable = Enable
                .Version = Me.Version.Copy
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Enable is compared as text, so "True" and "true" differ. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonWsdl) As Boolean
            With objInfo
                If Not Enable.Equals(.Enable) Then
                    Return False
                ElseIf Not Me.Version.Equals(.Version) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
