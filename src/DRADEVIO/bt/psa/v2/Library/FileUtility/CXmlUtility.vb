Namespace Global.DRADEVIO.bt.psa.v2.Library.FileUtility
    ''' <summary>
    ''' Saves objects to XML files and loads them back, plain or AES-encrypted.
    ''' </summary>
    Public Class CXmlUtility

#Region " Shared func. "
        ''' <summary>
        ''' Writes _target to the file as XML of its own type. A failure throws.
        ''' </summary>
        Public Shared Sub Save(ByVal _FileName As String, ByVal _target As Object)
            Dim oXMLSerializer As New System.Xml.Serialization.XmlSerializer(_target.GetType)
            Using oWriter As New IO.StreamWriter(_FileName, False, System.Text.Encoding.UTF8)
                oXMLSerializer.Serialize(oWriter, _target)
            End Using
        End Sub

        ''' <summary>
        ''' Reads the file as XML of _target's type and returns the new object; Nothing when the
        ''' file is missing or does not read as that type.
        ''' </summary>
        Public Shared Function LoadFromFile(ByVal _FileName As String, ByVal _target As Object) As Object
            If Not IO.File.Exists(_FileName) Then
                Return Nothing
            End If
            Try
                Dim oXMLSerializer As New System.Xml.Serialization.XmlSerializer(_target.GetType)
                Using oReader As New IO.StreamReader(_FileName, System.Text.Encoding.UTF8)
                    Return oXMLSerializer.Deserialize(oReader)
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Reads back what CBackupDataFactory.SaveWithAES wrote: the key is taken as ASCII bytes,
        ''' and an empty root namespace means none. Nothing when the file is missing, the key is
        ''' wrong or the content is not of that type.
        ''' </summary>
        Public Shared Function LoadFromFileWithAES(ByVal _FileName As String, ByVal _targetType As System.Type, ByVal strKey As String, Optional ByVal sRootNameSpace As String = "") As Object
            If Not IO.File.Exists(_FileName) Then
                Return Nothing
            End If
            Try
                Dim oXMLSerializer As System.Xml.Serialization.XmlSerializer
                If sRootNameSpace.Equals("") Then
                    oXMLSerializer = New System.Xml.Serialization.XmlSerializer(_targetType)
                Else
                    oXMLSerializer = New System.Xml.Serialization.XmlSerializer(_targetType, sRootNameSpace)
                End If
                Dim byteKey As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(strKey)
                Using oCS As IO.Stream = Crypto.CCryptoControl.GetDecryptedStream(_FileName, byteKey)
                    Return oXMLSerializer.Deserialize(oCS)
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
#End Region

    End Class
End Namespace
