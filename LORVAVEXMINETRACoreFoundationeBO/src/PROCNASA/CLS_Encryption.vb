Imports System.Security.Cryptography
Imports System.Text

Namespace Global.LORVAVEX.PROCNASA.BusinessLayer

    ''' <summary>
    ''' Decrypts the fields that the program's web services send encrypted: Base64 of a 16-byte IV
    ''' followed by the AES-256-CBC cipher text of the UTF-8 value, under the SHA-256 of the shared
    ''' passphrase.
    ''' </summary>
    Public Class CLS_Encryption

        Private Const Passphrase As String = "LORVAVEX.PROCNASA.SharedServiceKey"

        Public Shared Function Decrypt(ByVal EncryptedText As String) As String
            Dim data As Byte() = Convert.FromBase64String(EncryptedText)
            Using aes As Aes = Aes.Create()
                Using sha As SHA256 = SHA256.Create()
                    aes.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(Passphrase))
                End Using
                aes.IV = data.Take(16).ToArray()
                Using decryptor As ICryptoTransform = aes.CreateDecryptor()
                    Return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(data, 16, data.Length - 16))
                End Using
            End Using
        End Function

    End Class

End Namespace
