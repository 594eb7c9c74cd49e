Imports System.Security.Cryptography
Imports System.Text

Namespace Utilities
''' <summary>
''' One-way form of a password: the lower-case hex MD5 of its UTF-8 bytes. It is what Users
''' stores as LoginPassword, and being hex it is also safe as a file name.
''' </summary>
Public Class EncryptPassword

    Public Shared Function getEncryptedPassword(ByVal Password As String) As String
        Dim objBuilder As New StringBuilder
        Using objMd5 As MD5 = MD5.Create()
            For Each bytValue As Byte In objMd5.ComputeHash(Encoding.UTF8.GetBytes(If(Password, "")))
                objBuilder.Append(bytValue.ToString("x2"))
            Next
        End Using
        Return objBuilder.ToString()
    End Function

End Class
End Namespace
