' Declares the state of a Windows Forms form: its controls, a set of SQL data-access fields,
' scratch fields, and one Win32 keyboard-layout import. The fields are form-level, so values
' written by one event handler are still there for the next one. Until something assigns them,
' Integer and Decimal fields start at zero and String, DataRow and adapter fields start as
' Nothing.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    'Требуется для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers be wired with Handles clauses. Assigning a new control to one of
    ''' these fields moves those handlers to the new control and unhooks them from the old one.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are plain DataGridView controls. Whatever rows they show must be set up by code that
    ''' binds or fills them.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    ''' <summary>
    ''' The seven ColumnHeader fields that follow only appear as ListView columns once they are
    ''' added to ListView1's Columns collection. Their text is shown only in Details view.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These are text columns for one of the grids. Each column exists as a field so code can reach
    ''' it by name instead of by index.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' SqlDataAdapter runs a SELECT to Fill a DataTable or DataSet. It can also push changed rows
    ''' back through Update. The numeric suffixes here pair each adapter with the data_rowN, strSQLN
    ''' and kkN fields that share the same number.
    ''' </summary>
    Dim data_adapter13 As SqlDataAdapter
    Dim data_adapter15 As SqlDataAdapter
    Dim data_adapter10 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter11 As SqlDataAdapter
    Dim data_adapter12 As SqlDataAdapter
    Dim data_adapter17 As SqlDataAdapter
    Dim data_adapter101 As SqlDataAdapter
    Dim data_adapter102 As SqlDataAdapter
    Dim data_adapter103 As SqlDataAdapter
    Dim data_adapter104 As SqlDataAdapter
    ''' <summary>
    ''' DataRow fields hold one row at a time. A row kept here still belongs to the table it came
    ''' from, so it goes stale if that table is refilled.
    ''' </summary>
    Dim data_row13 As DataRow
    Dim data_row15 As DataRow
    Dim data_row10 As DataRow
    Dim data_row1 As DataRow
    Dim data_row2 As DataRow
    Dim data_row4 As DataRow
    Dim data_row5 As DataRow
    Dim data_row11 As DataRow
    Dim data_row12 As DataRow
    Dim data_row17 As DataRow
    Dim data_row101 As DataRow
    Dim data_row102 As DataRow
    Dim data_row103 As DataRow
    Dim data_row104 As DataRow
    ''' <summary>
    ''' data_row has no numeric suffix, so it is not tied to any adapter group above.
    ''' </summary>
    Dim data_row As DataRow
    ''' <summary>
    ''' Query text is stored per group as a plain string. Any value joined into it becomes part of
    ''' the SQL statement itself.
    ''' </summary>
    Dim strSQL13 As String
    Dim strSQL15 As String
    Dim strSQL10 As String
    Dim strSQL1 As String
    Dim strSQL2 As String
    Dim strSQL3 As String
    Dim strSQL4 As String
    Dim strSQL5 As String
    Dim strSQL11 As String
    Dim strSQL12 As String
    Dim strSQL17 As String
    Dim strSQL101 As String
    Dim strSQL102 As String
    Dim strSQL103 As String
    Dim strSQL104 As String
    ''' <summary>
    ''' Integer counters share the suffix of their adapter group. As instance fields they keep their
    ''' last value between handler calls, so a loop that reuses one must reset it first.
    ''' </summary>
    Dim kk13 As Integer
    Dim kk15 As Integer
    Dim kk10 As Integer
    Dim kk1 As Integer
    Dim kk2 As Integer
    Dim kk4 As Integer
    Dim kk5 As Integer
    Dim kk11 As Integer
    Dim kk12 As Integer
    Dim kk17 As Integer
    Dim kk101 As Integer
    Dim kk102 As Integer
    Dim kk103 As Integer
    Dim kk104 As Integer

    ''' <summary>
    ''' Group 20 follows the same adapter, row, counter and query-string pattern as the groups
    ''' above, but is declared on its own.
    ''' </summary>
    Dim data_adapter20 As SqlDataAdapter
    Dim data_row20 As DataRow
    Dim kk20 As Integer
    Dim strSQL20 As String

    ''' <summary>
    ''' General scratch state shared by the form's code. Any method that reads one of these fields
    ''' sees whatever the last writer left in it.
    ''' </summary>
    Dim new_number As Integer
    Dim now_number_bill As Integer
    Dim base As Integer
    Dim bshow2 As Integer
    Dim bshow1 As Integer
    Dim icr As Integer
    Dim ron As Integer
    Dim zx As Integer
    Dim lap1 As Integer
    Dim cr12 As Integer
    Dim cr13 As Integer
    Dim x2 As Integer
    Dim cr14 As Integer
    Dim k_name1 As String
    Dim k_name2 As String
    Dim dd As String
    Dim name2 As String
    Dim tre As String
    Dim namem As String
    Dim klfa1 As String
    Dim dates As String
    Dim opp As String
    Dim rd As String
    Dim nd As String
    Dim unit As String
    Dim f_name As String
    Dim str22 As String
    Dim i As Integer
    Dim cr11 As Integer
    Dim shr1 As Integer
    Dim bisee As Integer
    Dim ir As Integer
    Dim x1 As Integer
    Dim uu3 As Integer
    Dim uu4 As Integer
    Dim x As Integer
    Dim y As Integer
    Dim countrow As Integer
    Dim it As Integer
    Dim glbo As Integer
    Dim bshow As Integer
    Dim lastID As Integer
    Dim uu As Integer
    Dim mow_data1_row As Integer
    Dim li1 As Integer
    Dim halh As Integer
    Dim uu2 As Integer
    ''' <summary>
    ''' Decimal holds fractional values in base ten without binary rounding. For example, 0.1 + 0.2
    ''' is exactly 0.3 here, where Double would give 0.30000000000000004.
    ''' </summary>
    Dim mmedd As Decimal
    Dim totd2 As Decimal
    Dim totd22 As Decimal
    Dim klfa As Decimal
    Dim qqq As Decimal
    Dim tot1 As Decimal
    Dim d_price As Decimal
    Dim cost As Decimal
    Dim totvw As Decimal
    Dim totv As Decimal
    Dim tot4 As Decimal
    Dim d_mklfa As String
    Dim c_mklfa As String
    Dim chh3 As Integer
    Dim serch_name1 As String
    ''' <summary>
    ''' i_name and i_kode are, with ActivateKeyboardLayout, the only Public members here. Other
    ''' classes can read or set them on a Form74 instance.
    ''' </summary>
    Public i_name As String
    Public i_kode As String
    Dim old_unit_74 As String
    Dim new_unit_74 As String
    Dim wer_hous As Decimal
    Dim invoice_id As String
    Dim wer_levl As String

    Dim efmg1 As Decimal

    ''' <summary>
    ''' Imports the user32 ActivateKeyboardLayout function, which switches the thread's input
    ''' language to the layout handle HKL. It returns the previous layout handle, or zero on
    ''' failure. Declare statements are implicitly Shared, so this can be called without a form
    ''' instance, and Auto picks the ANSI or Unicode form by platform.
    ''' </summary>
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr

End Class
