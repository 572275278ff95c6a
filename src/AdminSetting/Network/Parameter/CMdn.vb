' Holds MDN settings, an Enable text and an MdnTo string, with a field-by-field Copy and an
' ordinal, case-sensitive Equals.
Namespace AdminSetting.Network.Parameter

    <System.Xml.Serialization.XmlType(TypeName:="Mdn")> _
    Public Class CMdn
        ''' <summary>
        ''' Plain text defaulting to "False", with no Boolean view in this class. Equals compares it
        ''' as text, so "False" and "false" differ.
        ''' </summary>
        Private myEnable As String = "False"
        Private myMdnTo As String = ""

        Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property
        Property MdnTo() As String
            Get
                Return myMdnTo
            End Get
            Set(ByVal value As String)
                myMdnTo = value
            End Set
        End Property


        Public Sub New()
        End Sub

        Public Function Copy() As CMdn
            Dim ret As New CMdn
            With ret
                .Enable = Me.Enable
                .MdnTo = Me.MdnTo
            End With
            Return ret

        End Function

        ''' <summary>
        ''' objInfo must not be Nothing, because the With block dereferences it at once.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMdn) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.MdnTo.Equals(.MdnTo) = False Then Return False
            End With
            Return True

        End Function
    End Class
End Namespace
