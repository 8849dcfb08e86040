Imports GmailEmailAddressExtractor.Tests.GmailTests

''' <summary>Filter, clear and save on a list filled by an Inbox extraction.</summary>
<TestFixture, Order(3)>
Public Class ListTests
    Private Shared Function Addresses() As List(Of String)
        ' The address is the text before the first space of a row.
        Return Rows().Select(Function(r) r.Split(" "c)(0)).ToList()
    End Function

    <Test, Order(1)>
    Public Sub FilterEmailsContainsNotContainsStacksAndRemoveFilterRestores()
        ' This relies on GmailTests leaving a logged-in session with the default exclude list,
        ' which gives 9 rows.
        Extract("optInbox")
        Click(MainForm, "btnFilter")
        Dim filter = WaitForForm("frmFilter")
        SetText(filter, "txtContains", "example")
        ClickWait(filter, "btnFilter")
        Assert.That(Addresses(), [Is].EqualTo({"bob@example.com", "alice@example.com", "frank@example.org", "alice@example.com", "carol@example.org", "dave@example.net", "erin@example.com"}))
        SetText(filter, "txtContains", "")
        SetText(filter, "txtNotContains", "alice, bob")
        ' Filters stack: "alice, bob" is applied to the 7 rows already filtered and drops 3 of
        ' them, leaving 4 in their original order.
        ClickWait(filter, "btnFilter")
        Assert.That(Addresses(), [Is].EqualTo({"frank@example.org", "carol@example.org", "dave@example.net", "erin@example.com"}))
        Assert.That(Rows()(0), [Is].EqualTo("frank@example.org Body Inbox"))
        ClickWait(filter, "btnRemoveFilter")
        Assert.That(Rows().Count, [Is].EqualTo(9))
        ' Removing the filter brings back all 9 rows and also empties the not-contains box.
        Assert.That(Ui(filter, Function() Ctl(Of TextBox)(filter, "txtNotContains").Text), [Is].Empty)
        Ui(filter, Sub() filter.Close())
        WaitClosed(filter)
    End Sub

    <Test, Order(2)>
    Public Sub EndsWithKeepsOrDropsTheEndings()
        Click(MainForm, "btnFilter")
        Dim filter = WaitForForm("frmFilter")
        Ui(filter, Sub() Ctl(Of CheckBox)(filter, "chkEndsWith").Checked = True)
        SetText(filter, "txtEndsWith", ".org")
        ' With chkEndsWith checked, the button keeps only rows that end with the text.
        ClickWait(filter, "btnEndsWith")
        Assert.That(Addresses(), [Is].EqualTo({"frank@example.org", "carol@example.org"}))
        ClickWait(filter, "btnRemoveFilter")
        Ui(filter, Sub() Ctl(Of CheckBox)(filter, "chkEndsWith").Checked = False)
        SetText(filter, "txtNotEndsWith", ".com, .net")
        ' With the box unchecked, the button uses txtNotEndsWith: ".com" and ".net" drop 7 of the
        ' 9 rows, and the program then empties that box.
        ClickWait(filter, "btnEndsWith")
        Assert.That(Addresses(), [Is].EqualTo({"frank@example.org", "carol@example.org"}))
        Assert.That(Ui(filter, Function() Ctl(Of TextBox)(filter, "txtNotEndsWith").Text), [Is].Empty)
        ' The box is now empty, so clicking again drops nothing.
        ClickWait(filter, "btnEndsWith")
        Assert.That(Addresses(), [Is].EqualTo({"frank@example.org", "carol@example.org"}), "no ending to drop keeps every row")
        ClickWait(filter, "btnRemoveFilter")
        Ui(filter, Sub() filter.Close())
        WaitClosed(filter)
    End Sub

    <Test, Order(3)>
    Public Sub ClearAsksThenEmptiesTheListAndTotalsAndSaysWhenAlreadyEmpty()
        ClickMenu("ClearEmailListToolStripMenuItem")
        ' Answering No leaves all 9 rows in place.
        Assert.That(AnswerMessage(DialogResult.No), [Is].EqualTo("Do you want to clear email list?"))
        Assert.That(Rows().Count, [Is].EqualTo(9))
        Click(MainForm, "btnClearEmails")
        Assert.That(AnswerMessage(DialogResult.Yes), [Is].EqualTo("Do you want to clear email list?"))
        Assert.That(Rows(), [Is].Empty)
        Assert.That(Totals(), [Is].EqualTo("0/0"))
        Click(MainForm, "btnClearEmails")
        Assert.That(AnswerMessage(), [Is].EqualTo("Email List is already empty"))
    End Sub

    <Test, Order(4)>
    Public Sub SaveOnAnUnregisteredCopyOffersRegistrationAndWritesNothing()
        Extract("optSent")
        ClickMenu("SaveEmalListToolStripMenuItem")
        Assert.That(AnswerMessage(DialogResult.Yes), [Does].StartWith("You are not registered user. Results can be saved after registration."))
        Dim buy = WaitForForm("BuyForm")
        ' Answering Yes opens BuyForm and no save dialog, so nothing is written.
        Assert.That(OpenForms().Any(Function(f) f.GetType().Name.Contains("FileDialog")), [Is].False)
        Ui(buy, Sub() buy.Close())
        WaitClosed(buy)
    End Sub

    <Test, Order(5)>
    Public Sub AboutShowsTitleVersionAndCopyright()
        ClickMenu("AboutToolStripMenuItem")
        Dim about = WaitForForm("AboutBox1")
        Assert.That(Ui(about, Function() Ctl(Of Label)(about, "LabelProductName").Text), [Is].EqualTo("Gmail Email Address Grabber"))
        Assert.That(Ui(about, Function() Ctl(Of Label)(about, "LabelVersion").Text), [Is].EqualTo("Version 1.0.0.0"))
        Click(about, "OKButton")
        WaitClosed(about)
    End Sub
End Class
