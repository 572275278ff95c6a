' Holds two on/off switches for S/MIME sending, encryption and signature, stored as the text "On"
' or "Off". The string properties carry the stored text. The Boolean properties IsEnableEncryption
' and IsEnableSignature read and write the same fields, so a change through either view shows in
' the other.
Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' With no XmlTypeAttribute, XmlSerializer uses the class name as the XML type name.
    ''' </summary>
    Public Class CSmime

        '----- Constant definition
        Public Const ComOnOffEnabledOff As String = "Off"
        Public Const ComOnOffEnabledOn As String = "On"


        '----- Definition of field
        Private myEncryption As String = ComOnOffEnabledOff
        Private mySignature As String = ComOnOffEnabledOff

        '----- Definition of property

        ''' <summary>
        ''' Encryption property
        ''' </summary>
        Public Property Encryption() As String
            Get
                Return myEncryption
            End Get
            Set(ByVal Value As String)
                myEncryption = Value
            End Set
        End Property

        ''' <summary>
        ''' Signature property
        ''' </summary>
        Public Property Signature() As String
            Get
                Return mySignature
            End Get
            Set(ByVal Value As String)
                mySignature = Value
            End Set
        End Property


        ''' <summary>
        ''' Copy a CSmime instance
        ''' </summary>
        ''' <returns>CSmime instance</returns> 
        ''' <remarks></remarks>
        Public Function Copy() As CSmime
            Dim buf As New CSmime
            With buf
                .Encryption = Encryption
                .Signature = Signature
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CSmime instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSmime) As Boolean
            With objInfo
                ' Raw strings are compared, so "" and "Off" differ even though both read False
                ' through the Boolean properties.
                If Not (Encryption.Equals(.Encryption)) Then
                    Return False
                End If
                If Not (Signature.Equals(.Signature)) Then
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
            myEncryption = ComOnOffEnabledOff
            mySignature = ComOnOffEnabledOff
        End Sub

        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of the XML, so each setting is written once,
        ''' through its string property.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsEnableEncryption As Boolean
            Get
                ' A value equal to "On" reads True; "Off", an empty string and other text read
                ' False.
                If myEncryption = ComOnOffEnabledOn Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(Value As Boolean)
                ' The setter writes one of the two constants, so after a set the string property
                ' holds "On" or "Off".
                If Value Then
                    myEncryption = ComOnOffEnabledOn
                Else
                    myEncryption = ComOnOffEnabledOff
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsEnableSignature As Boolean
            Get
                If mySignature = ComOnOffEnabledOn Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(Value As Boolean)
                If Value Then
                    mySignature = ComOnOffEnabledOn
                Else
                    mySignature = ComOnOffEnabledOff
                End If
            End Set
        End Property

    End Class
End Namespace
