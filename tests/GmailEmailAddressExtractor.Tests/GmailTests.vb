''' <summary>Gmail login and extraction against the local Gmail server (stubs/start-stubs.sh).</summary>
<TestFixture, Order(2)>
Public Class GmailTests
    Public Shared Function Rows() As List(Of String)
        Return Ui(MainForm, Function() Ctl(Of ListView)(MainForm, "lstMails").Items.Cast(Of ListViewItem) _
            .Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(2).Text & " " & i.SubItems(3).Text).ToList())
    End Function

    Public Shared Function Totals() As String
        Return Ui(MainForm, Function()
                                Dim status = Ctl(Of StatusStrip)(MainForm, "StatusStrip1")
                                ' The result reads as "unique/total". In these tests the first
                                ' number matches the rows listed, and the second stays at 10 when
                                ' rows are kept out, as in 9/10 and then 6/10.
                                Return status.Items("lblUnique").Text & "/" & status.Items("lblTotal").Text
                            End Function)
    End Function

    Public Shared Sub ClearList()
        ' The button is clicked only when rows exist, because an empty list gives "Email List is
        ' already empty" instead of the question that the Yes answer expects.
        If Rows().Count > 0 Then
            Click(MainForm, "btnClearEmails")
            Assert.That(AnswerMessage(DialogResult.Yes), [Is].EqualTo("Do you want to clear email list?"))
        End If
    End Sub

    ''' <summary>Clears the list, checks a folder and runs Start Email Extractor to its end.</summary>
    Public Shared Function Extract(folder As String) As List(Of String)
        ClearList()
        Ui(MainForm, Sub() Ctl(Of RadioButton)(MainForm, folder).Checked = True)
        ' The click is asynchronous, so AnswerMessage waits for the completion box, and the rows
        ' are read only after that box has closed.
        Click(MainForm, "btnStart")
        Assert.That(AnswerMessage(), [Is].EqualTo("Process has been Completed"))
        Return Rows()
    End Function

    <Test, Order(1)>
    Public Sub WrongPasswordIsRefusedAndExtractionStaysDisabled()
        SetText(MainForm, "txtLogin", "testuser@gmail.com")
        SetText(MainForm, "txtPassword", "wrong")
        ' Before login, btnGetFolders is the login button. The local Gmail server rejects this
        ' password, and the button keeps the text "Login".
        Click(MainForm, "btnGetFolders")
        Assert.That(AnswerMessage(), [Is].EqualTo("Login Id or Password is incorrect"))
        Assert.That(Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnStart").Enabled), [Is].False)
        Assert.That(Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnGetFolders").Text), [Is].EqualTo("Login"))
    End Sub

    ''' <summary>What the password box draws while it holds text, as PNG bytes.</summary>
    Private Shared Function PasswordBoxDraws(text As String) As Byte()
        Return Ui(MainForm, Function()
                                Dim box = Ctl(Of TextBox)(MainForm, "txtPassword")
                                ' The text is set on the UI thread. The second call leaves
                                ' "testpass" in the box, and that is the password the Enter key
                                ' later logs in with.
                                box.Text = text
                                Using picture As New Drawing.Bitmap(box.Width, box.Height), stream As New IO.MemoryStream()
                                    box.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, box.Width, box.Height))
                                    picture.Save(stream, Drawing.Imaging.ImageFormat.Png)
                                    Return stream.ToArray()
                                End Using
                            End Function)
    End Function

    <Test, Order(2)>
    Public Sub EnterInThePasswordBoxLogsInFillsTheLabelTreeAndEnablesExtraction()
        Raise(MainForm, "btnGetFolders", "OnMouseHover", EventArgs.Empty)
        Assert.That(Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnGetFolders").BackColor), [Is].EqualTo(Drawing.Color.Firebrick))
        Raise(MainForm, "btnGetFolders", "OnMouseLeave", EventArgs.Empty)
        Assert.That(Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnGetFolders").BackColor), [Is].EqualTo(Drawing.Color.WhiteSmoke))
        Dim mask = PasswordBoxDraws("********")
        ' Both strings are 8 characters long, so the two pictures can be equal only if each
        ' character is drawn as the same mask character.
        Assert.That(PasswordBoxDraws("testpass"), [Is].EqualTo(mask), "the password shows as its mask")
        Ui(MainForm, Sub() Ctl(Of CheckBox)(MainForm, "chkSaveLogin").Checked = True)
        Dim window = Ui(MainForm, Function()
                                      Ctl(Of TextBox)(MainForm, "txtPassword").Focus()
                                      Return MainForm.Handle.ToInt64()
                                  End Function)
        ' xdotool, an X11 tool, focuses the window given by the form's handle number and sends a
        ' real Return key press. This exercises the password box's key handling rather than
        ' calling a method. WaitForExit blocks until xdotool ends.
        Diagnostics.Process.Start("xdotool", "windowfocus --sync " & window & " key Return").WaitForExit() ' a real key press, as a user's
        ' The login completes asynchronously, so the test waits up to 30 seconds for the button to
        ' switch to "Logout".
        WaitUntil(Function() Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnGetFolders").Text) = "Logout", "the login")
        Assert.That(Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnStart").Enabled), [Is].True)
        Assert.That(Ui(MainForm, Function() Ctl(Of TextBox)(MainForm, "txtPassword").Enabled), [Is].False)
        Dim tree = Ui(MainForm, Function() Ctl(Of TreeView)(MainForm, "TreeView1").Nodes.Cast(Of TreeNode) _
            .Select(Function(n) n.Name & "(" & String.Join(",", n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Name).OrderBy(Function(c) c, StringComparer.Ordinal)) & ")").OrderBy(Function(n) n, StringComparer.Ordinal).ToList())
        Assert.That(tree, [Is].EqualTo({"INBOX()", "Work(Clients)", "[Gmail](All Mail,Drafts,Important,Sent Mail,Spam,Starred,Trash)"}))
    End Sub

    <Test, Order(3)>
    Public Sub InboxListsEveryFieldOfEveryMessageAndCountsTheExcludedOnes()
        ' Duplicates stay in the list while chkDuplicate is off, as alice and testuser each appear
        ' twice. The default exclude list keeps one found address out, which gives 9 rows out of
        ' 10.
        Assert.That(Extract("optInbox"), [Is].EqualTo({
            "bob@example.com From Inbox", "testuser@gmail.com To Inbox", "alice@example.com To Inbox", "frank@example.org Body Inbox",
            "alice@example.com From Inbox", "carol@example.org Cc Inbox", "testuser@gmail.com To Inbox", "dave@example.net Bcc Inbox",
            "erin@example.com Body Inbox"}))
        Assert.That(Totals(), [Is].EqualTo("9/10"))
    End Sub

    <Test, Order(4)>
    Public Sub UnreadListsOnlyTheUnreadMessageAndOneBoxStaysChecked()
        ClickWait(MainForm, "chkUnseen")
        ' A box that toggled freely would be off after two clicks. The assertion instead expects
        ' chkUnseen still checked and the other two cleared, so one of the three boxes always
        ' stays on.
        ClickWait(MainForm, "chkUnseen")
        Assert.That(Ui(MainForm, Function() {"chkAllSeen", "chkSeen", "chkUnseen"}.Select(Function(n) Ctl(Of CheckBox)(MainForm, n).Checked)), [Is].EqualTo({False, False, True}))
        Assert.That(Extract("optInbox"), [Is].EqualTo({"bob@example.com From Inbox", "testuser@gmail.com To Inbox", "alice@example.com To Inbox", "frank@example.org Body Inbox"}))
        ' Checking chkAllSeen again restores the state that the later extractions assume.
        ClickWait(MainForm, "chkAllSeen")
    End Sub

    <Test, Order(5)>
    Public Sub GmailSpecialFoldersListTheirOwnMessages()
        ' The last word of each row, such as "Sent" or "ALL", follows the folder option that was
        ' chosen.
        Assert.That(Extract("optSent"), [Is].EqualTo({"testuser@gmail.com From Sent", "grace@example.com To Sent"}))
        Assert.That(Extract("optAll"), [Is].EqualTo({"ivan@example.com From ALL", "testuser@gmail.com To ALL"}))
    End Sub

    <Test, Order(6)>
    Public Sub ExcludeListAndNoDuplicatesKeepOutWhatTheyShould()
        SetText(MainForm, "txtFilter", "example.org")
        Ui(MainForm, Sub() Ctl(Of CheckBox)(MainForm, "chkDuplicate").Checked = True)
        ' Of the 10 addresses found, "example.org" drops frank and carol, and chkDuplicate drops
        ' the second alice and testuser: 10 - 2 - 2 = 6. mailer-daemon now shows because the
        ' default exclude list was replaced.
        Assert.That(Extract("optInbox"), [Is].EqualTo({
            "bob@example.com From Inbox", "mailer-daemon@googlemail.com Cc Inbox", "testuser@gmail.com To Inbox", "alice@example.com To Inbox",
            "dave@example.net Bcc Inbox", "erin@example.com Body Inbox"}))
        Assert.That(Totals(), [Is].EqualTo("6/10"))
        Ui(MainForm, Sub() Ctl(Of CheckBox)(MainForm, "chkDuplicate").Checked = False)
        ' This restores the exclude list that the earlier runs used and that later fixtures
        ' assume.
        SetText(MainForm, "txtFilter", "mailer-daemon, postmaster, google")
    End Sub

    <Test, Order(7)>
    Public Sub SelectedLabelsExtractTheCheckedChildAndNoneCheckedIsRefused()
        ClickWait(MainForm, "optLabels")
        WaitUntil(Function() Ui(MainForm, Function() Ctl(Of TreeView)(MainForm, "TreeView1").Visible AndAlso Ctl(Of TreeView)(MainForm, "TreeView1").Nodes.Count = 3), "the label tree")
        ' These clicks are asynchronous but queued in order ahead of the Ui call below, so they
        ' run before Clients is checked.
        Click(MainForm, "btnSelAllFolder")
        Click(MainForm, "btnUnSelAllFolder")
        Ui(MainForm, Sub() Ctl(Of TreeView)(MainForm, "TreeView1").Nodes("Work").Nodes("Clients").Checked = True)
        ClearList()
        Click(MainForm, "btnStart")
        Assert.That(AnswerMessage(), [Is].EqualTo("Process has been Completed"))
        Assert.That(Rows(), [Is].EqualTo({"heidi@clients.example From Clients", "testuser@gmail.com To Clients"}))
        Click(MainForm, "btnUnSelAllFolder")
        Click(MainForm, "btnStart")
        ' With no label checked, a refusal box comes first, and then the run still ends with its
        ' completion box, so the two boxes are answered in turn.
        Assert.That(AnswerMessage(), [Does].StartWith("Please select 1 or more Label to extract emails."))
        Assert.That(AnswerMessage(), [Is].EqualTo("Process has been Completed"))
        ClickWait(MainForm, "optLabels")
    End Sub
End Class
