''' <summary>
''' Shows a given form modally, blocking until it closes.
''' </summary>
Public Class GlobalClass
    Public Shared Sub ShowRegistrationForm(form As Form)
        form.ShowDialog()
    End Sub
End Class
