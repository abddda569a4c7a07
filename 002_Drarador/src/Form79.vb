' Declares the controls of a Windows Forms window (tool strips, two data grids inside a DotNetBar
' tab control, list views, list boxes, combo boxes, radio buttons and a progress bar) together
' with its SQL Server data-access state. Eight SqlDataAdapter and DataSet pairs, numbered 1 to 5,
' 25, 26 and 100, sit beside matching DataRow, query-string and counter fields, so each numbered
' set keeps its own adapter, results and current row for the life of the form. The constructor
' builds the control tree through InitializeComponent, and Dispose releases the components
' container before handing off to the base form.
Imports System
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is a Friend WithEvents field, so Handles clauses in the class bind to whatever
    ''' instance the field holds, and reassigning a field moves those handlers to the new control;
    ''' each field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Process1 As Process
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents Label7 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents Process2 As Process
    Friend WithEvents Column20 As DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn
    Friend WithEvents Column23 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Column17 As DataGridViewTextBoxColumn
    Friend WithEvents Column19 As DataGridViewTextBoxColumn
    Friend WithEvents Column18 As DataGridViewTextBoxColumn
    Friend WithEvents Column24 As DataGridViewTextBoxColumn
    Friend WithEvents Column25 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Created by its field initializer when the form is constructed, which in Visual Basic runs
    ''' before the constructor body, so it already exists before InitializeComponent builds any
    ''' control.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' The adapters start as Nothing and must be created with a command or query before Fill or
    ''' Update is called on them.
    ''' </summary>
    Dim data_adapter100 As SqlDataAdapter
    Dim data_adapter26 As SqlDataAdapter
    Dim data_adapter25 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    ''' <summary>
    ''' Each DataSet is created once per form and kept, so calling Fill again on the same set adds
    ''' rows to the tables already there, or merges them by primary key where one is defined, unless
    ''' those tables are cleared first.
    ''' </summary>
    Dim data_set100 As New DataSet
    Dim data_set26 As New DataSet
    Dim data_set25 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    ''' <summary>
    ''' One current row per numbered set; each is Nothing until assigned.
    ''' </summary>
    Dim data_row100 As DataRow
    Dim data_row26 As DataRow
    Dim data_row25 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    ''' <summary>
    ''' The As clause covers the whole list, so all eight names are String; the same holds for the
    ''' Integer, String, Decimal and other lists below.
    ''' </summary>
    Dim strSQL100, strSQL25, strSQL26, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    ''' <summary>
    ''' Being class fields rather than locals, these counters, i and it keep their values between
    ''' method calls and are shared by every method that uses them, so a loop on i that calls
    ''' another method which also uses i would see its counter changed.
    ''' </summary>
    Dim kk100, kk26, kk25, kk5, kk4, kk3, kk2, kk1, i As Integer
    Dim it As Integer
    Dim d As String
    Dim nameh, mat, frac, code1, code2, code3, code4 As String
    ''' <summary>
    ''' Decimal keeps exact base-ten values, so sums of these fields avoid binary rounding such as
    ''' 0.1 + 0.2 giving 0.30000000000000004 with Double.
    ''' </summary>
    Dim mmir1, mmir2, mmir3 As Decimal
    Dim chr1 As String
    Dim item As ListViewItem
    ''' <summary>
    ''' Starts at 0, while dgv_r_79 below starts at -1 rather than the Integer default of 0.
    ''' </summary>
    Dim doon As Integer = 0
    Dim dgv_r_79 As Integer = -1
    Dim pic_1, pic_2, pic_3, pic_4, pic_5, pic_6 As Integer
    Dim r_ror1, r_ror2, r_ror3 As String

    ''' <summary>
    ''' Controls are created here, so anything that reads a control field must run after
    ''' InitializeComponent; code placed ahead of it would find every control field Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when disposing the container throws.
        Try
            ' components is only touched when disposing is True, meaning an explicit Dispose call;
            ' on the finalizer path other managed objects may already be finalized. The Nothing
            ' check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on so the base Form releases its window handle and its child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
