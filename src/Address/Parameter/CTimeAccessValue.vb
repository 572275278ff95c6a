Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Serialized as "TimeAccessValue". Hour and Minute are text, defaulting to "0".
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="TimeAccessValue")> _
    Public Class CTimeAccessValue
        '----- Definition of field name of XML
        Private myHour As String = "0"                  ' Attribute: Hour
        Private myMinute As String = "0"                    ' Attribute: Minute

        '----- Definition of property

        ''' <summary>
        ''' Hour property
        ''' </summary>
        Public Property Hour() As String
            Get
                Return myHour
            End Get
            Set(ByVal Value As String)
                myHour = Value
            End Set
        End Property

        ''' <summary>
        ''' Minute property
        ''' </summary>
        Public Property Minute() As String
            Get
                Return myMinute
            End Get
            Set(ByVal Value As String)
                myMinute = Value
            End Set
        End Property


        ''' <summary>
        ''' Copy a CTimeAccessValue instance
        ''' </summary>
        ''' <returns>CTimeAccessValue instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTimeAccessValue
            Dim buf As New CTimeAccessValue
            With buf
                .Hour = Hour
                .Minute = Minute
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CTimeAccessValue instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTimeAccessValue) As Boolean
            With objInfo
                ' Compared as text, not as numbers, so "0" and "00" differ, as do "9" and "09".
                If Not (Hour.Equals(.Hour)) Then
                    Return False
                End If
                If Not (Minute.Equals(.Minute)) Then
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
            ' Same values as the field initializers, so a reset instance equals a new one.
            myHour = "0"
            myMinute = "0"
        End Sub

    End Class
End Namespace
