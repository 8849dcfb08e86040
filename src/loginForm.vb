Imports Microsoft.Win32

''' <summary>
''' Logs into the product account stored by signupForm under User Info (email, and passc, the
''' encrypted password).
''' </summary>
Public Class loginForm

    ''' <summary>
    ''' Only the email is filled in; the password box is left empty. A missing User Info key leaves
    ''' the box unchanged, and Using disposes the key even if the read throws.
    ''' </summary>
    Private Sub loginForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using regKey As RegistryKey = GlobalRegistry.OpenRegistry().OpenSubKey("User Info")
            If regKey IsNot Nothing Then txtEmail.Text = CStr(regKey.GetValue("email"))
        End Using
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Dim regKey As RegistryKey = Nothing
        Try
            regKey = GlobalRegistry.OpenRegistry().OpenSubKey("User Info")
            ' The email is compared ignoring case, but the password must match exactly once the
            ' stored passc value is decrypted.
            If regKey IsNot Nothing AndAlso String.Equals(CStr(regKey.GetValue("email")), txtEmail.Text, StringComparison.OrdinalIgnoreCase) _
                AndAlso New EncrypticDecryptic().Decrypt(CStr(regKey.GetValue("passc"))) = txtPassword.Text Then
                GlobalVariables.loginID = txtEmail.Text
                ' Return skips the error message below, while the Finally block still closes the
                ' key.
                Me.Close()
                Return
            End If
        Catch ex As Exception
        Finally
            If regKey IsNot Nothing Then regKey.Close()
        End Try
        ' This is reached on a mismatch, a missing key or any exception, because the empty Catch
        ' lets execution fall through to here.
        MessageBox.Show("Email ID or Password is incorrect.")
    End Sub

    Private Sub linkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLabel1.LinkClicked
        signupForm.ShowDialog()
    End Sub
End Class
