Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelFolder = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnRefreshFolder = New System.Windows.Forms.Button()
        Me.btnSelAllFolder = New System.Windows.Forms.Button()
        Me.btnUnSelAllFolder = New System.Windows.Forms.Button()
        Me.chkAllSeen = New System.Windows.Forms.CheckBox()
        Me.chkSeen = New System.Windows.Forms.CheckBox()
        Me.chkUnseen = New System.Windows.Forms.CheckBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.optTrash = New System.Windows.Forms.RadioButton()
        Me.optSent = New System.Windows.Forms.RadioButton()
        Me.optSpam = New System.Windows.Forms.RadioButton()
        Me.optInbox = New System.Windows.Forms.RadioButton()
        Me.optImportant = New System.Windows.Forms.RadioButton()
        Me.optFlagged = New System.Windows.Forms.RadioButton()
        Me.optDraft = New System.Windows.Forms.RadioButton()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.optLabels = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.executeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.exitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstMails = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.grpFilter = New System.Windows.Forms.GroupBox()
        Me.chkDuplicate = New System.Windows.Forms.CheckBox()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ChkBoxTxt = New System.Windows.Forms.CheckBox()
        Me.ChkBoxCSV = New System.Windows.Forms.CheckBox()
        Me.grpField = New System.Windows.Forms.GroupBox()
        Me.chkBcc = New System.Windows.Forms.CheckBox()
        Me.chkMessage = New System.Windows.Forms.CheckBox()
        Me.chkCc = New System.Windows.Forms.CheckBox()
        Me.chkFrom = New System.Windows.Forms.CheckBox()
        Me.chkTo = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUnique = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblProcess = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optTiny = New System.Windows.Forms.RadioButton()
        Me.optHeader = New System.Windows.Forms.RadioButton()
        Me.optMinimal = New System.Windows.Forms.RadioButton()
        Me.optBasic = New System.Windows.Forms.RadioButton()
        Me.optFull = New System.Windows.Forms.RadioButton()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.txtLogin = New System.Windows.Forms.ComboBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.btnGetFolders = New System.Windows.Forms.Button()
        Me.chkSaveLogin = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnClearEmails = New System.Windows.Forms.Button()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.SavBtn = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartEmailExtractorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearEmailListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterEmailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveEmalListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowToUseGmailAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuActivate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UserDashboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.panelFolder.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.contextMenuStrip1.SuspendLayout()
        Me.grpFilter.SuspendLayout()
        Me.grpField.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.panelFolder, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnStart, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.optLabels, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.7931!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 86.20689!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(462, 271)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'panelFolder
        '
        Me.panelFolder.Controls.Add(Me.TableLayoutPanel3)
        Me.panelFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelFolder.Location = New System.Drawing.Point(3, 34)
        Me.panelFolder.Name = "panelFolder"
        Me.panelFolder.Size = New System.Drawing.Size(456, 188)
        Me.panelFolder.TabIndex = 19
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel6, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel11, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 61.27168!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.72832!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(456, 188)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.TableLayoutPanel6)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 115)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(456, 73)
        Me.Panel6.TabIndex = 18
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.75325!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.24675!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.btnRefreshFolder, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnSelAllFolder, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnUnSelAllFolder, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.chkAllSeen, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.chkSeen, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.chkUnseen, 2, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.84746!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.15254!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(456, 73)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'btnRefreshFolder
        '
        Me.btnRefreshFolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRefreshFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefreshFolder.Enabled = False
        Me.btnRefreshFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshFolder.Image = My.Resources.Resources._1377775801_gtk_cancel
        Me.btnRefreshFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshFolder.Location = New System.Drawing.Point(340, 3)
        Me.btnRefreshFolder.Name = "btnRefreshFolder"
        Me.btnRefreshFolder.Size = New System.Drawing.Size(113, 31)
        Me.btnRefreshFolder.TabIndex = 11
        Me.btnRefreshFolder.Text = "Reload"
        Me.btnRefreshFolder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshFolder.UseVisualStyleBackColor = True
        '
        'btnSelAllFolder
        '
        Me.btnSelAllFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSelAllFolder.Enabled = False
        Me.btnSelAllFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelAllFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelAllFolder.Location = New System.Drawing.Point(3, 3)
        Me.btnSelAllFolder.Name = "btnSelAllFolder"
        Me.btnSelAllFolder.Size = New System.Drawing.Size(152, 31)
        Me.btnSelAllFolder.TabIndex = 11
        Me.btnSelAllFolder.Text = "Select All"
        Me.btnSelAllFolder.UseVisualStyleBackColor = True
        '
        'btnUnSelAllFolder
        '
        Me.btnUnSelAllFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUnSelAllFolder.Enabled = False
        Me.btnUnSelAllFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUnSelAllFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnSelAllFolder.Location = New System.Drawing.Point(161, 3)
        Me.btnUnSelAllFolder.Name = "btnUnSelAllFolder"
        Me.btnUnSelAllFolder.Size = New System.Drawing.Size(173, 31)
        Me.btnUnSelAllFolder.TabIndex = 11
        Me.btnUnSelAllFolder.Text = "Unselect All"
        Me.btnUnSelAllFolder.UseVisualStyleBackColor = True
        '
        'chkAllSeen
        '
        Me.chkAllSeen.AutoSize = True
        Me.chkAllSeen.Checked = True
        Me.chkAllSeen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllSeen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAllSeen.Location = New System.Drawing.Point(3, 40)
        Me.chkAllSeen.Name = "chkAllSeen"
        Me.chkAllSeen.Size = New System.Drawing.Size(152, 30)
        Me.chkAllSeen.TabIndex = 12
        Me.chkAllSeen.Text = "ALL"
        Me.chkAllSeen.UseVisualStyleBackColor = True
        '
        'chkSeen
        '
        Me.chkSeen.AutoSize = True
        Me.chkSeen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSeen.Location = New System.Drawing.Point(161, 40)
        Me.chkSeen.Name = "chkSeen"
        Me.chkSeen.Size = New System.Drawing.Size(173, 30)
        Me.chkSeen.TabIndex = 12
        Me.chkSeen.Text = "Read"
        Me.chkSeen.UseVisualStyleBackColor = True
        '
        'chkUnseen
        '
        Me.chkUnseen.AutoSize = True
        Me.chkUnseen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkUnseen.Location = New System.Drawing.Point(340, 40)
        Me.chkUnseen.Name = "chkUnseen"
        Me.chkUnseen.Size = New System.Drawing.Size(113, 30)
        Me.chkUnseen.TabIndex = 12
        Me.chkUnseen.Text = "Unread"
        Me.chkUnseen.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Panel5)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(456, 115)
        Me.Panel11.TabIndex = 19
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.optAll)
        Me.Panel5.Controls.Add(Me.optTrash)
        Me.Panel5.Controls.Add(Me.optSent)
        Me.Panel5.Controls.Add(Me.optSpam)
        Me.Panel5.Controls.Add(Me.optInbox)
        Me.Panel5.Controls.Add(Me.optImportant)
        Me.Panel5.Controls.Add(Me.optFlagged)
        Me.Panel5.Controls.Add(Me.optDraft)
        Me.Panel5.Controls.Add(Me.TreeView1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(456, 115)
        Me.Panel5.TabIndex = 19
        '
        'optAll
        '
        Me.optAll.AutoSize = True
        Me.optAll.Enabled = False
        Me.optAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optAll.Location = New System.Drawing.Point(9, 14)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(48, 24)
        Me.optAll.TabIndex = 11
        Me.optAll.Text = "All"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'optTrash
        '
        Me.optTrash.AutoSize = True
        Me.optTrash.Enabled = False
        Me.optTrash.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optTrash.Location = New System.Drawing.Point(80, 14)
        Me.optTrash.Name = "optTrash"
        Me.optTrash.Size = New System.Drawing.Size(64, 24)
        Me.optTrash.TabIndex = 14
        Me.optTrash.Text = "Trash"
        Me.optTrash.UseVisualStyleBackColor = True
        '
        'optSent
        '
        Me.optSent.AutoSize = True
        Me.optSent.Enabled = False
        Me.optSent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSent.Location = New System.Drawing.Point(9, 78)
        Me.optSent.Name = "optSent"
        Me.optSent.Size = New System.Drawing.Size(59, 24)
        Me.optSent.TabIndex = 15
        Me.optSent.Text = "Sent"
        Me.optSent.UseVisualStyleBackColor = True
        '
        'optSpam
        '
        Me.optSpam.AutoSize = True
        Me.optSpam.Enabled = False
        Me.optSpam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSpam.Location = New System.Drawing.Point(80, 46)
        Me.optSpam.Name = "optSpam"
        Me.optSpam.Size = New System.Drawing.Size(68, 24)
        Me.optSpam.TabIndex = 16
        Me.optSpam.Text = "Spam"
        Me.optSpam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optSpam.UseVisualStyleBackColor = True
        '
        'optInbox
        '
        Me.optInbox.AutoSize = True
        Me.optInbox.Checked = True
        Me.optInbox.Enabled = False
        Me.optInbox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optInbox.Location = New System.Drawing.Point(9, 46)
        Me.optInbox.Name = "optInbox"
        Me.optInbox.Size = New System.Drawing.Size(67, 24)
        Me.optInbox.TabIndex = 13
        Me.optInbox.TabStop = True
        Me.optInbox.Text = "Inbox"
        Me.optInbox.UseVisualStyleBackColor = True
        '
        'optImportant
        '
        Me.optImportant.AutoSize = True
        Me.optImportant.Enabled = False
        Me.optImportant.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optImportant.Location = New System.Drawing.Point(169, 42)
        Me.optImportant.Name = "optImportant"
        Me.optImportant.Size = New System.Drawing.Size(96, 24)
        Me.optImportant.TabIndex = 16
        Me.optImportant.Text = "Important"
        Me.optImportant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optImportant.UseVisualStyleBackColor = True
        '
        'optFlagged
        '
        Me.optFlagged.AutoSize = True
        Me.optFlagged.Enabled = False
        Me.optFlagged.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optFlagged.Location = New System.Drawing.Point(80, 78)
        Me.optFlagged.Name = "optFlagged"
        Me.optFlagged.Size = New System.Drawing.Size(84, 24)
        Me.optFlagged.TabIndex = 16
        Me.optFlagged.Text = "Flagged"
        Me.optFlagged.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optFlagged.UseVisualStyleBackColor = True
        '
        'optDraft
        '
        Me.optDraft.AutoSize = True
        Me.optDraft.Enabled = False
        Me.optDraft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optDraft.Location = New System.Drawing.Point(169, 14)
        Me.optDraft.Name = "optDraft"
        Me.optDraft.Size = New System.Drawing.Size(64, 24)
        Me.optDraft.TabIndex = 12
        Me.optDraft.Text = "Draft"
        Me.optDraft.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(456, 115)
        Me.TreeView1.TabIndex = 17
        Me.TreeView1.Visible = False
        '
        'btnStart
        '
        Me.btnStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStart.Enabled = False
        Me.btnStart.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Image = My.Resources.Resources.advanced
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStart.Location = New System.Drawing.Point(0, 225)
        Me.btnStart.Margin = New System.Windows.Forms.Padding(0)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(462, 46)
        Me.btnStart.TabIndex = 2
        Me.btnStart.Text = "Start Email Extractor"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'optLabels
        '
        Me.optLabels.AutoSize = True
        Me.optLabels.Enabled = False
        Me.optLabels.Location = New System.Drawing.Point(3, 3)
        Me.optLabels.Name = "optLabels"
        Me.optLabels.Size = New System.Drawing.Size(221, 24)
        Me.optLabels.TabIndex = 18
        Me.optLabels.Text = "Extract From Selected Labels"
        Me.optLabels.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.executeToolStripMenuItem, Me.exitToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(130, 52)
        '
        'executeToolStripMenuItem
        '
        Me.executeToolStripMenuItem.Name = "executeToolStripMenuItem"
        Me.executeToolStripMenuItem.Size = New System.Drawing.Size(129, 24)
        Me.executeToolStripMenuItem.Text = "Execute"
        '
        'exitToolStripMenuItem
        '
        Me.exitToolStripMenuItem.Name = "exitToolStripMenuItem"
        Me.exitToolStripMenuItem.Size = New System.Drawing.Size(129, 24)
        Me.exitToolStripMenuItem.Text = "Exit"
        '
        'lstMails
        '
        Me.lstMails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstMails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMails.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMails.FullRowSelect = True
        Me.lstMails.GridLines = True
        Me.lstMails.Location = New System.Drawing.Point(0, 0)
        Me.lstMails.Name = "lstMails"
        Me.lstMails.Size = New System.Drawing.Size(1196, 277)
        Me.lstMails.TabIndex = 14
        Me.lstMails.UseCompatibleStateImageBehavior = False
        Me.lstMails.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "S.No."
        Me.ColumnHeader5.Width = 90
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Email IDs"
        Me.ColumnHeader1.Width = 469
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Field"
        Me.ColumnHeader2.Width = 101
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Folder"
        Me.ColumnHeader3.Width = 122
        '
        'grpFilter
        '
        Me.grpFilter.Controls.Add(Me.chkDuplicate)
        Me.grpFilter.Controls.Add(Me.txtFilter)
        Me.grpFilter.Controls.Add(Me.Label3)
        Me.grpFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpFilter.Font = New System.Drawing.Font("Segoe UI", 9.6!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFilter.ForeColor = System.Drawing.Color.Firebrick
        Me.grpFilter.Location = New System.Drawing.Point(460, 193)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(263, 114)
        Me.grpFilter.TabIndex = 12
        Me.grpFilter.TabStop = False
        Me.grpFilter.Text = "Filter Email List"
        '
        'chkDuplicate
        '
        Me.chkDuplicate.AutoSize = True
        Me.chkDuplicate.Enabled = False
        Me.chkDuplicate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDuplicate.Location = New System.Drawing.Point(13, 88)
        Me.chkDuplicate.Name = "chkDuplicate"
        Me.chkDuplicate.Size = New System.Drawing.Size(248, 27)
        Me.chkDuplicate.TabIndex = 5
        Me.chkDuplicate.Text = "Do Not List Duplicate Emails"
        Me.chkDuplicate.UseVisualStyleBackColor = True
        '
        'txtFilter
        '
        Me.txtFilter.Enabled = False
        Me.txtFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFilter.Location = New System.Drawing.Point(11, 45)
        Me.txtFilter.Multiline = True
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFilter.Size = New System.Drawing.Size(181, 45)
        Me.txtFilter.TabIndex = 4
        Me.txtFilter.Text = "mailer-daemon, postmaster, google"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(7, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(219, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Exclude Emails Containing :"
        '
        'ChkBoxTxt
        '
        Me.ChkBoxTxt.AutoSize = True
        Me.ChkBoxTxt.Checked = True
        Me.ChkBoxTxt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxTxt.Enabled = False
        Me.ChkBoxTxt.Location = New System.Drawing.Point(10, 15)
        Me.ChkBoxTxt.Name = "ChkBoxTxt"
        Me.ChkBoxTxt.Size = New System.Drawing.Size(113, 24)
        Me.ChkBoxTxt.TabIndex = 15
        Me.ChkBoxTxt.Text = "Save As Text"
        Me.ChkBoxTxt.UseVisualStyleBackColor = True
        '
        'ChkBoxCSV
        '
        Me.ChkBoxCSV.AutoSize = True
        Me.ChkBoxCSV.Enabled = False
        Me.ChkBoxCSV.Location = New System.Drawing.Point(136, 12)
        Me.ChkBoxCSV.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.ChkBoxCSV.Name = "ChkBoxCSV"
        Me.ChkBoxCSV.Size = New System.Drawing.Size(110, 24)
        Me.ChkBoxCSV.TabIndex = 16
        Me.ChkBoxCSV.Text = "Save as CSV"
        Me.ChkBoxCSV.UseVisualStyleBackColor = True
        '
        'grpField
        '
        Me.grpField.Controls.Add(Me.chkBcc)
        Me.grpField.Controls.Add(Me.chkMessage)
        Me.grpField.Controls.Add(Me.chkCc)
        Me.grpField.Controls.Add(Me.chkFrom)
        Me.grpField.Controls.Add(Me.chkTo)
        Me.grpField.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpField.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpField.ForeColor = System.Drawing.Color.Firebrick
        Me.grpField.Location = New System.Drawing.Point(3, 193)
        Me.grpField.Name = "grpField"
        Me.grpField.Size = New System.Drawing.Size(240, 114)
        Me.grpField.TabIndex = 12
        Me.grpField.TabStop = False
        Me.grpField.Text = "Select Fields"
        '
        'chkBcc
        '
        Me.chkBcc.AutoSize = True
        Me.chkBcc.Checked = True
        Me.chkBcc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBcc.Enabled = False
        Me.chkBcc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkBcc.Location = New System.Drawing.Point(11, 82)
        Me.chkBcc.Name = "chkBcc"
        Me.chkBcc.Size = New System.Drawing.Size(98, 27)
        Me.chkBcc.TabIndex = 9
        Me.chkBcc.Text = "Bcc Field"
        Me.chkBcc.UseVisualStyleBackColor = True
        '
        'chkMessage
        '
        Me.chkMessage.AutoSize = True
        Me.chkMessage.Checked = True
        Me.chkMessage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMessage.Enabled = False
        Me.chkMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkMessage.Location = New System.Drawing.Point(108, 63)
        Me.chkMessage.Name = "chkMessage"
        Me.chkMessage.Size = New System.Drawing.Size(133, 27)
        Me.chkMessage.TabIndex = 10
        Me.chkMessage.Text = "Message Text"
        Me.chkMessage.UseVisualStyleBackColor = True
        '
        'chkCc
        '
        Me.chkCc.AutoSize = True
        Me.chkCc.Checked = True
        Me.chkCc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCc.Enabled = False
        Me.chkCc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCc.Location = New System.Drawing.Point(11, 55)
        Me.chkCc.Name = "chkCc"
        Me.chkCc.Size = New System.Drawing.Size(91, 27)
        Me.chkCc.TabIndex = 8
        Me.chkCc.Text = "Cc Field"
        Me.chkCc.UseVisualStyleBackColor = True
        '
        'chkFrom
        '
        Me.chkFrom.AutoSize = True
        Me.chkFrom.Checked = True
        Me.chkFrom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFrom.Enabled = False
        Me.chkFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkFrom.Location = New System.Drawing.Point(108, 28)
        Me.chkFrom.Name = "chkFrom"
        Me.chkFrom.Size = New System.Drawing.Size(111, 27)
        Me.chkFrom.TabIndex = 7
        Me.chkFrom.Text = "From Field"
        Me.chkFrom.UseVisualStyleBackColor = True
        '
        'chkTo
        '
        Me.chkTo.AutoSize = True
        Me.chkTo.Checked = True
        Me.chkTo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTo.Enabled = False
        Me.chkTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTo.Location = New System.Drawing.Point(11, 28)
        Me.chkTo.Name = "chkTo"
        Me.chkTo.Size = New System.Drawing.Size(89, 27)
        Me.chkTo.TabIndex = 6
        Me.chkTo.Text = "To Field"
        Me.chkTo.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.lblUnique, Me.ToolStripStatusLabel3, Me.lblTotal})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 657)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1202, 29)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 24)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(154, 24)
        Me.ToolStripStatusLabel2.Text = "Total Filtered Emails :"
        '
        'lblUnique
        '
        Me.lblUnique.Name = "lblUnique"
        Me.lblUnique.Size = New System.Drawing.Size(17, 24)
        Me.lblUnique.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(141, 24)
        Me.ToolStripStatusLabel3.Text = "Total Email Parsed :"
        '
        'lblTotal
        '
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(17, 24)
        Me.lblTotal.Text = "0"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblProcess)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Location = New System.Drawing.Point(204, 371)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(287, 48)
        Me.Panel3.TabIndex = 75
        Me.Panel3.Visible = False
        '
        'lblProcess
        '
        Me.lblProcess.AutoSize = True
        Me.lblProcess.BackColor = System.Drawing.Color.Transparent
        Me.lblProcess.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblProcess.ForeColor = System.Drawing.Color.Black
        Me.lblProcess.Location = New System.Drawing.Point(50, 17)
        Me.lblProcess.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(186, 17)
        Me.lblProcess.TabIndex = 75
        Me.lblProcess.Text = "Connecting... Please Wait"
        '
        'Label17
        '
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(10, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 31)
        Me.Label17.TabIndex = 74
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.45714!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.54286!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.MenuStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel10, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 310.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1202, 657)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 20)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(726, 310)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.88601!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.11399!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 268.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.TabControl3, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.grpFilter, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.grpField, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 61.30137!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.69863!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(726, 310)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optTiny)
        Me.GroupBox1.Controls.Add(Me.optHeader)
        Me.GroupBox1.Controls.Add(Me.optMinimal)
        Me.GroupBox1.Controls.Add(Me.optBasic)
        Me.GroupBox1.Controls.Add(Me.optFull)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox1.Location = New System.Drawing.Point(249, 193)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(205, 114)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fetch Mode"
        '
        'optTiny
        '
        Me.optTiny.AutoSize = True
        Me.optTiny.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optTiny.Location = New System.Drawing.Point(113, 58)
        Me.optTiny.Name = "optTiny"
        Me.optTiny.Size = New System.Drawing.Size(62, 27)
        Me.optTiny.TabIndex = 16
        Me.optTiny.Text = "Tiny"
        Me.optTiny.UseVisualStyleBackColor = True
        '
        'optHeader
        '
        Me.optHeader.AutoSize = True
        Me.optHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optHeader.Location = New System.Drawing.Point(7, 81)
        Me.optHeader.Name = "optHeader"
        Me.optHeader.Size = New System.Drawing.Size(86, 27)
        Me.optHeader.TabIndex = 15
        Me.optHeader.Text = "Header"
        Me.optHeader.UseVisualStyleBackColor = True
        '
        'optMinimal
        '
        Me.optMinimal.AutoSize = True
        Me.optMinimal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optMinimal.Location = New System.Drawing.Point(113, 27)
        Me.optMinimal.Name = "optMinimal"
        Me.optMinimal.Size = New System.Drawing.Size(92, 27)
        Me.optMinimal.TabIndex = 14
        Me.optMinimal.Text = "Minimal"
        Me.optMinimal.UseVisualStyleBackColor = True
        '
        'optBasic
        '
        Me.optBasic.AutoSize = True
        Me.optBasic.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optBasic.Location = New System.Drawing.Point(7, 54)
        Me.optBasic.Name = "optBasic"
        Me.optBasic.Size = New System.Drawing.Size(69, 27)
        Me.optBasic.TabIndex = 13
        Me.optBasic.Text = "Basic"
        Me.optBasic.UseVisualStyleBackColor = True
        '
        'optFull
        '
        Me.optFull.AutoSize = True
        Me.optFull.Checked = True
        Me.optFull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optFull.Location = New System.Drawing.Point(7, 27)
        Me.optFull.Name = "optFull"
        Me.optFull.Size = New System.Drawing.Size(107, 27)
        Me.optFull.TabIndex = 12
        Me.optFull.TabStop = True
        Me.optFull.Text = "Full [Slow]"
        Me.optFull.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TableLayoutPanel5.SetColumnSpan(Me.TabControl3, 3)
        Me.TabControl3.Controls.Add(Me.TabPage4)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(3, 3)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(720, 184)
        Me.TabControl3.TabIndex = 13
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(712, 151)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Enter Gmail Account"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.txtPassword, 0, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.label1, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.label2, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.txtLogin, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Panel13, 0, 4)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 5
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(706, 145)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Info
        Me.txtPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPassword.Location = New System.Drawing.Point(4, 79)
        Me.txtPassword.Multiline = False
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(698, 23)
        Me.txtPassword.TabIndex = 2
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label1.ForeColor = System.Drawing.Color.Firebrick
        Me.label1.Location = New System.Drawing.Point(4, 1)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(698, 22)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Login ID"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label2.ForeColor = System.Drawing.Color.Firebrick
        Me.label2.Location = New System.Drawing.Point(4, 54)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(698, 21)
        Me.label2.TabIndex = 0
        Me.label2.Text = "Password"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLogin
        '
        Me.txtLogin.BackColor = System.Drawing.SystemColors.Info
        Me.txtLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLogin.FormattingEnabled = True
        Me.txtLogin.Location = New System.Drawing.Point(4, 27)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(698, 28)
        Me.txtLogin.TabIndex = 1
        Me.txtLogin.Text = "@gmail.com"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.btnGetFolders)
        Me.Panel13.Controls.Add(Me.chkSaveLogin)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(4, 109)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(698, 32)
        Me.Panel13.TabIndex = 5
        '
        'btnGetFolders
        '
        Me.btnGetFolders.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnGetFolders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetFolders.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetFolders.ForeColor = System.Drawing.Color.Firebrick
        Me.btnGetFolders.Location = New System.Drawing.Point(588, 0)
        Me.btnGetFolders.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGetFolders.Name = "btnGetFolders"
        Me.btnGetFolders.Size = New System.Drawing.Size(110, 32)
        Me.btnGetFolders.TabIndex = 1
        Me.btnGetFolders.Text = "Login"
        Me.btnGetFolders.UseVisualStyleBackColor = True
        '
        'chkSaveLogin
        '
        Me.chkSaveLogin.AutoSize = True
        Me.chkSaveLogin.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSaveLogin.Location = New System.Drawing.Point(0, 0)
        Me.chkSaveLogin.Name = "chkSaveLogin"
        Me.chkSaveLogin.Size = New System.Drawing.Size(147, 32)
        Me.chkSaveLogin.TabIndex = 2
        Me.chkSaveLogin.Text = "Save Login Detail"
        Me.chkSaveLogin.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.lstMails)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 333)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1196, 277)
        Me.Panel2.TabIndex = 13
        '
        'Panel4
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel4, 2)
        Me.Panel4.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 613)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1202, 44)
        Me.Panel4.TabIndex = 14
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 477.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel8, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel9, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1202, 44)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.btnClearEmails)
        Me.Panel8.Controls.Add(Me.btnFilter)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(725, 44)
        Me.Panel8.TabIndex = 0
        '
        'btnClearEmails
        '
        Me.btnClearEmails.Enabled = False
        Me.btnClearEmails.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearEmails.Image = My.Resources.Resources._1335337271_stock_delete_row
        Me.btnClearEmails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearEmails.Location = New System.Drawing.Point(7, 7)
        Me.btnClearEmails.Margin = New System.Windows.Forms.Padding(5)
        Me.btnClearEmails.Name = "btnClearEmails"
        Me.btnClearEmails.Size = New System.Drawing.Size(162, 31)
        Me.btnClearEmails.TabIndex = 9
        Me.btnClearEmails.Text = "Clear Email List"
        Me.btnClearEmails.UseVisualStyleBackColor = True
        '
        'btnFilter
        '
        Me.btnFilter.Enabled = False
        Me.btnFilter.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFilter.Image = My.Resources.Resources.filter_16x16
        Me.btnFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFilter.Location = New System.Drawing.Point(179, 7)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(5)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(184, 31)
        Me.btnFilter.TabIndex = 9
        Me.btnFilter.Text = "Filter Emails"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.SavBtn)
        Me.Panel9.Controls.Add(Me.ChkBoxTxt)
        Me.Panel9.Controls.Add(Me.ChkBoxCSV)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(725, 0)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(477, 44)
        Me.Panel9.TabIndex = 1
        '
        'SavBtn
        '
        Me.SavBtn.Enabled = False
        Me.SavBtn.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SavBtn.Image = My.Resources.Resources.page_save_16
        Me.SavBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SavBtn.Location = New System.Drawing.Point(286, 5)
        Me.SavBtn.Margin = New System.Windows.Forms.Padding(5)
        Me.SavBtn.Name = "SavBtn"
        Me.SavBtn.Size = New System.Drawing.Size(184, 31)
        Me.SavBtn.TabIndex = 9
        Me.SavBtn.Text = "Save Email List"
        Me.SavBtn.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.MenuStrip1, 2)
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuStrip1.Size = New System.Drawing.Size(1202, 20)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartEmailExtractorToolStripMenuItem, Me.ToolStripSeparator2, Me.ClearEmailListToolStripMenuItem, Me.FilterEmailsToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveEmalListToolStripMenuItem, Me.ToolStripSeparator1, Me.ClearHistoryToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Padding = New System.Windows.Forms.Padding(4)
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'StartEmailExtractorToolStripMenuItem
        '
        Me.StartEmailExtractorToolStripMenuItem.Enabled = False
        Me.StartEmailExtractorToolStripMenuItem.Name = "StartEmailExtractorToolStripMenuItem"
        Me.StartEmailExtractorToolStripMenuItem.Size = New System.Drawing.Size(219, 26)
        Me.StartEmailExtractorToolStripMenuItem.Text = "Start Email Extractor"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(216, 6)
        '
        'ClearEmailListToolStripMenuItem
        '
        Me.ClearEmailListToolStripMenuItem.Enabled = False
        Me.ClearEmailListToolStripMenuItem.Name = "ClearEmailListToolStripMenuItem"
        Me.ClearEmailListToolStripMenuItem.Size = New System.Drawing.Size(219, 26)
        Me.ClearEmailListToolStripMenuItem.Text = "Clear Email List"
        '
        'FilterEmailsToolStripMenuItem
        '
        Me.FilterEmailsToolStripMenuItem.Enabled = False
        Me.FilterEmailsToolStripMenuItem.Name = "FilterEmailsToolStripMenuItem"
        Me.FilterEmailsToolStripMenuItem.Size = New System.Drawing.Size(219, 26)
        Me.FilterEmailsToolStripMenuItem.Text = "Filter Emails"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(216, 6)
        '
        'SaveEmalListToolStripMenuItem
        '
        Me.SaveEmalListToolStripMenuItem.Enabled = False
        Me.SaveEmalListToolStripMenuItem.Name = "SaveEmalListToolStripMenuItem"
        Me.SaveEmalListToolStripMenuItem.Size = New System.Drawing.Size(219, 26)
        Me.SaveEmalListToolStripMenuItem.Text = "Save Emal List"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(216, 6)
        '
        'ClearHistoryToolStripMenuItem
        '
        Me.ClearHistoryToolStripMenuItem.Name = "ClearHistoryToolStripMenuItem"
        Me.ClearHistoryToolStripMenuItem.Size = New System.Drawing.Size(219, 26)
        Me.ClearHistoryToolStripMenuItem.Text = "Clear History"
        '
        'ToolToolStripMenuItem
        '
        Me.ToolToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.UserDashboardToolStripMenuItem, Me.HowToUseGmailAccountToolStripMenuItem, Me.ToolStripSeparator4, Me.mnuActivate, Me.ToolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.ToolToolStripMenuItem.Name = "ToolToolStripMenuItem"
        Me.ToolToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ToolToolStripMenuItem.Text = "Tool"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(262, 26)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HowToUseGmailAccountToolStripMenuItem
        '
        Me.HowToUseGmailAccountToolStripMenuItem.Name = "HowToUseGmailAccountToolStripMenuItem"
        Me.HowToUseGmailAccountToolStripMenuItem.Size = New System.Drawing.Size(262, 26)
        Me.HowToUseGmailAccountToolStripMenuItem.Text = "How to Use Gmail Account"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(259, 6)
        '
        'mnuActivate
        '
        Me.mnuActivate.Name = "mnuActivate"
        Me.mnuActivate.Size = New System.Drawing.Size(262, 26)
        Me.mnuActivate.Text = "Activate"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(259, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(262, 26)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.TabControl1)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(726, 20)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(476, 310)
        Me.Panel10.TabIndex = 16
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(476, 310)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(468, 277)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Select Folder / Labels"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Location = New System.Drawing.Point(346, 336)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(200, 48)
        Me.Panel7.TabIndex = 125
        Me.Panel7.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(53, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 17)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "Checking Update..."
        '
        'Label5
        '
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(10, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 31)
        Me.Label5.TabIndex = 74
        '
        'UserDashboardToolStripMenuItem
        '
        Me.UserDashboardToolStripMenuItem.Name = "UserDashboardToolStripMenuItem"
        Me.UserDashboardToolStripMenuItem.Size = New System.Drawing.Size(262, 26)
        Me.UserDashboardToolStripMenuItem.Text = "User Dashboard"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1202, 686)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gmail Email Address Grabber"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.panelFolder.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.contextMenuStrip1.ResumeLayout(False)
        Me.grpFilter.ResumeLayout(False)
        Me.grpFilter.PerformLayout()
        Me.grpField.ResumeLayout(False)
        Me.grpField.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
