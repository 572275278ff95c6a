' Holds the settings for sending to an SMB share: host, user, password and folder, all as strings
' that start empty. Copy and Equals handle the four values directly. SetDefault empties them in
' place, and GetKeyString joins them into one text key.
Imports System
Imports System.Text

Namespace Address.Parameter
    ''' <summary>
    ''' XmlSerializer uses "SmbMode" as the XML type name for this class.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="SmbMode")> _
    Public Class CSmbMode

        '----- Definition of field name of XML
        Private myHost As String = ""           ' Attribute: Host
        Private myUser As String = ""           ' Attribute: User
        Private myPassword As String = ""       ' Attribute: Password
        Private myFolder As String = ""         ' Attribute: Folder

        '----- Definition of property

        ''' <summary>
        ''' Host property
        ''' </summary>
        Public Property Host() As String
            Get
                Return myHost
            End Get
            Set(ByVal Value As String)
                myHost = Value
            End Set
        End Property

        ''' <summary>
        ''' User property
        ''' </summary>
        Public Property User() As String
            Get
                Return myUser
            End Get
            Set(ByVal Value As String)
                myUser = Value
            End Set
        End Property

        ''' <summary>
        ''' Password property
        ''' </summary>
        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' Folder property
        ''' </summary>
        Public Property Folder() As String
            Get
                Return myFolder
            End Get
            Set(ByVal Value As String)
                myFolder = Value
            End Set
        End Property


        ''' <summary>
        ''' Copy a CSmbMode instance
        ''' </summary>
        ''' <returns>CSmbMode instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSmbMode
            Dim buf As New CSmbMode
            With buf
                .Host = Host
                .User = User
                .Password = Password
                .Folder = Folder
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CSmbMode Instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSmbMode) As Boolean
            ' objInfo and this instance's four values must not be Nothing; comparisons are
            ' ordinal, so "Srv" and "srv" differ.
            With objInfo
                If Not (Host.Equals(.Host)) Then
                    Return False
                End If
                If Not (User.Equals(.User)) Then
                    Return False
                End If
                If Not (Password.Equals(.Password)) Then
                    Return False
                End If
                If Not (Folder.Equals(.Folder)) Then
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
            ' These reset values match the field initializers, so a reset instance compares equal
            ' to a newly built one.
            myHost = ""
            myUser = ""
            myPassword = ""
            myFolder = ""
        End Sub

        ' V4.0.1.3 (0111726)
        ''' <summary>
        ''' KeyString
        ''' </summary>
        ''' <returns>String</returns>
        ''' <remarks></remarks>
        Public Function GetKeyString() As String
            Dim objInfo As String
            Dim buf As New StringBuilder
            ' The order is host, folder, user, password, which differs from the field order, and
            ' each value is followed by a CRLF pair; host "srv", folder "scan", user "u" and
            ' password "p" give "srv", CR LF, "scan", CR LF, "u", CR LF, "p", CR LF, while four
            ' empty values give four CRLF pairs alone.
            buf.Append(myHost)
            buf.Append(vbCrLf)
            buf.Append(myFolder)
            buf.Append(vbCrLf)
            buf.Append(myUser)
            buf.Append(vbCrLf)
            ' The separator keeps host "ab" with folder "c" apart from host "a" with folder "bc",
            ' as long as no value itself holds a CRLF; the password is part of the key, so entries
            ' differing only there yield different keys.
            buf.Append(myPassword)
            buf.Append(vbCrLf)
            objInfo = buf.ToString
            Return objInfo
        End Function

    End Class
End Namespace
