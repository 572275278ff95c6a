Namespace Global.DRADEVIO.bt.psa.v2.Library.Crypto
    ''' <summary>
    ''' AES encryption of files. The AES key is the SHA-256 of the given key bytes, so a key of
    ''' any length can be used; a random IV is kept at the head of each file.
    ''' </summary>
    Public Class CCryptoControl

#Region " Shared func. "
        ''' <summary>
        ''' Creates or overwrites the file and returns a stream that encrypts what is written into
        ''' it. Closing the stream writes the last block and releases the file.
        ''' </summary>
        ''' <param name="_FileName">ファイル名</param>
        ''' <param name="_Key">暗号化キー</param>
        Public Shared Function GetEncryptedStream(ByVal _FileName As String, ByVal _Key As Byte()) As IO.Stream
            Return OpenCryptoStream(New IO.FileStream(_FileName, IO.FileMode.Create, IO.FileAccess.Write), _Key, System.Security.Cryptography.CryptoStreamMode.Write)
        End Function

        ''' <summary>
        ''' Opens a file written through GetEncryptedStream and returns a stream that reads it
        ''' decrypted. A wrong key makes reading throw or give other bytes.
        ''' </summary>
        ''' <param name="_FileName">ファイル名</param>
        ''' <param name="_Key">復号キー</param>
        Public Shared Function GetDecryptedStream(ByVal _FileName As String, ByVal _Key As Byte()) As IO.Stream
            Return OpenCryptoStream(New IO.FileStream(_FileName, IO.FileMode.Open, IO.FileAccess.Read), _Key, System.Security.Cryptography.CryptoStreamMode.Read)
        End Function
#End Region

#Region " private func. "
        ''' <summary>
        ''' Writes a new IV at the head of the file, or reads it back, and wraps the file in an AES
        ''' stream of that mode. The file is closed when this fails.
        ''' </summary>
        Private Shared Function OpenCryptoStream(ByVal oFile As IO.FileStream, ByVal _Key As Byte(), ByVal _Mode As System.Security.Cryptography.CryptoStreamMode) As IO.Stream
            Try
                Using oAes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
                    oAes.Key = System.Security.Cryptography.SHA256.HashData(_Key)
                    If _Mode = System.Security.Cryptography.CryptoStreamMode.Write Then
                        oAes.GenerateIV()
                        oFile.Write(oAes.IV, 0, oAes.IV.Length)
                        Return New System.Security.Cryptography.CryptoStream(oFile, oAes.CreateEncryptor(), _Mode)
                    End If
                    Dim byteIV(oAes.BlockSize \ 8 - 1) As Byte
                    oFile.ReadExactly(byteIV, 0, byteIV.Length)
                    oAes.IV = byteIV
                    Return New System.Security.Cryptography.CryptoStream(oFile, oAes.CreateDecryptor(), _Mode)
                End Using
            Catch
                oFile.Close()
                Throw
            End Try
        End Function
#End Region

    End Class
End Namespace
