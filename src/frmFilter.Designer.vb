<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilter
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.label1 = New System.Windows.Forms.Label()
        Me.txtContains = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.txtNotContains = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.chkEndsWith = New System.Windows.Forms.CheckBox()
        Me.txtEndsWith = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.txtNotEndsWith = New System.Windows.Forms.TextBox()
        Me.btnEndsWith = New System.Windows.Forms.Button()
        Me.btnRemoveFilter = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(12, 12)
        Me.label1.Name = "label1"
        Me.label1.Text = "Emails containing :"
        '
        'txtContains
        '
        Me.txtContains.Location = New System.Drawing.Point(12, 32)
        Me.txtContains.Multiline = True
        Me.txtContains.Name = "txtContains"
        Me.txtContains.Size = New System.Drawing.Size(200, 60)
        Me.txtContains.TabIndex = 0
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(230, 12)
        Me.label2.Name = "label2"
        Me.label2.Text = "Emails not containing :"
        '
        'txtNotContains
        '
        Me.txtNotContains.Location = New System.Drawing.Point(230, 32)
        Me.txtNotContains.Multiline = True
        Me.txtNotContains.Name = "txtNotContains"
        Me.txtNotContains.Size = New System.Drawing.Size(200, 60)
        Me.txtNotContains.TabIndex = 1
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(330, 100)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(100, 28)
        Me.btnFilter.TabIndex = 2
        Me.btnFilter.Text = "Filter"
        '
        'chkEndsWith
        '
        Me.chkEndsWith.AutoSize = True
        Me.chkEndsWith.Location = New System.Drawing.Point(12, 142)
        Me.chkEndsWith.Name = "chkEndsWith"
        Me.chkEndsWith.TabIndex = 3
        Me.chkEndsWith.Text = "Emails ending with :"
        '
        'txtEndsWith
        '
        Me.txtEndsWith.Location = New System.Drawing.Point(12, 166)
        Me.txtEndsWith.Multiline = True
        Me.txtEndsWith.Name = "txtEndsWith"
        Me.txtEndsWith.Size = New System.Drawing.Size(200, 60)
        Me.txtEndsWith.TabIndex = 4
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(230, 145)
        Me.label3.Name = "label3"
        Me.label3.Text = "Emails not ending with :"
        '
        'txtNotEndsWith
        '
        Me.txtNotEndsWith.Location = New System.Drawing.Point(230, 166)
        Me.txtNotEndsWith.Multiline = True
        Me.txtNotEndsWith.Name = "txtNotEndsWith"
        Me.txtNotEndsWith.Size = New System.Drawing.Size(200, 60)
        Me.txtNotEndsWith.TabIndex = 5
        '
        'btnEndsWith
        '
        Me.btnEndsWith.Location = New System.Drawing.Point(330, 234)
        Me.btnEndsWith.Name = "btnEndsWith"
        Me.btnEndsWith.Size = New System.Drawing.Size(100, 28)
        Me.btnEndsWith.TabIndex = 6
        Me.btnEndsWith.Text = "Filter"
        '
        'btnRemoveFilter
        '
        Me.btnRemoveFilter.Location = New System.Drawing.Point(12, 280)
        Me.btnRemoveFilter.Name = "btnRemoveFilter"
        Me.btnRemoveFilter.Size = New System.Drawing.Size(120, 28)
        Me.btnRemoveFilter.TabIndex = 7
        Me.btnRemoveFilter.Text = "Remove Filter"
        '
        'frmFilter
        '
        Me.ClientSize = New System.Drawing.Size(444, 320)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.txtContains)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.txtNotContains)
        Me.Controls.Add(Me.btnFilter)
        Me.Controls.Add(Me.chkEndsWith)
        Me.Controls.Add(Me.txtEndsWith)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.txtNotEndsWith)
        Me.Controls.Add(Me.btnEndsWith)
        Me.Controls.Add(Me.btnRemoveFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFilter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filter Emails"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents txtContains As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents txtNotContains As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents chkEndsWith As System.Windows.Forms.CheckBox
    Friend WithEvents txtEndsWith As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents txtNotEndsWith As System.Windows.Forms.TextBox
    Friend WithEvents btnEndsWith As System.Windows.Forms.Button
    Friend WithEvents btnRemoveFilter As System.Windows.Forms.Button
End Class
