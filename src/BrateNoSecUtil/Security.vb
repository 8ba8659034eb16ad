Imports System.Security.Cryptography
Imports System.Text

Namespace BrateNoSecUtil
''' <summary>
''' Encrypts and decrypts stored secrets (the mail password, licence data) and hashes text.
''' The cipher is AES-256 in CBC mode; its key is derived from the key text with PBKDF2 and a
''' random salt, so one plain text encrypts differently each time. Cipher text is Base64 of
''' salt (16 bytes), IV (16 bytes) and the encrypted bytes.
''' </summary>
Public Class Security

    Private Const SaltLength As Integer = 16
    Private Const KeyIterations As Integer = 10000

    Public Function Encrypt(ByVal plainText As String, ByVal key As String) As String
        Dim salt(SaltLength - 1) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(salt)
        End Using

        Using aes As Aes = CreateCipher(key, salt)
            aes.GenerateIV()
            Dim plainBytes As Byte() = Encoding.UTF8.GetBytes(plainText)
            Dim cipherBytes As Byte()
            Using enc As ICryptoTransform = aes.CreateEncryptor()
                cipherBytes = enc.TransformFinalBlock(plainBytes, 0, plainBytes.Length)
            End Using

            Dim result(SaltLength + aes.IV.Length + cipherBytes.Length - 1) As Byte
            Buffer.BlockCopy(salt, 0, result, 0, SaltLength)
            Buffer.BlockCopy(aes.IV, 0, result, SaltLength, aes.IV.Length)
            Buffer.BlockCopy(cipherBytes, 0, result, SaltLength + aes.IV.Length, cipherBytes.Length)
            Return Convert.ToBase64String(result)
        End Using
    End Function

    ''' <summary>
    ''' Text that is not cipher text made by Encrypt with the same key throws (FormatException or
    ''' CryptographicException).
    ''' </summary>
    Public Function Decrypt(ByVal cipherText As String, ByVal key As String) As String
        Dim data As Byte() = Convert.FromBase64String(cipherText.Trim())
        If data.Length < SaltLength + 32 Then Throw New CryptographicException("The text is not encrypted data.")

        Dim salt(SaltLength - 1) As Byte
        Buffer.BlockCopy(data, 0, salt, 0, SaltLength)

        Using aes As Aes = CreateCipher(key, salt)
            Dim iv(aes.BlockSize \ 8 - 1) As Byte
            Buffer.BlockCopy(data, SaltLength, iv, 0, iv.Length)
            aes.IV = iv
            Dim offset As Integer = SaltLength + iv.Length
            Using dec As ICryptoTransform = aes.CreateDecryptor()
                Return Encoding.UTF8.GetString(dec.TransformFinalBlock(data, offset, data.Length - offset))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' MD5 of the UTF-8 text, as Base64: always 24 characters.
    ''' </summary>
    Public Function GetHash(ByVal text As String) As String
        Using md5 As MD5 = MD5.Create()
            Return Convert.ToBase64String(md5.ComputeHash(Encoding.UTF8.GetBytes(text)))
        End Using
    End Function

    Private Shared Function CreateCipher(ByVal key As String, ByVal salt As Byte()) As Aes
        Dim aes As Aes = Aes.Create()
        aes.Mode = CipherMode.CBC
        aes.Padding = PaddingMode.PKCS7
        Using derive As New Rfc2898DeriveBytes(key, salt, KeyIterations)
            aes.Key = derive.GetBytes(32)
        End Using
        Return aes
    End Function

End Class
End Namespace
