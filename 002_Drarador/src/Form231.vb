' Declares the controls and form-wide state of a Windows Forms window marked as
' designer-generated: many labels, text boxes, combo boxes, grids, tab pages, panels, dialogs and
' menus, then SQL Server data adapters, data rows, SQL text strings, counters, names, decimals and
' tree nodes. No method appears, and no field has an initializer. Adapters, rows, strings, tree
' nodes and the node array therefore start as Nothing, while Integer, Long and Decimal fields
' start at zero. Because every value lives on the form instance, a value set by one event handler
' stays visible to later handlers for the life of the form object. The order in which handlers run
' thus decides what each one reads.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports zxing
Imports zxing.QrCode.Internal
Imports DevComponents.DotNetBar.Controls
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method with a Handles clause naming this field, such as Handles
    ''' TextBox16.TextChanged, receive the control's events. Assigning another control to the field
    ''' moves those handlers to it, and assigning Nothing detaches them. Friend scope opens every
    ''' control field to any code in the same assembly.
    ''' </summary>
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls placed inside a Panel or GroupBox move, hide and disable with it. Setting Enabled
    ''' to False on the container disables every child without changing the children's own Enabled
    ''' values.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Replacing PictureBox.Image does not dispose the previous Image, so code that swaps images
    ''' repeatedly must dispose the old bitmap itself to release its memory and any file lock.
    ''' </summary>
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The order in which these fields are declared, descending from TextBox52, has no effect on
    ''' layout or tab order. Layout comes from each control's Location and its parent's Controls
    ''' collection, and tab order comes from TabIndex.
    ''' </summary>
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 when nothing is chosen, and SelectedItem is then
    ''' Nothing. Text still returns whatever was typed unless DropDownStyle is DropDownList, so code
    ''' must not read Text as proof of a valid choice.
    ''' </summary>
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripLabel is a ToolStripItem rather than a Control. It appears only inside a
    ''' ToolStrip's Items collection and never in a form's Controls collection, so a search through
    ''' Controls will not find it.
    ''' </summary>
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    ''' <summary>
    ''' FileName on an OpenFileDialog is meaningful only after ShowDialog returns DialogResult.OK.
    ''' On Cancel it keeps its previous value, which may be an empty string.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Click on a Button fires for a mouse click, for the space bar while it has focus, for Enter
    ''' when it is the form's AcceptButton, and for PerformClick. A Click handler therefore cannot
    ''' assume a mouse position.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' ContextMenuStrip1 and its ToolStripMenuItem entries belong to the newer menu system. A
    ''' control shows this menu only when it is assigned to that control's ContextMenuStrip
    ''' property.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' ContextMenu and MenuItem belong to the older menu system, separate from ContextMenuStrip. A
    ''' control shows this menu through its ContextMenu property, and MenuItem raises Click rather
    ''' than the ToolStripMenuItem events.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' DataGrid3 is the older DataGrid control rather than a DataGridView. It binds through
    ''' DataSource and DataMember, styles columns through TableStyles and reports position through
    ''' CurrentRowIndex, so code written for the DataGridView fields below does not carry over to
    ''' it.
    ''' </summary>
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGrid
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' With no item selected, a ListBox returns SelectedIndex -1 and SelectedItem Nothing. Reading
    ''' Items(SelectedIndex) in that state throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive when AutoCheck is on,
    ''' so checking one clears the others in that container only. Buttons in different panels or
    ''' group boxes can be checked together.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Controls that use an ImageList look images up by index or by key. Inserting or removing an
    ''' image shifts every later index, while key lookups keep working.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    ''' <summary>
    ''' With ThreeState enabled, a CheckBox can sit in CheckState.Indeterminate while Checked still
    ''' reads True. Code that must tell the three states apart reads CheckState.
    ''' </summary>
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Keeping each grid column as a field lets code reach a cell through row.Cells(Column.Index)
    ''' or the column's Name. That still works after columns are reordered or inserted, unlike a
    ''' fixed numeric index.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A TabPage is shown only while it sits in a TabControl's TabPages collection. Removing a page
    ''' hides it but keeps the field and its child controls alive, so the page can be added back at
    ''' a chosen position.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DataGridView bound through DataSource creates its rows from the source. Rows.Add then
    ''' throws InvalidOperationException, so a bound grid must be changed through its source table
    ''' instead.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The Color property of a ColorDialog should be read only after ShowDialog returns
    ''' DialogResult.OK. After Cancel it still holds the earlier colour.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button

    ''' <summary>
    ''' All seven names in this list take the trailing As SqlDataAdapter type, as in every comma
    ''' list in this class. None is created here, so each must be assigned a new SqlDataAdapter
    ''' before Fill or Update, or a NullReferenceException follows. The declarations alone do not
    ''' link an adapter to the data row, SQL text or counter that shares its numeric suffix.
    ''' </summary>
    Private data_adapter22, data_adapter21, data_adapter20, data_adapter14, data_adapter191, data_adapter33, data_adapter As SqlDataAdapter
    Private data_adapter2, data_adapter4 As SqlDataAdapter
    ''' <summary>
    ''' Update sends changed rows back only through the adapter's InsertCommand, UpdateCommand and
    ''' DeleteCommand. A SqlCommandBuilder can derive these when the SELECT reads a single table
    ''' that has a primary key, and Update throws InvalidOperationException when a needed command is
    ''' missing.
    ''' </summary>
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter6 As SqlDataAdapter
    Private data_adapter7 As SqlDataAdapter
    Private data_adapter8 As SqlDataAdapter
    Private data_adapter9 As SqlDataAdapter
    Private data_adapter10 As SqlDataAdapter
    Private data_adapter11 As SqlDataAdapter
    Private data_adapter12 As SqlDataAdapter
    Private data_adapter13 As SqlDataAdapter
    Private data_adapter15 As SqlDataAdapter
    Private data_adapter16 As SqlDataAdapter
    Private data_adapter17 As SqlDataAdapter
    Private data_adapter18 As SqlDataAdapter
    Private data_adapter19 As SqlDataAdapter

    '____________________________________________________________________________________

    '____________________________________________________________________________________
    Private data_row22, data_row21, data_row20, data_row14, data_row33, data_row, data_row191 As DataRow
    ''' <summary>
    ''' A DataRow held in a field keeps its link to its DataTable. Edits made through it stay
    ''' pending in that table until AcceptChanges or an adapter Update runs. Once Delete marks it as
    ''' Deleted, reading its current values throws DeletedRowInaccessibleException.
    ''' </summary>
    Private data_row2, data_row4 As DataRow
    Private data_row5 As DataRow
    Private data_row6 As DataRow
    Private data_row7 As DataRow
    Private data_row8 As DataRow
    Private data_row9 As DataRow
    Private data_row10 As DataRow
    Private data_row11 As DataRow
    Private data_row12 As DataRow
    ''' <summary>
    ''' Both data_row15 and data_row13 are DataRow fields, because the single trailing As clause
    ''' types the whole list.
    ''' </summary>
    Private data_row15, data_row13 As DataRow
    Private data_row16 As DataRow
    Private data_row17 As DataRow
    Private data_row18 As DataRow
    Private data_row19 As DataRow

    '____________________________________________________________________________________
    Private strSQL22, strSQL21, strSQL20, strSQL14, strSQL33, strSQL, strSQL2, strSQL191 As String
    ''' <summary>
    ''' SQL text kept in a field lets one handler build a statement and another run it. The text is
    ''' only as current as its last assignment, and a SqlCommand whose CommandText was never set
    ''' throws InvalidOperationException when executed.
    ''' </summary>
    Private strSQL3, strSQL4 As String
    Private strSQL8 As String
    Private strSQL9 As String
    Private strSQL10 As String
    Private strSQL11 As String
    Private strSQL12 As String
    Private strSQL13 As String
    Private strSQL15 As String
    Private strSQL16 As String
    Private strSQL17 As String
    Private strSQL18 As String
    Private strSQL19 As String
    ''' <summary>
    ''' The query fields are plain strings like the strSQL fields above, starting as Nothing and
    ''' typed by the single trailing As String clause.
    ''' </summary>
    Private query1, query2, query4, query5, query6, query7 As String

    '_______________________________________________________
    Private kk22, kk21, kk20, kk14, kk33, kk, kk1, kk2, kk4, kk5, kk6, kk7, kk8, kk9, kk10, kk11, kk12, kk13, kk15, kk16, kk17, kk18 As Integer
    ''' <summary>
    ''' The kk fields are Integer and start at 0. Any of them used as a position in a DataTable's
    ''' Rows must stay between 0 and Rows.Count - 1, so a table of 5 rows accepts 0 through 4, and
    ''' Rows(5) throws IndexOutOfRangeException.
    ''' </summary>
    Private kk19 As Integer
    Private kk191 As Integer
    '_________________________________________
    Private n_storid, n_storname, n_storname1 As String
    '_________________________________________
    Private dname As String
    Private ser_lode As String
    '_________________________________________
    Private new_num, new_name, old_num, old_name As String
    '_________________________________________
    Private xx As String
    ''' <summary>
    ''' In Visual Basic, a String field that is still Nothing compares equal to "" with the =
    ''' operator and has Len 0, and &amp; treats it as empty. Calling an instance method such as
    ''' Trim or Length on it throws NullReferenceException.
    ''' </summary>
    Private xx1 As String
    Private xx2 As String
    Private xx3 As String
    Private xx4 As String
    Private xx5 As String
    Private xx6 As String
    Private xx7 As String
    Private xx8 As String
    Private xx9 As String
    Private xx10 As String
    Private xx11 As String
    Private acount1 As String
    Private selected_fathrname As String
    Private selected_frac As String
    Private mest, kindd, nodeup, frak, lnumbr, fnumbr As String
    Private new_neme As String
    Private father As String
    Private namee As String
    Private num As String
    Private did As String
    Private did1 As String
    Private des As String
    Private name2 As String
    Private namedd As String
    Private d11 As String
    Private pfra As String
    ''' <summary>
    ''' Cmd and oname each carry their own As String clause, which is equivalent to listing both
    ''' under one clause.
    ''' </summary>
    Private Cmd As String, oname As String
    Private prim1 As String
    Private number1 As String
    Private f_name As String
    Private txg As String
    Private unt As String
    Private kgm As String
    Private ssnn As String
    Private ft As String
    Private matnamex As String
    Private selct_name As String
    Private pbnumber As String
    Private d As String
    Private combqb1 As String
    Private ef_combqb1 As String
    Private nname As String
    Private frasw As String
    Private anp As String
    Private arp As String
    Private frp As String
    Private sad As String
    Private dr1 As String
    Private unit_n As String
    Private xxx As String
    Private nt As String
    Private olde_num, olde_name As String
    '___________________________________________
    Private iui, rr, gm, ch3, ch4, chn, it, cuti, ch1, mew_mat, mew_grop As Integer
    ''' <summary>
    ''' Every name in this list is a 32-bit Integer starting at 0. Visual Basic checks integer
    ''' overflow by default, so arithmetic that passes 2,147,483,647 raises OverflowException
    ''' instead of wrapping to a negative number.
    ''' </summary>
    Private leveln, sds, dsd1, matex1, yy, lin, dsd2, dsd3, arive, r_ch4, r_ch6 As Integer
    Private level1 As Integer
    Private level As Integer
    Private acount_come As Integer
    Private acount_exist As Integer
    Private mat_po, NFI As Integer
    Private cr11 As Integer
    Private i, j As Integer
    Private na, nu As Integer
    '_____________________________________
    Private form, outsel, outsel1, khkh, ghfg, se, i1 As Integer
    Private mokr As Integer
    Private serial As Integer
    Private row_num As Integer
    Private number11 As Integer
    Private xnew As Integer
    Private mnumber As Integer
    Private come As Integer
    ''' <summary>
    ''' These five counters are Integer fields, so each keeps its value between handler calls. A
    ''' count that should restart for each operation must be reset to 0 explicitly.
    ''' </summary>
    Private g_count, m_count, add_kind, del_kind, up_kind As Integer
    '____________________________________________
    Private sto As Integer
    Private lodd_tre As Integer
    Private mow_data1_row As Integer
    Private ie As Integer
    '______________________________________________
    Public d_price, cost As Decimal
    ''' <summary>
    ''' d_price, cost, balance and the two fields beside it, and k_name1 and k_name2 below, are
    ''' Public. Any code holding a reference to this form can read and overwrite them, and those
    ''' outside changes persist alongside the form's own.
    ''' </summary>
    Public bd, bc, balance As Decimal
    ''' <summary>
    ''' Decimal stores base-10 values with 28 to 29 significant digits. 0.1D + 0.2D equals 0.3D
    ''' exactly, unlike Double, and a result beyond about 7.9E+28 throws OverflowException.
    ''' </summary>
    Private gmed, dis, pri, pers As Decimal
    Private amo1, amo2, amo3, tr As Decimal
    Public k_name1, k_name2 As String
    Private n() As TreeNode
    ''' <summary>
    ''' lang is a 64-bit Long. Assigning it to an Integer field narrows the value and throws
    ''' OverflowException when it lies outside the Integer range.
    ''' </summary>
    Private lang As Long
    ''' <summary>
    ''' A TreeNode belongs to at most one tree position at a time. Adding a node held in one of
    ''' these fields to a second parent or TreeView without first calling Remove throws
    ''' ArgumentException. After Remove, the field still holds a usable node.
    ''' </summary>
    Private name_node As TreeNode
    Private name_node1 As TreeNode
    Private name_node2 As TreeNode
    Private name_node3 As TreeNode
    Private name_node4 As TreeNode
    Private name_node5 As TreeNode
    Private name_node6 As TreeNode
    Private name_node7 As TreeNode
    Private name_node8 As TreeNode
    Private name_node9 As TreeNode
    Private name_node10 As TreeNode
    Private a_seri As Integer
    Private serial_kk191 As Integer
    ''' <summary>
    ''' A stored TreeNode reference stays valid after Nodes.Clear empties its tree, but it is then
    ''' detached: its TreeView and Parent properties return Nothing until it is added again.
    ''' </summary>
    Private sav_node As TreeNode
    Private namm1 As String
    Private roww As Integer
    Private ndn As String
    Private ii As Integer
    Private lap1 As Integer
    Private mt_sfr As Integer
    Private frac As String
    Private mat_name As String
    Private grop_n As String
    Private uiti As String
    Private pth3 As String
    Private pro6 As Decimal
    '__________________________________________
    Private total As Decimal
    ''' <summary>
    ''' tot_amo1 and tot_amo2, like total above, start at 0D and keep accumulating across handler
    ''' calls. A running total must be reset before a new sum, or an earlier sum of 150 plus a new
    ''' 40 would read 190.
    ''' </summary>
    Private tot_amo1 As Decimal
    Private tot_amo2 As Decimal
    Private dd_price As Decimal
    Private picok As String
    ''' <summary>
    ''' vat_k is an Integer. If it is multiplied into a Decimal amount, Visual Basic widens it to
    ''' Decimal first, so 100.50D * vat_k with vat_k = 2 gives 201.00D exactly.
    ''' </summary>
    Private vat_k As Integer
    Private en_mcom As String
    '_____________________________________________________
    '________________________________________________________
    Private lode_unite1 As String
    ''' <summary>
    ''' Like the other String fields, the lode_unite and lst_tree values start as Nothing. A method
    ''' that reads one before any handler assigns it gets Nothing rather than text.
    ''' </summary>
    Private lode_unite2 As String
    Private lode_unite3 As String
    Private lode_unite_e_1 As String
    Private lst_tree_1 As String
    Private lst_tree_2 As String
    '________________________________________________________
    Private lode_depA As String
    ''' <summary>
    ''' lode_depA, lode_depE and lode_depP are independent String fields. Assigning one leaves the
    ''' other two unchanged.
    ''' </summary>
    Private lode_depE As String
    Private lode_depP As String
    '___________________________________________
    '____________________________________________
    Private i_n1 As String
    ''' <summary>
    ''' The four i_n fields are separate Strings, each starting as Nothing. Joining them with &amp;
    ''' before assignment yields an empty string rather than an exception.
    ''' </summary>
    Private i_n2 As String
    Private i_n3 As String
    Private i_n4 As String
    '______________________________________________
    Private mtgg As String
    '______________________________________________
    Private pthfile As String
    ''' <summary>
    ''' Both naem62_3 and pthfile above start as Nothing. When either is passed to a file API before
    ''' assignment, File.Exists returns False, while Path.Combine throws ArgumentNullException.
    ''' </summary>
    Private naem62_3 As String
End Class
