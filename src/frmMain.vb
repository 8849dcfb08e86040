Imports System.Management
Imports ImapX
Imports ImapX.Enums

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared As Object, so it can hold a value of any type; a value type stored here is boxed,
    ''' and the field starts as Nothing until assigned.
    ''' </summary>
    Private firstStart As Object

    Private startLoop As Object

    Private pattern As String

    ''' <summary>
    ''' An array field starts as Nothing, so code must assign an array to it before indexing or
    ''' looping over it.
    ''' </summary>
    Private excludeString() As String

    Private selected_Radiobox As String

    ''' <summary>
    ''' Dim at class level makes this field Private, like its neighbours; as a Boolean it starts
    ''' False.
    ''' </summary>
    Dim processStopped As Boolean

	''' <summary>
	''' Starts as Nothing, so a New list must be assigned before Add is called. Each entry is a
	''' String array rather than a single string.
	''' </summary>
	Dim AllEmails As List(Of String())

    ''' <summary>
    ''' Starts as Nothing and refers to a Thread only once one is assigned here.
    ''' </summary>
    Private mainThread As Threading.Thread

    ''' <summary>
    ''' Friend rather than Private, so other types in the same assembly can read or set this flag
    ''' directly; it starts False.
    ''' </summary>
    Friend stopProcess As Boolean

    Private changeLabel As String

    ''' <summary>
    ''' Object-typed like firstStart, so before assignment it holds Nothing rather than a numeric
    ''' zero.
    ''' </summary>
    Private totEmails As Object
    Private unqEmails As Object

    ''' <summary>
    ''' Nothing until an ImapX client instance is created and assigned.
    ''' </summary>
    Private client As ImapX.ImapClient
    Private loginID As String
    Private loginPass As String
    Private frmP As frmProcess
    Private statusProgress As String
    Private strSeen As String
    ''' <summary>
    ''' An Integer field, so it starts at 0 before any code changes it.
    ''' </summary>
    Private msgBodyCounter As Integer
    Private frmLogIn As loginForm
    Private source As String
    Private startApp As Boolean
    Private AllEmailLst As List(Of String)

    ''' <summary>
    ''' Container for designer-created components that the form owns.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause on these controls receive their events, and
    ''' assigning a new control to such a field moves those handlers to the new instance.
    ''' </summary>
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
