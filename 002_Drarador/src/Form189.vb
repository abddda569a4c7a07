' A Windows Forms window that declares its controls and a block of form-level state: seven
' parallel groups of SqlDataAdapter, DataSet, DataRow, SQL text and Integer counter, and several
' Decimal totals and public item strings. Because these are class fields rather than locals, their
' values persist between event handlers for the form's lifetime. The imports bring in SQL Server
' client types and Crystal Reports engine types, and let System.Drawing.Color members be named
' without qualification. The constructor builds the controls through InitializeComponent, and
' Dispose releases the designer's component container before disposing the base form.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Color
Imports Drarador.loading_win
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form189
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the component
        ' container throws, so the window handle and child controls are released either way.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched. AndAlso short-circuits, so a components field that was
            ' never assigned is never dereferenced.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Form.Dispose also disposes every control in the form's Controls collection, so child
            ' controls need no separate cleanup here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls. WithEvents lets methods
    ''' attach to their events through Handles clauses, and assigning a new instance to a field
    ''' moves those handlers to it. Each field is Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label10 As Label
    ''' <summary>
    ''' The DataGridViewTextBoxColumn fields here and the Column fields further down all start as
    ''' Nothing and only become usable columns once they are created and added to a grid.
    ''' </summary>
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
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents DataGridViewTextBoxColumn24 As DataGridViewTextBoxColumn
    Friend WithEvents Label39 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column19 As DataGridViewTextBoxColumn
    Friend WithEvents Column20 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column18 As DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column17 As DataGridViewTextBoxColumn
    Friend WithEvents Column23 As DataGridViewTextBoxColumn
    Friend WithEvents Column24 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The context menu only appears on a control after it is assigned to that control's
    ''' ContextMenuStrip property.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem

    ''' <summary>
    ''' These adapters are declared without New, so each stays Nothing until code assigns it.
    ''' Calling Fill or Update before that raises a NullReferenceException.
    ''' </summary>
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    ''' <summary>
    ''' Unlike the adapters, each DataSet is created with the form. Fill adds rows to an existing
    ''' table of the same name, so filling the same set again accumulates rows unless the table is
    ''' cleared first.
    ''' </summary>
    Dim data_set7 As DataSet = New DataSet
    Dim data_set6 As DataSet = New DataSet
    Dim data_set5 As DataSet = New DataSet
    Dim data_set4 As DataSet = New DataSet
    Dim data_set3 As DataSet = New DataSet
    Dim data_set2 As DataSet = New DataSet
    Dim data_set1 As DataSet = New DataSet
    ''' <summary>
    ''' The row fields start as Nothing and keep whatever row was last assigned, even after the
    ''' owning table is cleared.
    ''' </summary>
    Dim data_row As DataRow
    Dim data_row7 As DataRow
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL7 As String
    Dim strSQL6 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Integer fields start at 0. Each keeps its value across calls until it is reset explicitly.
    ''' </summary>
    Dim kk7 As Integer
    Dim kk6 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' The start and end values are held as text rather than Date. Any ordering or comparison on
    ''' them follows the string format written into them, not calendar order.
    ''' </summary>
    Dim strtdate As String
    Dim enddate As String
    ''' <summary>
    ''' One coloring object is created per form instance and lives as long as the form.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim drg11 As Integer
    Dim cr11 As Integer
    Dim mhm As String
    Dim mhm1 As String
    Dim kindd1 As String
    ''' <summary>
    ''' These public strings can be read and written by any code holding a reference to the form.
    ''' They start as Nothing.
    ''' </summary>
    Public itme_dete As String
    Public itme_code As String
    Public itme_name As String

    ''' <summary>
    ''' Decimal uses exact base-10 arithmetic, so adding values with two decimal places, such as
    ''' 0.10 + 0.20, gives exactly 0.30 with no binary rounding error. All three totals start at 0.
    ''' </summary>
    Dim tot_b As Decimal
    Dim tot_h As Decimal
    Dim tot_t As Decimal

    ''' <summary>
    ''' The three VAT fields start at 0D and hold whatever is last assigned. Nothing resets them
    ''' automatically between calculations.
    ''' </summary>
    Dim VAT1 As Decimal
    Dim rVAT1 As Decimal
    Dim VAT2 As Decimal

    ''' <summary>
    ''' This second set of Decimal totals also starts at 0. Running sums built with += carry over
    ''' from one calculation to the next unless they are zeroed before each one.
    ''' </summary>
    Dim rtot_b As Decimal
    Dim rtot_h As Decimal
    Dim rtot_t As Decimal
    Dim rtot_p As Decimal
    Dim rtot_d As Decimal

    ''' <summary>
    ''' A single ListViewItem reference shared across methods. After it is added to a ListView,
    ''' assigning a new item to this field does not remove or change the one already added.
    ''' </summary>
    Dim item As ListViewItem
    Dim i_n1 As String

    Dim mtgg As String

    ''' <summary>
    ''' InitializeComponent has to run before anything touches a control field. Until it runs, every
    ''' WithEvents field is still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
