Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Only the namespace is set, so the XML type name stays "CTxMode".
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CTxMode

        '----- Definition of field name of XML
        Private myEnable As String = ""                         ' Attribute: Enable
        Private myMode As String = ""                           ' Attribute: Mode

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
        ''' Mode property
        ''' </summary>
        Public Property Mode() As String
            Get
                Return myMode
            End Get
            Set(ByVal Value As String)
                myMode = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy a CTxMode instance
        ''' </summary>
        ''' <returns>CTxMode instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTxMode
            Dim buf As New CTxMode
            With buf
                .Enable = Enable
                .Mode = Mode
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CTxMode instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTxMode) As Boolean
            With objInfo
                ' Exact text comparison of Enable and Mode. objInfo and both fields must not be
                ' Nothing.
                If Not (Enable.Equals(.Enable)) Then
                    Return False
                End If
                If Not (Mode.Equals(.Mode)) Then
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
            ' Same empty values as the field initializers, so a reset instance equals a new one.
            myEnable = ""
            myMode = ""
        End Sub

    End Class
End Namespace
