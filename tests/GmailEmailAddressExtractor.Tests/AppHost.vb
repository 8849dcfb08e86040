Imports System.Configuration
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

''' <summary>
''' Runs the program in this process as a user starts it (its application framework's Main, on an
''' STA thread), with its settings pointed at the local stand-ins, and drives its windows.
''' </summary>
Public Module AppHost
    ''' <summary>
    ''' The assembly of the program under test, reached through frmMain; Start uses it to find the
    ''' program's settings and application types by name through reflection.
    ''' </summary>
    Public ReadOnly Program As Assembly = GetType(GmailEmailAddressExtractor.frmMain).Assembly
    ''' <summary>
    ''' Set once by Start when frmMain is visible, and shared by every fixture; MenuItem and
    ''' ClickMenu search only this form's menu, even when a second frmMain is open.
    ''' </summary>
    Public MainForm As Form
    ''' <summary>
    ''' The program's live default settings object, so a value written here changes what the running
    ''' program reads next; AccountTests points WebApiUrl at port 5096 this way and then restores
    ''' it.
    ''' </summary>
    Public Settings As ApplicationSettingsBase
    Private appThread As Thread

    Public Sub Start()
        Settings = CType(Program.GetType("GmailEmailAddressExtractor.My.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        Settings("ImapHost") = "localhost"
        Settings("ConnectionCheckUrl") = "http://localhost:5095/"
        Settings("WebApiUrl") = "http://localhost:5095/"
        ' Removing the program's registry tree and saved-logins folder makes each run start
        ' unregistered and with no saved login. The False argument lets the delete pass when the
        ' key does not exist yet.
        Registry.CurrentUser.DeleteSubKeyTree("software\" & GmailEmailAddressExtractor.GlobalVariables.super_category, False)
        If IO.Directory.Exists(GmailEmailAddressExtractor.GlobalVariables.LoginsFolder) Then IO.Directory.Delete(GmailEmailAddressExtractor.GlobalVariables.LoginsFolder, True)
        ' The lookup accepts Public and NonPublic static members, so it finds Main whatever its
        ' accessibility. The program's Main takes a String() of arguments, so it is invoked with
        ' an empty array.
        Dim main = Program.GetType("GmailEmailAddressExtractor.My.MyApplication").GetMethod("Main", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
        appThread = New Thread(Sub() main.Invoke(Nothing, New Object() {New String() {}}))
        ' Windows Forms needs a single-threaded apartment thread for its windows and dialogs. A
        ' background thread also means a program that never ends cannot keep the test process
        ' alive.
        appThread.SetApartmentState(ApartmentState.STA)
        appThread.IsBackground = True
        appThread.Start()
        ' This blocks for up to 30 seconds, failing the setup if frmMain never becomes visible.
        MainForm = WaitForForm("frmMain")
    End Sub

    Public Function AppEnded(seconds As Integer) As Boolean
        ' Join returns True only when the program's Main returned within the time. SessionTests
        ' uses a 1-second False to show that a refused close kept the program running.
        Return appThread.Join(seconds * 1000)
    End Function

    ''' <summary>
    ''' The condition is polled on the test thread every 50 ms. A condition that reads controls must
    ''' wrap them in Ui. On timeout, the failure lists each open form as name/title to show what the
    ''' program was doing.
    ''' </summary>
    Public Sub WaitUntil(condition As Func(Of Boolean), what As String, Optional seconds As Integer = 30)
        Dim limit = DateTime.Now.AddSeconds(seconds)
        While Not condition()
            If DateTime.Now > limit Then Assert.Fail("Timed out waiting for " & what & "; open: " & String.Join(", ", OpenForms().Select(Function(f) f.Name & "/" & f.Text)))
            Thread.Sleep(50)
        End While
    End Sub

    Public Function OpenForms() As List(Of Form)
        ' Application.OpenForms can change on the program's thread while it is being copied, which
        ' throws. The copy is retried up to 20 times, 20 ms apart, and after about 400 ms of
        ' failures an empty list is returned.
        For attempt = 1 To 20
            Try
                Return Application.OpenForms.Cast(Of Form).ToList()
            Catch ex As InvalidOperationException
                Thread.Sleep(20)
            End Try
        Next
        Return New List(Of Form)
    End Function

    Public Function FindForm(name As String) As Form
        ' Only visible forms match, so a form that is created but not yet shown, or is hidden, is
        ' not found.
        Return OpenForms().FirstOrDefault(Function(f) f.Name = name AndAlso f.Visible)
    End Function

    Public Function WaitForForm(name As String) As Form
        WaitUntil(Function() FindForm(name) IsNot Nothing, "form " & name)
        Return FindForm(name)
    End Function

    Public Sub WaitClosed(form As Form)
        ' Contains compares references, so another form with the same name that is still open does
        ' not delay this wait.
        WaitUntil(Function() Not OpenForms().Contains(form), "form " & form.Name & " to close")
    End Sub

    ''' <summary>Runs action on form's thread and waits for it.</summary>
    Public Sub Ui(form As Form, action As Action)
        form.Invoke(action)
    End Sub

    Public Function Ui(Of T)(form As Form, fn As Func(Of T)) As T
        ' Invoke returns Object, so the result is cast back to T; a Boolean or Color comes back
        ' boxed and is unboxed here.
        Return CType(form.Invoke(fn), T)
    End Function

    ''' <summary>Starts action on form's thread without waiting, for clicks that open a modal window.</summary>
    Public Sub UiAsync(form As Form, action As Action)
        ' With Invoke, the test thread would stay blocked while the modal window is open, and only
        ' the test thread can answer that window.
        form.BeginInvoke(action)
    End Sub

    Public Function Ctl(Of T As Control)(form As Form, name As String) As T
        ' The search reaches controls nested in panels and tabs. Single throws when a name is
        ' missing or used twice, so a renamed control fails the test at once.
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function


    Public Sub SetText(form As Form, name As String, text As String)
        ' Setting Text raises TextChanged as typing would, but it raises no key events.
        Ui(form, Sub() Ctl(Of Control)(form, name).Text = text)
    End Sub

    Public Function MenuItem(name As String) As ToolStripMenuItem
        ' Only top-level items and their direct drop-down items are searched; an item nested
        ' deeper in a submenu is not found.
        Dim all = MainForm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)().Concat({m}))
        Return all.Single(Function(m) m.Name = name)
    End Function

    Public Sub ClickMenu(name As String)
        ' The item is looked up inside the queued call, so the menu is touched only on the form's
        ' own thread.
        UiAsync(MainForm, Sub() MenuItem(name).PerformClick())
    End Sub

    ''' <summary>Waits for a message box, answers it and returns its text.</summary>
    Public Function AnswerMessage(Optional answer As DialogResult = DialogResult.OK) As String
        Dim box As Form = Nothing
        WaitUntil(Function()
                      ' The box is matched by its type name, MessageBoxForm, rather than by a
                      ' standard message box, and its text is read from its non-public field
                      ' msgbox_text.
                      box = OpenForms().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
                      Return box IsNot Nothing
                  End Function, "a message box")
        Dim text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
        ' Setting DialogResult on a modal form closes it, and that value becomes what ShowDialog
        ' returns to the code that showed the box.
        Ui(box, Sub() box.DialogResult = answer)
        WaitClosed(box)
        Thread.Sleep(300) ' lets the code that showed the box carry on before the test reads the result
        Return text
    End Function
End Module

Public Module ControlActions
    ''' <summary>Calls a control's protected On... method, as a user's click, key or hover does.</summary>
    Public Sub Raise(form As Form, name As String, method As String, args As EventArgs)
        Ui(form, Sub()
                     Dim target = Ctl(Of Control)(form, name)
                     ' GetMethod matches the exact runtime type of args. For example, OnMouseHover
                     ' is found with EventArgs.Empty. The call runs synchronously through Ui, so
                     ' it must not open a modal window.
                     target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
                 End Sub)
    End Sub

    ''' <summary>Clicks a control as a user does, without waiting (a click may open a modal window).</summary>
    Public Sub Click(form As Form, name As String)
        UiAsync(form, Sub()
                          Dim target = Ctl(Of Control)(form, name)
                          Dim link = TryCast(target, LinkLabel)
                          ' LinkLabel is tested first because it is also an IButtonControl. Its
                          ' LinkClicked handlers are reached through OnLinkClicked with its first
                          ' link.
                          If link IsNot Nothing Then
                              GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                          ElseIf TypeOf target Is IButtonControl Then
                              CType(target, IButtonControl).PerformClick()
                          Else
                              ' Invoking the virtual OnClick dispatches to the control's override,
                              ' so a CheckBox or RadioButton changes its check as it would on a
                              ' real click.
                              GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
                          End If
                      End Sub)
    End Sub

    Public Sub ClickWait(form As Form, name As String)
        Click(form, name)
        ' Calls marshalled to one thread run in the order they were queued, so this empty Invoke
        ' returns only after the queued click has run. Use it only for clicks that open no modal
        ' window.
        Ui(form, Sub()
                 End Sub)
    End Sub
End Module
