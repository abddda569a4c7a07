' Declares the controls and the per-instance state of a Windows Forms form: a toolbar, seven tab
' pages, combo boxes, a list view, many text boxes with their labels, radio buttons, picture
' boxes, a file dialog, a tooltip and a status strip, plus SQL Server data-access fields, counters
' and strings. Every control field is WithEvents, so handler methods in the class attach to their
' events through Handles clauses instead of explicit AddHandler calls. The data fields start as
' Nothing or zero when the form is constructed and keep their values for the life of that form
' instance.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports JbsaPrintDataGridView
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports QRCoder

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form87
    Inherits System.Windows.Forms.Form

    'Windows Form Designer üçün Lazmdr
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, and WithEvents means
    ''' that assigning a new control to one of these fields detaches the Handles-bound handlers from
    ''' the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ListView1 has two column headers declared, and they are only visible when the list view is
    ''' in Details view.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The order in which the seven tabs appear is set by their position in TabControl1.TabPages,
    ''' not by the numbers in the field names.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The order of these declarations does not set where the picture boxes are drawn or stacked;
    ''' that comes from the order they are added to their parent's Controls collection.
    ''' </summary>
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons exclude each other only within the same parent container, so which panel each
    ''' one sits in decides which choices switch the others off.
    ''' </summary>
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton31 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton32 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user picks a file, so FileName should be
    ''' read only after that check.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip component serves all controls; each control's hint text is set by calling
    ''' SetToolTip on this single instance.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents RadioButton42 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton41 As System.Windows.Forms.RadioButton
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim is private to the form; oCmd is Nothing until it is assigned, so any use
    ''' must come after it is created.
    ''' </summary>
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' The adapter, row, counter and SQL-text fields come in numbered sets of five and are Public,
    ''' so any code holding a reference to this form can read or overwrite them; each starts as
    ''' Nothing, or 0 for the Integer counters.
    ''' </summary>
    Public data_adapter1 As SqlDataAdapter
    Public data_adapter2 As SqlDataAdapter
    Public data_adapter3 As SqlDataAdapter
    Public data_adapter4 As SqlDataAdapter
    Public data_adapter5 As SqlDataAdapter
    ''' <summary>
    ''' A DataRow is a reference into its DataTable, so edits made through one of these fields
    ''' change that table's contents, not a separate copy.
    ''' </summary>
    Public data_row1 As DataRow
    Public data_row2 As DataRow
    Public data_row3 As DataRow
    Public data_row4 As DataRow
    Public data_row5 As DataRow
    Public kk1 As Integer
    Public kk2 As Integer
    Public kk3 As Integer
    Public kk4 As Integer
    Public kk5 As Integer
    Public strSQL1 As String
    Public strSQL2 As String
    Public strSQL3 As String
    Public strSQL4 As String
    Public strSQL5 As String

    ''' <summary>
    ''' These strings are Nothing until set; VB's &amp; operator treats Nothing as an empty string,
    ''' but calling a String method on one before it is assigned throws NullReferenceException.
    ''' </summary>
    Private nnb As String
    Private snnb As String
    ''' <summary>
    ''' All rr fields are private Integers that start at 0 for each new form instance and are not
    ''' shared between instances.
    ''' </summary>
    Private rr60 As Integer
    Private rr58 As Integer

    Private rr8 As Integer
    Private rr1 As Integer
    Private rr3 As Integer
    Private rr5 As Integer
    Private rr9 As Integer
    Private rr11 As Integer
    Private rr13 As Integer
    Private rr15 As Integer
    Private rr31 As Integer
    Private rr29 As Integer
    Private rr27 As Integer
    Private rr25 As Integer
    Private rr23 As Integer
    Private rr21 As Integer
    Private rr19 As Integer
    Private rr17 As Integer
    Private rr39 As Integer
    Private rr37 As Integer
    Private rr35 As Integer
    Private rr33 As Integer
    ''' <summary>
    ''' Decimal holds base-10 values exactly, so 0.1 + 0.2 equals 0.3 here, unlike Double; a result
    ''' beyond its range throws OverflowException instead of becoming infinity.
    ''' </summary>
    Private m22 As Decimal
    ''' <summary>
    ''' The picok strings, like nnc and pdk, are private and Nothing until assigned, so comparisons
    ''' against them with = treat that starting state as an empty string.
    ''' </summary>
    Private picok As String
    Private nnc As String
    Private pdk As String
    Private picok1 As String
    Private picok2 As String
    Private picok3 As String
    Private picok4 As String
    Private picok5 As String
    Private picok6 As String
    Private picok7 As String
    Private picok8 As String
    ''' <summary>
    ''' With VB's default overflow checking, arithmetic on udo and udo1 throws OverflowException
    ''' once a result passes 2,147,483,647.
    ''' </summary>
    Private udo As Integer
    Private udo1 As Integer

End Class
