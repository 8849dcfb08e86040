Imports System.IO

''' <summary>Lists the saved Gmail logins and clears them.</summary>
Public Class frmHistory

    ''' <summary>
    ''' Lists file names only, not paths; a missing folder leaves the list empty.
    ''' </summary>
    Private Sub frmHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lstHistory.Items.Clear()
        If Directory.Exists(GlobalVariables.LoginsFolder) Then
            For Each f In Directory.GetFiles(GlobalVariables.LoginsFolder)
                lstHistory.Items.Add(Path.GetFileName(f))
            Next
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        If MsgBox("Do you want to clear the saved login details?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The recursive delete removes every saved login, and the main form's login drop-down
            ' is cleared so it no longer offers them.
            If Directory.Exists(GlobalVariables.LoginsFolder) Then Directory.Delete(GlobalVariables.LoginsFolder, True)
            lstHistory.Items.Clear()
            frmMain.txtLogin.Items.Clear()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closes without touching the saved logins.
        Me.Close()
    End Sub
End Class
