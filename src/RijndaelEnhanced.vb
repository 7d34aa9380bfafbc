Imports System.Security.Cryptography
Imports System.Text

Namespace Global.Encrpytion
    ''' <summary>
    ''' Rijndael (AES) decryption of the credentials stored in CS_FTP: CBC with PKCS7 padding,
    ''' Base64 text in and UTF-8 text out. The 256-bit key is the SHA-256 of the key string and the
    ''' 128-bit initialisation vector the MD5 of the vector string.
    ''' </summary>
    Public Class RijndaelEnhanced
        Private ReadOnly keyBytes As Byte()
        Private ReadOnly vectorBytes As Byte()

        Public Sub New(ByVal key As String, ByVal vector As String)
            keyBytes = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(key))
            vectorBytes = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(vector))
        End Sub

        Public Function Decrypt(ByVal cipherText As String) As String
            Using aes As Aes = Aes.Create()
                aes.Mode = CipherMode.CBC
                aes.Padding = PaddingMode.PKCS7
                Dim cipherBytes As Byte() = Convert.FromBase64String(cipherText)
                Dim plainBytes As Byte() = aes.CreateDecryptor(keyBytes, vectorBytes).TransformFinalBlock(cipherBytes, 0, cipherBytes.Length)
                Return Encoding.UTF8.GetString(plainBytes)
            End Using
        End Function
    End Class
End Namespace
