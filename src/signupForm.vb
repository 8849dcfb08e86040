' Runs a two-step sign-up dialog. First the user enters an e-mail and asks for a one-time code.
' Then the user fills in name, password and the received code to create the account. Each request
' runs on a background thread through WebConnectClass.SourceContains and stores the reply text in
' the shared source field. The thread hands the outcome back to the UI thread through a captured
' SynchronizationContext. A reply containing "System.Net.WebException" is read as a network
' failure, one containing "OK" as success, and anything else is parsed as a JSON MessageStatus.
' After a successful sign-up the name, e-mail and encrypted password go into the current user's
' registry and the form closes.
Imports Microsoft.Win32
Imports Newtonsoft.Json
Imports System.Net
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.Threading


Partial Public Class signupForm
    Inherits Form
    ''' <summary>
    ''' Reply text of the running request. Each handler resets it to empty before starting, the
    ''' worker thread assigns it, and the UI callback reads it. The controls that start a request
    ''' are disabled meanwhile, so one handler fills it at a time.
    ''' </summary>
    Dim source As String = ""
    Private Sub signupForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The OTP handlers reapply this same height of 325 when a code request starts.
        Me.Height = 325
    End Sub

    ''' <summary>
    ''' Returns the raw reply text of the create/user call, and callers classify it by substring.
    ''' </summary>
    Private Function SendOtp() As String
        ' Only the e-mail is sent when requesting a code. This runs on the worker thread, so the box
        ' is read on the UI thread.
        Dim user As New WebConnectClass.UserObj
        ' Invoke blocks until the delegate has run on the UI thread, so Email is set before the
        ' request is sent.
        txtEmail.Invoke(New MethodInvoker(Sub() user.Email = txtEmail.Text))
        Return WebConnectClass.SourceContains("create/user", user)
    End Function

    Private Function IsValidEmail(email As String) As Boolean
        Try
            If Not email.Contains(".") OrElse Not email.Contains("@") Then Return False
            Dim Address As New System.Net.Mail.MailAddress(email)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Toggles the four controls that can start a request or close the form, so no new request and
    ''' no close can begin while one is running.
    ''' </summary>
    Private Sub changeState(val As Boolean)
        btnCreateAccount.Enabled = val
        btnSendOtp.Enabled = val
        btnClose.Enabled = val
        lnkResendOtp.Enabled = val
    End Sub
    ''' <summary>
    ''' Requests a code for the entered e-mail and moves to the second tab, where the code, name and
    ''' password are entered.
    ''' </summary>
    Private Sub btnSendOtp_Click(sender As Object, e As EventArgs) Handles btnSendOtp.Click

        If Not IsValidEmail(txtEmail.Text) Then
            MessageBox.Show("Please enter valid email.")
            Return
        End If

        ' Disabling comes first, so repeated clicks cannot queue a second worker thread.
        changeState(False)
        source = ""
        label6.Text = "Sending Otp..."
        panelOtp.Visible = True
        Me.Height = 325
        ' Errors in the callback switch back to tab 0. On success the user stays here to type the
        ' code.
        TabControl1.SelectedIndex = 1
        ' Processes pending messages so the busy panel and the tab change are painted before the
        ' worker starts.
        Application.DoEvents()
        ' Must be captured here on the UI thread. On the new thread Current is not the form's
        ' context, and ui.Send relies on it to marshal back.
        Dim ui As SynchronizationContext = SynchronizationContext.Current
        Dim ts As New ThreadStart(Sub()
                                      source = SendOtp()
                                      ' Controls may only be touched on the UI thread, so the
                                      ' result is handled through the UI thread's context, which
                                      ' still runs it when the window was closed meanwhile. Every
                                      ' outcome re-enables the buttons and hides the busy panel
                                      ' before any message box.
                                      ui.Send(Sub(state)
                                                                            panelOtp.Visible = False
                                                                            changeState(True)
                                                                            ' The network check runs before the "OK" check, so a
                                                                            ' reply containing both substrings counts as a
                                                                            ' network failure.
                                                                            If source.Contains("System.Net.WebException") Then
                                                                                MessageBox.Show("Please check your internet connection and try again.")
                                                                                TabControl1.SelectedIndex = 0
                                                                            Else
                                                                                ' Any reply containing "OK" anywhere counts as
                                                                                ' success.
                                                                                If source.Contains("OK") Then
                                                                                    MessageBox.Show("An OTP sent to your email Id : " + txtEmail.Text)
                                                                                    txtCode.Focus()
                                                                                Else
                                                                                    Dim status As WebConnectClass.MessageStatus
                                                                                    ' Any reply other than "OK" is read as a JSON
                                                                                    ' MessageStatus and its Data is shown. A Nothing
                                                                                    ' result, as for an empty reply or one that is not
                                                                                    ' JSON, falls back to the generic message.
                                                                                    Try
                                                                                        status = JsonConvert.DeserializeObject(Of WebConnectClass.MessageStatus)(source)
                                                                                    Catch ex As JsonException
                                                                                    End Try
                                                                                    If status IsNot Nothing Then
                                                                                        MessageBox.Show(status.Data)
                                                                                    Else
                                                                                        MessageBox.Show("Unable to connect, try again later.")
                                                                                    End If
                                                                                    TabControl1.SelectedIndex = 0
                                                                                End If
                                                                            End If
                                                                        End Sub, Nothing)
                                  End Sub)
        ' Background threads do not keep the process alive, so an unfinished request ends with the
        ' application.
        Dim t As New Thread(ts)
        t.IsBackground = True
        t.Start()


    End Sub

    ''' <summary>
    ''' Validates in this order: e-mail, name of at least 3 characters, password of at least 6,
    ''' matching confirmation, and code of at least 6. It stops at the first failure. Only the
    ''' e-mail failure returns to tab 0. Example: the name "Al" has 2 characters, so it stops with
    ''' the full-name message even if the passwords are empty.
    ''' </summary>
    Private Sub btnCreateAccount_Click(sender As Object, e As EventArgs) Handles btnCreateAccount.Click
        If Not IsValidEmail(txtEmail.Text) Then
            MessageBox.Show("Please enter valid email.")
            TabControl1.SelectedIndex = 0
            txtEmail.Focus()
            Return
        ElseIf txtFullName.Text.Length < 3 Then
            MessageBox.Show("Please enter full name.")
            Return
        ElseIf txtPass1.Text.Length < 6 Then
            MessageBox.Show("Password should be 6 or more chars.")
            Return
        ElseIf txtPass1.Text <> txtPass2.Text Then
            MessageBox.Show("Password is not matching. Please enter again.")
            Return
        ElseIf txtCode.Text.Length < 6 Then
            MessageBox.Show("Please enter OTP correctly.")
            Return
        End If

        ' Neither the height nor the tab changes here, and on error the user stays on the current
        ' tab to correct the fields.
        changeState(False)
        source = ""
        label6.Text = "Creating User..."
        panelOtp.Visible = True
        Dim ui As SynchronizationContext = SynchronizationContext.Current
        Dim ts As New ThreadStart(Sub()
                                      source = CreateUser()
                                      ui.Send(Sub(state)
                                                                            panelOtp.Visible = False
                                                                            changeState(True)
                                                                            If source.Contains("System.Net.WebException") Then
                                                                                MessageBox.Show("Please check your internet connection and try again.")

                                                                            Else
                                                                                ' Success leads to registerTrialKey, which always
                                                                                ' closes the form.
                                                                                If source.Contains("OK") Then
                                                                                    MessageBox.Show("User Signup Successfully.")
                                                                                    ' Runs inside the UI callback, so it can read the
                                                                                    ' text boxes directly.
                                                                                    registerTrialKey()
                                                                                Else
                                                                                    Dim status As WebConnectClass.MessageStatus
                                                                                    Try
                                                                                        status = JsonConvert.DeserializeObject(Of WebConnectClass.MessageStatus)(source)
                                                                                    Catch ex As JsonException
                                                                                    End Try
                                                                                    If status IsNot Nothing Then
                                                                                        MessageBox.Show(status.Data)
                                                                                    Else
                                                                                        MessageBox.Show("Unable to connect, try again later.")
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End Sub, Nothing)
                                  End Sub)
        Dim t As New Thread(ts)
        t.IsBackground = True
        t.Start()

    End Sub
    ''' <summary>
    ''' Packs the form fields into a CreateUserObj, with UserStatus fixed to "Active", UserType
    ''' fixed to "User", and the entered code as Trialcode. It posts to signup/user and returns the
    ''' raw reply for the caller to classify.
    ''' </summary>
    Private Function CreateUser() As String
        Dim user As New WebConnectClass.CreateUserObj
        ' This runs on the worker thread, so the boxes are read on the UI thread.
        txtEmail.Invoke(New MethodInvoker(Sub()
                                              user.EmailId = txtEmail.Text
                                              user.Password = txtPass1.Text
                                              user.FullName = txtFullName.Text
                                              user.UserStatus = "Active"
                                              user.UserType = "User"
                                              user.Trialcode = txtCode.Text
                                          End Sub))
        Return WebConnectClass.SourceContains("signup/user", user)
    End Function
    ''' <summary>
    ''' Walks from HKEY_CURRENT_USER through software and the two subkeys named by GlobalVariables,
    ''' each opened writable. It then writes fname, email and passc (the password after
    ''' EncrypticDecryptic.Encrypt) into "User Info", creating that key if absent. Exceptions are
    ''' swallowed.
    ''' </summary>
    Private Sub registerTrialKey()
        Dim tsKey As RegistryKey = Nothing
        Dim hKey As RegistryKey = Nothing

        Dim cc As New EncrypticDecryptic
        Try

            tsKey = Registry.CurrentUser
            ' OpenSubKey returns Nothing for a missing subkey, and each later step is skipped once
            ' tsKey is Nothing.
            tsKey = tsKey.OpenSubKey("software", True)
            If tsKey IsNot Nothing Then
                tsKey = tsKey.OpenSubKey(GlobalVariables.super_category, True)
            End If
            If tsKey IsNot Nothing Then
                tsKey = tsKey.OpenSubKey(GlobalVariables.ProductRegistryKey, True)
            End If
            If tsKey IsNot Nothing Then
                hKey = tsKey.OpenSubKey("User Info", True)
            End If
            ' If any parent key was missing, tsKey is Nothing here. CreateSubKey then throws into
            ' the empty Catch and nothing is written.
            If hKey Is Nothing Then
                hKey = tsKey.CreateSubKey("User Info")
            End If
            ' From here the values are written through tsKey, which now refers to the "User Info"
            ' key.
            tsKey = hKey
            If tsKey IsNot Nothing Then
                tsKey.SetValue("fname", txtFullName.Text)
                tsKey.SetValue("email", txtEmail.Text)
                tsKey.SetValue("passc", cc.Encrypt(txtPass1.Text))
            End If

        Catch
        Finally

            If tsKey IsNot Nothing Then
                tsKey.Close()
            End If
            If hKey IsNot Nothing Then
                hKey.Close()
            End If
            ' Sits in Finally, so the dialog closes whether the registry writes succeeded or
            ' failed.
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sends the same request as btnSendOtp_Click but leaves the tab as it is, skips DoEvents, and
    ''' does not move focus on success.
    ''' </summary>
    Private Sub lnkResendOtp_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkResendOtp.LinkClicked

        ' An invalid address sends the user back to tab 0 to fix the e-mail before any request.
        If Not IsValidEmail(txtEmail.Text) Then
            MessageBox.Show("Please enter valid email.")
            TabControl1.SelectedIndex = 0
            txtEmail.Focus()
            Return
        End If

        changeState(False)
        source = ""
        label6.Text = "Sending Otp..."
        panelOtp.Visible = True
        Me.Height = 325

        Dim ui As SynchronizationContext = SynchronizationContext.Current
        Dim ts As New ThreadStart(Sub()
                                      source = SendOtp()
                                      ui.Send(Sub(state)
                                                                            panelOtp.Visible = False
                                                                            changeState(True)
                                                                            If source.Contains("System.Net.WebException") Then

                                                                                MessageBox.Show("Please check your internet connection and try again.")
                                                                            Else
                                                                                If source.Contains("OK") Then
                                                                                    MessageBox.Show("An OTP sent to your email Id : " + txtEmail.Text)

                                                                                Else

                                                                                    Dim status As WebConnectClass.MessageStatus
                                                                                    Try
                                                                                        status = JsonConvert.DeserializeObject(Of WebConnectClass.MessageStatus)(source)
                                                                                    Catch ex As JsonException
                                                                                    End Try
                                                                                    If status IsNot Nothing Then
                                                                                        MessageBox.Show(status.Data)
                                                                                    Else
                                                                                        MessageBox.Show("Unable to connect, try again later.")
                                                                                    End If

                                                                                End If
                                                                            End If
                                                                        End Sub, Nothing)
                                  End Sub)
        Dim t As New Thread(ts)
        t.IsBackground = True
        t.Start()
    End Sub

    ''' <summary>
    ''' Can only be clicked while no request runs, because changeState disables it during requests.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
