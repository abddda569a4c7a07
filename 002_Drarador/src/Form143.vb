' Declares the state of a Windows Forms form: control references for labels, combo boxes, list
' views, a data grid, tool strips, menus and a print document, plus SQL Server access objects and
' many scratch strings, integers and decimals. The controls are Friend WithEvents fields, so any
' method of the class carrying a Handles clause for one of them is attached to that control's
' events. The other fields are Private instance variables, not locals, so every method of one form
' instance reads and writes the same values. Those values persist between calls, so a method that
' reads one of them depends on whatever ran before it. The class is Partial, so its members merge
' with any other Partial Class Form143 declaration into a single type.
Imports System.Data.SqlClient
Imports System.IO.StringReader
Imports System.Net.Mail
Imports System.Math
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Object

Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A handler attaches with AddHandler or a Handles clause, and the event fires through
    ''' RaiseEvent; if no handler is attached, RaiseEvent does nothing and does not throw.
    ''' </summary>
    Public Event RecordSelected As RecordSelectedEventHandler
    ''' <summary>
    ''' These strings start as Nothing; the &amp; operator treats Nothing as an empty string, so
    ''' Nothing &amp; "x" gives "x", but calling a method such as .Length or .Trim on an unset field
    ''' throws NullReferenceException.
    ''' </summary>
    Private m_FormId As String
    Private m_ConnectString As String
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String
    ''' <summary>
    ''' Friend makes each control field visible to any code in the same assembly. WithEvents means
    ''' that assigning a new control to the field moves every Handles binding from the old instance
    ''' to the new one, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' FileName holds a meaningful path only after ShowDialog returns DialogResult.OK; on Cancel it
    ''' keeps its previous value.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripTextBox hosts an ordinary TextBox inside the strip, so its Text behaves like a
    ''' TextBox's and starts as an empty string.
    ''' </summary>
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ColumnHeader fields below set the visible columns. SubItems(0) of a ListViewItem is the
    ''' item's own text under the first column, and SubItems(1) falls under the second, so values
    ''' must be added in column order.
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value outside the range Minimum to Maximum (0 to 100 by default) throws
    ''' ArgumentOutOfRangeException, so a value such as a row count needs clamping or a matching
    ''' Maximum.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' A ContextMenuStrip appears on right-click only for controls whose ContextMenuStrip property
    ''' refers to it; the ToolStripMenuItem fields that follow are its items or the items of
    ''' MenuStrip1.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each DataGridViewTextBoxColumn accepts any text the user types; converting it to a number or
    ''' date is left to whatever reads the cell.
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
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CalendarColumn1 As CalendarColumn
    Friend WithEvents Column16 As CalendarColumn
    ''' <summary>
    ''' Cell values are addressed as Rows(r).Cells(c), with both indexes zero-based. When
    ''' AllowUserToAddRows is True (the default), the last row is the uncommitted new row, whose
    ''' cells are Nothing, so a loop over Rows.Count reaches that empty row.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItemb1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A DataGridViewComboBoxColumn raises the grid's DataError event when a cell value matches
    ''' none of its Items or DataSource entries, so values loaded into these columns must match
    ''' those lists exactly.
    ''' </summary>
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Calling Print raises PrintPage once per page; a handler sets e.HasMorePages to True to get
    ''' another PrintPage call and leaves it False on the last page.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Disposing an IContainer disposes each component added to it, so components placed here, such
    ''' as ToolTip1 and ImageList1, are released with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ListBox4 As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label49 As Label
    ''' <summary>
    ''' Items holds arbitrary objects; SelectedIndex is -1 until an item is chosen, and SelectedItem
    ''' is then Nothing.
    ''' </summary>
    Friend WithEvents DomainUpDown1 As DomainUpDown
    Friend WithEvents Label207 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label80 As Label
    Friend WithEvents ListBox13 As ListBox
    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' Controls that reference an ImageList pick images by zero-based index or by key; an index
    ''' past Images.Count - 1 shows no image.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ComboBox9 As ComboBox
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents Label125 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents ComboBox7 As ComboBox
    ''' <summary>
    ''' RadioButtons with AutoCheck True, the default, uncheck each other only when they share a
    ''' parent container, so which buttons form a group depends on where each one sits.
    ''' </summary>
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label120 As Label

    ''' <summary>
    ''' A DataView filters and sorts the rows of one DataTable without copying them, so edits made
    ''' through the view change that table's rows.
    ''' </summary>
    Dim data_table As DataTable
    Dim data_view As DataView
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' An open SqlDataReader holds its connection busy, so without MultipleActiveResultSets no
    ''' other command can run on that connection until the reader is closed.
    ''' </summary>
    Dim DBR As SqlDataReader
    ''' <summary>
    ''' Calling Open on a SqlConnection that is already open throws InvalidOperationException, so
    ''' code sharing this field has to check State or close the connection between uses.
    ''' </summary>
    Dim sql_connection34 As SqlConnection
    ''' <summary>
    ''' SqlDataAdapter.Fill opens a closed connection and closes it again afterwards, but leaves an
    ''' already open connection open; Update writes back only rows whose RowState is Added, Modified
    ''' or Deleted.
    ''' </summary>
    Dim data_adapter37, data_adapter23, data_adapter101, data_adapter100, data_adapter89 As SqlDataAdapter
    Dim data_adapter36, data_adapter35, data_adapter34, data_adapter33 As SqlDataAdapter
    Dim data_adapter32, data_adapter31, data_adapter30, data_adapter22 As SqlDataAdapter
    Dim data_adapter21, data_adapter20, data_adapter19, data_adapter18 As SqlDataAdapter
    Dim data_adapter17, data_adapter16, data_adapter15, data_adapter14 As SqlDataAdapter
    Dim data_adapter13, data_adapter12, data_adapter11, data_adapter10 As SqlDataAdapter
    Dim data_adapter9, data_adapter8, data_adapter7, data_adapter6 As SqlDataAdapter
    Dim data_adapter4, data_adapter3, data_adapter As SqlDataAdapter
    ''' <summary>
    ''' A row made with NewRow is not part of its table until Rows.Add is called, and a DataRow
    ''' belongs to one table only, so adding it to another table throws.
    ''' </summary>
    Dim data_row37, data_row10, data_row101, data_row23, data_row100 As DataRow
    Dim data_row89, data_row36, data_row35, data_row34, data_row33 As DataRow
    Dim data_row32, data_row31, data_row30, data_row22, data_row21 As DataRow
    Dim data_row20, data_row19, data_row18, data_row17, data_row16 As DataRow
    Dim data_row15, data_row14, data_row12, data_row11, data_row13 As DataRow
    Dim data_row9, data_row8, data_row7, data_row6, data_row4 As DataRow
    Dim data_row3, data_row As DataRow
    ''' <summary>
    ''' Integer fields start at 0 when the form is created and keep the last assigned value until
    ''' the instance is discarded.
    ''' </summary>
    Dim kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32 As Integer
    Dim kk30, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14 As Integer
    Dim kk13, kk12, kk11, kk10, kk4 As Integer
    Dim k3 As Integer
    Dim rd1 As String

    Dim data_adapter24 As SqlDataAdapter
    Dim data_row24 As DataRow
    Dim kk24 As Integer
    Dim strSQL24, last_sel, selp1, str22, datese, lastID, mtpx, con_sfr As String

    ''' <summary>
    ''' Decimal holds values like 0.1 exactly, unlike Double; dividing a Decimal by zero throws
    ''' DivideByZeroException instead of giving Infinity.
    ''' </summary>
    Dim mjme, mjmer As Decimal

    Dim strSQL1 As String
    Dim strSQL13 As String

    Dim data_adapter2 As SqlDataAdapter
    Dim data_row2 As DataRow
    Dim kk2 As Integer
    Dim data_adapter1 As SqlDataAdapter
    Dim query1, wd1, wd2, wd3 As String
    Dim bd, bc, balance, cost, mjme1, mjmer1, mjmek As Decimal
    Dim da1 As Integer
    Dim kk1 As Integer
    Dim lap1, halh, uu, ron As Integer
    Dim query101, query35, query34, query31, query22, query21, query20 As String
    Dim query19, query17 As String
    Dim query13, query9, query8, query6, query4, query3 As String
    Dim strSQL37, strSQL23, strSQL20, strSQL100, strSQL89, strSQL36, strSQL32, strSQL30 As String
    Dim strSQL19, strSQL18, strSQL17, strsql16, strsql15, strsql14, strsql11, strSQL10 As String
    Dim strSQL, strSQL2 As String
    Dim da9, da8, da6 As Integer
    Dim da3 As Integer
    ''' <summary>
    ''' These counters are fields, not locals, so two methods that each loop with i share one
    ''' variable; a method called inside such a loop that also sets i changes the caller's counter.
    ''' </summary>
    Dim a_in, a_out, i, ii, it As Integer
    Dim name1, name2, name3, name4 As String
    Dim mc, tre As String
    Dim k_name1, k_name2 As String
    Dim now_orderz As String
    Dim br11 As String
    Dim name25, name26, name27, name28, name29, name30 As String
    Dim wast1, wast2, efrad, tot1 As Decimal
    Dim da34 As Integer
    Dim k As Integer
    Dim k2 As Integer
    Dim car, h, da, unt, j, r, f As Integer
    Dim z, y, ch, nu, xx1, xxxl As Integer
    Dim acount_exist, na As Integer
    Dim new_number, dsd1, first, level, level1, msg1 As Integer
    Dim des, sto, wayp, matnamex, discou As String
    Dim date_ss As String
    Dim old_name As String
    Dim gm_center, gm_discount, gm_tran As String
    Dim dates As String
    Dim ddd, dd1, dd2, dd As String
    Dim TEXTLIST, dname, lan, fath_farac, fath_name As String
    Dim eei, dmad_teb, now_row As Integer
    Dim rt, pmony2, pmony1 As String
    Dim strsql12 As String
    Dim namem, rtd, namedd As String
    Dim declL, declL1, declL2, declL3 As String
    Dim zz, zzz, zz1, zz2, zz3 As String
    Dim naks, mmsg, kk31, ki As Integer
    Dim nateja As Integer
    Dim va, out, ee, out_end As Integer
    Dim eet, mad_teb As Integer
    Dim ie, n, l As Integer
    Dim XV As Integer

    Dim iw, ia, ib, cr1 As Integer
    Dim x As Integer
    Dim ff As Integer
    Dim yn, xn As Integer
    Dim ty, bt As Integer
    Dim kk As Integer
    Dim mow_data1_row As Integer
    Dim dotext As Integer
    Dim bi, bbi, bib, bbii, prof As Decimal
    Dim c, d, g_price, total, total1, total3, tot, has, too, trans, hast As Decimal
    Dim maj, toot, hasper As Decimal
    Dim matex, matex1 As Integer
    Dim emte As Integer
    Dim do_what As Integer
    Dim m_count As Integer
    Dim da_v As Integer
    Dim add_update, come, action, now_number_bill As Integer
    Dim first_update As Integer
    Dim pay_ment As Integer
    Dim scub_exist As Integer
    Dim pay_push As Integer
    Dim nn, w As Integer
    Dim old_d As String
    Dim date_chek, date_chek1 As String
    Dim name17, name18, bbdate, name34 As String
    Dim bo1, msth As Decimal
    Dim pric_c, pric_e As String
    Dim dd15, dd10 As String
    Dim pric_d, per_c As Decimal
    Dim ul, ll, amo3, amo4, qq, d_price As Decimal
    Dim i2, rj, haskind As Integer
    Dim n22, n23 As String
    Dim nklf, dateh As String
    ''' <summary>
    ''' A ListViewItem can belong to one ListView at a time; adding the same instance a second time
    ''' throws ArgumentException, so each added row needs a fresh item.
    ''' </summary>
    Dim item As System.Windows.Forms.ListViewItem
    Dim mtt1, mtt2, mtt3, mtt4, mtt5, mtt6, mtt7, mtt8, mtt9 As String
    Dim box1, scub, box3, decl, paypay, m_count1, m_count11, m_count2 As String
    Dim m_count3 As String
    Dim nm As String
    Dim mmed As Decimal
    Dim per, aamount, per1, net, tran, desc, gpro, net1 As Decimal
    Dim pre_invoce As Decimal
    Dim qn, q, qqq As Integer
    Dim da7 As Integer
    Dim query7 As String
    Dim matname As String
    Dim mtg As String
    Dim datese22 As String
    Dim sql_connection6 As SqlConnection
    Dim sql_connection7 As SqlConnection
    Dim a1, a2, has_jlsa, ajmal, prii1, defaa As Decimal
    Dim per_ss As Decimal
    Dim msg2 As Integer
    Dim coust_p, coos2 As String
    ''' <summary>
    ''' The only scratch field with an initializer: it is set to "-1" when each instance is
    ''' constructed, while the other strings here start as Nothing.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Being Public, i_name and i_kode can be assigned or read by any code holding a reference to
    ''' the form, whether or not the form is shown.
    ''' </summary>
    Public i_name As String
    Public i_kode As String
    Dim m400 As String
    Dim h400 As String
    Dim tt_time As String
    Dim n_0 As String
    Dim n_1 As String
    Dim pio As Integer
    Dim cr12 As Integer
    Dim doun, defaa1 As Integer
    Dim clos1 As Integer
    Dim depk As Integer
    Dim acc11 As String
    Dim box222 As String
    Dim dt2 As String
    Dim temp1 As String
    ''' <summary>
    ''' Per-page state must live in instance fields like these instead of locals, because each
    ''' PrintPage call is a separate method invocation and locals are lost between calls.
    ''' </summary>
    Dim from_row, to_row, row_voice As Integer
    ''' <summary>
    ''' A Boolean field starts as False until something assigns it.
    ''' </summary>
    Dim new_page As Boolean
    Dim r1_n2, r1_n1 As String
    Dim l_u_nm1 As String
    Dim d_t As Integer
    Dim datese_ne As String
    Dim KIND_R As String
    Dim KIND_A As String
    Dim KIND_E As String
    Dim KIND_BA As String
    Dim KIND_BE As String
    Dim PRICE_A As String
    Dim PRICE_E As String
    Dim per_bank, ar_card, en_card As String
    Dim card_acc, per_acc, tper_acc, tcard_acc As String
    Dim now_date_exp As String
    ''' <summary>
    ''' A Declare inside a class is implicitly Shared and calls the Win32 function directly. Auto
    ''' picks the ANSI or Unicode entry point for the platform. The return value is the previously
    ''' active layout handle, or IntPtr.Zero if the call fails.
    ''' </summary>
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr

    ''' <summary>
    ''' Like the other Decimal fields, these start at 0D, so arithmetic on them before assignment
    ''' uses zero rather than failing.
    ''' </summary>
    Dim pr_un1, unit_2 As Decimal

End Class
