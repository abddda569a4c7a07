' Declares the controls and form-level state of the Form123 window, in one part of a partial class
' marked as generated by the Windows Forms designer. The Imports apply only to this source file,
' so other parts of Form123 need their own. Each control field is Friend WithEvents, so handlers
' in the class attach to its events through Handles clauses, and any code in the same assembly can
' reach it. The Dim fields are private to Form123 but shared by every member of the class across
' all its partial parts, so whatever one method leaves in them is what the next one reads. Until
' something assigns them, all fields hold their type defaults: Nothing for strings, adapters, rows
' and tree nodes, and zero for numbers.
Imports JbsaPrintDataGridView
Imports System.Data
Imports System.Data.Sql
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents ties handlers to the field rather than to one object, so assigning a new control
    ''' to any of these fields moves every Handles-bound handler onto the new instance and detaches
    ''' them from the old one.
    ''' </summary>
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' GroupPanel comes from the DotNetBar control library rather than System.Windows.Forms, so
    ''' that library must be referenced for this part of the class to compile.
    ''' </summary>
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents DateTimePicker6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    ''' <summary>
    ''' The seven DataGridViewTextBoxColumn fields that follow are declared separately from the
    ''' grid, and a column shows in a grid only once it has been added to that grid's Columns
    ''' collection.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' A Process held as a WithEvents field can raise Exited to a Handles-bound handler, but the
    ''' Process class raises that event only when EnableRaisingEvents is True.
    ''' </summary>
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip component serves any number of controls, each given its text through SetToolTip,
    ''' so this single field can supply the tips for the whole form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox9 As System.Windows.Forms.ListBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons exclude each other only within the same parent container, so the panel or
    ''' group box that RadioButton7, RadioButton8 and RadioButton9 sit in decides which of them
    ''' clear each other when one is checked.
    ''' </summary>
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox10 As System.Windows.Forms.ListBox
    Friend WithEvents Label152 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim string starts as Nothing, so calling a String method on it throws
    ''' NullReferenceException until some member assigns it.
    ''' </summary>
    Dim naem62_3 As String

    ''' <summary>
    ''' In VB.NET every name before a single As clause gets that type, so all eight names here are
    ''' SqlDataAdapter. All of them start as Nothing until assigned.
    ''' </summary>
    Dim data_adapter14, data_adapter33, data_adapter, data_adapter2, data_adapter4, data_adapter5, data_adapter6, data_adapter7 As SqlDataAdapter
    Dim data_adapter8, data_adapter9, data_adapter10, data_adapter11, data_adapter12, data_adapter13 As SqlDataAdapter
    Dim data_adapter15, data_adapter16, data_adapter17, data_adapter18 As SqlDataAdapter


    ''' <summary>
    ''' These DataRow fields hold references to rows, not copies. Each is Nothing until assigned,
    ''' and reading a column through one before then throws NullReferenceException.
    ''' </summary>
    Dim data_row14, data_row33, data_row, data_row2, data_row4, data_row5, data_row6, data_row7 As DataRow
    Dim data_row8, data_row9, data_row10, data_row11, data_row12, data_row15, data_row13 As DataRow
    Dim data_row16, data_row17, data_row18 As DataRow
    ''' <summary>
    ''' These query strings are form-level, so a text built by one method stays in place for any
    ''' later method that reads the same field until it is overwritten.
    ''' </summary>
    Dim strSQL14, strSQL33, strSQL, strSQL2 As String
    Dim strSQL3, strSQL4 As String
    Dim strSQL8, strSQL9, strSQL10, strSQL11, strSQL12 As String
    Dim strSQL13, strSQL15, strSQL16, strSQL17, strSQL18 As String
    Dim query1, query2 As String
    Dim query4, query5, query6, query7 As String

    ''' <summary>
    ''' Integer is 32-bit and starts at 0. With VB's default overflow checking, arithmetic past
    ''' 2,147,483,647 throws OverflowException rather than wrapping.
    ''' </summary>
    Dim kk14, kk33, kk, kk1, kk2, kk4, kk5, kk6, kk7 As Integer
    Dim kk8, kk9, kk10, kk11, kk12, kk13 As Integer
    Dim kk15, kk16, kk17, kk18 As Integer
    Dim n_storid As String
    Dim n_storname As String
    Dim dname As String
    Dim new_num As String
    Dim new_name As String
    Dim old_num As String
    Dim old_name As String
    Dim xx As String
    Dim xx1 As String
    Dim xx2 As String
    Dim xx3 As String
    Dim xx4 As String
    Dim xx5 As String
    Dim xx6 As String
    Dim xx7 As String
    Dim xx8 As String
    Dim xx9 As String
    Dim xx10 As String
    Dim xx11 As String

    Dim acount1 As String

    Dim selected_fathrname As String
    Dim selected_frac As String
    Dim mest As String
    Dim kindd As String
    Dim nodeup As String
    Dim frak As String
    Dim lnumbr As String
    Dim fnumbr As String
    Dim new_neme As String
    Dim father As String
    Dim namee As String
    Dim num As String
    Dim did As String
    Dim did1 As String
    Dim des As String
    Dim name2 As String
    Dim namedd As String
    Dim d11 As String
    Dim pfra As String
    Dim date_d As String
    Dim Cmd As String
    Dim oname As String
    Dim prim1 As String
    Dim number1 As String
    Dim f_name As String
    Dim txg As String
    Dim unt As String
    Dim kgm As String
    Dim ssnn As String
    Dim ft As String
    Dim matnamex As String
    Dim selct_name As String
    Dim pbnumber As String
    Dim d As String
    Dim pht_photo As String
    Dim combqb1 As String
    Dim ef_combqb1 As String
    Dim nname As String
    Dim frasw As String
    Dim anp As String
    Dim arp As String
    Dim frp As String
    Dim sad As String
    Dim dr1 As String
    Dim unit_n As String

    Dim xxx As String
    Dim nt As String
    Dim iui As Integer
    Dim rr As Integer
    Dim gm As Integer
    Dim ch3 As Integer
    Dim ch4 As Integer
    Dim chn As Integer
    Dim it As Integer
    Dim cuti As Integer
    Dim chhh1 As String
    Dim chhh4 As String
    Dim chhh5 As String
    Dim chhh6 As String
    Dim chhh7 As String
    Dim chhh8 As String
    Dim ch1 As Integer

    Dim mew_mat As Integer
    Dim mew_grop As Integer
    Dim leveln As Integer
    Dim stst01 As Integer
    Dim sds As Integer
    Dim dsd1 As Integer
    Dim matex1 As Integer
    Dim yy As Integer
    Dim lin As Integer
    Dim dsd2 As Integer
    Dim dsd3 As Integer
    Dim arive As Integer
    Dim level1 As Integer
    Dim level As Integer

    Dim acount_come As Integer
    Dim acount_exist As Integer
    Dim mat_po As Integer
    Dim NFI As Integer
    Dim cr11 As Integer

    ''' <summary>
    ''' Because i, j and the other counters live on the form rather than inside a method, every
    ''' member that uses them shares one value. If a method loops on i and calls another member that
    ''' also changes i, the loop sees the changed value when that call returns.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    Dim na As Integer
    Dim nu As Integer
    Dim form As Integer
    Dim outsel As Integer
    Dim outsel1 As Integer
    Dim khkh As Integer
    Dim ghfg As Integer
    Dim se As Integer
    Dim i1 As Integer
    Dim mokr As Integer
    Dim serial As Integer
    Dim row_num As Integer
    Dim number11 As Integer
    Dim xnew As Integer
    Dim mnumber As Integer
    Dim come As Integer
    Dim g_count As Integer
    Dim m_count As Integer
    Dim add_kind As Integer
    Dim del_kind As Integer
    Dim up_kind As Integer
    Dim sto As Integer
    Dim lodd_tre As Integer
    Dim mow_data1_row As Integer
    Dim ie As Integer

    ''' <summary>
    ''' These Public Decimal fields can be read and written by any code holding a Form123 reference.
    ''' Decimal keeps base-10 fractions exact: 0.1 + 0.2 gives exactly 0.3, where Double gives
    ''' 0.30000000000000004.
    ''' </summary>
    Public d_price, cost, bd, bc, balance As Decimal
    ''' <summary>
    ''' These Decimal fields are private to the form and start at 0. Dividing a Decimal by a zero
    ''' value throws DivideByZeroException instead of giving infinity as Double would.
    ''' </summary>
    Dim gmed, dis, pri, pers, amo1, amo2, amo3 As Decimal

    ''' <summary>
    ''' Being Public, k_name1 and k_name2 can be set from outside before or after the form is shown,
    ''' and every member of the class sees the same value.
    ''' </summary>
    Public k_name1 As String
    Public k_name2 As String

    Dim d_date2 As String
    Dim d_date3 As String
    Dim d_date4 As String
    Dim d_date5 As String
    Dim d_date6 As String
    Dim d_date7 As String
    Dim d_date8 As String
    Dim d_date9 As String
    Dim d_date10 As String
    Dim d_date11 As String
    Dim d_date12 As String
    Dim d_date13 As String
    Dim d_date14 As String
    Dim d_date15 As String

    Dim chh As Integer
    Dim rr1 As Integer
    Dim rr2 As Integer

    ''' <summary>
    ''' Dim n() declares an array variable with no bounds, so n is Nothing until a ReDim or an
    ''' assignment gives it elements. Indexing it before then throws NullReferenceException.
    ''' </summary>
    Dim n() As TreeNode
    ''' <summary>
    ''' Long is 64-bit, so lang holds values up to 9,223,372,036,854,775,807. Assigning it to an
    ''' Integer field throws OverflowException once the value exceeds Integer's range.
    ''' </summary>
    Dim lang As Long
    ''' <summary>
    ''' All seven names are TreeNode because they share one As clause. Each holds a reference, so
    ''' changing a node through one of these fields changes the node wherever it sits in a tree.
    ''' </summary>
    Dim name_node, name_node1, name_node2, name_node3, name_node4, name_node5, name_node6 As TreeNode

    ''' <summary>
    ''' sav_node keeps a reference to a node beyond the method that set it. The node stays reachable
    ''' through this field even after it is removed from its tree.
    ''' </summary>
    Dim sav_node As TreeNode

    Dim ndn As String
    Dim ii As Integer
    Dim lap1 As Integer
    Dim frac As String
    Dim mat_name As String
    Dim grop_n As String
    Dim uiti As String

    ''' <summary>
    ''' Like the other Decimal fields, pro6, total and the two amount totals start at 0, so any
    ''' running sum kept in them carries over between calls unless a member resets it.
    ''' </summary>
    Dim pro6 As Decimal
    Dim total As Decimal
    Dim tot_amo1, tot_amo2 As Decimal

    Dim old_sales As String
    Dim dd_price As Decimal

    ''' <summary>
    ''' ser13 keeps its value for as long as the form object lives, so a count kept in it continues
    ''' from its last value each time a member increments it.
    ''' </summary>
    Dim ser13 As Integer

End Class
