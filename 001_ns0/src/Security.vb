Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Security
''' <summary>
''' The text cipher that protects pack artwork and icon-merge keys: AES-256 in CBC mode, with the key
''' taken as the SHA-256 hash of the key text and a random IV written in front of the ciphertext.
''' The text is encoded as UTF-16 and the result is Base64, so it fits a text column.
''' </summary>
Public Module _O_Security

    ''' <summary>
    ''' Encrypts _Text with _Key. The same text and key give a different result each time (new IV),
    ''' and all of them decrypt back with DecryptTextU.
    ''' </summary>
    Public Function EncryptTextU(ByVal _Text As String, ByVal _Key As String) As String

        Using engine As Aes = Aes.Create()
            engine.Key = DeriveKey(_Key)
            engine.GenerateIV()

            Using ms As New MemoryStream
                ms.Write(engine.IV, 0, engine.IV.Length)
                Using cs As New CryptoStream(ms, engine.CreateEncryptor(), CryptoStreamMode.Write)
                    Dim plain As Byte() = Encoding.Unicode.GetBytes(If(_Text, ""))
                    cs.Write(plain, 0, plain.Length)
                    cs.FlushFinalBlock()
                End Using
                Return Convert.ToBase64String(ms.ToArray)
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Decrypts text made by EncryptTextU with the same key. Blank input gives "". Text that is not
    ''' such ciphertext, or a wrong key, throws (usually a CryptographicException).
    ''' </summary>
    Public Function DecryptTextU(ByVal _Cipher As String, ByVal _Key As String) As String

        If String.IsNullOrWhiteSpace(_Cipher) Then Return ""

        Dim data As Byte() = Convert.FromBase64String(_Cipher.Trim)

        Using engine As Aes = Aes.Create()
            engine.Key = DeriveKey(_Key)
            Dim iv(engine.BlockSize \ 8 - 1) As Byte
            Array.Copy(data, iv, iv.Length)
            engine.IV = iv

            Using decryptor As ICryptoTransform = engine.CreateDecryptor()
                Dim plain As Byte() = decryptor.TransformFinalBlock(data, iv.Length, data.Length - iv.Length)
                Return Encoding.Unicode.GetString(plain)
            End Using
        End Using

    End Function

    ''' <summary>
    ''' The 256-bit AES key for a key text: the SHA-256 hash of its UTF-8 bytes.
    ''' </summary>
    Private Function DeriveKey(ByVal _Key As String) As Byte()

        Using sha As SHA256 = SHA256.Create()
            Return sha.ComputeHash(Encoding.UTF8.GetBytes(If(_Key, "")))
        End Using

    End Function

End Module
End Namespace
