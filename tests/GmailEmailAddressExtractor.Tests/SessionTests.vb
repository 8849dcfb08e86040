Imports GmailEmailAddressExtractor

''' <summary>Logout, saved logins and Clear History, then closing the program.</summary>
<TestFixture, Order(4)>
Public Class SessionTests
    <Test, Order(1)>
    Public Sub LogoutAsksThenDisablesExtractionAndClearsTheTree()
        ' While logged in, the same button logs out and asks for confirmation first.
        Click(MainForm, "btnGetFolders")
        Assert.That(AnswerMessage(DialogResult.Yes), [Is].EqualTo("Do you Want Logout Your account"))
        Assert.That(Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnGetFolders").Text), [Is].EqualTo("Login"))
        Assert.That(Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnStart").Enabled), [Is].False)
        Assert.That(Ui(MainForm, Function() Ctl(Of TreeView)(MainForm, "TreeView1").Nodes.Count), [Is].EqualTo(0))
        Assert.That(Ui(MainForm, Function() Ctl(Of TextBox)(MainForm, "txtPassword").Enabled), [Is].True)
    End Sub

    <Test, Order(2)>
    Public Sub SavedLoginComesBackInANewMainFormAndClearHistoryRemovesIt()
        Dim second As Form = Nothing
        ' The new form is created asynchronously, because a loginForm appears while it is shown.
        ' second is assigned before Show runs.
        UiAsync(MainForm, Sub()
                              second = New frmMain()
                              second.Show()
                          End Sub)
        Dim login = WaitForForm("loginForm")
        Ui(login, Sub() login.Close())
        Assert.That(Ui(second, Function() Ctl(Of ComboBox)(second, "txtLogin").Items.Cast(Of String).ToList()), [Is].EqualTo({"testuser@gmail.com"}))
        Assert.That(Ui(second, Function() Ctl(Of ComboBox)(second, "txtLogin").Text), [Is].EqualTo("testuser@gmail.com"))
        Assert.That(Ui(second, Function() Ctl(Of TextBox)(second, "txtPassword").Text), [Is].EqualTo("testpass"))

        ' ClickMenu uses the first main window's menu, not the menu of second.
        ClickMenu("ClearHistoryToolStripMenuItem")
        Dim history = WaitForForm("frmHistory")
        Assert.That(Ui(history, Function() Ctl(Of ListBox)(history, "lstHistory").Items.Cast(Of String).ToList()), [Is].EqualTo({"testuser@gmail.com"}))
        Click(history, "btnClear")
        Assert.That(AnswerMessage(DialogResult.Yes), [Is].EqualTo("Do you want to clear the saved login details?"))
        Assert.That(Ui(history, Function() Ctl(Of ListBox)(history, "lstHistory").Items.Count), [Is].EqualTo(0))
        Assert.That(IO.Directory.Exists(GlobalVariables.LoginsFolder), [Is].False)
        ' Clearing the history also empties the login list of the first main window, which is
        ' still open.
        Assert.That(Ui(MainForm, Function() Ctl(Of ComboBox)(MainForm, "txtLogin").Items.Count), [Is].EqualTo(0))
        Click(history, "btnClose")
        WaitClosed(history)

        UiAsync(second, Sub() second.Close())
        ' Closing second asks for confirmation in a modal box, so the close is asynchronous and
        ' Yes is answered here.
        AnswerMessage(DialogResult.Yes)
        WaitClosed(second)
    End Sub

    <Test, Order(3)>
    Public Sub ClosingAsksForConfirmation()
        UiAsync(MainForm, Sub() MainForm.Close())
        Assert.That(AnswerMessage(DialogResult.No), [Is].EqualTo("Do you want to close the application?"))
        ' Answering No cancels the close, so Main has not returned after 1 second. This test must
        ' run last, because answering Yes ends the program.
        Assert.That(AppEnded(1), [Is].False)
        UiAsync(MainForm, Sub() MainForm.Close())
        Assert.That(AnswerMessage(DialogResult.Yes), [Is].EqualTo("Do you want to close the application?"))
        Assert.That(AppEnded(30), [Is].True)
    End Sub
End Class
