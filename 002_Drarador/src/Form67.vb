' Form67 is a Windows Forms window, and this part of the class holds only declarations: the
' controls it shows and the state its code keeps. The controls include a grid's columns, a tabbed
' panel, text boxes, labels, picture boxes, a menu, a tooltip and a timer. The data-access fields
' are SQL Server adapters and rows, kept beside a large set of Integer, String and Decimal scratch
' values. Because the class is Partial, these fields merge with every other Partial declaration of
' Form67 in the assembly into one class.
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets a method name these controls in a Handles clause, and reassigning the field
    ''' moves the event hookup to the new object.
    ''' </summary>
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column4 and Column19 are combo box columns, so their cells show a drop-down list instead of
    ''' free text, unlike the surrounding text box columns.
    ''' </summary>
    Friend WithEvents Column4 As DataGridViewComboBoxColumn
    Friend WithEvents Column19 As DataGridViewComboBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Column18 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column17 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column20 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn
    Friend WithEvents Column23 As DataGridViewTextBoxColumn
    Friend WithEvents Column24 As DataGridViewTextBoxColumn
    Friend WithEvents Column25 As DataGridViewTextBoxColumn
    Friend WithEvents Column26 As DataGridViewTextBoxColumn
    Friend WithEvents Column27 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The tab panel and tab item come from the DevComponents DotNetBar library, not from
    ''' System.Windows.Forms.
    ''' </summary>
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents TextBox18 As TextBox
    ''' <summary>
    ''' This field is Private and not WithEvents, so no Handles clause can target it, and it stays
    ''' Nothing until code assigns a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label62 As Label
    ''' <summary>
    ''' Tick events of a System.Windows.Forms.Timer are raised on the UI thread, so handlers can
    ''' update controls without Invoke, but a slow handler freezes the form.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    ''' <summary>
    ''' The identifier mixes non-Latin letters with ToolStripMenuItem, which Visual Basic accepts
    ''' because identifiers may use Unicode letters.
    ''' </summary>
    Friend WithEvents أوامرToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    ''' <summary>
    ''' Each adapter in this single declaration starts as Nothing, so calling Fill or Update before
    ''' one is constructed throws NullReferenceException.
    ''' </summary>
    Private data_adapter47, data_adapter46, data_adapter45, data_adapter43, data_adapter41, data_adapter39, data_adapter37, data_adapter25, data_adapter23, data_adapter101, data_adapter100, data_adapter89, data_adapter36, data_adapter35, data_adapter34, data_adapter33, data_adapter32, data_adapter31, data_adapter30, data_adapter22, data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15, data_adapter14, data_adapter13, data_adapter12, data_adapter11, data_adapter10, data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter4, data_adapter3, data_adapter, data_adapter5, data_adapter2 As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Every DataRow field begins as Nothing and only refers to a row once code assigns one from a
    ''' table.
    ''' </summary>
    Private data_row47, data_row46, data_row45, data_row43, data_row41, data_row39, data_row37, data_row10, data_row101, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row25, data_row22, data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13, data_row9, data_row8, data_row7, data_row6, data_row4, data_row3, data_row, data_row2, data_row5 As DataRow
    ''' <summary>
    ''' These counters default to 0, and Integer arithmetic past 2,147,483,647 throws
    ''' OverflowException unless overflow checks are turned off.
    ''' </summary>
    Private kk47, kk46, kk45, kk43, kk41, kk39, kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk25, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk4, k3 As Integer
    ''' <summary>
    ''' String fields start as Nothing, yet Visual Basic's &amp; treats Nothing as empty, so Nothing
    ''' &amp; "x" yields "x" without an error.
    ''' </summary>
    Private strSQL47, strSQL46, strSQL45, strSQL43, strSQL41, strSQL39, strSQL6, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1, strSQL34, strSQL13, strSQL14, strSQL, strSQL19, strSQL25, strSQL20, strSQL11, strsql15, strSQL18, strSQL21, strSQL89 As String
    ''' <summary>
    ''' A class-level Dim is Private, so this connection, like the other Dim fields below, is
    ''' reachable only from inside Form67.
    ''' </summary>
    Dim sql_connection34 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Being Public, serh67 can be set by other code on a Form67 instance, for example before the
    ''' form is shown.
    ''' </summary>
    Public serh67 As Integer
    Private kk6, kk5, kk3, kk2, kk1, kk, da34, da3, i, pw, row_b, emp_X, xxb As Integer
    Dim b_name2 As String
    Dim pw6, row_b6, emp_X6, xxb6 As Integer
    Dim cr11, new_number As Integer
    ''' <summary>
    ''' These four branch strings are Public, so callers can read or assign them directly on the
    ''' instance.
    ''' </summary>
    Public branch_ar As String
    Public branch_en As String
    Public lod_branch_ar As String
    Public lod_branch_en As String
    Dim stor1, stor2 As String

    ''' <summary>
    ''' Decimal keeps base-10 digits exactly, so 0.1D + 0.2D equals 0.3D, while the same sum in
    ''' Double is not exactly 0.3.
    ''' </summary>
    Dim cost, d_price As Decimal
    Dim ajmal, ajmal8, a1 As Decimal
    Dim Pvat As Decimal
    Dim pi1 As String
    Dim k_name1, k_name2 As String
    Dim m_cr, m_caa, m_cae, m_cuna, m_cune, m_csh As String
    Dim br11 As String
    Dim datese As String
    Dim box1 As String
    Dim box_N As String

    Dim name25, name29, name30 As String
    Dim zx, uu As Integer
    Dim boi As String
    Dim date_t1 As String
    Dim bba As Integer
    Dim m400, h400 As String
    Dim tt_time As String
    Dim name2 As String
    Dim dd, dd1, lastID As String
    Dim mmed, per, aamount, per1, net, tran, desc, gpro As Decimal
    Dim net1, pre_invoce, a2, has_jlsa As Decimal
    Dim prii1, defaa, per_ss As Decimal
    Dim msg2 As Integer
    Dim coust_p, coos2, mtgg As String
    Public i_name, i_kode As String
    Dim n_0 As String
    Dim n_1 As String
    Dim pio As Integer
    Dim cr12 As Integer
    Dim doun As Integer
    Dim defaa1 As Integer
    Dim clos1 As Integer
    Dim depk As Integer
    Dim acc11, box222 As String
    Dim dt2, temp1, stor_ar, stor_en As String
    Dim from_row As Integer
    Dim to_row As Integer
    Dim row_voice As Integer
    Dim first As Integer
    ''' <summary>
    ''' new_page defaults to False until code sets it.
    ''' </summary>
    Dim new_page As Boolean
    Dim r1_n2, r1_n1, l_u_nm1 As String
    Dim d_t As Integer
    Dim KIND_R, KIND_A, KIND_E, KIND_BA, KIND_BE, PRICE_A, PRICE_E As String
    Dim box3, decl, paypay As String
    Dim m_count1, m_count11, m_count2, m_count3 As String
    Dim nm, bill_num1 As String
    Dim Acc_VAT, lod_acc_vat, per_bank As String
    Dim ar_card, en_card, now_date_exp As String
    Dim pr_un1, unit_2 As Decimal
    ''' <summary>
    ''' All of these Decimal fields start at 0D, so adding to one before it is assigned simply
    ''' accumulates from zero.
    ''' </summary>
    Dim bi, bbi, bib, bbii, prof, c, d, g_price, total, total1, total3, tot, has, too, trans, hast, maj, toot, hasper As Decimal

    Dim show_x1, show_x2, show_x3, show_x4, show_x5, show_x6, show_x7, show_x8, show_x9, show_x10, show_x11, show_x12 As Integer
    Dim depr_i1, depr_i2, depr_i3 As String
    Dim raes, now_number_bill As Integer
    Dim pay_kind67 As String
    ''' <summary>
    ''' This block of Public fields can be read and written by any code holding the form instance,
    ''' so their values can change from outside this class.
    ''' </summary>
    Public pluss_row As Integer
    Public Stattt As String
    Public diiis As Decimal
    Public PrinterN As String
    Public order67 As String
    ''' <summary>
    ''' Both totals are Public Decimals that default to 0D.
    ''' </summary>
    Public tot_af_Vat, tot_af_d As Decimal
    Public wer_hous As String
    Public tqm22, tqm25, tqm27, tqm29 As Decimal
    Public cus_card1, cus_card2, cus_card3, cus_card4 As String
    Public gold_mmed1 As Decimal
    Dim ar_card1, en_card1, ar_card2, en_card2, ar_card3, en_card3 As String
    Dim bank1_acc, bank2_acc, bank3_acc, card_acc1, card_acc2, card_acc3 As String
    Dim Top_acc1, Top_acc2, Top_acc3, per_acc1, per_acc2, per_acc3 As String
    Dim bank1_Commission, bank2_Commission, bank3_Commission As String
    Dim per_bank1, per_bank2, per_bank3, datese_vat As String
    Dim nline As String
    Dim qr001, qr002, qr003, qr004, qr005 As String

End Class
