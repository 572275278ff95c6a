Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Serialized as "SerialNumber". Has no SetDefault; a new instance holds an empty Enable.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="SerialNumber")> _
    Public Class CSerialNumber
        '----- Definition of field name of XML
        Private myEnable As String = ""                         ' Attribute: Enable

        '----- Definition of property

        ''' <summary>
        ''' Enable property 
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy a CSerialNumber instance
        ''' </summary>
        ''' <returns>CSerialNumber instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSerialNumber
            Dim buf As New CSerialNumber
            With buf
                .Enable = Enable
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CSerialNumber instance</param>
        ''' <returns>True:Equal  False:Not-Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSerialNumber) As Boolean
            With objInfo
                ' Enable is compared as text, so "True" and "true" are not equal. CStamp and
                ' CTimer instead compare it through CBool.
                If Not (Enable.Equals(.Enable)) Then
                    Return False
                End If
            End With

            Return True
        End Function

    End Class
End Namespace
