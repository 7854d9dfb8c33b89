Namespace TelmeTo
''' <summary>
''' Triple DES decryption of Base64 text: the 16-byte MD5 hash of the key text is the 3DES key
''' (ECB, PKCS7 padding), and the plain bytes are read as UTF-8.
''' </summary>
Public Class TripleDES

    Private ReadOnly mKey As String

    Public Sub New(key As String)
        mKey = key
    End Sub

    ''' <summary>
    ''' Decrypts text with key (Nothing: the key given to New). Text that is not Base64 or not
    ''' encrypted with that key throws.
    ''' </summary>
    Public Function Decrypt(text As String, key As String) As String
        Using md5 As Global.System.Security.Cryptography.MD5 = Global.System.Security.Cryptography.MD5.Create(),
              tdes As New Global.System.Security.Cryptography.TripleDESCryptoServiceProvider
            tdes.Key = md5.ComputeHash(Global.System.Text.Encoding.UTF8.GetBytes(If(key, mKey)))
            tdes.Mode = Global.System.Security.Cryptography.CipherMode.ECB
            tdes.Padding = Global.System.Security.Cryptography.PaddingMode.PKCS7
            Dim cipher As Byte() = Convert.FromBase64String(text)
            Using decryptor = tdes.CreateDecryptor()
                Return Global.System.Text.Encoding.UTF8.GetString(decryptor.TransformFinalBlock(cipher, 0, cipher.Length))
            End Using
        End Using
    End Function
End Class
End Namespace
