Imports System.Security.Cryptography
Imports System.Text

Namespace Global.DotNetNuke.Modules.IWebCF.Client
    ''' <summary>
    ''' Encrypts a credential with a shared key before it is sent; the service undoes it with the
    ''' same key when the header says Encrypted = "True".
    ''' </summary>
    Public Class IWebEncryption
        ''' <summary>
        ''' Triple DES keyed by the MD5 hash of key; the result is Base64 text.
        ''' </summary>
        Public Function Encryption(ByVal text As String, ByVal key As String) As String
            Using md5 As New MD5CryptoServiceProvider(), des As New TripleDESCryptoServiceProvider()
                des.Key = md5.ComputeHash(Encoding.UTF8.GetBytes(key))
                des.Mode = CipherMode.ECB
                Dim plain() As Byte = Encoding.UTF8.GetBytes(text)
                Return Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length))
            End Using
        End Function
    End Class
End Namespace
