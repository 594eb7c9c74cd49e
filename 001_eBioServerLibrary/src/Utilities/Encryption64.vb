Imports System.Security.Cryptography
Imports System.Text

Namespace Utilities
''' <summary>
''' Symmetric encryption of short texts (stored passwords, templates, the licence string) under a
''' caller's key. The result is Base64 text; an empty text stays empty both ways.
''' </summary>
Public Class Encryption64

    Public Shared Function Encrypt(ByVal Text As String, ByVal Key As String) As String
        If String.IsNullOrEmpty(Text) Then Return ""
        Using objAes As Aes = CreateAes(Key)
            Dim bytInput As Byte() = Encoding.UTF8.GetBytes(Text)
            Return Convert.ToBase64String(objAes.CreateEncryptor().TransformFinalBlock(bytInput, 0, bytInput.Length))
        End Using
    End Function

    Public Shared Function Decrypt(ByVal Text As String, ByVal Key As String) As String
        If String.IsNullOrEmpty(Text) Then Return ""
        Using objAes As Aes = CreateAes(Key)
            Dim bytInput As Byte() = Convert.FromBase64String(Text)
            Return Encoding.UTF8.GetString(objAes.CreateDecryptor().TransformFinalBlock(bytInput, 0, bytInput.Length))
        End Using
    End Function

    ''' <summary>
    ''' The key text is hashed into the AES key and the IV, so the same key always gives the same
    ''' cipher text.
    ''' </summary>
    Private Shared Function CreateAes(ByVal Key As String) As Aes
        Dim objAes As Aes = Aes.Create()
        Using objSha As SHA256 = SHA256.Create(), objMd5 As MD5 = MD5.Create()
            objAes.Key = objSha.ComputeHash(Encoding.UTF8.GetBytes(Key))
            objAes.IV = objMd5.ComputeHash(Encoding.UTF8.GetBytes(Key))
        End Using
        Return objAes
    End Function

End Class
End Namespace
