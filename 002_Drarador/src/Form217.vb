' Declares the controls of Form217 and the state its code works with. The controls are a
' DataGridView, check-box, text and combo-box grid columns, labels, buttons, text and combo boxes,
' date pickers, list boxes, radio buttons, a picture box, a context menu and three Process
' components, all held in WithEvents fields so that handlers can bind to them with Handles
' clauses. Below the controls sit many private fields: SQL data adapters, data rows, query strings
' and Integer, Decimal and String values. Because these are fields rather than locals, they keep
' their values between calls and are shared by every method of the same form instance, so a value
' one handler leaves is what the next handler reads. None is Shared, so each open instance of the
' form has its own copy.
Imports System.Data.SqlClient
Imports DesktopSerialIO.DesktopSerialIO
Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any method of the class can subscribe to the grid's events with a
    ''' Handles clause; the field is Nothing until a control is assigned to it.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' In a check-box column, clicking a cell changes only its edit value, and the cell's Value
    ''' updates when the edit is committed, so code reading Value right after a click can still see
    ''' the old state.
    ''' </summary>
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Text-box columns hold their cell values as objects, so code reading them as numbers or dates
    ''' has to convert them and handle empty cells.
    ''' </summary>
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
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker always holds a date, even when the user has not changed it, so code reading
    ''' Value gets the current default rather than an empty value.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A DomainUpDown takes its choices from its Items collection, but unless ReadOnly is set the
    ''' user can also type text that is not in that list.
    ''' </summary>
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Exited event of a Process component is raised only when EnableRaisingEvents is True, and
    ''' a Handles clause on this WithEvents field is the way to receive it.
    ''' </summary>
    Friend WithEvents Process1 As System.Diagnostics.Process
    ''' <summary>
    ''' These generated column names are not in numeric order, and the name alone does not say which
    ''' grid a column belongs to.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Process4 As System.Diagnostics.Process
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Process5 As System.Diagnostics.Process
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ToolStripLabel items are shown only inside a ToolStrip-type container, not directly on the
    ''' form.
    ''' </summary>
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel9 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A ContextMenuStrip appears only for a control whose ContextMenuStrip property refers to it,
    ''' or when code calls Show on it.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' In a combo-box column, a cell value that is not among the column's items raises the grid's
    ''' DataError event when the cell is displayed or formatted.
    ''' </summary>
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Radio buttons in the same container with AutoCheck on exclude each other, so checking one
    ''' clears the others in that container.
    ''' </summary>
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Dim at class level makes private fields, and in VB.NET one As clause applies to every name
    ''' in the list, so each of these is a SqlDataAdapter that starts as Nothing.
    ''' </summary>
    Dim data_adapter38, data_adapter37, data_adapter23, data_adapter101, data_adapter100, data_adapter89, data_adapter36, data_adapter35, data_adapter34 As SqlDataAdapter
    Dim data_adapter33, data_adapter32, data_adapter31, data_adapter30, data_adapter22, data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15, data_adapter14 As SqlDataAdapter
    Dim data_adapter13, data_adapter12, data_adapter11, data_adapter10, data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter5, data_adapter4, data_adapter3, data_adapter As SqlDataAdapter
    ''' <summary>
    ''' A DataRow field holds a reference to a row of a DataTable, not a copy, so edits made through
    ''' it change that table.
    ''' </summary>
    Dim data_row38, data_row37, data_row10, data_row101, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row22 As DataRow
    Dim data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13 As DataRow
    Dim data_row9, data_row8, data_row7, data_row6, data_row5, data_row4, data_row3, data_row As DataRow
    ''' <summary>
    ''' These Integer fields start at 0 and are never reset automatically, so a counter reused by a
    ''' second handler starts from whatever value the first one left.
    ''' </summary>
    Dim kk38, kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk5, kk4, k3 As Integer
    Dim data_adapter24, data_adapter2, data_adapter1 As SqlDataAdapter
    Dim data_row24, data_row2 As DataRow
    Dim kk24, kk2 As Integer
    ''' <summary>
    ''' String fields start as Nothing rather than holding text until something assigns them.
    ''' </summary>
    Dim rd1, strSQL38, strSQL24, last_sel, selp1, str22, datese, lastID, mtpx, con_sfr, datese4, tt_time1, mtgh4 As String
    ''' <summary>
    ''' Decimal does base-10 arithmetic, so a value such as 0.1 added ten times gives exactly 1
    ''' instead of a binary rounding error.
    ''' </summary>
    Dim mjme, mjmer As Decimal
    Dim strSQL1, strSQL13 As String
    Dim query1, wd1, wd2, wd3 As String
    Dim bd, bc, balance, cost As Decimal
    Dim mjme1, mjmer1, mjmek As Decimal
    Dim da1, kk1, lap1, halh, uu, ron As Integer
    Dim query101, query35, query34, query31, query22, query21, query20, query19, query17, query13, query9, query8, query6, query4, query3 As String
    Dim uprice As Decimal
    Dim storese, dep_ACC, cre_ACC As String
    Dim strSQL37, strSQL4, strSQL23, strSQL20, strSQL100, strSQL89, strSQL36, strSQL35, strSQL34, strSQL32, strSQL30, strSQL19, strSQL18, strSQL17, strsql16, strsql15, strsql14, strsql11, strSQL10, strSQL, strSQL2, strSQL5 As String
    Dim da9 As Integer
    Dim da8 As Integer
    Dim da6 As Integer
    Dim da3 As Integer
    Dim a_in, a_out, i, ii, it As Integer
    Dim name1, name2, name3, name4, mc, tre, k_name1, k_name2, now_orderz, br11, name25, name26, name27, name28, name29, name30 As String
    Dim wast1, wast2, efrad, tot1 As Decimal
    ''' <summary>
    ''' Several of these are one-letter names; because they are fields, a loop in one method that
    ''' uses one as its counter overwrites any value another method stored there.
    ''' </summary>
    Dim da34, k, k2, car, h, da, unt, j, r, f, z, y, ch, nu As Integer
    Dim xx1, xxxl As Integer
    Dim acount_exist, na, new_number As Integer
    Dim dsd1, first, level, level1, msg1 As Integer
    Dim des, sto, wayp, matnamex, discou, date_ss, old_name, gm_center, gm_discount, gm_tran, dates As String

    Dim ddd, dd1, dd2, dd, TEXTLIST, dname, lan As String
    Dim fath_farac, fath_name As String
    Dim eei, dmad_teb, now_row As Integer
    Dim rt, pmony2, pmony1 As String
    Dim strsql12, namem As String
    ''' <summary>
    ''' Writing Private explicitly here has the same effect as Dim on the other field lines.
    ''' </summary>
    Private rtd, namedd As String
    Dim declL, declL1, declL2, declL3 As String
    Dim zz, zzz, zz1, zz2, zz3 As String
    Dim naks, mmsg, kk31 As Integer
    ''' <summary>
    ''' The brackets around out mark it as an escaped identifier, so the compiler reads it as a
    ''' field name and not as a keyword.
    ''' </summary>
    Dim ki, nateja, va, [out], ee, out_end As Integer
    Dim eet As Integer
    Dim mad_teb As Integer
    Dim ie As Integer
    Dim n As Integer
    Dim l As Integer
    Dim XV As Integer
    Dim iw, ia, ib, cr1, x, ff, yn, xn, ty, bt, kk As Integer
    Dim mow_data1_row, dotext As Integer
    Dim bi, bbi, bib, bbii, prof, c, d As Decimal
    Dim g_price, total, total1, total3 As Decimal
    Dim tot, has, too, trans, hast As Decimal
    Dim maj, toot, hasper As Decimal
    Dim matex, matex1, emte As Integer
    Dim do_what, m_count, da_v, add_update, come, action As Integer
    Dim now_number_bill, first_update As Integer
    Dim pay_ment, scub_exist, pay_push, nn, w As Integer
    Dim old_d, date_chek, date_chek1, name17, name18, bbdate, name34 As String
    Dim fff1, fff2 As String
    Dim bo1, msth As Decimal
    Dim pric_c, pric_e, dd15, dd10 As String
    Dim pric_d, per_c, ul, ll, amo3, amo4 As Decimal
    Dim qq, d_price As Decimal
    Dim i2, rj, haskind As Integer
    Dim n22, n23, nklf, dateh As String
    ''' <summary>
    ''' Holds a reference to a single ListViewItem and is Nothing until one is assigned.
    ''' </summary>
    Dim item As ListViewItem
    Dim mtt1, mtt2, mtt3, mtt4, mtt5, mtt6, mtt7, mtt8, mtt9 As String
    Dim box1, scub, box3, decl, paypay As String
    Dim m_count1, m_count11, m_count2, m_count3, nm, m_count4 As String
    Dim mmed, per, aamount, per1 As Decimal
    Dim net, tran, desc, gpro, net1 As Decimal
    Dim pre_invoce As Decimal
    Dim qn, q, qqq As Integer
    Dim da7 As Integer
    Dim query7, matname, mtg, datese22 As String
    ''' <summary>
    ''' A connection kept in a field stays open across handler calls after it is opened, until Close
    ''' or Dispose is called on it.
    ''' </summary>
    Dim sql_connection6 As SqlConnection
    Dim sql_connection7 As SqlConnection
    Dim a1, a2, has_jlsa, ajmal As Decimal
    Dim prii1 As Decimal
    Dim defaa As Decimal
    Dim per_ss As Decimal
    Dim msg2 As Integer
    Dim coust_p As String
    Dim coos2 As String
    ''' <summary>
    ''' Unlike the other string fields, this one gets an initial value of "-1", assigned each time
    ''' an instance is constructed.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Public, unlike the Dim fields, so code outside the form can read or set it on a given
    ''' instance.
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
    Dim acc11, box222, dt2, temp1 As String
    Dim from_row, to_row, row_voice As Integer
    ''' <summary>
    ''' Boolean fields start as False.
    ''' </summary>
    Dim new_page As Boolean
    Dim r1_n2 As String
    Dim r1_n1 As String
    Dim l_u_nm1 As String
    Dim d_t As Integer

    Dim datese_ne As String

    ''' <summary>
    ''' These upper-case names are plain Dim fields, not Const, so any method can change them at run
    ''' time.
    ''' </summary>
    Dim KIND_R As String
    Dim KIND_A As String
    Dim KIND_E As String
    Dim KIND_BA As String
    Dim KIND_BE As String
    Dim PRICE_A As String
    Dim PRICE_E As String

    Dim per_bank, ar_card, en_card, card_acc, per_acc, tper_acc, tcard_acc As String
    Dim now_date_exp As String
    Dim pr_un1, unit_2 As Decimal
    Dim d_mklfa, C_mklfa As String
    Dim sa12 As Decimal
    Dim dr12 As Integer
    Dim raes As Integer
    Dim txt_62 As String
    Dim Delivery_inv As String
    Dim serch_name1 As String
    ''' <summary>
    ''' Both start at 0 and keep any total added to them until they are explicitly cleared.
    ''' </summary>
    Dim sub2, sub3 As Decimal
End Class
