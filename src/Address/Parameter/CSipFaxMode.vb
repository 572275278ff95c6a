Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Serialized as "SipFaxMode".
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="SipFaxMode")> _
    Public Class CSipFaxMode

        '----- Definition of field name of XML
        Private myPhoneNumber As String = ""            ' Attribute: PhoneNumber

        '----- Definition of property

        Public Property PhoneNumber() As String
            Get
                Return myPhoneNumber
            End Get
            Set(ByVal Value As String)
                myPhoneNumber = Value
            End Set
        End Property


        ''' <summary>
        ''' Copy a CSipFaxMode instance
        ''' </summary>
        ''' <returns>CSipFaxMode instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSipFaxMode
            Dim buf As New CSipFaxMode
            With buf
                .PhoneNumber = PhoneNumber
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CSipFaxMode instance</param>
        ''' <returns>True:Equal    False:Not-Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSipFaxMode) As Boolean
            With objInfo
                ' Exact ordinal comparison, so spacing or separators in the number make two
                ' entries differ. objInfo must not be Nothing.
                If Not (PhoneNumber.Equals(.PhoneNumber)) Then
                    Return False
                End If
            End With

            Return True
        End Function

        ''' <summary>
        ''' Set default value
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub SetDefault()
            myPhoneNumber = ""
        End Sub

        ' V4.0.1.3 (0111726)
        ''' <summary>
        ''' KeyString
        ''' </summary>
        ''' <returns>String</returns>
        ''' <remarks></remarks>
        Public Function GetKeyString() As String
            Dim objInfo As String
            ' The phone number followed by CRLF. For example, "0123" gives "0123" & vbCrLf, and an
            ' empty number gives just vbCrLf.
            objInfo = myPhoneNumber & vbCrLf
            Return objInfo
        End Function
    End Class
End Namespace
