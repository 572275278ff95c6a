Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Sets only the XML namespace, so the serialized type name stays the class name
    ''' "CSendFileMode". Most sibling classes set a TypeName without the leading C.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CSendFileMode

        '----- Definition of field name of XML
        Private myFilename As String = ""           ' Attribute: Filename
        ''' <summary>
        ''' Both fields start as empty strings. SetDefault must write the same values so that a
        ''' reset instance equals a new one.
        ''' </summary>
        Private myOutputPageMode As String = ""     ' Attribute: OutputPageMode

        '----- Definition of property

        ''' <summary>
        ''' Property "Filename"
        ''' </summary>
        Public Property Filename() As String
            'Filename of sending file
            Get
                Return myFilename
            End Get
            Set(ByVal Value As String)
                myFilename = Value
            End Set
        End Property

        ''' <summary>
        ''' Property "OutputPageMode"
        ''' </summary>
        Public Property OutputPageMode() As String
            Get
                'Outputpage mode
                Return myOutputPageMode
            End Get
            Set(ByVal Value As String)
                myOutputPageMode = Value
            End Set
        End Property

        '----- Definition of method

        ''' <summary>
        ''' Copy a instance
        ''' </summary>
        ''' <returns>Instance of CSendFileMode</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSendFileMode
            ' Strings are immutable, so assigning them gives the copy fully independent values.
            Dim buf As New CSendFileMode
            With buf
                .Filename = Filename
                .OutputPageMode = OutputPageMode
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">Instance of CSendFileMode</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSendFileMode) As Boolean
            With objInfo
                ' String.Equals is ordinal and case-sensitive. A Nothing argument, or a property
                ' set to Nothing, throws NullReferenceException here.
                If Not (Filename.Equals(.Filename)) Then
                    Return False
                End If
                If Not (OutputPageMode.Equals(.OutputPageMode)) Then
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
            myFilename = ""
            myOutputPageMode = ""
        End Sub


    End Class
End Namespace
