<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class signupForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(signupForm))
        Me.panelOtp = New System.Windows.Forms.Panel()
        Me.label6 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lnkResendOtp = New System.Windows.Forms.LinkLabel()
        Me.btnCreateAccount = New System.Windows.Forms.Button()
        Me.label2 = New System.Windows.Forms.Label()
        Me.textBox2 = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.txtPass2 = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.txtPass1 = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.btnSendOtp = New System.Windows.Forms.Button()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.panelOtp.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelOtp
        '
        Me.panelOtp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelOtp.Controls.Add(Me.label6)
        Me.panelOtp.Controls.Add(Me.label8)
        Me.panelOtp.Location = New System.Drawing.Point(175, 85)
        Me.panelOtp.Margin = New System.Windows.Forms.Padding(4)
        Me.panelOtp.Name = "panelOtp"
        Me.panelOtp.Size = New System.Drawing.Size(215, 59)
        Me.panelOtp.TabIndex = 84
        Me.panelOtp.Visible = False
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label6.Location = New System.Drawing.Point(67, 21)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(111, 17)
        Me.label6.TabIndex = 60
        Me.label6.Text = "Sending OTP..."
        '
        'label8
        '
        Me.label8.BackColor = System.Drawing.Color.White
        Me.label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label8.Image = CType(resources.GetObject("label8.Image"), System.Drawing.Image)
        Me.label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label8.Location = New System.Drawing.Point(4, 4)
        Me.label8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(53, 48)
        Me.label8.TabIndex = 59
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(10, 206)
        Me.txtCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(557, 29)
        Me.txtCode.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(173, 247)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(187, 43)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lnkResendOtp
        '
        Me.lnkResendOtp.AutoSize = True
        Me.lnkResendOtp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkResendOtp.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkResendOtp.Location = New System.Drawing.Point(13, 259)
        Me.lnkResendOtp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkResendOtp.Name = "lnkResendOtp"
        Me.lnkResendOtp.Size = New System.Drawing.Size(102, 23)
        Me.lnkResendOtp.TabIndex = 5
        Me.lnkResendOtp.TabStop = True
        Me.lnkResendOtp.Text = "Resend OTP"
        '
        'btnCreateAccount
        '
        Me.btnCreateAccount.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCreateAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateAccount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateAccount.ForeColor = System.Drawing.Color.White
        Me.btnCreateAccount.Location = New System.Drawing.Point(380, 247)
        Me.btnCreateAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCreateAccount.Name = "btnCreateAccount"
        Me.btnCreateAccount.Size = New System.Drawing.Size(187, 43)
        Me.btnCreateAccount.TabIndex = 4
        Me.btnCreateAccount.Text = "Create Account"
        Me.btnCreateAccount.UseVisualStyleBackColor = False
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(32, 432)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(113, 28)
        Me.label2.TabIndex = 80
        Me.label2.Text = "Enter OTP :"
        Me.label2.Visible = False
        '
        'textBox2
        '
        Me.textBox2.Location = New System.Drawing.Point(59, 288)
        Me.textBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New System.Drawing.Size(419, 22)
        Me.textBox2.TabIndex = 81
        '
        'txtEmail
        '
        Me.txtEmail.HideSelection = False
        Me.txtEmail.Location = New System.Drawing.Point(15, 82)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(544, 34)
        Me.txtEmail.TabIndex = 0
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.ForeColor = System.Drawing.Color.DarkGray
        Me.label1.Location = New System.Drawing.Point(11, 47)
        Me.label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(97, 28)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Email ID :"
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.ForeColor = System.Drawing.Color.DarkGray
        Me.lblCode.Location = New System.Drawing.Point(7, 175)
        Me.lblCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(113, 28)
        Me.lblCode.TabIndex = 0
        Me.lblCode.Text = "Enter OTP :"
        '
        'txtPass2
        '
        Me.txtPass2.Location = New System.Drawing.Point(278, 137)
        Me.txtPass2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(289, 34)
        Me.txtPass2.TabIndex = 2
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.ForeColor = System.Drawing.Color.DarkGray
        Me.label5.Location = New System.Drawing.Point(272, 103)
        Me.label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(187, 28)
        Me.label5.TabIndex = 0
        Me.label5.Text = "Confirm Password :"
        '
        'txtPass1
        '
        Me.txtPass1.Location = New System.Drawing.Point(11, 137)
        Me.txtPass1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(257, 34)
        Me.txtPass1.TabIndex = 1
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(45, 431)
        Me.label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(124, 28)
        Me.label7.TabIndex = 0
        Me.label7.Text = "Register As :"
        Me.label7.Visible = False
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.ForeColor = System.Drawing.Color.DarkGray
        Me.label4.Location = New System.Drawing.Point(7, 103)
        Me.label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(108, 28)
        Me.label4.TabIndex = 0
        Me.label4.Text = "Password :"
        '
        'txtFullName
        '
        Me.txtFullName.Location = New System.Drawing.Point(11, 66)
        Me.txtFullName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(557, 34)
        Me.txtFullName.TabIndex = 0
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.ForeColor = System.Drawing.Color.DarkGray
        Me.label3.Location = New System.Drawing.Point(7, 33)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(115, 28)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Full Name :"
        '
        'btnSendOtp
        '
        Me.btnSendOtp.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSendOtp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendOtp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendOtp.ForeColor = System.Drawing.Color.White
        Me.btnSendOtp.Location = New System.Drawing.Point(442, 176)
        Me.btnSendOtp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendOtp.Name = "btnSendOtp"
        Me.btnSendOtp.Size = New System.Drawing.Size(140, 36)
        Me.btnSendOtp.TabIndex = 1
        Me.btnSendOtp.Text = "Send OTP"
        Me.btnSendOtp.UseVisualStyleBackColor = False
        '
        'groupBox2
        '
        Me.groupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.groupBox2.Controls.Add(Me.txtCode)
        Me.groupBox2.Controls.Add(Me.btnClose)
        Me.groupBox2.Controls.Add(Me.label2)
        Me.groupBox2.Controls.Add(Me.lnkResendOtp)
        Me.groupBox2.Controls.Add(Me.btnCreateAccount)
        Me.groupBox2.Controls.Add(Me.lblCode)
        Me.groupBox2.Controls.Add(Me.txtPass2)
        Me.groupBox2.Controls.Add(Me.label5)
        Me.groupBox2.Controls.Add(Me.txtPass1)
        Me.groupBox2.Controls.Add(Me.label7)
        Me.groupBox2.Controls.Add(Me.label4)
        Me.groupBox2.Controls.Add(Me.txtFullName)
        Me.groupBox2.Controls.Add(Me.label3)
        Me.groupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox2.ForeColor = System.Drawing.Color.IndianRed
        Me.groupBox2.Location = New System.Drawing.Point(7, 4)
        Me.groupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.groupBox2.Size = New System.Drawing.Size(578, 314)
        Me.groupBox2.TabIndex = 82
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Enter sign-up details :"
        '
        'groupBox1
        '
        Me.groupBox1.BackColor = System.Drawing.Color.Transparent
        Me.groupBox1.Controls.Add(Me.txtEmail)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox1.ForeColor = System.Drawing.Color.IndianRed
        Me.groupBox1.Location = New System.Drawing.Point(15, 6)
        Me.groupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.groupBox1.Size = New System.Drawing.Size(567, 158)
        Me.groupBox1.TabIndex = 83
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Create Account :"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(604, 353)
        Me.TabControl1.TabIndex = 85
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.btnSendOtp)
        Me.TabPage1.Controls.Add(Me.groupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(596, 324)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "STEP 1 : SEND OTP"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.panelOtp)
        Me.TabPage2.Controls.Add(Me.groupBox2)
        Me.TabPage2.Controls.Add(Me.textBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(596, 324)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "STEP2 : REGISTER"
        '
        'signupForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 353)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.Name = "signupForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create User Account"
        Me.panelOtp.ResumeLayout(False)
        Me.panelOtp.PerformLayout()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents panelOtp As System.Windows.Forms.Panel
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents txtCode As System.Windows.Forms.TextBox
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents lnkResendOtp As System.Windows.Forms.LinkLabel
    Private WithEvents btnCreateAccount As System.Windows.Forms.Button
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents textBox2 As System.Windows.Forms.TextBox
    Private WithEvents txtEmail As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents lblCode As System.Windows.Forms.Label
    Private WithEvents txtPass2 As System.Windows.Forms.TextBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents txtPass1 As System.Windows.Forms.TextBox
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents txtFullName As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents btnSendOtp As System.Windows.Forms.Button
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
End Class
