' Declares the instance state of the Form115 Windows Form. That state covers ADO.NET objects for
' SQL Server (three connections, many data adapters, one command with one data reader, and a
' DataTable paired with a DataView), a large pool of String, Integer and Decimal working fields,
' and the WithEvents fields for the designer's controls, including two DataGridViews, two list
' views, DotNetBar controls, process, save and print components. Every field belongs to one form
' instance and is visible to all methods of the partial class, so a value written by one event
' handler is what the next handler reads. It also declares a shared Win32 ActivateKeyboardLayout
' import from user32. The only value given at declaration is mtgg's; every other field starts at
' its type default, Nothing for strings and objects and zero for numbers.
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
Imports DevComponents.DotNetBar
Imports DevComponents

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private, so it is readable only inside Form115, unlike i_name and i_kode further down, which
    ''' are Public.
    ''' </summary>
    Private m_FormId As String

    ''' <summary>
    ''' These strings start as Nothing; VB's &amp; operator treats Nothing as an empty string, so
    ''' concatenating one before it is assigned adds no characters, while calling a member such as
    ''' Length on it throws NullReferenceException.
    ''' </summary>
    Private m_ConnectString As String
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String


    ''' <summary>
    ''' SqlDataAdapter.Fill appends rows to a DataTable that already has some, or updates matching
    ''' rows when the table has a primary key, so refilling the same table without clearing it first
    ''' can double its contents.
    ''' </summary>
    Dim data_table As DataTable
    ''' <summary>
    ''' A DataView holds no rows of its own; it filters and sorts the rows of the table it points
    ''' at, so changes to those rows show through it, but assigning a new object to data_table
    ''' leaves data_view on the old table until its Table property is set again.
    ''' </summary>
    Dim data_view As DataView

    ''' <summary>
    ''' A SqlCommand runs on the connection in its Connection property, and ExecuteReader or
    ''' ExecuteNonQuery throws InvalidOperationException if that connection is not open.
    ''' </summary>
    Dim oCmd As SqlClient.SqlCommand
    ''' <summary>
    ''' While a SqlDataReader is open its connection is busy: without Multiple Active Result Sets in
    ''' the connection string, any other command on that same connection fails until DBR is closed.
    ''' </summary>
    Dim DBR As SqlClient.SqlDataReader

    ''' <summary>
    ''' Fill opens a closed connection and closes it again afterwards, but leaves an already open
    ''' connection open, so the state of sql_connection34 after a fill depends on its state before
    ''' it.
    ''' </summary>
    Dim sql_connection34 As SqlClient.SqlConnection
    ''' <summary>
    ''' A single As clause at the end of a Dim list types every name in the list, so all of these
    ''' are Strings.
    ''' </summary>
    Dim strSQL46, strSQL45, strSQL43, strSQL42, strSQL41, strSQL25, strSQL24, strSQL23, strSQL20, strSQL100, strSQL89, strSQL36, strSQL32, strSQL30, strSQL21, strSQL19, strSQL18, strSQL17, strsql16, strsql15, strsql14, strsql11, strSQL10, strSQL5, strSQL2, strSQL As String
    ''' <summary>
    ''' Dim at class level declares Private fields, so these adapters live as long as the form; each
    ''' stays Nothing until a new SqlDataAdapter is assigned, and calling Fill on one that is still
    ''' Nothing throws NullReferenceException.
    ''' </summary>
    Dim data_adapter46, data_adapter45, data_adapter43, data_adapter42, data_adapter41, data_adapter25, data_adapter24, data_adapter23, data_adapter101, data_adapter100, data_adapter89, data_adapter36, data_adapter35, data_adapter34, data_adapter33, data_adapter32, data_adapter31, data_adapter30, data_adapter22, data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15, data_adapter14, data_adapter13, data_adapter12, data_adapter11, data_adapter10, data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter5, data_adapter4, data_adapter3, data_adapter As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' A DataRow belongs to the DataTable that created it; adding the same row object to another
    ''' table's Rows throws ArgumentException, so moving a row between tables needs ImportRow or a
    ''' copy of its values.
    ''' </summary>
    Dim data_row46, data_row45, data_row43, data_row42, data_row41, data_row10, data_row101, data_row25, data_row24, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row22, data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13, data_row9, data_row8, data_row7, data_row6, data_row5, data_row4, data_row3, data_row As DataRow
    ''' <summary>
    ''' Integer is 32-bit and VB checks overflow by default, so 2147483647 + 1 raises
    ''' OverflowException instead of wrapping; assigning a Decimal such as 2.5 to one of these
    ''' rounds to the even value 2, while 3.5 gives 4.
    ''' </summary>
    Dim kk46, kk45, kk43, kk42, kk41, kk25, kk24, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk5, kk4, k3 As Integer

    Dim last_sel As String
    Dim selp1, str22, datese, lastID, reselp1 As String

    ''' <summary>
    ''' Decimal stores base-10 fractions exactly, so 0.1 + 0.2 gives exactly 0.3 where a Double
    ''' would not; it keeps 28 to 29 significant digits and throws OverflowException beyond about
    ''' 7.9E28.
    ''' </summary>
    Dim mjme, mjmer As Decimal


    Dim strSQL1, strSQL13 As String
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_row2 As DataRow
    Dim kk2 As Integer

    Dim data_adapter1 As SqlClient.SqlDataAdapter
    Dim query1 As String
    Dim wd1, wd2, wd3, mtpx As String

    Dim bd, bc, balance, cost, mjme1, mjmer1, mjmek As Decimal
    Dim da1, kk1, lap1, halh, uu, ron As Integer


    Dim query101 As String
    Dim query35, query34, query31, query22, query21, query20, query19, query17, query13, query9, query8, query6, query4, query3 As String

    Dim da9, da8, da6, da3 As Integer


    ''' <summary>
    ''' These are fields, not locals, so a value set by one method is still there when another runs;
    ''' if a method loops on one of them and calls another method that also changes it, the inner
    ''' call alters the outer loop's value.
    ''' </summary>
    Dim a_in, a_out, i, ii, it As Integer

    Dim name1, name2, name3, name4, mc, tre, k_name1, k_name2 As String

    Dim now_orderz As String

    Dim br11 As String

    ''' <summary>
    ''' Private here and Dim on the neighbouring lines give the same access: both make class-level
    ''' fields visible only inside Form115.
    ''' </summary>
    Private wast1, wast2, efrad, tot1 As Decimal
    Dim da34 As Integer
    Dim k, k2, car, h, da, unt, j, r, f, z, y, ch As Integer

    Dim nu, xx1, xxxl, acount_exist, na, new_number, dsd1, first As Integer
    Dim level, level1, msg1 As Integer

    Dim des, sto, wayp, matnamex As String

    Dim discou As String

    Dim date_ss As String

    Dim old_name As String
    Dim gm_center, gm_discount, gm_tran As String

    Dim dates As String

    Dim dis As Decimal
    Dim ddd, dd1, dd2, dd As String
    Dim TEXTLIST As String
    Dim dname, lan As String

    Dim fath_farac, fath_name As String


    Dim eei, dmad_teb, now_row As Integer

    Dim rt, pmony2, pmony1, strsql12 As String
    Dim namem, rtd, namedd, declL, declL1, declL2, declL3, zz, zzz, zz1, zz2, zz3 As String
    Dim naks, mmsg, kk31, ki, nateja As Integer
    Dim va As Integer
    Dim out As Integer
    Dim ee As Integer
    Dim out_end As Integer
    Dim eet As Integer
    Dim mad_teb As Integer
    Dim ie As Integer
    Dim n As Integer
    Dim l As Integer
    Dim XV As Integer
    Dim new_bill As String
    Dim iw, ia, ib, cr1, x, ff, yn, xn, ty, bt, kk As Integer

    Dim mow_data1_row As Integer

    Dim dotext, raes, vat_k As Integer

    Dim bi, bbi, bib, bbii, prof, c, d, g_price, total, total1, total3, tot, has, too, trans, hast, maj, toot, hasper As Decimal

    Dim matex As Integer
    Dim matex1 As Integer
    Dim emte As Integer
    Dim do_what As Integer
    Dim m_count As Integer
    Dim da_v As Integer
    Dim add_update As Integer
    Dim come As Integer
    Dim action As Integer
    Dim first_update As Integer
    Dim pay_ment As Integer
    Dim scub_exist As Integer
    Dim pay_push As Integer
    Dim nn As Integer
    Dim w As Integer

    Dim old_d As String
    ''' <summary>
    ''' Dates held as String compare as text, character by character, so "10/2" sorts before "9/2"
    ''' because '1' comes before '9'; an ordering by date needs conversion to Date first.
    ''' </summary>
    Dim date_chek, date_chek1 As String
    Dim name17, name18 As String
    Dim bbdate, name34 As String
    Dim bo1, msth As Decimal


    Dim pric_c, pric_e, dd15, dd10 As String
    Dim pric_d, per_c, ul, ll, amo3, amo4, qq, d_price, Pvat As Decimal

    Dim i2, rj, haskind, old_num As Integer
    Dim n22, n23, nklf, dateh As String

    ''' <summary>
    ''' A ListViewItem can be in only one ListView at a time; adding the same object again, to this
    ''' list or another, throws ArgumentException, so each row added needs a new item or a Clone of
    ''' this one.
    ''' </summary>
    Dim item As ListViewItem

    Dim rte, mtt1, mtt2, mtt3, mtt4, mtt5, mtt6, mtt7, mtt8, mtt9 As String

    Dim box1, scub, box3, decl, paypay As String


    Dim m_count1, m_count11, m_count2, m_count3 As String

    Dim ACC_VAT, nm As String

    Dim mmed As Decimal
    Dim per, aamount, per1, net, tran, desc, gpro, net1, pre_invoce As Decimal
    Dim qn, q, qqq As Integer

    Dim da7 As Integer

    Dim query7, matname As String

    Dim mtg, datese22 As String

    ''' <summary>
    ''' Closing a SqlConnection returns its physical connection to the pool when pooling is on, so
    ''' opening and closing around each query is cheap; Dispose also closes it.
    ''' </summary>
    Dim sql_connection6, sql_connection7 As SqlClient.SqlConnection
    Dim a1, a2, has_jlsa, ajmal, prii1, defaa As Decimal
    Dim msg2 As Integer
    Dim coust_p, coos2 As String


    ''' <summary>
    ''' Because mtgg is a String, a test such as mtgg = "-1" compares text, while CInt(mtgg) gives
    ''' the number -1. Field initializers like this one run each time a Form115 is constructed,
    ''' after the base Form constructor.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Public fields can be set by any code that holds a Form115 instance, for example another form
    ''' can assign i_name and i_kode on a new Form115 before showing it, and this form's handlers
    ''' then read those values.
    ''' </summary>
    Public i_name As String
    Public i_kode As String


    Dim m400, h400, tt_time, hlaa As String

    Dim n_0, n_1 As String
    Dim pio As Integer


    Dim cr12 As Integer
    Dim doun As Integer
    Dim defaa1 As Integer
    Dim clos1 As Integer
    Dim depk As Integer
    Dim acc11, box222, dt2 As String

    Dim l_u_nm1, d_price1, dr12, u_name1, d_mklfa, c_mklfa As String

    Dim code_m As String

    Dim datese_vat As String


    Dim serch_name1 As String

    ''' <summary>
    ''' Image implements IDisposable; its GDI+ memory is released by Dispose or, later, by
    ''' finalization once no reference to it remains.
    ''' </summary>
    Private resizedimage As Image
    ''' <summary>
    ''' Declare statements are implicitly Shared, so this can be called as
    ''' Form115.ActivateKeyboardLayout without an instance; Auto lets the runtime choose the ANSI or
    ''' Unicode entry point, and the user32 function makes the given keyboard layout handle the
    ''' active input language, returning the previous layout handle or zero on failure.
    ''' </summary>
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr

    Private image01 As Image

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' An IContainer disposes every component added to it when the container itself is disposed, so
    ''' components registered with it live until that disposal.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods attach to a control's events with a Handles clause; assigning a new
    ''' object to such a field moves every Handles-bound handler to the new object, and setting it
    ''' to Nothing detaches them. Friend makes each control reachable from any code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    ''' <summary>
    ''' DomainUpDown steps through its Items as strings; with Wrap off it stops at the first and
    ''' last entries, and unless ReadOnly is set the user can type Text that matches no item.
    ''' </summary>
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents ListBox13 As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' An ImageList scales every image to its single ImageSize, so pictures of different sizes are
    ''' all drawn at that one size.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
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
    ''' When DataSource is set and AutoGenerateColumns is on, which is the default, the grid adds a
    ''' column for each source field not already bound through a column's DataPropertyName.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a DateTime, while Text follows the control's Format and the machine culture, so a
    ''' date string built from Text can differ from one computer to another.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' SizeMode decides whether an assigned image is clipped, stretched, centred or zoomed to fit
    ''' the box.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    ''' <summary>
    ''' In Details view a ListView shows one column per ColumnHeader in its Columns, in order; an
    ''' item's Text fills the first column and SubItems(1), SubItems(2) and so on fill the rest, so
    ''' a list with nine headers needs eight sub-items per item to fill a row.
    ''' </summary>
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A Process component does nothing until Start is called; StartInfo.FileName names the program
    ''' or document to open, and the component then tracks the process it started.
    ''' </summary>
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarColumn2 As CalendarColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As CalendarColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Process2 As System.Diagnostics.Process
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBox4 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' A check box cell's Value is Nothing or DBNull until set, not False, and a click changes
    ''' Value only after the edit is committed, for example by leaving the cell or calling
    ''' CommitEdit, so CellValueChanged fires late unless the grid commits on
    ''' CurrentCellDirtyStateChanged.
    ''' </summary>
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As CalendarColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel9 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Process3 As System.Diagnostics.Process
    Friend WithEvents Process4 As System.Diagnostics.Process
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Process5 As System.Diagnostics.Process
    Friend WithEvents Process6 As System.Diagnostics.Process
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file, and only then is
    ''' FileName the chosen path; with OverwritePrompt on, which is the default, the dialog asks
    ''' before an existing file is replaced.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Print raises PrintPage once per page, and a handler sets e.HasMorePages to True to be called
    ''' again; any position counters the handler keeps must be reset before the next Print, because
    ''' the same PrintDocument object is reused.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' When its Document is set, the printer and options the user picks are stored in that
    ''' document's PrinterSettings, so the next Print on that document uses them.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
#End Region


End Class
