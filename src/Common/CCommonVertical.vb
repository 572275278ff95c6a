Namespace Common

    ''' <summary>
    ''' Enable is text rather than Boolean, so "True" and "true" compare unequal.
    ''' </summary>
    Public Class CCommonVertical

        ''' <summary>
        ''' Equals calls String.Equals on this instance's values, so none of the three may be set to
        ''' Nothing before Equals runs; the empty-string defaults keep a fresh instance valid.
        ''' </summary>
        Private myEnable As String = ""
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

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

        Public Function Copy() As CCommonVertical
            ' Strings are immutable, so this field-by-field copy shares no changeable state, and
            ' later edits to either instance leave the other untouched.
            Dim buf As New CCommonVertical
            With buf
                .Enable = Enable
                .Direction = Direction
                .Value = Value
            End With
            Return buf
        End Function

        ''' <summary>
        ''' All three fields must match, and the check stops at the first difference. objInfo must
        ''' not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonVertical) As Boolean
            ' This overloads rather than overrides Object.Equals, so a call made through an
            ' Object-typed reference still uses reference equality.
            With objInfo
                ' String.Equals compares ordinally and case-sensitively, and a Nothing value on
                ' objInfo's side yields False rather than an exception.
                If Not Enable.Equals(.Enable) Then
                    Return False
                ElseIf Not Direction.Equals(.Direction) Then
                    Return False
                ElseIf Not Value.Equals(.Value) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
