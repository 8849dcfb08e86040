Imports System.ComponentModel
Imports ImapX
Imports ImapX.Enums

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private WithEvents txtPassword As System.Windows.Forms.TextBox

    Private Sub btnClearEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearEmails.Click

        ' Stop before asking to confirm when there is nothing to clear.
        If lstMails.Items.Count = 0 Then
            MsgBox("Email List is already empty")
            Return
        End If

        Dim msg = MsgBox("Do you want to clear email list?", MsgBoxStyle.YesNo)

        If msg = vbYes Then
            lstMails.Items.Clear()
            ' AllEmails is cleared too, so removeFilter cannot bring the cleared rows back.
            AllEmails.Clear()
            lblTotal.Text = 0
            lblUnique.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' The folder tree is emptied on every toggle. When checked, the tree is shown over Panel5 and
    ''' loginProcess refills it; when unchecked, Panel5 is brought back.
    ''' </summary>
    Private Sub optLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLabels.Click
        TreeView1.Nodes.Clear()
        If optLabels.Checked = True Then
            btnSelAllFolder.Enabled = True
            btnUnSelAllFolder.Enabled = True
            btnRefreshFolder.Enabled = True
            TreeView1.BringToFront()
            Panel5.SendToBack()
            loginProcess()
        Else
            TreeView1.SendToBack()
            Panel5.BringToFront()
            btnSelAllFolder.Enabled = False
            btnUnSelAllFolder.Enabled = False
            btnRefreshFolder.Enabled = False
        End If
    End Sub

    Private Sub btnSelAllFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelAllFolder.Click
        selectUnSelectFolders(True)
    End Sub

    ''' <summary>
    ''' Walks three levels only: top folders, their children and grandchildren. Deeper nodes keep
    ''' their check state.
    ''' </summary>
    Sub selectUnSelectFolders(selectIt As Boolean)
        For Each fld As TreeNode In TreeView1.Nodes

            fld.Checked = selectIt
            If fld.Nodes.Count > 0 Then
                For Each sfld As TreeNode In fld.Nodes

                    sfld.Checked = selectIt

                    If sfld.Nodes.Count > 0 Then
                        For Each ssfld As TreeNode In sfld.Nodes
                            ssfld.Checked = selectIt
                        Next
                    End If
                Next
            End If
        Next

    End Sub

    Private Sub btnUnSelAllFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelAllFolder.Click
        selectUnSelectFolders(False)
    End Sub

    Private Sub btnRefreshFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshFolder.Click
        ' The session is logged out before the connection is closed, then the client is dropped so
        ' loginProcess runs without the old session.
        If client IsNot Nothing Then
            If client.IsAuthenticated Then client.Logout()
            If client.IsConnected Then client.Disconnect()
            client = Nothing
        End If
        loginProcess()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the current rows. When CheckBox1 is checked, only addresses ending
    ''' with one of the TextBox1 terms are kept, so an empty term list keeps no row. TextBox2 is
    ''' read before being blanked.
    ''' </summary>
    Sub email()
        Dim lsttmp As New List(Of String())
        AllEmailLst.Clear()
        For i As Integer = 0 To lstMails.Items.Count - 1
            lsttmp.Add(New String() {lstMails.Items(i).SubItems(1).Text, lstMails.Items(i).SubItems(2).Text, lstMails.Items(i).SubItems(3).Text})
        Next

        lstMails.Items.Clear()

        Dim strContains As String = frmFilter.TextBox1.Text
        Dim strContainsNot As String = frmFilter.TextBox2.Text

        frmFilter.TextBox2.Text = ""

        Dim delimiter() As String = New String() {",", " ", Chr(13) & Chr(10), Chr(13), Chr(10)}
        Dim arrContains() As String = strContains.Split(delimiter, StringSplitOptions.RemoveEmptyEntries)
        Dim arrContainsNot() As String = strContainsNot.Split(delimiter, StringSplitOptions.RemoveEmptyEntries)
        Dim indxs As Integer = 0
        If frmFilter.CheckBox1.Checked = True Then
            For i As Integer = 0 To lsttmp.Count - 1
                For j As Integer = 0 To arrContains.Length - 1
                    If lsttmp(i)(0).EndsWith(arrContains(j)) Then
                        lstMails.Items.Add(indxs + 1)
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(0))
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(1))
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(2))
                        indxs += 1

                        ' Stop after the first matching term so a row is added once at most.
                        Exit For
                    End If
                Next
            Next
        End If

        If frmFilter.CheckBox1.Checked = False Then
            For i As Integer = 0 To lsttmp.Count - 1
                For j As Integer = 0 To arrContainsNot.Length - 1
                    If Not lsttmp(i)(0).EndsWith(arrContainsNot(j)) Then
                        lstMails.Items.Add(indxs + 1)
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(0))
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(1))
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(2))
                        indxs += 1
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Narrows the rows currently shown, not AllEmails, so filters applied one after another stack.
    ''' Kept rows are renumbered from 1. On Error Resume Next makes any runtime error carry on with
    ''' the next statement.
    ''' </summary>
    Sub FilterEmails()
        On Error Resume Next
        Dim lsttmp As New List(Of String())
        AllEmailLst.Clear()

        ' Copy columns 1 to 3 out before the list is cleared, because clearing drops the rows.
        ' Column 0 only holds the row number and is rebuilt.
        For i As Integer = 0 To lstMails.Items.Count - 1
            lsttmp.Add(New String() {lstMails.Items(i).SubItems(1).Text, lstMails.Items(i).SubItems(2).Text, lstMails.Items(i).SubItems(3).Text})
        Next

        lstMails.Items.Clear()
        ' Terms may be split by commas, spaces or any line break. For example, "gmail.com, edu"
        ' followed by a new line and "org" gives {"gmail.com", "edu", "org"}. Empty pieces are
        ' dropped.
        Dim delimiter() As String = New String() {",", " ", Chr(13) & Chr(10), Chr(13), Chr(10)}
        Dim arrContains() As String = frmFilter.txtContains.Text.Split(delimiter, StringSplitOptions.RemoveEmptyEntries)
        Dim arrContainsNot() As String = frmFilter.txtNotContains.Text.Split(delimiter, StringSplitOptions.RemoveEmptyEntries)
        Dim lst As New List(Of String)

        Dim indx As Integer = 0

        For i As Integer = 0 To lsttmp.Count - 1

            If IsValid(lsttmp(i)(0), arrContains, arrContainsNot) Then
                ' Items(indx) addresses the row just added. This holds only because the list was
                ' emptied first and indx counts every row added since.
                lstMails.Items.Add(indx + 1)
                lstMails.Items(indx).SubItems.Add(lsttmp(i)(0))
                lstMails.Items(indx).SubItems.Add(lsttmp(i)(1))
                lstMails.Items(indx).SubItems.Add(lsttmp(i)(2))
                indx += 1
            End If

            Continue For
        Next

    End Sub

    Private Function IsValid(email As String, strContains() As String, strContainsNot() As String) As Boolean
        Dim filterValue As String
        For Each filterValue In strContainsNot
            If email.Contains(filterValue) Then Return False
        Next

        ' Counts the include terms tried before the first hit. It only reaches strContains.Length
        ' when no term matched.
        Dim NoseContains As Integer = 0
        For Each filterValue In strContains
            If email.IndexOf(filterValue) >= 0 Then
                Exit For
            End If
            NoseContains += 1
        Next

        ' The Length check is needed because an empty include list leaves the count at 0, which
        ' equals Length 0. Without it every address would be rejected when no include terms are
        ' given.
        If (strContains.Length > 0 And NoseContains = strContains.Length) Then
            Return False
        End If


        Return True
    End Function


    ''' <summary>
    ''' Restores every row from AllEmails and blanks both filter boxes. The boxes are cleared before
    ''' On Error Resume Next, so errors there are not skipped.
    ''' </summary>
    Sub removeFilter()
        frmFilter.txtContains.Text = ""
        frmFilter.txtNotContains.Text = ""
        On Error Resume Next
        lstMails.Items.Clear()
        Dim lst As New List(Of ListViewItem)
        Dim i As Integer = 0
        For Each v In AllEmails

            ' The row number is built into a local list and added with one AddRange, rather than
            ' one Add per row.
            lst.Add(New ListViewItem(i + 1))
            lst(i).SubItems.Add(v(0))
            lst(i).SubItems.Add(v(1))
            lst(i).SubItems.Add(v(2))
            i += 1
        Next
        lstMails.Items.AddRange(lst.ToArray)
        ' With AllEmails empty, this index is -1. The error is then passed over by On Error Resume
        ' Next.
        lstMails.Items(lstMails.Items.Count - 1).EnsureVisible()
        lstMails.Text = "0"
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmFilter.ShowDialog()
    End Sub

    Public Sub logout()
        ' AndAlso keeps IsConnected from being read when client is Nothing.
        If client IsNot Nothing AndAlso client.IsConnected = True Then
            client.Disconnect()
        End If
        ' After this the client is never Nothing. It is a fresh, unconnected client for
        ' imap.gmail.com on port 993, the IMAP-over-TLS port. The password is wiped so the next
        ' login needs it again.
        client = New ImapClient("imap.gmail.com", 993, True, True)
        btnGetFolders.Text = "Login"
        txtLogin.Enabled = True
        txtPassword.Enabled = True
        txtPassword.Text = ""
    End Sub
    ''' <summary>
    ''' Shuts every extraction, filter and save control after logout, including the menu items, so
    ''' none can act without a session.
    ''' </summary>
    Sub enable_false()
        btnStart.Enabled = False
        chkMessage.Enabled = False
        chkBcc.Enabled = False
        chkCc.Enabled = False
        chkTo.Enabled = False
        chkFrom.Enabled = False
        btnSelAllFolder.Enabled = False
        btnUnSelAllFolder.Enabled = False
        btnRefreshFolder.Enabled = False
        btnClearEmails.Enabled = False
        Button1.Enabled = False
        SavBtn.Enabled = False
        ChkBoxCSV.Enabled = False
        ChkBoxTxt.Enabled = False
        optAll.Enabled = False
        optDraft.Enabled = False
        optInbox.Enabled = False
        optTrash.Enabled = False
        optSent.Enabled = False
        optSpam.Enabled = False
        optImportant.Enabled = False
        optFlagged.Enabled = False
        chkDuplicate.Enabled = False
        txtFilter.Enabled = False
        optLabels.Enabled = False
        StartEmailExtractorToolStripMenuItem.Enabled = False
        ClearEmailListToolStripMenuItem.Enabled = False
        FilterEmailsToolStripMenuItem.Enabled = False
        SaveEmalListToolStripMenuItem.Enabled = False
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim log As DialogResult = MessageBox.Show("Do you Want Logout Your account", "Logout", MessageBoxButtons.YesNo)
        If log = DialogResult.Yes Then
            logout()
            enable_false()
            TreeView1.Nodes.Clear()
        End If
    End Sub

    Private Sub btnGetFolders_MouseHover(sender As Object, e As EventArgs)
        btnGetFolders.BackColor = Color.Firebrick
        btnGetFolders.ForeColor = Color.WhiteSmoke
    End Sub

    Private Sub btnGetFolders_MouseLeave(sender As Object, e As EventArgs)

        btnGetFolders.BackColor = Color.WhiteSmoke
        btnGetFolders.ForeColor = Color.Firebrick
    End Sub
    Private Sub Button2_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Text and CSV exclude each other, but both may be left unchecked.
    ''' </summary>
    Private Sub ChkBoxTxt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxTxt.CheckedChanged
        If ChkBoxTxt.Checked = True Then
            ChkBoxCSV.Checked = False
        End If
    End Sub

    Private Sub ChkBoxCSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxCSV.CheckedChanged
        If ChkBoxCSV.Checked = True Then
            ChkBoxTxt.Checked = False
        End If
    End Sub

    Private Sub txtPassword_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Return Then
            loginProcess()
        End If
    End Sub
    Private Sub ClearHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs)
        frmHistory.ShowDialog()
    End Sub

    ''' <summary>
    ''' These three boxes act as one choice. Checking one unchecks the other two, and unchecking the
    ''' checked one turns it back on, so exactly one stays checked.
    ''' </summary>
    Private Sub chkAllSeen_Click(sender As Object, e As EventArgs)
        If chkAllSeen.Checked Then
            chkSeen.Checked = False
            chkUnseen.Checked = False
        Else
            chkAllSeen.Checked = True
        End If
    End Sub

    Private Sub chkSeen_Click(sender As Object, e As EventArgs)
        If chkSeen.Checked Then
            chkAllSeen.Checked = False
            chkUnseen.Checked = False
        Else
            chkSeen.Checked = True
        End If
    End Sub

    Private Sub chkUnseen_Click(sender As Object, e As EventArgs)
        If chkUnseen.Checked Then
            chkAllSeen.Checked = False
            chkSeen.Checked = False
        Else
            chkUnseen.Checked = True
        End If
    End Sub

    Private Sub StartEmailExtractorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartEmailExtractorToolStripMenuItem.Click
        ' Menu items reuse the button handlers through PerformClick. PerformClick does nothing
        ' when the button cannot be selected, for example when disabled.
        btnStart.PerformClick()
    End Sub

    Private Sub ClearEmailListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearEmailListToolStripMenuItem.Click
        btnClearEmails.PerformClick()
    End Sub

    Private Sub FilterEmailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FilterEmailsToolStripMenuItem.Click
        Button1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs)
        Process.Start(GlobalVariables.UserDashboardURL)
    End Sub

    Private Sub SaveEmalListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveEmalListToolStripMenuItem.Click
        SavBtn.PerformClick()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
