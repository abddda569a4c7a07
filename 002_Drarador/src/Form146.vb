' Declares the state and controls of a Windows Forms form that works with SQL Server data through
' ADO.NET. The fields come in numbered sets: SqlDataAdapter, DataSet and DataRow holders, integer
' counters, and SQL or text strings. Designer-declared controls cover two tool strips, a data grid
' with text columns, combo boxes, text boxes, date pickers, a group box with buttons, and many
' labels. The constructor builds the controls through InitializeComponent. Dispose releases the
' designer's component container before handing off to the base Form.
Imports System
Imports System.Data.OleDb
Imports System.Data
Imports System.Drawing.Printing
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form146
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created by its field initializer, so it exists before the constructor body and
    ''' InitializeComponent run.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' None of these adapters is created here, so each stays Nothing until code assigns one. Using
    ''' an adapter before that raises a NullReferenceException.
    ''' </summary>
    Private data_adapter37, data_adapter23, data_adapter101, data_adapter100, data_adapter89, data_adapter36, data_adapter35, data_adapter34, data_adapter33, data_adapter32, data_adapter31, data_adapter30 As SqlDataAdapter, data_adapter22, data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15 As SqlDataAdapter, data_adapter14, data_adapter13, data_adapter12, data_adapter11, data_adapter10, data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter4, data_adapter3, data_adapter As SqlDataAdapter
    ''' <summary>
    ''' Unlike the adapters and rows, every DataSet here is created with New. Each starts as an
    ''' empty, non-Nothing set with no tables, so code must check its Tables collection rather than
    ''' test for Nothing.
    ''' </summary>
    Private data_set37 As New DataSet, data_set23 As New DataSet, data_set101 As New DataSet, data_set100 As New DataSet, data_set89 As New DataSet, data_set36 As New DataSet, data_set35 As New DataSet, data_set34 As New DataSet, data_set33 As New DataSet, data_set31 As New DataSet, data_set32 As New DataSet, data_set30 As New DataSet, data_set22 As New DataSet, data_set21 As New DataSet, data_set20 As New DataSet, data_set19 As New DataSet, data_set18 As New DataSet, data_set17 As New DataSet, data_set16 As New DataSet, data_set15 As New DataSet, data_set14 As New DataSet, data_set13 As New DataSet, data_set12 As New DataSet, data_set11 As New DataSet, data_set10 As New DataSet, data_set9 As New DataSet, data_set8 As New DataSet, data_set7 As New DataSet, data_set6 As New DataSet, data_set4 As New DataSet, data_set3 As New DataSet, data_set As New DataSet
    ''' <summary>
    ''' These DataRow fields hold no row until assigned and start as Nothing.
    ''' </summary>
    Private data_row37, data_row10, data_row101, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row22 As DataRow, data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13, data_row9, data_row8, data_row7, data_row6, data_row4, data_row3, data_row As DataRow
    ''' <summary>
    ''' These Integer fields start at the Integer default of 0. The list includes k3 next to the
    ''' kk-prefixed names.
    ''' </summary>
    Private kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk4, k3 As Integer
    ''' <summary>
    ''' These String fields start as Nothing, not as empty strings. Concatenating one into a query
    ''' yields no text, but calling a String method on it throws.
    ''' </summary>
    Private query101, query35, query34, query31, query22, query21, query20, query19, query17, query13, query9, query8, query6, query4, query3, strSQL37, strSQL23, strSQL20, strSQL100, strSQL89, strSQL36, strSQL32, strSQL30, strSQL19, strSQL18, strSQL17, strsql16, strsql15, strsql14, strsql11, strSQL10, strSQL, strSQL2, dd1, dd2, selp11, nnu, r1_n1, r1_n2 As String
    ''' <summary>
    ''' ro and cr11 start at -1 rather than 0, a value no zero-based index can take.
    ''' </summary>
    Private ro As Integer = -1, cr11 As Integer = -1
    ''' <summary>
    ''' Nothing until assigned, like the other String fields.
    ''' </summary>
    Private inv_id As String
    ''' <summary>
    ''' Starts at 0, the Integer default.
    ''' </summary>
    Private id_bill As Integer

    ''' <summary>
    ''' InitializeComponent has to run before any code reads the control fields below, because until
    ''' it runs they are all Nothing. Field initializers such as mnuColoring and the DataSets have
    ''' already run by the time this body starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws.
        ' That way the form's own handle and child controls are still released.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched, so the container is skipped. components stays Nothing
            ' when the designer registered nothing in it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in every case and passes the same flag on, so the base Form releases its window
            ' and controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses. Assigning a new
    ''' object to such a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' The grid's column fields are declared in two groups, DataGridViewTextBoxColumn1 to 10 and
    ''' Column1 to Column15, with some numbers absent from the second group.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox19 is declared among labels while the other combo boxes are numbered 1 to 4. The
    ''' numbers do not follow the order of declaration.
    ''' </summary>
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker2 is declared before DateTimePicker1. Declaration order here does not set tab
    ''' order or layout.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' These columns, like every control field here, start as Nothing until InitializeComponent
    ''' runs.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' Column15 sits between Column2 and Column3 in declaration order. Display order is set by the
    ''' grid's column collection and DisplayIndex, not by this list.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A combo box hosted in a tool strip. Its items and text are reached through the
    ''' ToolStripComboBox wrapper.
    ''' </summary>
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' A group box holding controls such as Button51 and Button52. Its child controls move and hide
    ''' with it.
    ''' </summary>
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    ''' <summary>
    ''' The last of the designer-declared labels. The label numbers are not sequential, so a number
    ''' says nothing about position on the form.
    ''' </summary>
    Friend WithEvents Label191 As System.Windows.Forms.Label
End Class
