''' <summary>Filters the main form's email list; the work is done by the main form.</summary>
Public Class frmFilter

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        frmMain.FilterEmails()
    End Sub

    Private Sub btnEndsWith_Click(sender As Object, e As EventArgs) Handles btnEndsWith.Click
        frmMain.FilterEndsWith()
    End Sub

    Private Sub btnRemoveFilter_Click(sender As Object, e As EventArgs) Handles btnRemoveFilter.Click
        frmMain.removeFilter()
    End Sub
End Class
