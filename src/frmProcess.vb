''' <summary>The progress window shown while an extraction runs.</summary>
Public Class frmProcess

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        frmMain.stopProcess = True
        lblStatus.Text = "Stopping..."
    End Sub
End Class
