Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' AES (CBC, PKCS7) keyed by the UTF-8 bytes of a 16-character key. The text form is Base64 of a
''' fresh IV followed by the cipher bytes, so loguser.data and a POST body can carry it.
''' </summary>
Public Class enc
    Public Shared Function EncryptAESToString(text As String, key As String) As String
        Using cipher As Aes = Aes.Create()
            cipher.Key = Encoding.UTF8.GetBytes(key)
            Dim plain As Byte() = Encoding.UTF8.GetBytes(text)
            Return Convert.ToBase64String(cipher.IV.Concat(cipher.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)).ToArray())
        End Using
    End Function

    Public Shared Function DecryptAESToString(text As String, key As String) As String
        Dim data As Byte() = Convert.FromBase64String(text)
        Using cipher As Aes = Aes.Create()
            cipher.Key = Encoding.UTF8.GetBytes(key)
            cipher.IV = data.Take(16).ToArray()
            Return Encoding.UTF8.GetString(cipher.CreateDecryptor().TransformFinalBlock(data, 16, data.Length - 16))
        End Using
    End Function
End Class
