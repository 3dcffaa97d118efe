Imports System.Security.Cryptography

Public Class Crypto
    Private Shared DES As New TripleDESCryptoServiceProvider
    Private Shared MD5 As New MD5CryptoServiceProvider

    ' Generate an MD5 hash for the given value.
    ' value 
    ' Text to be hashed. 
    '  
    ' Returns the hash bytes. 
    Public Shared Function MD5Hash( _
                ByVal value As String) As Byte()


        Return MD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(value))
    End Function

    ' Encrypt the given string using the specified key. 
    ' stringToEncrypt The string to be encrypted. 
    ' key The encryption key. 
    ' encryptedString The string encrypted with the key. 
    Public Shared Function Encrypt( _
                 ByVal stringToEncrypt As String, ByVal key As String) As String


        DES.Key = MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Dim Buffer As Byte() = System.Text.Encoding.ASCII.GetBytes(stringToEncrypt)
        Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function

    ' Decrypt the given string using the specified key. 
    ' encryptedString The string to be decrypted. 
    ' key The decryption key. 
    ' If the decryption Is successful, the decrypted string Is 
    ' returned. If the decryption fails, nothing Is returned. 
    Public Shared Function Decrypt( _
                 ByVal encryptedString As String, ByVal key As String) As String


        Try
            DES.Key = MD5Hash(key)
            DES.Mode = CipherMode.ECB
            Dim Buffer As Byte() = Convert.FromBase64String(encryptedString)
            Return System.Text.Encoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Class
