Imports Microsoft.Win32
Imports GmailEmailAddressExtractor

''' <summary>Starts the program once for every test; the fixtures run in their Order.</summary>
<SetUpFixture>
Public Class ProgramSetUp
    ''' <summary>
    ''' A OneTimeSetUp in a SetUpFixture runs once before every fixture under it. The fixtures then
    ''' run by their Order, from AccountTests through SessionTests, and each one depends on the
    ''' program state the one before it left.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub StartProgram()
        AppHost.Start()
    End Sub
End Class

<TestFixture, Order(1)>
Public Class AccountTests
    Private Const Refusal As String = "Licence refused: this stand-in licence server registers no copy."
    ''' <summary>
    ''' NUnit uses one fixture instance for all of its tests, so the loginForm found in the first
    ''' test is still held here for the login test.
    ''' </summary>
    Private login As Form

    <Test, Order(1)>
    Public Sub StartShowsMainWindowWithImagesThenTheLoginDialog()
        Assert.That(Ui(MainForm, Function() MainForm.Text), [Is].EqualTo("Gmail Email Address Grabber"))
        Assert.That(Ui(MainForm, Function() MainForm.Icon), [Is].Not.Null)
        Assert.That(Ui(MainForm, Function() Ctl(Of Button)(MainForm, "btnStart").Image), [Is].Not.Null)
        Assert.That(Ui(MainForm, Function() Ctl(Of Label)(MainForm, "Label17").Image), [Is].Not.Null)
        ' The login dialog appears only after the main window is already up.
        login = WaitForForm("loginForm")
    End Sub

    Private Function OpenSignup() As Form
        Click(login, "linkLabel1")
        Return WaitForForm("signupForm")
    End Function

    Private Sub FillSignup(signup As Form, email As String, password As String, otp As String)
        ' Every field is written each time, so each case below changes exactly one value from a
        ' valid sign-up.
        SetText(signup, "txtEmail", email)
        SetText(signup, "txtFullName", "Test User")
        SetText(signup, "txtPass1", password)
        SetText(signup, "txtPass2", password)
        SetText(signup, "txtCode", otp)
    End Sub

    ''' <summary>Goes to the STEP2 tab, as a user must, and clicks Create Account.</summary>
    Private Function CreateAccount(signup As Form) As String
        Ui(signup, Sub() Ctl(Of TabControl)(signup, "TabControl1").SelectedIndex = 1)
        Click(signup, "btnCreateAccount")
        Return AnswerMessage()
    End Function

    <Test, Order(2)>
    Public Sub SignupChecksItsFieldsAndRefusesAnEmailThatAskedForNoCode()
        Dim signup = OpenSignup()
        FillSignup(signup, "not-an-email", "secret1", "123456")
        ' Each case passes the checks before it. For example, "short" has 5 characters, fewer than
        ' 6, and "123" fails only the code check.
        Assert.That(CreateAccount(signup), [Is].EqualTo("Please enter valid email."))
        FillSignup(signup, "user@example.com", "short", "123456")
        Assert.That(CreateAccount(signup), [Is].EqualTo("Password should be 6 or more chars."))
        FillSignup(signup, "user@example.com", "secret1", "123456")
        SetText(signup, "txtPass2", "secret2")
        Assert.That(CreateAccount(signup), [Is].EqualTo("Password is not matching. Please enter again."))
        FillSignup(signup, "user@example.com", "secret1", "123")
        Assert.That(CreateAccount(signup), [Is].EqualTo("Please enter OTP correctly."))
        FillSignup(signup, "never@example.com", "secret1", "123456")
        Assert.That(CreateAccount(signup), [Is].EqualTo("No code was sent to this email. Please send the code first."))
        Ui(signup, Sub() Ctl(Of TabControl)(signup, "TabControl1").SelectedIndex = 1)
        Click(signup, "btnClose")
        WaitClosed(signup)
    End Sub

    ''' <summary>Answers a request made to the web API that a test holds on port 5096 with body.</summary>
    Private Shared Sub Answer(request As Threading.Tasks.Task(Of Net.HttpListenerContext), body As String)
        ' The reply goes out with HttpListener's default status of 200, so "502" appears only in a
        ' body that is not JSON.
        Assert.That(request.Wait(30000), [Is].True, "a request from the sign-up form")
        Dim bytes = Text.Encoding.UTF8.GetBytes(body)
        request.Result.Response.OutputStream.Write(bytes, 0, bytes.Length)
        request.Result.Response.Close()
    End Sub

    <Test, Order(3)>
    Public Sub SignupShowsARefusalThatIsNotJsonAndAReplyThatComesAfterItsWindowClosed()
        Dim api As New Net.HttpListener()
        api.Prefixes.Add("http://localhost:5096/")
        ' The listener starts before any click, so a request that arrives before GetContextAsync
        ' is called waits in its queue. This lets the test choose each reply and when it is sent.
        api.Start()
        Settings("WebApiUrl") = "http://localhost:5096/"
        Try
            Dim signup = OpenSignup()
            FillSignup(signup, "user@example.com", "secret1", "123456")
            Ui(signup, Sub() Ctl(Of TabControl)(signup, "TabControl1").SelectedIndex = 0)
            Click(signup, "btnSendOtp")
            Answer(api.GetContextAsync(), "<html>502 Bad Gateway</html>")
            Assert.That(AnswerMessage(), [Is].EqualTo("Unable to connect, try again later."))
            Ui(signup, Sub() Ctl(Of TabControl)(signup, "TabControl1").SelectedIndex = 1)
            Click(signup, "btnCreateAccount")
            Answer(api.GetContextAsync(), "<html>502 Bad Gateway</html>")
            Assert.That(AnswerMessage(), [Is].EqualTo("Unable to connect, try again later."))
            Click(signup, "lnkResendOtp")
            Dim request = api.GetContextAsync()
            Assert.That(request.Wait(30000), [Is].True, "the resend request")
            Ui(signup, Sub() signup.Close())
            WaitClosed(signup)
            ' The resend is answered only after its window has closed, and the program still shows
            ' the OTP message.
            Answer(request, "{""Status"":""OK"",""Data"":""sent""}")
            Assert.That(AnswerMessage(), [Is].EqualTo("An OTP sent to your email Id : user@example.com"))
        Finally
            Settings("WebApiUrl") = "http://localhost:5095/"
            api.Close()
        End Try
    End Sub

    <Test, Order(4)>
    Public Sub SignupWithTheSentCodeStoresTheAccount()
        Dim signup = OpenSignup()
        FillSignup(signup, "user@example.com", "secret1", "")
        Ui(signup, Sub() Ctl(Of TabControl)(signup, "TabControl1").SelectedIndex = 0)
        Click(signup, "btnSendOtp")
        Assert.That(AnswerMessage(), [Is].EqualTo("An OTP sent to your email Id : user@example.com"))
        Click(signup, "lnkResendOtp")
        Assert.That(AnswerMessage(), [Is].EqualTo("An OTP sent to your email Id : user@example.com"))
        SetText(signup, "txtCode", "654321")
        Click(signup, "btnCreateAccount")
        Assert.That(AnswerMessage(), [Is].EqualTo("User Signup Successfully."))
        WaitClosed(signup)
        ' Start deleted this registry tree, so the key can only come from this sign-up; its passc
        ' value is stored encrypted and is decrypted here.
        Using key = Registry.CurrentUser.OpenSubKey("software\" & super_category & "\" & ProductRegistryKey & "\User Info")
            Assert.That(key.GetValue("fname"), [Is].EqualTo("Test User"))
            Assert.That(key.GetValue("email"), [Is].EqualTo("user@example.com"))
            Assert.That(New EncrypticDecryptic().Decrypt(CStr(key.GetValue("passc"))), [Is].EqualTo("secret1"))
        End Using
    End Sub

    <Test, Order(5)>
    Public Sub LoginChecksTheStoredAccountThenTheLicenceCheckLeavesTheCopyUnregistered()
        SetText(login, "txtEmail", "user@example.com")
        SetText(login, "txtPassword", "wrong-password")
        Click(login, "btnLogin")
        Assert.That(AnswerMessage(), [Is].EqualTo("Email ID or Password is incorrect."))
        ' The right password here is the one the sign-up test stored.
        SetText(login, "txtPassword", "secret1")
        Click(login, "btnLogin")
        WaitClosed(login)
        Assert.That(GlobalVariables.loginID, [Is].EqualTo("user@example.com"))
        WaitUntil(Function() GlobalVariables.DeviceIDinLM = Refusal, "the licence check's refusal")
        Assert.That(GlobalVariables.IsRegistered, [Is].False)
    End Sub

    <Test, Order(6)>
    Public Sub ActivationIsRefusedAndTheCopyStaysUnregistered()
        ClickMenu("mnuActivate")
        Dim buy = WaitForForm("BuyForm")
        Assert.That(Ui(buy, Function() Ctl(Of TabControl)(buy, "tabControl1").TabPages(0).Text), [Is].EqualTo("LICENSE STATUS : " & Refusal))
        ' The e-mail comes from the account that logged in during the previous test.
        Assert.That(Ui(buy, Function() Ctl(Of TextBox)(buy, "txt_email").Text), [Is].EqualTo("user@example.com"))
        SetText(buy, "ActivationcodetextBox", "ABCD-EFGH-1234")
        Click(buy, "btnActivation")
        Assert.That(AnswerMessage(), [Is].EqualTo(Refusal))
        Assert.That(GlobalVariables.IsRegistered, [Is].False)
        Ui(buy, Sub() buy.Close())
        WaitClosed(buy)
    End Sub
End Class
