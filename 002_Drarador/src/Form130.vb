' Declares the controls and the form-level working state of a Windows Forms window: tool strips
' with buttons, labels and a text box, two DataGridViews with typed columns, combo boxes, list
' views, text boxes, a picture box, an open-file dialog and a print document. The controls are
' Friend WithEvents fields, so handlers in the class can attach to their events with Handles
' clauses. The remaining fields are private storage shared by every method of the partial class:
' SQL data adapters, data rows, connections, query strings, counters and Decimal amounts. Because
' they live on the form instance, a value one handler leaves behind is what the next handler reads
' until something overwrites it.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports JbsaPrintDataGridView
Imports DevComponents.DotNetBar.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method declare Handles ToolStripButton1.Click and the like, and if the
    ''' field is ever reassigned VB detaches the handlers from the old object and attaches them to
    ''' the new one; Friend access lets other code in the same assembly reach the control.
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
    ''' A DataGridViewColumn can sit in only one grid's Columns collection at a time, so each column
    ''' field declared below belongs to exactly one of these two grids.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing while no entry is chosen, so
    ''' code reading it before a choice gets those values rather than the first item.
    ''' </summary>
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is never Nothing; a cleared box yields "", and CDec("") or CInt("") throws
    ''' InvalidCastException, so numeric input from these boxes needs a check before conversion.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    ''' <summary>
    ''' DomainUpDown steps through a fixed list of strings in its Items collection, and what code
    ''' reads back is its Text, not a number.
    ''' </summary>
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' ListView columns show only in Details view; for each ListViewItem added, its Text fills the
    ''' first column and its SubItems fill the rest in header order.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file, so FileName is
    ''' meaningful only after that result.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the image it replaces.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Print raises PrintPage once per page for as long as the handler sets e.HasMorePages to True,
    ''' so anything that must carry over from one page to the next has to live in class fields,
    ''' because the handler's locals start fresh on every call.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Value is always a valid DateTime, so reading it never yields an empty date.
    ''' </summary>
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Despite the text-box style name this is a DataGridViewComboBoxColumn, so each cell value
    ''' must match an entry of the column's Items or data source, or the grid raises its DataError
    ''' event.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column6 is the only column here taken from the DevComponents DotNetBar library, a
    ''' DataGridViewComboBoxExColumn rather than the standard WinForms combo column.
    ''' </summary>
    Friend WithEvents Column6 As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column14, Column18, Column19 and Column20 are combo box columns among text columns, so the
    ''' same rule applies: their cell values must match their item lists.
    ''' </summary>
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label

    ''' <summary>
    ''' In a VB declaration list that ends with a single As, every name takes that type, so all of
    ''' these are SqlDataAdapter; as class-level Dim fields they are private and start as Nothing
    ''' until assigned.
    ''' </summary>
    Dim data_adapter37, data_adapter23, data_adapter101, data_adapter100, data_adapter89, data_adapter36, data_adapter35, data_adapter34, data_adapter33, data_adapter32, data_adapter31, data_adapter30, data_adapter22, data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15, data_adapter14, data_adapter13, data_adapter12, data_adapter11, data_adapter10, data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter4, data_adapter3, data_adapter As SqlDataAdapter
    ''' <summary>
    ''' Each DataRow refers to a row of some DataTable, so setting a column through it changes that
    ''' table's data and row state, which an adapter's Update then acts on.
    ''' </summary>
    Dim data_row37, data_row10, data_row101, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row22, data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13, data_row9, data_row8, data_row7, data_row6, data_row4, data_row3, data_row As DataRow
    ''' <summary>
    ''' Integer fields start at 0 and keep whatever value the last method stored, so a counter here
    ''' must be reset before a new pass or it continues from the previous total.
    ''' </summary>
    Dim kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk4, k3 As Integer
    ''' <summary>
    ''' String fields start as Nothing; VB's &amp; operator and = comparison treat Nothing like "",
    ''' but a member call such as .Trim on one never assigned throws NullReferenceException.
    ''' </summary>
    Dim query101, query35, query34, query31, query22, query21, query20, query19, query17, query13, query9, query8, query6, query4, query3 As String
    Dim strSQL37, strSQL23, strSQL20, strSQL100, strSQL89, strSQL36, strSQL34, strSQL32, strSQL30, strSQL19, strSQL18, strSQL17, strsql16, strsql15, strsql14, strsql11, strSQL10, strSQL, strSQL2, strSQL3, strSQL1, strSQL13 As String
    Dim data_adapter2 As SqlDataAdapter
    Dim data_row2 As DataRow
    Dim kk2 As Integer
    ''' <summary>
    ''' As a field, this SqlConnection and its open or closed state are shared by all methods of the
    ''' class rather than belonging to a single call.
    ''' </summary>
    Dim sql_connection34 As SqlConnection
    Dim data_adapter1 As SqlDataAdapter
    Dim query1 As String
    Dim datese22 As String
    Dim dd, name1, now_orderz, eeetty, aaaddyy1, aaaddy, aaaddyy2, color_nf, n_row_n As String
    Dim acount_exist As Integer
    Dim ro_1 As Integer
    Dim name_Column14 As String
    ''' <summary>
    ''' Decimal holds base-10 digits exactly, so adding 0.1 ten times gives exactly 1.0, where
    ''' Double would give 0.9999999999999999.
    ''' </summary>
    Dim wth1, hth1 As Decimal
    Dim ttt2, ttt22, tttd1, tttd2, ttt3, ttt7, ttt8, ttt11, ttt12, taa47 As String
    Dim ssan, datese1, datese3, nnra_130 As String
    Dim rd1 As String
    Dim ffar As String
    Dim data_adapter24 As SqlDataAdapter
    Dim data_row24 As DataRow
    Dim kk24 As Integer
    Dim strSQL24, last_sel, selp1, str22, datese, lastID As String
    Dim mjme, mjmer As Decimal
    Dim wd1, wd2, wd3 As String
    Dim bd, bc, balance, cost, mjme1, mjmer1, mjmek As Decimal
    ''' <summary>
    ''' Integer is 32-bit signed, so a value here past 2,147,483,647 throws OverflowException under
    ''' VB's default overflow checking instead of wrapping to a negative number.
    ''' </summary>
    Dim da1, kk1, lap1, halh, uu, ron, ron2, da9, da8, da6, da3, a_in, a_out, i, ii, it As Integer
    Dim name2, name3, name4, mc, tre, k_name1, k_name2, br11, name25, name26, name27, name28, name29, name30 As String
    Dim wast1, wast2, efrad, tot1 As Decimal
    Dim da34, k, k2, car, h, da, unt, j, r, f, z, y, ch, nu, xx1, xxxl, na, new_number, dsd1, first, level, level1, msg1 As Integer
    Dim des, sto, wayp, matnamex, discou, date_ss, old_name, gm_center, gm_discount, gm_tran, dates As String
    Dim ddd, dd1, dd2, TEXTLIST, dname, lan, fath_farac, fath_name As String
    Dim eei, dmad_teb, now_row As Integer
    Dim rt, pmony2, pmony1, strsql12, namem, rtd, namedd, declL, declL1, declL2, declL3, zz, zzz, zz1, zz2, zz3 As String
    Dim naks As Integer
    Dim mmsg As Integer
    Dim kk31 As Integer
    Dim ki As Integer
    Dim nateja As Integer
    Dim va As Integer
    ''' <summary>
    ''' The brackets make [out] an escaped identifier, so the compiler reads it as an ordinary field
    ''' name.
    ''' </summary>
    Dim [out] As Integer
    Dim ee As Integer
    Dim out_end As Integer
    Dim eet As Integer
    Dim mad_teb As Integer
    Dim ie As Integer
    Dim n As Integer
    Dim l As Integer
    Dim XV As Integer
    Dim iw, ia, ib, cr1, x, ff, yn, xn, ty, bt, kk, mow_data1_row, dotext As Integer
    ''' <summary>
    ''' Decimal fields start at 0D, and dividing a Decimal by zero throws DivideByZeroException
    ''' instead of returning Infinity as Double would, so any of these used as a divisor needs a
    ''' zero check.
    ''' </summary>
    Dim bi, bbi, bib, bbii, prof, c, d, g_price, total, total1, total3, tot, has, too, trans, hast, maj, toot, hasper As Decimal
    Dim matex, matex1, emte, do_what, m_count, da_v, add_update, come, action, now_number_bill, first_update, pay_ment, scub_exist, pay_push, nn, w As Integer
    Dim old_d, date_chek, date_chek1, name17, name18, bbdate, name34 As String
    Dim bo1, msth As Decimal
    Dim pric_c, pric_e, dd15, dd10 As String
    Dim pric_d, per_c, ul, ll, amo3, amo4, qq, d_price, Lowest_price, hd_adna_w, hd_adna_h, hd_adna_m As Decimal
    Dim i2, rj, haskind As Integer
    Dim n22, n23, nklf, dateh As String
    ''' <summary>
    ''' A single shared ListViewItem reference; one ListViewItem instance can belong to only one
    ''' ListView once, and adding it a second time throws ArgumentException, so each row needs a
    ''' fresh instance assigned here.
    ''' </summary>
    Dim item As ListViewItem
    Dim mtt1, mtt2, mtt3, mtt4, mtt5, mtt6, mtt7, mtt8, mtt9 As String
    Dim box1, scub, box3, decl, paypay, m_count1, m_count11, m_count2, m_count3, nm, m_count4 As String
    Dim mmed, per, aamount, per1, net, desc, gpro, net1, pre_invoce As Decimal
    ''' <summary>
    ''' CInt or an implicit conversion from Decimal into these Integers rounds ties to the even
    ''' neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim qn, q, qqq As Integer
    Dim da7 As Integer
    Dim query7, matname, mtg As String
    Dim sql_connection6 As SqlConnection
    Dim sql_connection7 As SqlConnection
    Dim a1, a2, has_jlsa, ajmal, prii1, defaa, per_ss As Decimal
    Dim msg2 As Integer
    Dim coust_p, coos2 As String
    ''' <summary>
    ''' The only field in this declaration list with an initializer, so mtgg starts as "-1" while
    ''' every other String field starts as Nothing.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Unlike the Dim fields, which are private, these two are Public, so code holding a Form130
    ''' instance can set or read them directly.
    ''' </summary>
    Public i_name, i_kode As String
    Dim m400, h400 As String
    Dim tt_time As String
    Dim n_0, n_1 As String
    Dim pio As Integer
    Dim cr12 As Integer
    Dim doun As Integer
    Dim defaa1, clos1, depk As Integer
    Dim acc11, box222, dt2, temp1 As String
    Dim from_row As Integer
    Dim to_row As Integer
    Dim row_voice As Integer
    ''' <summary>
    ''' Boolean fields start False until a method sets them.
    ''' </summary>
    Dim new_page As Boolean
    Dim r1_n2 As String
    Dim r1_n1 As String
    Dim l_u_nm1 As String
    Dim d_t As Integer
    Dim datese_ne As String
    Dim KIND_R As String
    Dim KIND_A, KIND_E As String
    Dim KIND_BA, KIND_BE As String
    Dim PRICE_A As String
    Dim PRICE_E As String
    Dim per_bank As String
    Dim ar_card As String
    Dim en_card As String
    Dim card_acc As String
    Dim per_acc As String
    Dim tper_acc As String
    Dim tcard_acc As String
    Dim now_date_exp As String
    ''' <summary>
    ''' These are Decimal, so arithmetic mixing them with the Integer fields widens the Integer to
    ''' Decimal; for example 3 * 2.5D gives 7.5D with no rounding.
    ''' </summary>
    Dim pr_un1, unit_2, balnc_i As Decimal

End Class
