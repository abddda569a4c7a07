' Declares Form148, a Windows Forms window. Its controls are Friend WithEvents fields: three tab
' pages, two tool strips, text boxes, combo boxes, list boxes, three grids with their text
' columns, a list view, a progress bar and a picture box. Below them come class-level ADO.NET
' objects (SqlDataAdapter and DataRow) and many Integer, String and Decimal scratch fields. No
' method body appears here, so each field starts at its type's default: Nothing for objects and
' strings, zero for numbers. The only callable member is the user32 ActivateKeyboardLayout
' declaration, which switches the input keyboard layout.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes each field a property, so assigning a new control instance moves any
    ''' Handles-clause handlers onto it. Friend lets any code in the same assembly reach these
    ''' controls. Only TabPage1, TabPage3 and TabPage4 are declared. A page shows as a tab only once
    ''' it is in TabControl1.TabPages, and its position in that collection, not the number in its
    ''' name, sets the tab order.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    ''' <summary>
    ''' ToolStrip2's items follow: one label, a text box, buttons 6 to 9 and labels 2 to 5. An item
    ''' is drawn only after it is added to the strip's Items collection. ToolStripTextBox1 exposes
    ''' the typed text through its Text property.
    ''' </summary>
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' ToolStrip1's buttons 1 to 5 are separate ToolStripButton objects, so each raises its own
    ''' Click event.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' When no entry is chosen, a ComboBox reports SelectedIndex -1 and SelectedItem Nothing. With
    ''' DropDownStyle set to DropDownList, Text can only hold one of the items.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting DateTimePicker1.Value outside MinDate to MaxDate throws ArgumentOutOfRangeException,
    ''' so dates from data must be in that range.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' ProgressBar1.Value must stay between Minimum and Maximum. With the defaults 0 and 100,
    ''' setting 101 throws ArgumentOutOfRangeException instead of clamping.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ListBox with nothing selected gives SelectedIndex -1. Reading Items(0) on an empty list
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ListBox11 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' The fields that follow come in groups of two buttons, a text box and a list box: Button9,
    ''' Button10, TextBox7 and ListBox6, then Button5, Button6, TextBox5 and ListBox4, then Button7,
    ''' Button8, TextBox6 and ListBox5.
    ''' </summary>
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
    ''' <summary>
    ''' DomainUpDown1 steps through its Items collection. Unless ReadOnly is set, the user can also
    ''' type text that matches no item.
    ''' </summary>
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' When AllowUserToAddRows is true, a DataGridView's Rows.Count includes the blank new row. A
    ''' grid showing 3 data rows reports 4, and that last row's cells hold no values.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    ''' <summary>
    ''' ListView1's eight ColumnHeader fields show only in Details view. Each ListViewItem's first
    ''' text goes under the first header, and its SubItems fill the rest by index.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DataGridView3 and DataGridView4 follow the same row-count rule as DataGridView1.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' One DataGridViewTextBoxColumn object can belong to only one grid at a time. Adding a column
    ''' that is already in another grid throws InvalidOperationException, so each grid needs its own
    ''' column instances.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The Column and DataGridViewTextBoxColumn numbers do not show which grid a column belongs to.
    ''' Columns 20 to 24 and 30 to 36 are distinct objects from the numbered
    ''' DataGridViewTextBoxColumn fields.
    ''' </summary>
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' At class level Dim means Private, and one As clause gives every listed name the same type.
    ''' So each of these SqlDataAdapter fields starts as Nothing. SqlDataAdapter.Fill opens a closed
    ''' connection itself and closes it again afterwards.
    ''' </summary>
    Dim data_adapter37, data_adapter23, data_adapter101, data_adapter100, data_adapter89, data_adapter36, data_adapter35, data_adapter34, data_adapter33, data_adapter32, data_adapter31, data_adapter30, data_adapter22, data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15, data_adapter14, data_adapter13, data_adapter12, data_adapter11, data_adapter10, data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter4, data_adapter3, data_adapter, data_adapter5 As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Each DataRow belongs to the DataTable that created it. A row from one table can only go into
    ''' another through ImportRow or by copying its values.
    ''' </summary>
    Dim data_row37, data_row10, data_row101, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row22, data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13, data_row9, data_row8, data_row7, data_row6, data_row4, data_row3, data_row, data_row5 As DataRow
    ''' <summary>
    ''' Each of these Integer fields starts at 0. With Visual Basic's default overflow checking,
    ''' arithmetic past 2,147,483,647 throws OverflowException instead of wrapping.
    ''' </summary>
    Dim kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk6, kk10, kk4, kk5, k3 As Integer
    ''' <summary>
    ''' These query strings start as Nothing. The = operator treats Nothing as equal to an empty
    ''' string, but calling a member such as Length on Nothing throws NullReferenceException.
    ''' </summary>
    Dim query101, query35, query34, query31, query22, query21, query20, query19, query17, query13, query9, query8, query6, query4, query3 As String
    ''' <summary>
    ''' Each strSQL field also starts as Nothing, and the same comparison rule applies. VB names
    ''' ignore case, so strsql16 and strSQL16 could not both be declared here.
    ''' </summary>
    Dim strSQL37, strSQL23, strSQL20, strSQL100, strSQL89, strSQL36, strSQL32, strSQL30, strSQL19, strSQL18, strSQL17, strsql16, strSQL6, strsql15, strsql14, strsql11, strSQL10, strSQL, strSQL2, strSQL3, strSQL5, strSQL1, strSQL13 As String
    ''' <summary>
    ''' Explicit Private gives data_adapter2 and data_row2 the same access that Dim gives the other
    ''' adapter and row fields.
    ''' </summary>
    Private data_adapter2 As SqlClient.SqlDataAdapter
    Private data_row2 As DataRow
    ''' <summary>
    ''' Each field here is an Integer shared by every method of this form instance, so a value one
    ''' method leaves behind is what the next one reads.
    ''' </summary>
    Dim kk2, new_number, now_number_bill, base, bshow2, bshow1, icr, ron, zx, lap1, cr12, cr13, x2, cr14 As Integer
    ''' <summary>
    ''' These String fields start as Nothing, like the query strings above.
    ''' </summary>
    Dim k_name1, k_name2, dd, name2, tre, namem, klfa1, dates, opp, rd, nd, unit, f_name, str22 As String
    Dim i, cr11, shr1, bisee, ir, x1, uu3, uu4, x, y, countrow, it, glbo, bshow, lastID, uu, mow_data1_row, li1, halh, uu2 As Integer
    ''' <summary>
    ''' Decimal keeps base-10 values exactly, so 0.1D + 0.2D gives exactly 0.3D where Double would
    ''' not. Each field starts at 0D.
    ''' </summary>
    Dim mmedd, totd2, totd22, klfa, qqq, tot1, d_price, cost, totvw, totv, tot4 As Decimal
    Dim nnu, nna, mmu, cvx5 As String

    ''' <summary>
    ''' Declare statements are implicitly Shared, so this can be called as
    ''' Form148.ActivateKeyboardLayout without an instance. The function returns the previous layout
    ''' handle, or IntPtr.Zero on failure. Auto affects only string marshaling, and this signature
    ''' passes no strings.
    ''' </summary>
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr

End Class
