Imports System.IO
Imports System.Text.RegularExpressions
Imports ImapX
Imports ImapX.Enums
Imports System.Text
Imports GmailEmailAddressExtractor.GlobalVariables
Imports System.Net
Imports GmailEmailAddressExtractor.WebConnectClass
Imports Newtonsoft.Json

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one extraction pass: clears counters, ensures an IMAP client for My.Settings.ImapHost
    ''' on port 993, checks the network, connects and logs in with loginID and loginPass, sets the
    ''' fetch depth, then passes each chosen folder's messages to fetchEmails. Progress goes through
    ''' frmP.Invoke only when InvokeRequired is true, so a call on frmP's own thread shows no
    ''' progress text. Every path, early exits included, ends in Finally, which closes frmP and
    ''' leaves processStopped True.
    ''' </summary>
    Public Sub startWithEvent()
        Try
            ' AllEmails and the three counters restart at zero each run; lstMails isn't cleared
            ' here, so rows from earlier runs stay.
            AllEmails.Clear()
            msgBodyCounter = 0
            totEmails = 0
            unqEmails = 0
            ' A client left from a previous run is reused; a new one is made only after cleanup
            ' has set client to Nothing.
            If client Is Nothing Then
                client = New ImapClient(My.Settings.ImapHost, 993, True, True)
            End If
            firstStart = True
            ' processStopped False marks a run in progress: FormClosing then asks before exiting,
            ' and Finally shows the completion message only while it stays False.
            processStopped = False
            ' Tested before any IMAP work; setting processStopped first makes Finally skip the
            ' completion message when Exit Sub jumps there.
            If IsConnectionAvailable() = False Then
                MsgBox("Internet connection not available." + vbCrLf + "Please restore Internet Connection and Try again!")
                processStopped = True
                Exit Sub
            End If
            ' A Connect that returns False isn't reported here; the login step below reports any
            ' failure, returned or thrown, as a wrong Id or password.
            If client.IsConnected = False Then
                If client.Connect() Then
                    statusProgress = "Account Connected..."
                    If frmP.InvokeRequired Then
                        ' statusProgress is written before each Invoke so updateProgress reads the
                        ' new text on frmP's thread.
                        frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf updateProgress))
                    End If
                End If
            End If
            If client.IsAuthenticated = False Then
                Try
                    If client.Login(loginID, loginPass) Then
                        statusProgress = "Account Authenticated..."
                        If frmP.InvokeRequired Then
                            frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf updateProgress))
                        End If
                    Else
                        MsgBox("Login Id or Password is incorrect")
                        processStopped = True
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("Login Id or Password is incorrect")
                    processStopped = True
                    Exit Sub
                End Try
            End If
            ' Headers is set first so it remains the depth when no option button is checked;
            ' otherwise the first checked option in this order wins.
            client.Behavior.MessageFetchMode = MessageFetchMode.Headers
            If optFull.Checked = True Then
                client.Behavior.MessageFetchMode = MessageFetchMode.Full
            ElseIf optHeader.Checked = True Then
                client.Behavior.MessageFetchMode = MessageFetchMode.Headers
            ElseIf optBasic.Checked = True Then
                client.Behavior.MessageFetchMode = MessageFetchMode.Basic
            ElseIf optMinimal.Checked = True Then
                client.Behavior.MessageFetchMode = MessageFetchMode.Minimal
            ElseIf optTiny.Checked = True Then
                client.Behavior.MessageFetchMode = MessageFetchMode.Tiny
            ElseIf optHeader.Checked = True Then
                client.Behavior.MessageFetchMode = MessageFetchMode.Headers

            End If
            ' Text of four or more characters is split by pattern into excludeString: 'a.com' (5
            ' characters) is split, 'x.y' (3) isn't, and shorter text leaves excludeString as the
            ' last run set it.
            If txtFilter.Text.Length > 3 Then
                excludeString = Regex.Split(txtFilter.Text, pattern)
            End If
            Dim folderName As String = ""
            Dim curMsgs As ImapX.Message() = Nothing
            ' Without label mode the first checked folder option picks the one folder searched;
            ' strSeen is the search criterion for every folder and also the source label for All
            ' Mail.
            If optLabels.Checked = False Then

                If optAll.Checked Then
                    folderName = strSeen
                    ' Searching with MessageFetchMode.None returns messages without content;
                    ' fetchEmails downloads each one at the depth chosen above.
                    curMsgs = client.Folders.All.Search(strSeen, MessageFetchMode.None)
                ElseIf optInbox.Checked Then
                    folderName = "Inbox"
                    curMsgs = client.Folders.Inbox.Search(strSeen, MessageFetchMode.None)
                ElseIf optSent.Checked Then
                    folderName = "Sent"
                    ' Sent Mail is looked up by name under the [Gmail] folder, unlike the others,
                    ' which use the collection's named folders.
                    curMsgs = client.Folders("[Gmail]").SubFolders("Sent Mail").Search(strSeen, MessageFetchMode.None)
                ElseIf optDraft.Checked Then
                    folderName = "Drafts"
                    curMsgs = client.Folders.Drafts.Search(strSeen, MessageFetchMode.None)
                ElseIf optTrash.Checked Then
                    folderName = "Trash"
                    curMsgs = client.Folders.Trash.Search(strSeen, MessageFetchMode.None)
                ElseIf optSpam.Checked Then
                    folderName = "Spam"
                    curMsgs = client.Folders.Junk.Search(strSeen, MessageFetchMode.None)
                ElseIf optFlagged.Checked Then
                    folderName = "Flagged"
                    curMsgs = client.Folders.Flagged.Search(strSeen, MessageFetchMode.None)
                ElseIf optImportant.Checked Then
                    folderName = "Important"
                    curMsgs = client.Folders.Important.Search(strSeen, MessageFetchMode.None)
                End If
                fetchEmails(curMsgs, folderName)
            Else
                Dim flagLabels As Boolean = False
                ' Full browse mode is set before the lookups below, which find folders by TreeView
                ' node Name at each level, so node names must match the server's folder names.
                client.Behavior.FolderTreeBrowseMode = FolderTreeBrowseMode.Full
                ' Visits three levels of the tree: top labels, their children and grandchildren.
                ' Each checked node is searched on its own, so checking a parent and its child
                ' searches both folders.
                For Each node As TreeNode In TreeView1.Nodes
                    ' stopProcess, which FormClosing sets, ends the walk between top labels and
                    ' between children; the grandchild loop doesn't test it.
                    If stopProcess = True Then
                        Exit For
                    End If
                    Try
                        If node.Checked Then
                            flagLabels = True
                            ' A label that can't be found or searched is skipped without a
                            ' message, so the remaining checked labels still run.
                            Try
                                curMsgs = client.Folders(node.Name).Search(strSeen, MessageFetchMode.None)
                                folderName = node.Name
                                fetchEmails(curMsgs, folderName)
                            Catch ex As Exception
                            End Try
                        End If
                        If node.Nodes.Count > 0 Then
                            For Each node1 As TreeNode In node.Nodes
                                If stopProcess Then
                                    Exit For
                                End If
                                If node1.Checked Then
                                    flagLabels = True
                                    Try
                                        curMsgs = client.Folders(node.Name).SubFolders(node1.Name).Search(strSeen, MessageFetchMode.None)
                                        folderName = node1.Name
                                        fetchEmails(curMsgs, folderName)
                                    Catch ex As Exception
                                    End Try
                                End If
                                If node1.Nodes.Count > 0 Then
                                    For Each childNode As TreeNode In node1.Nodes
                                        If childNode.Checked Then
                                            flagLabels = True
                                            Try
                                                ' The path is rebuilt from three node names, so a
                                                ' grandchild is found only when its parent's and
                                                ' grandparent's names also match.
                                                curMsgs = client.Folders(node.Name).SubFolders(node1.Name).SubFolders(childNode.Name).Search(strSeen, MessageFetchMode.None)
                                                folderName = childNode.Name
                                                fetchEmails(curMsgs, folderName)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    Catch exp As Exception
                        ' Errors outside the per-label Try blocks are shown, and the walk
                        ' continues with the next top label.
                        MsgBox(exp.ToString)
                    End Try
                Next
                ' No checked node at any level: Exit Sub skips the logout below, and since
                ' processStopped is still False, Finally also shows the completion message after
                ' this one.
                If flagLabels = False Then
                    MsgBox("Please select 1 or more Label to extract emails." + vbCrLf + "Or Uncheck 'Extract From Selected Labels' Checkbox to extract from Main Gmail Folders")
                    Exit Sub
                End If
            End If
            ' Logout comes before Disconnect; client is set to Nothing so the next run builds a
            ' fresh ImapClient.
            If client IsNot Nothing Then
                If client.IsAuthenticated Then client.Logout()
                If client.IsConnected Then client.Disconnect()
                client = Nothing
            End If
        Catch ex As Exception
            ' Cleanup can itself throw, so it has its own Try; client is dropped either way before
            ' the error is shown.
            Try
                If client IsNot Nothing Then
                    If client.IsAuthenticated Then client.Logout()
                    If client.IsConnected Then client.Disconnect()
                    client = Nothing
                End If
            Catch exp As Exception
                client = Nothing
            End Try
            MsgBox("Final Catch : " + ex.ToString)
        Finally
            ' frmP is closed on its own thread: through Invoke when called from another thread,
            ' directly otherwise.
            If frmP.InvokeRequired Then
                frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf CloseMe))
            Else
                frmP.Close()
            End If
            ' DefaultDesktopOnly shows the box on the active desktop without an owner window;
            ' processStopped is then set True so closing no longer warns about a run.
            If processStopped = False Then
                System.Windows.Forms.MessageBox.Show("Process has been Completed", "Gmail Email Address Extractor", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            End If
            processStopped = True
        End Try
    End Sub

    ''' <summary>
    ''' Handles one folder's search result: each message is downloaded at the current depth, then
    ''' addresses from each checked field (From, Cc, To, Bcc) and any found in the body text go to
    ''' AddItems, with the field name and folderID as the source. A failure on one message is
    ''' swallowed, so the rest of the folder continues. messages must not be Nothing, since Count()
    ''' runs before the loop, outside any Try.
    ''' </summary>
    Public Sub fetchEmails(ByVal messages As ImapX.Message(), ByVal folderID As String)
        Dim msg As ImapX.Message
        ' Runs from the last index to the first: with 3 messages, index takes 2, 1, 0.
        For index As Integer = messages.Count() - 1 To 0 Step -1
            Try
                msg = messages(index)
                ' Tested after the message is picked, so a stop takes effect at the next message,
                ' never partway through one.
                If stopProcess = True Then
                    Exit For
                End If
                statusProgress = "Downloading Email..."
                If frmP.InvokeRequired Then
                    frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf updateProgress))
                End If
                Try
                    ' A failed download is ignored; the fields below use whatever the message
                    ' object already holds.
                    msg.Download()
                Catch ex As Exception

                End Try
                If chkFrom.Checked Then
                    statusProgress = "Extracting Emails...'From Fields'"
                    If frmP.InvokeRequired Then
                        frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf updateProgress))
                    End If
                    ' DoEvents processes pending window messages on the calling thread between
                    ' fields.
                    System.Windows.Forms.Application.DoEvents()
                    ' From holds one address, so there is no loop and no empty-address test,
                    ' unlike Cc, To and Bcc.
                    If msg.From IsNot Nothing Then
                        AddItems(lstMails, msg.From.Address, "From", folderID)
                    End If
                End If
                If chkCc.Checked Then
                    statusProgress = "Extracting Emails...'Cc Fields'"
                    If frmP.InvokeRequired Then
                        frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf updateProgress))
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If msg.Cc IsNot Nothing Then
                        For Each item As MailAddress In msg.Cc
                            If item.Address = "" Then
                            Else
                                AddItems(lstMails, item.Address, "Cc", folderID)
                            End If
                        Next
                    End If
                End If

                If chkTo.Checked Then
                    statusProgress = "Extracting Emails...'To Fields'"
                    If frmP.InvokeRequired Then
                        frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf updateProgress))
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If msg.To IsNot Nothing Then
                        For Each item As MailAddress In msg.To
                            ' To is the only list that also drops entries without '@'; Cc and Bcc
                            ' skip only empty addresses.
                            If item.Address = "" Or (item.Address.Contains("@") = False) Then
                            Else
                                AddItems(lstMails, item.Address, "To", folderID)
                            End If
                        Next
                    End If
                End If
                If chkBcc.Checked Then
                    statusProgress = "Extracting Emails...'Bcc Fields'"
                    If frmP.InvokeRequired Then
                        frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf updateProgress))
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If msg.Bcc IsNot Nothing Then
                        For Each item As MailAddress In msg.Bcc
                            If item.Address = "" Then
                            Else
                                AddItems(lstMails, item.Address, "Bcc", folderID)
                            End If
                        Next
                    End If
                End If

                If chkMessage.Checked Then
                    statusProgress = "Extracting Emails...'Message Text'"
                    If frmP.InvokeRequired Then
                        frmP.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf updateProgress))
                    End If

                    Try
                        With msg
                            ' Bodies need a second download, with the BodyStructure and Body flags
                            ' combined, whatever depth was chosen above.
                            .Download(MessageFetchMode.BodyStructure Or MessageFetchMode.Body)
                            Dim body As String = .Body.Text
                            ' The regex runs only on text containing '@', since no address can
                            ' match otherwise.
                            If body.Contains("@") Then
                                Dim matches As MatchCollection = extractEmails(body)
                                If matches IsNot Nothing Or matches.Count > 0 Then
                                    For Each match As Match In matches
                                        If match.Value = "" Then
                                        Else
                                            AddItems(lstMails, match.Value, "Body", folderID)
                                        End If
                                    Next
                                End If
                            End If
                        End With
                        ' msgBodyCounter counts only bodies that were downloaded and scanned
                        ' without an exception.
                        msgBodyCounter += 1
                    Catch ex As Exception
                    End Try
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub
    Private Function extractEmails(ByVal Data As String) As MatchCollection
        ' Any runtime error resumes at the next line, so an error leaves matches as Nothing or as
        ' already set.
        On Error Resume Next
        Dim matches As MatchCollection = Nothing
        Dim regexp As String = "(\w[\w.-]+@)+\w[\w.-]+"
        If Data.Length > 0 Then
            matches = Regex.Matches(Data, regexp, RegexOptions.IgnoreCase)
        End If
        Return matches
    End Function
    ''' <summary>
    ''' Creates the shared lists before any run, since startWithEvent calls AllEmails.Clear(); saved
    ''' logins are read back through retrievePass only when the logins folder exists.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AllEmails = New List(Of String())
        AllEmailLst = New List(Of String)
        ' TreeView1 goes behind Panel5, so the panel is what shows at start.
        TreeView1.SendToBack()
        Panel5.BringToFront()
        firstStart = False
        If Directory.Exists(LoginsFolder) Then
            retrievePass()
        End If
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs)
        ' Only processStopped is set here; the fetch loops test stopProcess, which FormClosing
        ' sets.
        processStopped = True
    End Sub

    Private Sub btnHide_Click(sender As Object, e As EventArgs)
        ' Hiding keeps the form and any running pass alive; the execute menu item shows it again.
        Me.Hide()
    End Sub

    Private Sub executeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles executeToolStripMenuItem.Click
        MyBase.Show()
    End Sub

    Private Sub exitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles exitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' While a run is active, Yes sets both flags so the loops exit at their next test, logs out
    ''' and drops the client, and lets pending messages run before the form closes; No cancels the
    ''' close. With no run active, a plain confirmation is asked.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If processStopped = False Then
            Dim result As MsgBoxResult = MsgBox("Extractor is running, Do you want to stop and Exit?", MsgBoxStyle.YesNo)
            If result = MsgBoxResult.Yes Then
                processStopped = True
                stopProcess = True
                If client IsNot Nothing Then
                    If client.IsAuthenticated Then client.Logout()
                    If client.IsConnected Then client.Disconnect()
                    client = Nothing
                End If
                Application.DoEvents()
            Else
                e.Cancel = True
            End If
        Else
            Dim result As MsgBoxResult = MsgBox("Do you want to close the application?", MsgBoxStyle.YesNo)
            If result = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub SavBtn_Click(sender As Object, e As EventArgs) Handles SavBtn.Click
        savetheemails()
    End Sub
    ''' <summary>
    ''' Saving needs IsRegistered, which the licence thread started in frmMain_Shown sets. With
    ''' neither format box checked, one dialog offers both types and the chosen name picks the
    ''' format; each checked box opens its own dialog, so checking both boxes saves twice.
    ''' </summary>
    Public Sub savetheemails()
        If IsRegistered = True Then
            Dim OutputFile As New SaveFileDialog
            Dim fileName As String = ""
            If lstMails.Items.Count > 0 Then
                If ChkBoxTxt.Checked = False And ChkBoxCSV.Checked = False Then
                    OutputFile.Filter = "Excel Document(*.csv)|*.csv|Text Document (*.txt)|*.txt"
                    Dim result As DialogResult = OutputFile.ShowDialog()
                    If result = DialogResult.OK Then
                        ' Only a lowercase '.txt' ending picks plain text, so 'list.TXT' is
                        ' written in the comma-separated format.
                        If OutputFile.FileName.EndsWith(".txt") = True Then
                            fileName = OutputFile.FileName
                            ' append is False, so an existing file of that name is overwritten.
                            Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(fileName, False)
                            For Each item As ListViewItem In lstMails.Items
                                ' Text output holds only sub-item 1 of each row, one per line.
                                sw.WriteLine(String.Format(item.SubItems(1).Text))
                            Next
                            sw.Close()
                            MsgBox("Extracted Emails are saved successfully")
                        Else
                            fileName = OutputFile.FileName
                            Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(fileName, False)

                            ' Every cell is written as its text plus ' ,', and a blank cell as '
                            ' ,' alone; cells 'x', '' and 'y' give the row 'x , ,y ,'.
                            Dim sb As New StringBuilder()
                            For Each item As ListViewItem In lstMails.Items
                                For Each subitem As ListViewItem.ListViewSubItem In item.SubItems
                                    If subitem.Text.Trim() = String.Empty Then
                                        sb.Append(" ,")
                                    Else
                                        sb.Append(subitem.Text + " ,")
                                    End If
                                Next
                                sb.AppendLine()
                            Next

                            sw.Write(sb.ToString())
                            sw.Close()
                            MsgBox("Extracted Emails are saved successfully")
                        End If
                    End If
                End If


                If ChkBoxTxt.Checked = True Then
                    OutputFile.Filter = "Text Document (*.txt)|*.txt"
                    Dim result As DialogResult = OutputFile.ShowDialog()
                    If result = DialogResult.OK Then
                        fileName = OutputFile.FileName
                        Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(fileName, False)
                        For Each item As ListViewItem In lstMails.Items
                            sw.WriteLine(String.Format(item.SubItems(1).Text))
                        Next
                        sw.Close()
                        MsgBox("Extracted Emails are saved successfully")
                    End If
                End If
                If ChkBoxCSV.Checked = True Then
                    OutputFile.Filter = "Excel Document(*.csv)|*.csv"
                    Dim result As DialogResult = OutputFile.ShowDialog()
                    If result = DialogResult.OK Then
                        fileName = OutputFile.FileName
                        Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(fileName, False)

                        Dim sb As New StringBuilder()
                        For Each item As ListViewItem In lstMails.Items
                            For Each subitem As ListViewItem.ListViewSubItem In item.SubItems
                                If subitem.Text.Trim() = String.Empty Then
                                    sb.Append(" ,")
                                Else
                                    sb.Append(subitem.Text + " ,")
                                End If
                            Next
                            sb.AppendLine()
                        Next

                        sw.Write(sb.ToString())
                        sw.Close()
                        MsgBox("Extracted Emails are saved successfully")
                    End If
                End If
            Else
                MsgBox("There is no emails in the list")
            End If
        Else
            ' Declining returns without saving; Yes opens BuyForm modally through GlobalClass.
            If Not IsRegistered = True And MessageBox.Show("You are not registered user. Results can be saved after registration." + vbCrLf + "Please purchase the activation key." + vbCrLf + "Do you want to register now ?", "Regitration Required", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                GlobalClass.ShowRegistrationForm(BuyForm)
            End If

        End If
    End Sub

#Region "TRIAL/ REGISTRATION ROUTINE"

    ''' <summary>
    ''' source is filled by the licence thread started in frmMain_Shown. Until it holds text, a wait
    ''' panel shows and the loop spins on DoEvents so the window keeps responding; because
    ''' SourceContains returns error text on failure, a failed request also ends the wait. BuyForm
    ''' then opens modally.
    ''' </summary>
    Private Sub BUY()

        If source.Equals("") Then
            Label4.Text = "Checking License...Please wait!"
            Panel7.BringToFront()
            Panel7.Show()
            While source = "" : Application.DoEvents() : End While
        End If
        Panel7.Hide()
        GlobalClass.ShowRegistrationForm(BuyForm)
    End Sub
    ''' <summary>
    ''' Posts the login email, the three WMI hardware ids and ProductCode to get/license, and
    ''' returns the raw reply or error text unparsed.
    ''' </summary>
    Private Function GetLicenseSetTrial(ByVal email As String) As String
        'returns api response

        Dim userObj As New UserObj
        userObj.Email = email
        userObj.HddID = HardDrive_ID
        userObj.MacID = MAC_ID
        userObj.ProcID = Processor_ID
        userObj.ProductCode = ProductCode

        Return SourceContains("get/license", userObj)

    End Function
    ''' <summary>
    ''' The login dialog is modal, so the licence thread starts only after it closes and reads
    ''' GlobalVariables.loginID at that point.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmLogIn = New loginForm()

        frmLogIn.ShowDialog()

        Dim connThread As Threading.Thread
        Dim connThread2 As System.Threading.ThreadStart

        connThread2 = New Threading.ThreadStart(
                            Sub()
                                source = GetLicenseSetTrial(GlobalVariables.loginID)


                                ' Any reply containing 'OK' anywhere is parsed as MessageStatus.
                                ' Data with 'REGISTERED TO' is split on '|': for example, 'id
                                ' REGISTERED TO me|K9|2' gives DeviceIDinLM 'id REGISTERED TO me',
                                ' ActivationCode 'K9' and build 2, which exceeds BuildVersion 1
                                ' and shows the update notice.
                                If source.Contains("OK") Then

                                    Try

                                        Dim message As New WebConnectClass.MessageStatus
                                        message = JsonConvert.DeserializeObject(Of WebConnectClass.MessageStatus)(source)

                                        If message.Data.Contains("REGISTERED TO") Then

                                            IsRegistered = True
                                            Dim sp() As String = message.Data.Split("|"c)
                                            DeviceIDinLM = sp(0)
                                            ActivationCode = sp(1)

                                            Try

                                                ' A missing third part, non-numeric text or a value
                                                ' beyond the Int16 range throws, and the empty Catch
                                                ' then skips the update check.
                                                Dim _vers As Integer = Convert.ToInt16(sp(2))

                                                If _vers > BuildVersion Then
                                                    MessageBox.Show("An update available please download it from website.")
                                                End If

                                            Catch
                                            End Try


                                        Else
                                            ' Any other Data is kept in DeviceIDinLM and the user
                                            ' stays unregistered.
                                            DeviceIDinLM = message.Data
                                            IsRegistered = False
                                        End If
                                    Catch ex As Exception

                                        MessageBox.Show(ex.ToString())

                                    End Try

                                Else

                                    ' Replies without 'OK' include SourceContains' error text,
                                    ' which isn't JSON; the empty Catch then leaves DeviceIDinLM
                                    ' and IsRegistered as they were.
                                    Try


                                        Dim message As New WebConnectClass.MessageStatus
                                        message = JsonConvert.DeserializeObject(Of WebConnectClass.MessageStatus)(source)

                                        DeviceIDinLM = message.Data
                                        IsRegistered = False

                                    Catch
                                    End Try

                                End If


                            End Sub
                        )
        connThread = New System.Threading.Thread(connThread2)
        ' As a background thread it doesn't keep the process alive if the user exits before the
        ' licence reply arrives.
        connThread.IsBackground = True
        connThread.Start()
    End Sub
#End Region

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        Process.Start(GlobalVariables.Help)
    End Sub

    Private Sub mnuActivate_Click(sender As Object, e As EventArgs) Handles mnuActivate.Click
        BUY()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub HowToUseGmailAccountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HowToUseGmailAccountToolStripMenuItem.Click

        Try
            ' Opening the address can fail, for example with no handler for it; the error text is
            ' shown instead of propagating.
            Process.Start(GlobalVariables.GmailHelp)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any successful open of ConnectionCheckUrl counts as online, and the stream is closed at once
    ''' without reading; any exception, such as a name lookup failure, a timeout or an HTTP error
    ''' status, returns False.
    ''' </summary>
    Function IsConnectionAvailable() As Boolean
        Try
            'CHECKING INTERNET CONNECTION 
            Using client = New WebClient()
                Using stream = client.OpenRead(My.Settings.ConnectionCheckUrl)
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

    Private Sub optLabels_CheckedChanged(sender As Object, e As EventArgs) Handles optLabels.CheckedChanged
    End Sub

End Class
