' Declares the state of a Windows Forms window. The first part is the designer-placed controls,
' exposed as Friend WithEvents fields. The rest is a large set of Private class-level fields: SQL
' Server data-access objects (SqlDataAdapter, DataRow, SqlConnection and SQL text), counters, text
' buffers and Decimal accumulators. No method is declared here, so nothing in this class sets an
' order for filling these fields. Each field keeps its value between event handlers and is shared
' by all code of the class that touches it. Integer and Decimal fields start at zero, String
' fields at Nothing, the Boolean at False, and mtgg at "-1"; importing System.Convert lets its
' Shared conversion methods be called without the Convert prefix.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Convert
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are ListView column headers. Every control field is WithEvents, so assigning a new
    ''' object to one moves any Handles-bound handlers to the new object and detaches them from the
    ''' old one. Setting the field to Nothing stops those handlers from running.
    ''' </summary>
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException. With the default
    ''' range of 0 to 100, a computed value of 101 fails, so clamp any derived progress before
    ''' assigning it.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Exited is raised only after EnableRaisingEvents is set True. Its handler runs on a
    ''' thread-pool thread unless SynchronizingObject points at a control, which matters before
    ''' touching any control from it.
    ''' </summary>
    Friend WithEvents Process4 As System.Diagnostics.Process
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel9 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The strip appears on right-click only for controls whose ContextMenuStrip property
    ''' references it. Each ToolStripMenuItem below raises its own Click event.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing when nothing is selected, so check the index
    ''' before reading the item. The same rule holds for the combo boxes.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' With the DropDown style, Text can hold a typed value that matches no item, while
    ''' SelectedIndex stays -1.
    ''' </summary>
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declaration order here does not decide display order. That comes from each column's
    ''' DisplayIndex and the order in which columns are added to the grid.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewComboBoxColumn cell whose value is not among its column's Items or DataSource
    ''' values raises the grid's DataError event when drawn. Values written into Column4, Column19,
    ''' Column17, Column11 and Column18 must therefore match their lists exactly.
    ''' </summary>
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Radio buttons sharing a parent container uncheck each other automatically while AutoCheck is
    ''' True. CheckedChanged fires both for the button turning off and for the one turning on.
    ''' </summary>
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Class-level Dim fields are Private and start as Nothing. A Fill or Update call on an
    ''' adapter before it has been created throws
    ''' NullReferenceException. Each object stays alive for the life of the form and keeps whatever
    ''' the last handler to use it left there.
    ''' </summary>
    Dim data_adapter37, data_adapter23, data_adapter101, data_adapter100, data_adapter89, data_adapter36, data_adapter35, data_adapter34, data_adapter33, data_adapter32, data_adapter31, data_adapter30, data_adapter22 As SqlDataAdapter
    ''' <summary>
    ''' Fill opens a closed connection itself and returns it to its prior state. Update needs an
    ''' InsertCommand, UpdateCommand or DeleteCommand matching the changed rows, for example from a
    ''' SqlCommandBuilder, or it throws InvalidOperationException.
    ''' </summary>
    Dim data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15, data_adapter14, data_adapter13, data_adapter12, data_adapter11, data_adapter10 As SqlDataAdapter
    Dim data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter5, data_adapter4, data_adapter3, data_adapter As SqlDataAdapter
    ''' <summary>
    ''' A DataRow belongs to the table whose NewRow created it. Adding it to another table, or twice
    ''' to the same table, throws ArgumentException, so take a fresh NewRow for every insert.
    ''' </summary>
    Dim data_row37, data_row10, data_row101, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row22 As DataRow
    Dim data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13 As DataRow
    Dim data_row9, data_row8, data_row7, data_row6, data_row5, data_row4, data_row3, data_row As DataRow
    ''' <summary>
    ''' These counters are 32-bit, with a range of -2,147,483,648 to 2,147,483,647. Under VB's
    ''' default overflow checking, going past the limit throws OverflowException instead of
    ''' wrapping.
    ''' </summary>
    Dim kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk22 As Integer
    Dim kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10 As Integer
    Dim kk5, kk4, k3 As Integer

    Dim rd1 As String

    Dim data_adapter24 As SqlDataAdapter
    Dim data_row24 As DataRow
    Dim kk24 As Integer
    Dim strSQL24 As String

    ''' <summary>
    ''' These text fields start as Nothing. The &amp; operator treats Nothing as empty text, but
    ''' calling a member such as Trim or Length on an unassigned field throws
    ''' NullReferenceException.
    ''' </summary>
    Dim last_sel, selp1, str22, datese, lastID, mtpx, con_sfr, datese4, tt_time1, mtgh4 As String
    ''' <summary>
    ''' Decimal keeps base-10 fractions exact, so 0.1D + 0.2D equals 0.3D. Storing a Decimal into
    ''' one of the Integer fields rounds half to even: 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim mjme, mjmer As Decimal
    Dim strSQL1, strSQL13 As String
    Dim data_adapter2 As SqlDataAdapter
    Dim data_row2 As DataRow
    Dim kk2 As Integer
    Dim data_adapter1 As SqlDataAdapter
    Dim query1, wd1, wd2, wd3 As String
    Dim bd, bc, balance, cost, mjme1, mjmer1, mjmek As Decimal
    Dim da1, kk1, lap1, halh, uu, ron As Integer
    Dim query101 As String
    Dim query35 As String
    Dim query34 As String
    Dim query31 As String
    Dim query22 As String
    Dim query21 As String
    Dim query20 As String
    Dim query19 As String
    Dim query17 As String
    Dim query13 As String
    Dim query9 As String
    Dim query8 As String
    Dim query6 As String
    Dim query4 As String
    Dim query3 As String
    Dim strSQL37 As String
    Dim strSQL4 As String
    Dim strSQL23 As String
    Dim strSQL20 As String
    Dim strSQL100 As String
    Dim strSQL89 As String
    Dim strSQL36 As String
    Dim strSQL35 As String
    Dim strSQL34 As String
    Dim strSQL32 As String
    Dim strSQL30 As String
    Dim strSQL19 As String
    Dim strSQL18 As String
    Dim strSQL17 As String
    Dim strsql16 As String
    Dim strsql15 As String
    Dim strsql14 As String
    Dim strsql11 As String
    Dim strSQL10 As String
    Dim strSQL As String
    Dim strSQL2 As String
    Dim strSQL5 As String


    ''' <summary>
    ''' Loop indexes such as i, ii and it are class-level, so all handlers share them. A call made
    ''' inside a loop that also loops on the same field moves the outer loop's position.
    ''' </summary>
    Dim da9, da8, da6, da3, a_in, a_out, i, ii, it As Integer
    Dim name1, name2, name3, name4, mc, tre, k_name1, k_name2 As String
    Dim now_orderz, br11, name25, name26, name27, name28, name29, name30 As String
    Dim wast1, wast2, efrad, tot1 As Decimal

    Dim da34, k, k2, car, h, da, unt, j, r, f, z, y, ch, nu, xx1, xxxl As Integer
    Dim acount_exist, na, new_number, dsd1, first, level, level1, msg1 As Integer
    Dim des, sto, wayp, matnamex, discou, date_ss, old_name, gm_center, gm_discount, gm_tran, dates As String
    Dim unit_X As Decimal
    Dim ch1 As Integer
    Dim gr As Integer
    Dim amok As Integer
    Dim amok1 As Integer
    Dim rtty As Integer
    Dim rtty8 As Integer
    Dim rtty9 As Integer
    Dim ado As Integer
    Dim dao As Integer
    Dim rw As Integer
    Dim rw111 As Integer
    Dim hoo1 As Integer
    Dim ddd, dd1, dd2, dd, TEXTLIST, dname, lan As String

    Dim fath_farac, fath_name As String

    Dim eei, dmad_teb, now_row As Integer
    Dim rt, pmony2, pmony1, strsql12 As String

    Dim namem As String

    Dim rtd, namedd As String

    Dim declL, declL1, declL2, declL3 As String

    Dim zz, zzz, zz1, zz2, zz3 As String
    Dim naks As Integer
    Dim mmsg As Integer
    Dim kk31 As Integer
    Dim ki As Integer
    Dim nateja As Integer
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
    Dim xx As Integer
    Dim lin As Integer
    Dim iw As Integer
    Dim ia, ib As Integer
    Dim cr1 As Integer
    Dim x As Integer
    Dim ff As Integer
    Dim yn As Integer
    Dim xn, ty, bt, kk As Integer
    Dim mow_data1_row, dotext As Integer
    Dim bi, bbi, bib, bbii As Decimal
    Dim prof As Decimal
    ''' <summary>
    ''' Dividing one of these Decimals by zero throws DivideByZeroException, unlike Double, which
    ''' yields Infinity. Guard every divisor read from a field that may still be 0.
    ''' </summary>
    Dim c, d, g_price, total, total1, total3, tot, has, too, trans, hast, maj, toot, hasper As Decimal
    Dim matex, matex1, emte, do_what, m_count, da_v As Integer
    Dim add_update, come, action, now_number_bill, first_update As Integer
    Dim pay_ment, scub_exist, pay_push As Integer
    Dim nn, w As Integer
    Dim old_d, date_chek, date_chek1, name17, name18, bbdate, name34, fff1, fff2 As String
    Dim bo1, msth As Decimal
    Dim pric_c, pric_e, dd15, dd10 As String
    Dim pric_d, per_c, ul, ll, amo3, amo4, qq, d_price As Decimal
    Dim i2, rj, haskind As Integer
    Dim n22, n23, nklf, dateh As String
    ''' <summary>
    ''' A ListViewItem can sit in only one ListView at a time. Adding the same instance again, to
    ''' that list or another, throws ArgumentException, so create or Clone a new item for each add.
    ''' </summary>
    Dim item As ListViewItem
    Dim mtt1, mtt2, mtt3, mtt4, mtt5, mtt6, mtt7, mtt8, mtt9 As String
    Dim box1, scub, box3, decl As String
    Dim paypay As String
    Dim m_count1, m_count11, m_count2, m_count3, nm As String
    Dim m_count4 As String
    Dim mmed As Decimal
    Dim per, aamount, per1, net, tran, desc, gpro, net1, pre_invoce As Decimal
    Dim qn, q, qqq As Integer
    Dim da7 As Integer
    Dim query7 As String
    Dim matname As String
    Dim mtg, datese22 As String
    ''' <summary>
    ''' These connections stay closed until Open is called. Each opened one holds a pooled physical
    ''' connection until Close or Dispose returns it, and calling Open on one already open throws
    ''' InvalidOperationException.
    ''' </summary>
    Dim sql_connection6 As SqlConnection
    Dim sql_connection7 As SqlConnection
    Dim a1, a2, has_jlsa, ajmal, prii1, defaa, per_ss As Decimal
    Dim msg2 As Integer
    Dim coust_p, coos2 As String
    ''' <summary>
    ''' This is the only field given an initializer, so it holds the text "-1" instead of Nothing
    ''' until first reassigned. CInt or Val of it yields -1.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Unlike the Private Dim fields, these two strings are Public, so any code holding a Form177
    ''' reference can read or set them directly.
    ''' </summary>
    Public i_name As String
    Public i_kode As String
    Dim m400, h400 As String
    Dim tt_time As String
    Dim n_0, n_1 As String

    Dim pio As Integer
    Dim cr12 As Integer
    Dim doun As Integer
    Dim defaa1 As Integer
    Dim clos1 As Integer
    Dim depk As Integer

    Dim acc11, box222 As String
    Dim dt2 As String
    Dim temp1 As String

    Dim from_row, to_row, row_voice As Integer
    ''' <summary>
    ''' The Boolean starts False and the Integers on the previous line start at 0. Being fields,
    ''' they keep their last values across calls, so any reuse needs an explicit reset.
    ''' </summary>
    Dim new_page As Boolean
    Dim r1_n2 As String
    Dim r1_n1 As String
    Dim l_u_nm1 As String
    Dim d_t As Integer
    Dim datese_ne As String
    Dim KIND_R, KIND_A, KIND_E, KIND_BA, KIND_BE, PRICE_A, PRICE_E As String
    Dim per_bank, ar_card, en_card, card_acc, per_acc, tper_acc, tcard_acc As String
    Dim now_date_exp As String
    Dim pr_un1, unit_2 As Decimal
    Dim d_mklfa As String
    Dim C_mklfa As String
    Dim sa12 As Decimal
    Dim dr12, raes As Integer
    Dim txt_62 As String

    Dim Delivery_inv As String
    Dim serch_name1 As String
End Class
