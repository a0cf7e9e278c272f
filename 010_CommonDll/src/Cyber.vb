Imports System.Security.Cryptography

''' <summary>
''' Turns a password into the bytes that are hashed and stored. Equal texts give equal bytes.
''' </summary>
Public Module Cyber
    Public Function Encrypt(ByVal text As String) As Byte()
        Using sha As SHA256 = SHA256.Create()
            Return sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))
        End Using
    End Function
End Module
