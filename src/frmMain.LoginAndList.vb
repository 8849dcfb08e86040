' Runs the main form's Gmail login, folder tree, address list and list filters. loginProcess
' connects the shared IMAP client, enables the controls that enable_false and logout later turn
' off again, and fills TreeView1 from the account's folders. btnStart_Click starts startWithEvent
' on a worker thread behind the frmProcess dialog, and AddItems marshals each found address back
' to the UI thread into lstMails and AllEmails. The filter routines narrow the rows already in
' lstMails, while removeFilter rebuilds them from AllEmails, so AllEmails is the only full copy of
' what was listed.
Imports System.ComponentModel
Imports System.IO
Imports ImapX
Imports ImapX.Enums

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private WithEvents txtPassword As System.Windows.Forms.TextBox

    Private Sub btnClearEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearEmails.Click

        ' On an empty list the user is told so and no confirmation is asked.
        If lstMails.Items.Count = 0 Then
            MsgBox("Email List is already empty")
            Return
        End If

        Dim msg = MsgBox("Do you want to clear email list?", MsgBoxStyle.YesNo)

        If msg = vbYes Then
            lstMails.Items.Clear()
            ' AllEmails is cleared too, so removeFilter cannot bring these rows back afterwards.
            AllEmails.Clear()
            lblTotal.Text = 0
            lblUnique.Text = 0
        End If

    End Sub

    Private Sub optLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLabels.Click
        ' The tree is emptied either way; when labels are chosen, loginProcess refills it from the
        ' server.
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
    ''' Walks exactly three levels, the same depth loginProcess builds, so every node it adds is
    ''' reached.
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
        ' Logging out and dropping the client makes loginProcess build a new client and read the
        ' folder list again.
        If client IsNot Nothing Then
            If client.IsAuthenticated Then client.Logout()
            If client.IsConnected Then client.Disconnect()
            client = Nothing
        End If
        loginProcess()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the current rows. When chkEndsWith is checked, only addresses ending
    ''' with one of the txtEndsWith terms are kept, so an empty term list keeps no row.
    ''' txtNotEndsWith is read before being blanked.
    ''' </summary>
    Sub FilterEndsWith()
        Dim lsttmp As New List(Of String())
        AllEmailLst.Clear()
        For i As Integer = 0 To lstMails.Items.Count - 1
            ' Columns 1 to 3 hold address, field and folder; column 0 is only the row number and
            ' is rebuilt below.
            lsttmp.Add(New String() {lstMails.Items(i).SubItems(1).Text, lstMails.Items(i).SubItems(2).Text, lstMails.Items(i).SubItems(3).Text})
        Next

        lstMails.Items.Clear()

        Dim strEndsWith As String = frmFilter.txtEndsWith.Text
        Dim strNotEndsWith As String = frmFilter.txtNotEndsWith.Text

        frmFilter.txtNotEndsWith.Text = ""

        ' Terms may be separated by commas, spaces or any line break, and empty pieces are
        ' dropped.
        Dim delimiter() As String = New String() {",", " ", Chr(13) & Chr(10), Chr(13), Chr(10)}
        Dim arrEndsWith() As String = strEndsWith.Split(delimiter, StringSplitOptions.RemoveEmptyEntries)
        Dim arrNotEndsWith() As String = strNotEndsWith.Split(delimiter, StringSplitOptions.RemoveEmptyEntries)
        Dim indxs As Integer = 0
        ' The two branches exclude each other: a checked box keeps matches of the ends-with terms,
        ' an unchecked one drops matches of the not-ends-with terms.
        If frmFilter.chkEndsWith.Checked = True Then
            For i As Integer = 0 To lsttmp.Count - 1
                For j As Integer = 0 To arrEndsWith.Length - 1
                    If lsttmp(i)(0).EndsWith(arrEndsWith(j)) Then
                        lstMails.Items.Add(indxs + 1)
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(0))
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(1))
                        lstMails.Items(indxs).SubItems.Add(lsttmp(i)(2))
                        indxs += 1

                        ' Stops at the first matching term so a row that matches several terms is
                        ' added only once.
                        Exit For
                    End If
                Next
            Next
        End If

        If frmFilter.chkEndsWith.Checked = False Then
            For i As Integer = 0 To lsttmp.Count - 1
                ' A row is kept only when it ends with none of the terms, so no terms keep every row.
                If Not arrNotEndsWith.Any(Function(term) lsttmp(i)(0).EndsWith(term)) Then
                    lstMails.Items.Add(indxs + 1)
                    lstMails.Items(indxs).SubItems.Add(lsttmp(i)(0))
                    lstMails.Items(indxs).SubItems.Add(lsttmp(i)(1))
                    lstMails.Items(indxs).SubItems.Add(lsttmp(i)(2))
                    indxs += 1
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Narrows the rows currently shown, not AllEmails, so filters applied one after another stack.
    ''' Kept rows are renumbered from 1.
    ''' </summary>
    Sub FilterEmails()
        ' Any failing statement is skipped and the loop carries on with the next one.
        On Error Resume Next
        Dim lsttmp As New List(Of String())
        AllEmailLst.Clear()

        For i As Integer = 0 To lstMails.Items.Count - 1
            lsttmp.Add(New String() {lstMails.Items(i).SubItems(1).Text, lstMails.Items(i).SubItems(2).Text, lstMails.Items(i).SubItems(3).Text})
        Next

        lstMails.Items.Clear()
        Dim delimiter() As String = New String() {",", " ", Chr(13) & Chr(10), Chr(13), Chr(10)}
        Dim arrContains() As String = frmFilter.txtContains.Text.Split(delimiter, StringSplitOptions.RemoveEmptyEntries)
        Dim arrContainsNot() As String = frmFilter.txtNotContains.Text.Split(delimiter, StringSplitOptions.RemoveEmptyEntries)

        Dim indx As Integer = 0

        For i As Integer = 0 To lsttmp.Count - 1

            ' A row is kept or dropped whole, and kept rows get consecutive numbers through indx.
            If IsValid(lsttmp(i)(0), arrContains, arrContainsNot) Then
                lstMails.Items.Add(indx + 1)
                lstMails.Items(indx).SubItems.Add(lsttmp(i)(0))
                lstMails.Items(indx).SubItems.Add(lsttmp(i)(1))
                lstMails.Items(indx).SubItems.Add(lsttmp(i)(2))
                indx += 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Excluded terms are checked first and win, then at least one of the wanted terms must appear;
    ''' both checks are case-sensitive.
    ''' </summary>
    Private Function IsValid(email As String, strContains() As String, strContainsNot() As String) As Boolean
        Dim filterValue As String
        For Each filterValue In strContainsNot
            If email.Contains(filterValue) Then Return False
        Next

        ' Counts the wanted terms tried before the first hit, so it equals the term count only
        ' when none matched.
        Dim missedTerms As Integer = 0
        For Each filterValue In strContains
            If email.IndexOf(filterValue) >= 0 Then
                Exit For
            End If
            missedTerms += 1
        Next

        If (strContains.Length > 0 And missedTerms = strContains.Length) Then
            Return False
        End If


        Return True
    End Function


    ''' <summary>
    ''' Restores every row from AllEmails and blanks both filter boxes.
    ''' </summary>
    Sub removeFilter()
        ' Only the contains boxes are blanked; the ends-with boxes keep their text.
        frmFilter.txtContains.Text = ""
        frmFilter.txtNotContains.Text = ""
        On Error Resume Next
        lstMails.Items.Clear()
        Dim lst As New List(Of ListViewItem)
        Dim i As Integer = 0
        For Each v In AllEmails
            ' Rows are numbered from 1 in AllEmails order, the order AddItems listed them.
            lst.Add(New ListViewItem(i + 1))
            lst(i).SubItems.Add(v(0))
            lst(i).SubItems.Add(v(1))
            lst(i).SubItems.Add(v(2))
            i += 1
        Next
        ' Adding all rows in one AddRange call fills the list at once instead of row by row.
        lstMails.Items.AddRange(lst.ToArray)
        ' With AllEmails empty, this lookup fails and On Error Resume Next moves on past it.
        lstMails.Items(lstMails.Items.Count - 1).EnsureVisible()
        lstMails.Text = "0"
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        frmFilter.ShowDialog()
    End Sub

    ''' <summary>
    ''' Together with enable_false, this undoes what a successful loginProcess turned on.
    ''' </summary>
    Public Sub logout()
        If client IsNot Nothing AndAlso client.IsConnected = True Then
            client.Disconnect()
        End If
        ' After this the client is never Nothing. It is a fresh, unconnected client for
        ' the IMAP host setting on port 993, the IMAP-over-TLS port. The password is wiped so the next
        ' login needs it again.
        client = New ImapClient(My.Settings.ImapHost, 993, True, True)
        ' Putting the caption back to "Login" makes btnGetFolders_Click run loginProcess on the
        ' next click.
        btnGetFolders.Text = "Login"
        txtLogin.Enabled = True
        txtPassword.Enabled = True
        txtPassword.Text = ""
    End Sub
    ''' <summary>
    ''' Turns off the same controls loginProcess turns on, plus the three folder buttons.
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
        btnFilter.Enabled = False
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
    ''' <summary>
    ''' Reached from btnGetFolders_Click when the button reads "Logout"; the tree is cleared only
    ''' after the user confirms.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim log As DialogResult = MessageBox.Show("Do you Want Logout Your account", "Logout", MessageBoxButtons.YesNo)
        If log = DialogResult.Yes Then
            logout()
            enable_false()
            TreeView1.Nodes.Clear()
        End If
    End Sub

    Private Sub btnGetFolders_MouseHover(sender As Object, e As EventArgs) Handles btnGetFolders.MouseHover
        ' The hover and leave handlers swap the same two colors, so the button's look flips back
        ' when the mouse leaves.
        btnGetFolders.BackColor = Color.Firebrick
        btnGetFolders.ForeColor = Color.WhiteSmoke
    End Sub

    Private Sub btnGetFolders_MouseLeave(sender As Object, e As EventArgs) Handles btnGetFolders.MouseLeave

        btnGetFolders.BackColor = Color.WhiteSmoke
        btnGetFolders.ForeColor = Color.Firebrick
    End Sub
    Private Sub Button2_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub ChkBoxTxt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxTxt.CheckedChanged
        ' The two format boxes exclude each other, though both may be left unchecked.
        If ChkBoxTxt.Checked = True Then
            ChkBoxCSV.Checked = False
        End If
    End Sub

    Private Sub ChkBoxCSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxCSV.CheckedChanged
        If ChkBoxCSV.Checked = True Then
            ChkBoxTxt.Checked = False
        End If
    End Sub

    Private Sub txtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Return Then
            ' The Return stays out of the box; the login waits until the key is done, or its DoEvents
            ' would handle the Return's character before SuppressKeyPress takes effect.
            e.SuppressKeyPress = True
            BeginInvoke(New MethodInvoker(AddressOf loginProcess))
        End If
    End Sub
    Private Sub ClearHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearHistoryToolStripMenuItem.Click
        frmHistory.ShowDialog()
    End Sub

    Private Sub chkAllSeen_Click(sender As Object, e As EventArgs) Handles chkAllSeen.Click
        ' Setting Checked from code does not raise Click, so these three handlers do not call each
        ' other.
        If chkAllSeen.Checked Then
            chkSeen.Checked = False
            chkUnseen.Checked = False
        Else
            ' Clicking the checked box again puts the check back, so the three boxes act as one
            ' choice that cannot be emptied.
            chkAllSeen.Checked = True
        End If
    End Sub

    Private Sub chkSeen_Click(sender As Object, e As EventArgs) Handles chkSeen.Click
        If chkSeen.Checked Then
            chkAllSeen.Checked = False
            chkUnseen.Checked = False
        Else
            chkSeen.Checked = True
        End If
    End Sub

    Private Sub chkUnseen_Click(sender As Object, e As EventArgs) Handles chkUnseen.Click
        If chkUnseen.Checked Then
            chkAllSeen.Checked = False
            chkSeen.Checked = False
        Else
            chkUnseen.Checked = True
        End If
    End Sub

    Private Sub StartEmailExtractorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartEmailExtractorToolStripMenuItem.Click
        btnStart.PerformClick()
    End Sub

    Private Sub ClearEmailListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearEmailListToolStripMenuItem.Click
        btnClearEmails.PerformClick()
    End Sub

    Private Sub FilterEmailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FilterEmailsToolStripMenuItem.Click
        btnFilter.PerformClick()
    End Sub

    Private Sub UserDashboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserDashboardToolStripMenuItem.Click
        Process.Start(GlobalVariables.UserDashboardURL)
    End Sub

    Private Sub SaveEmalListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveEmalListToolStripMenuItem.Click
        SavBtn.PerformClick()
    End Sub

    ''' <summary>
    ''' Logs into the Gmail account in txtLogin and txtPassword, then enables the extraction
    ''' controls and fills the label tree (three levels, as startWithEvent reads it).
    ''' </summary>
    Private Sub loginProcess()
        ' Copied into the shared fields before the connect, so later code sees the values used for
        ' this login.
        loginID = txtLogin.Text
        loginPass = txtPassword.Text
        Panel3.Visible = True
        Panel3.BringToFront()
        ' Lets Panel3 paint before the blocking connect and login calls below.
        Application.DoEvents()
        Try
            If client Is Nothing Then
                client = New ImapClient(My.Settings.ImapHost, 993, True, True)
            End If
            If client.IsConnected = False Then client.Connect()
            ' AndAlso calls Login only when not yet authenticated, so a connected, logged-in
            ' client is reused as it is.
            If client.IsAuthenticated = False AndAlso client.Login(loginID, loginPass) = False Then
                MsgBox("Login Id or Password is incorrect")
                ' Leaving here still runs the Finally block, so Panel3 is hidden on a failed login
                ' too.
                Exit Sub
            End If
            For Each ctl In New Object() {btnStart, chkMessage, chkBcc, chkCc, chkTo, chkFrom, btnClearEmails, btnFilter, SavBtn, ChkBoxCSV, ChkBoxTxt,
                    optAll, optDraft, optInbox, optTrash, optSent, optSpam, optImportant, optFlagged, chkDuplicate, txtFilter, optLabels,
                    StartEmailExtractorToolStripMenuItem, ClearEmailListToolStripMenuItem, FilterEmailsToolStripMenuItem, SaveEmalListToolStripMenuItem}
                ' Set through late binding on Object, so every entry in the array needs an Enabled
                ' property.
                ctl.Enabled = True
            Next
            btnSelAllFolder.Enabled = optLabels.Checked
            btnUnSelAllFolder.Enabled = optLabels.Checked
            btnRefreshFolder.Enabled = optLabels.Checked
            txtLogin.Enabled = False
            txtPassword.Enabled = False
            btnGetFolders.Text = "Logout"
            TreeView1.Nodes.Clear()
            ' Nodes use the folder name as both key and text, which is how folders are matched by
            ' name later.
            For Each fld In client.Folders
                Dim node As TreeNode = TreeView1.Nodes.Add(fld.Name, fld.Name)
                For Each sfld In fld.SubFolders
                    Dim snode As TreeNode = node.Nodes.Add(sfld.Name, sfld.Name)
                    For Each ssfld In sfld.SubFolders
                        snode.Nodes.Add(ssfld.Name, ssfld.Name)
                    Next
                Next
            Next
            TreeView1.Visible = optLabels.Checked
            If chkSaveLogin.Checked Then
                Directory.CreateDirectory(LoginsFolder)
                ' One file per login ID, holding the encrypted password; logging in again with
                ' that ID overwrites the file.
                File.WriteAllText(Path.Combine(LoginsFolder, loginID), New EncrypticDecryptic().Encrypt(loginPass))
                If Not txtLogin.Items.Contains(loginID) Then txtLogin.Items.Add(loginID)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Panel3.Visible = False
        End Try
    End Sub

    ''' <summary>Puts the saved logins into txtLogin's list, and the newest into the boxes.</summary>
    Private Sub retrievePass()
        Dim cc As New EncrypticDecryptic
        ' Files are read oldest first, so the newest saved login is the one left in the boxes
        ' after the loop.
        For Each f In Directory.GetFiles(LoginsFolder).OrderBy(Function(p) File.GetLastWriteTime(p))
            txtLogin.Items.Add(Path.GetFileName(f))
            txtLogin.Text = Path.GetFileName(f)
            txtPassword.Text = cc.Decrypt(File.ReadAllText(f))
        Next
    End Sub

    Private Sub btnGetFolders_Click(sender As Object, e As EventArgs) Handles btnGetFolders.Click
        If btnGetFolders.Text = "Logout" Then
            Button2_Click(sender, e)
        Else
            loginProcess()
        End If
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        stopProcess = False
        ' Seen wins over unseen, and with neither box checked the value is "ALL".
        strSeen = If(chkSeen.Checked, "SEEN", If(chkUnseen.Checked, "UNSEEN", "ALL"))
        ' The pattern matches a comma with any whitespace around it.
        pattern = "\s*,\s*"
        frmP = New frmProcess()
        mainThread = New Threading.Thread(AddressOf startWithEvent)
        ' The worker starts only once the dialog is shown, so frmP exists on screen before any
        ' progress update; ShowDialog blocks this handler until the dialog closes.
        AddHandler frmP.Shown, Sub() mainThread.Start()
        frmP.ShowDialog(Me)
    End Sub

    Private Sub updateProgress()
        ' Touches a control, so this has to run on the UI thread.
        frmP.lblStatus.Text = statusProgress
    End Sub

    Private Sub CloseMe()
        frmP.Close()
    End Sub

    ''' <summary>
    ''' Counts a parsed address and lists it unless it is excluded or, when duplicates are not
    ''' wanted, listed already. Runs on the UI thread.
    ''' </summary>
    Private Sub AddItems(lst As ListView, address As String, field As String, folder As String)
        If lst.InvokeRequired Then
            ' Runs the same method again on the UI thread and waits for it, so the worker thread
            ' pauses until the row is added.
            lst.Invoke(New Action(Of ListView, String, String, String)(AddressOf AddItems), lst, address, field, folder)
            Exit Sub
        End If
        ' The total is counted before any exclusion, so it includes excluded and repeated
        ' addresses; the unique count below grows only for listed rows.
        totEmails += 1
        lblTotal.Text = totEmails
        ' Exclusion is a case-insensitive substring test, and empty terms are skipped so they
        ' exclude nothing.
        If excludeString IsNot Nothing AndAlso excludeString.Any(Function(t) t.Length > 0 AndAlso address.IndexOf(t, StringComparison.OrdinalIgnoreCase) >= 0) Then Exit Sub
        ' The duplicate check scans every listed row and compares exactly, case included.
        If chkDuplicate.Checked AndAlso lst.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(1).Text = address) Then Exit Sub
        Dim item As ListViewItem = lst.Items.Add(CStr(lst.Items.Count + 1))
        item.SubItems.Add(address)
        item.SubItems.Add(field)
        item.SubItems.Add(folder)
        unqEmails += 1
        lblUnique.Text = unqEmails
        ' Only listed rows go into AllEmails, which is what removeFilter rebuilds the list from.
        AllEmails.Add(New String() {address, field, folder})
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Frees the designer's components only on an explicit dispose, then always lets the
            ' base form finish its own cleanup.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
