' Groups the default e-mail settings for send detail mode under the XML type name SendDetailMode.
' Copy and Equals delegate to CEMailDefault's own Copy and Equals, so the depth of the copy and
' the comparison rules follow that class.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    <XmlType(TypeName:="SendDetailMode")> _
    Public Class CSendDetailModeDefault

        ''' <summary>
        ''' Created eagerly so Email is not Nothing on a new instance before Copy or Equals call
        ''' into it.
        ''' </summary>
        Private myEmail As New CEMailDefault
        Public Property Email() As CEMailDefault
            Get
                Return Me.myEmail
            End Get
            Set(ByVal Value As CEMailDefault)
                Me.myEmail = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CSendDetailModeDefault
            Dim tmp As New CSendDetailModeDefault

            With tmp
                .Email = Me.Email.Copy
            End With

            Copy = tmp
        End Function

        Public Overloads Function Equals(ByVal objInfo As CSendDetailModeDefault) As Boolean
            With objInfo
                If Not Me.Email.Equals(.Email) Then Return False
            End With

            Return True
        End Function

    End Class

End Namespace
