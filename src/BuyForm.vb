Imports Microsoft.Win32
Imports Newtonsoft.Json

''' <summary>
''' Activation form: it shows the saved user details and the licence state, and it sends the typed
''' key to the activation service. The request runs on a worker thread so the window stays
''' responsive.
''' </summary>
Public Class BuyForm
    Dim source As String = ""

    ''' <summary>
    ''' The form is filled from the "User Info" registry subkey. A registered install shows the
    ''' stored code, with the code box and the button locked. Otherwise both are enabled. Any
    ''' exception goes to the empty Catch, so the form still opens with whatever fields were set
    ''' before the failure.
    ''' </summary>
    Private Sub BuyForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActivationcodetextBox.Focus()
        ActivationcodetextBox.SelectAll()
        Dim regKey As RegistryKey = Nothing
        Try
            regKey = GlobalRegistry.OpenRegistry()
            ' OpenSubKey without a writable flag opens the subkey read-only, which is enough here.
            ' Reassigning regKey means the Finally block closes this subkey.
            If regKey IsNot Nothing Then regKey = regKey.OpenSubKey("User Info")
            If regKey IsNot Nothing Then
                ' If "email" is absent, GetValue returns Nothing and ToString throws. Control then
                ' jumps to Catch, so the system ID and the name below stay unfilled.
                txt_email.Text = regKey.GetValue("email").ToString()
                If GlobalVariables.IsRegistered Then
                    tabPage2.Text = "LICENSE STATUS : " + GlobalVariables.DeviceIDinLM
                    ActivationcodetextBox.Text = GlobalVariables.ActivationCode
                    ActivationcodetextBox.Enabled = False
                    btnActivation.Enabled = False
                Else
                    tabPage2.Text = "LICENSE STATUS : " + GlobalVariables.DeviceIDinLM
                    ActivationcodetextBox.Enabled = True
                    btnActivation.Enabled = True
                    ' The dashboard link only makes sense after activation, so it is hidden while
                    ' unregistered.
                    linkLabel1.Visible = False
                End If
                textBox1.Text = "SYSTEM ID : " + GlobalVariables.HardDrive_ID
                txt_name.Text = regKey.GetValue("fname").ToString()
            End If
        Catch ex As Exception
        Finally
            If regKey IsNot Nothing Then
                regKey.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Saves the entered name and email under "User Info" so the next Load can prefill them. The
    ''' subkey is opened for writing, or created when it does not exist yet. It is called only after
    ''' the server answers with a success.
    ''' </summary>
    Private Sub registerInRegistry()
        Dim Ukey As RegistryKey = Nothing
        Dim regKey As RegistryKey = Nothing
        Try
            Ukey = GlobalRegistry.OpenRegistry()
            If Ukey IsNot Nothing Then regKey = Ukey.OpenSubKey("User Info", True)
            If regKey Is Nothing Then regKey = Ukey.CreateSubKey("User Info")
            ' Ukey now refers to the same subkey as regKey, and the values are written through it.
            Ukey = regKey
            If Ukey IsNot Nothing Then
                Ukey.SetValue("fname", txt_name.Text)
                Ukey.SetValue("email", txt_email.Text)
            End If
        Catch

        Finally
            If Ukey IsNot Nothing Then
                Ukey.Close()
            End If
            If regKey IsNot Nothing Then
                regKey.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Packs the email, product code, typed key and the three hardware IDs into one request for
    ''' "activate/user". It returns the raw response text unparsed. The call blocks, so it is
    ''' invoked from the worker thread only.
    ''' </summary>
    Private Function ActivateKey() As String
        Dim a As New WebConnectClass.ActiveObj
        With a
            .Email = txt_email.Text
            .ProductCode = GlobalVariables.ProductCode
            .KeyCode = ActivationcodetextBox.Text
            .HddID = GlobalVariables.HardDrive_ID
            .MacID = GlobalVariables.MAC_ID
            .ProcID = GlobalVariables.Processor_ID
        End With
        Dim sourceresult As String = WebConnectClass.SourceContains("activate/user", a)
        Return sourceresult
    End Function

    Private Sub btnActivation_Click(sender As Object, e As EventArgs) Handles btnActivation.Click
        Dim txtResult As String = ""
        ' panelOtp acts as a busy indicator. Disabling the button stops a second request from
        ' starting while one is still pending.
        panelOtp.Visible = True
        btnActivation.Enabled = False
        Dim snd As New Threading.ThreadStart(Sub()
                                                 txtResult = ActivateKey()
                                                 ' Controls and MessageBox must be used on the thread
                                                 ' that created the form. Invoke through txt_email
                                                 ' marshals the result handling back onto the UI
                                                 ' thread.
                                                 txt_email.Invoke(New MethodInvoker(Sub()
                                                                      panelOtp.Visible = False
                                                                      btnActivation.Enabled = True
                                                                      ' The order of checks matters: a response containing
                                                                      ' "System.Net.WebException" gets the connection
                                                                      ' message even if it also contains "OK". Any other
                                                                      ' text containing "OK" counts as success.
                                                                      If txtResult.Contains("System.Net.WebException") Then
                                                                          MessageBox.Show("Please check your internet connection and try again.")
                                                                      ElseIf txtResult.Contains("OK") Then
                                                                          ' Saving the details and updating the globals lets
                                                                          ' the next opening of this form show the registered
                                                                          ' state before it closes.
                                                                          registerInRegistry()
                                                                          GlobalVariables.IsRegistered = True
                                                                          GlobalVariables.DeviceIDinLM = "REGISTERED TO"
                                                                          GlobalVariables.ActivationCode = ActivationcodetextBox.Text
                                                                          MessageBox.Show("KEY REGISTERED SUCCESSFULLY!")
                                                                          Me.Close()
                                                                      Else
                                                                          Try
                                                                              Dim msg As New WebConnectClass.MessageStatus
                                                                              ' For empty input or "null", Newtonsoft returns
                                                                              ' Nothing, which leads to the generic message. Text
                                                                              ' that is not JSON throws and is handled in Catch.
                                                                              msg = JsonConvert.DeserializeObject(Of WebConnectClass.MessageStatus)(txtResult)
                                                                              If msg IsNot Nothing Then
                                                                                  MessageBox.Show(msg.Data)
                                                                              Else
                                                                                  MessageBox.Show("Unable to connect, try again later.")
                                                                              End If
                                                                          Catch ex As Exception
                                                                              ' With an empty response, the parser's own error is
                                                                              ' shown. Otherwise the server's raw text is shown.
                                                                              If String.IsNullOrEmpty(txtResult) Then
                                                                                  MessageBox.Show("Error : " & ex.Message)
                                                                              Else
                                                                                  MessageBox.Show("Error : " & txtResult)
                                                                              End If
                                                                          End Try
                                                                      End If
                                                                  End Sub))
                                             End Sub)
        Dim t As New Threading.Thread(snd)
        ' As a background thread, an unfinished request does not keep the process alive after the
        ' UI exits.
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub linkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
            Handles linkLabel1.LinkClicked
        ' Process.Start hands the URL to the shell, which opens it in the default browser.
        Process.Start(GlobalVariables.UserDashboardURL)
    End Sub
End Class
