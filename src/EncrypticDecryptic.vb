Imports System.Security.Cryptography
Imports System.Text

''' <summary>Protects stored passwords with the current user's data-protection key.</summary>
Public Class EncrypticDecryptic
    ''' <summary>
    ''' Encrypts with Windows DPAPI in current-user scope, so only the same Windows user can
    ''' decrypt; the protected UTF-8 bytes come back as Base64.
    ''' </summary>
    Public Function Encrypt(plainText As String) As String
        Return Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(plainText), Nothing, DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>
    ''' Reverses Encrypt step by step; text that isn't Base64, or was protected by another user,
    ''' throws to the caller.
    ''' </summary>
    Public Function Decrypt(cipherText As String) As String
        Return Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(cipherText), Nothing, DataProtectionScope.CurrentUser))
    End Function
End Class
