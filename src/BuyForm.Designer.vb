<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuyForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BuyForm))
        Me.btnActivation = New System.Windows.Forms.Button()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.act_id_label = New System.Windows.Forms.Label()
        Me.email_label = New System.Windows.Forms.Label()
        Me.name_label = New System.Windows.Forms.Label()
        Me.ActivationcodetextBox = New System.Windows.Forms.TextBox()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.tabPage2 = New System.Windows.Forms.TabPage()
        Me.panelOtp = New System.Windows.Forms.Panel()
        Me.label6 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.textBox1 = New System.Windows.Forms.TextBox()
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.linkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.tabPage2.SuspendLayout()
        Me.panelOtp.SuspendLayout()
        Me.tabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnActivation
        '
        Me.btnActivation.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnActivation.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnActivation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnActivation.Location = New System.Drawing.Point(486, 191)
        Me.btnActivation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnActivation.Name = "btnActivation"
        Me.btnActivation.Size = New System.Drawing.Size(114, 40)
        Me.btnActivation.TabIndex = 2
        Me.btnActivation.Text = "ACTIVATE"
        Me.btnActivation.UseVisualStyleBackColor = True
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Firebrick
        Me.panel1.Location = New System.Drawing.Point(13, 143)
        Me.panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(595, 1)
        Me.panel1.TabIndex = 30
        '
        'act_id_label
        '
        Me.act_id_label.AutoSize = True
        Me.act_id_label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.act_id_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.act_id_label.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.act_id_label.Location = New System.Drawing.Point(22, 159)
        Me.act_id_label.Name = "act_id_label"
        Me.act_id_label.Size = New System.Drawing.Size(188, 17)
        Me.act_id_label.TabIndex = 13
        Me.act_id_label.Text = "Enter Activation Code :"
        '
        'email_label
        '
        Me.email_label.AutoSize = True
        Me.email_label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.email_label.ForeColor = System.Drawing.Color.DimGray
        Me.email_label.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.email_label.Location = New System.Drawing.Point(22, 105)
        Me.email_label.Name = "email_label"
        Me.email_label.Size = New System.Drawing.Size(84, 17)
        Me.email_label.TabIndex = 7
        Me.email_label.Text = "Email ID :"
        '
        'name_label
        '
        Me.name_label.AutoSize = True
        Me.name_label.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.name_label.ForeColor = System.Drawing.Color.DimGray
        Me.name_label.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.name_label.Location = New System.Drawing.Point(19, 55)
        Me.name_label.Name = "name_label"
        Me.name_label.Size = New System.Drawing.Size(94, 17)
        Me.name_label.TabIndex = 2
        Me.name_label.Text = "Full Name :"
        '
        'ActivationcodetextBox
        '
        Me.ActivationcodetextBox.BackColor = System.Drawing.SystemColors.Info
        Me.ActivationcodetextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ActivationcodetextBox.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ActivationcodetextBox.Location = New System.Drawing.Point(23, 193)
        Me.ActivationcodetextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ActivationcodetextBox.Name = "ActivationcodetextBox"
        Me.ActivationcodetextBox.Size = New System.Drawing.Size(455, 32)
        Me.ActivationcodetextBox.TabIndex = 1
        '
        'txt_email
        '
        Me.txt_email.Enabled = False
        Me.txt_email.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.txt_email.Location = New System.Drawing.Point(125, 101)
        Me.txt_email.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(475, 24)
        Me.txt_email.TabIndex = 2
        '
        'txt_name
        '
        Me.txt_name.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.txt_name.Location = New System.Drawing.Point(125, 49)
        Me.txt_name.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(268, 24)
        Me.txt_name.TabIndex = 0
        '
        'tabPage2
        '
        Me.tabPage2.Controls.Add(Me.textBox1)
        Me.tabPage2.Controls.Add(Me.panelOtp)
        Me.tabPage2.Controls.Add(Me.btnActivation)
        Me.tabPage2.Controls.Add(Me.panel1)
        Me.tabPage2.Controls.Add(Me.act_id_label)
        Me.tabPage2.Controls.Add(Me.email_label)
        Me.tabPage2.Controls.Add(Me.name_label)
        Me.tabPage2.Controls.Add(Me.ActivationcodetextBox)
        Me.tabPage2.Controls.Add(Me.txt_email)
        Me.tabPage2.Controls.Add(Me.txt_name)
        Me.tabPage2.Location = New System.Drawing.Point(4, 25)
        Me.tabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabPage2.Size = New System.Drawing.Size(624, 276)
        Me.tabPage2.TabIndex = 1
        Me.tabPage2.Text = "Register"
        Me.tabPage2.UseVisualStyleBackColor = True
        '
        'panelOtp
        '
        Me.panelOtp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelOtp.Controls.Add(Me.label6)
        Me.panelOtp.Controls.Add(Me.label8)
        Me.panelOtp.Location = New System.Drawing.Point(211, 97)
        Me.panelOtp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.panelOtp.Name = "panelOtp"
        Me.panelOtp.Size = New System.Drawing.Size(200, 63)
        Me.panelOtp.TabIndex = 81
        Me.panelOtp.Visible = False
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label6.Location = New System.Drawing.Point(57, 23)
        Me.label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(94, 17)
        Me.label6.TabIndex = 60
        Me.label6.Text = "Please wait.."
        '
        'label8
        '
        Me.label8.BackColor = System.Drawing.Color.White
        Me.label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label8.Image = CType(resources.GetObject("label8.Image"), System.Drawing.Image)
        Me.label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label8.Location = New System.Drawing.Point(3, 4)
        Me.label8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(45, 51)
        Me.label8.TabIndex = 59
        '
        'textBox1
        '
        Me.textBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textBox1.Enabled = False
        Me.textBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.textBox1.Location = New System.Drawing.Point(22, 11)
        Me.textBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(586, 22)
        Me.textBox1.TabIndex = 86
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Location = New System.Drawing.Point(12, 13)
        Me.tabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(632, 305)
        Me.tabControl1.TabIndex = 84
        Me.tabControl1.TabStop = False
        '
        'linkLabel1
        '
        Me.linkLabel1.AutoSize = True
        Me.linkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.linkLabel1.Location = New System.Drawing.Point(138, 339)
        Me.linkLabel1.Name = "linkLabel1"
        Me.linkLabel1.Size = New System.Drawing.Size(356, 17)
        Me.linkLabel1.TabIndex = 85
        Me.linkLabel1.TabStop = True
        Me.linkLabel1.Text = "Click here to goto your dashboard to deactivate device."
        '
        'BuyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 373)
        Me.Controls.Add(Me.tabControl1)
        Me.Controls.Add(Me.linkLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Name = "BuyForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registration"
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage2.PerformLayout()
        Me.panelOtp.ResumeLayout(False)
        Me.panelOtp.PerformLayout()
        Me.tabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnActivation As Button
    Private WithEvents panel1 As Panel
    Private WithEvents act_id_label As Label
    Private WithEvents email_label As Label
    Private WithEvents name_label As Label
    Private WithEvents ActivationcodetextBox As TextBox
    Private WithEvents txt_email As TextBox
    Private WithEvents txt_name As TextBox
    Private WithEvents tabPage2 As TabPage
    Private WithEvents panelOtp As Panel
    Private WithEvents label6 As Label
    Private WithEvents label8 As Label
    Private WithEvents textBox1 As TextBox
    Private WithEvents tabControl1 As TabControl
    Private WithEvents linkLabel1 As LinkLabel
End Class
