Imports System.Management
Imports System.Uri
Imports ImapX
Imports ImapX.Enums

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as Object, so every use is late-bound and a type mismatch shows up only at run time;
    ''' under Option Strict On such uses would not compile.
    ''' </summary>
    Private firstStart As Object

    Private startLoop As Object

    Private pattern As String

    Private excludeString() As String

    Private selected_Radiobox As String

    ''' <summary>
    ''' A class-level Dim is Private, and the flag starts as False.
    ''' </summary>
    Dim processStopped As Boolean

	''' <summary>
	''' Declared without New, so it stays Nothing until some code creates the list.
	''' </summary>
	Dim AllEmails As List(Of String())

    Private mainThread As Threading.Thread

    ''' <summary>
    ''' Friend, so other types in the same assembly can read or set it, not just this form.
    ''' </summary>
    Friend stopProcess As Boolean

    Private changeLabel As String

    ''' <summary>
    ''' Also Object-typed, so any arithmetic on these counts is resolved at run time rather than
    ''' checked by the compiler.
    ''' </summary>
    Private totEmails As Object
    Private unqEmails As Object

    Private client As ImapX.ImapClient
    Private loginID As String
    Private loginPass As String
    Private frmP As frmProcess
    Private statusProgress As String
    Private strSeen As String
    ''' <summary>
    ''' Starts at zero, since the field has no initializer.
    ''' </summary>
    Private msgBodyCounter As Integer
    Private frmLogIn As loginForm
    Private source As String
    ''' <summary>
    ''' Starts as False until set.
    ''' </summary>
    Private startApp As Boolean
    ''' <summary>
    ''' Also declared without New, so it is Nothing until assigned.
    ''' </summary>
    Private AllEmailLst As List(Of String)

    ''' <summary>
    ''' Container for designer-created components that the form owns.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HowToUseGmailAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuActivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents txtLogin As System.Windows.Forms.ComboBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents btnGetFolders As System.Windows.Forms.Button

    ''' <summary>
    ''' Declared without a namespace, unlike its neighbours, so it depends on the project's
    ''' namespace imports to resolve.
    ''' </summary>
    Friend WithEvents chkSaveLogin As CheckBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkAllSeen As CheckBox
    Friend WithEvents chkSeen As CheckBox
    Friend WithEvents chkUnseen As CheckBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optFull As System.Windows.Forms.RadioButton
    Friend WithEvents optTiny As System.Windows.Forms.RadioButton
    Friend WithEvents optHeader As System.Windows.Forms.RadioButton
    Friend WithEvents optMinimal As System.Windows.Forms.RadioButton
    Friend WithEvents optBasic As System.Windows.Forms.RadioButton
    Friend WithEvents UserDashboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
