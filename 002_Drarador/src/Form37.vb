' Declares the state of a Windows Forms form class whose members are split across partial files;
' this part holds only fields and no methods. The fields fall into designer-style control
' references declared WithEvents, ADO.NET adapter, data set and row holders, and a long run of
' scalar working values. Because the class is Partial, every field here is visible to all other
' parts of Form37, and the Public and Friend ones are also visible to outside code holding an
' instance. Every field starts at its type default: Nothing for references and strings, 0 for
' numbers, False for Booleans. The Imports apply only to this file, so other partial files need
' their own Imports for these namespaces.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.Drawing.Drawing2D
Imports DesktopSerialIO
Imports DesktopSerialIO.SerialIO
Imports DesktopSerialIO.SerialDeviceEnumerator
Imports System.Data.SqlTypes
Imports QRCoder
Imports ZXing
Imports ZXing.QrCode
Imports ZXing.QrCode.Internal
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Dim sp As SerialPort
    ''' <summary>
    ''' WithEvents lets any part of the class attach handlers with Handles clauses. Assigning a
    ''' different column object to the field moves those handlers to the new object automatically.
    ''' </summary>
    Friend WithEvents Column41 As DataGridViewTextBoxColumn
    Friend WithEvents Column42 As DataGridViewTextBoxColumn
    Friend WithEvents Column43 As DataGridViewTextBoxColumn
    Friend WithEvents Column44 As DataGridViewTextBoxColumn
    Friend WithEvents Column45 As DataGridViewTextBoxColumn
    Friend WithEvents Column46 As DataGridViewTextBoxColumn
    Friend WithEvents Column47 As DataGridViewTextBoxColumn
    Friend WithEvents Column48 As DataGridViewTextBoxColumn
    Friend WithEvents Column49 As DataGridViewTextBoxColumn
    Friend WithEvents Column50 As DataGridViewTextBoxColumn
    Friend WithEvents Column51 As DataGridViewTextBoxColumn
    Friend WithEvents Column52 As DataGridViewTextBoxColumn
    Friend WithEvents Column53 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These columns follow the same WithEvents rules as the Column fields above. They stay Nothing
    ''' until something assigns them, so touching them earlier raises a NullReferenceException.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These controls come from the DevComponents DotNetBar library. Friend access makes them
    ''' reachable from any code in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX12 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx7 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx8 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label41 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents ButtonX13 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label57 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents PanelEx9 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents ButtonX14 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' Declaring the Process WithEvents allows its events to be bound with Handles clauses instead
    ''' of AddHandler.
    ''' </summary>
    Friend WithEvents Process3 As System.Diagnostics.Process
    Friend WithEvents Label79 As Label
    Friend WithEvents DateTimePicker3 As DateTimePicker
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents Label81 As Label
    Friend WithEvents Label80 As Label
    Friend WithEvents DataGridViewTextBoxColumn44 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The tab panel and tab item are WithEvents fields like the controls above, and they stay
    ''' Nothing until assigned.
    ''' </summary>
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    ''' <summary>
    ''' The New initializer runs for each form instance during construction, after the base Form
    ''' constructor. Every Form37 gets its own MenuColoring object.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' This follows the usual Windows Forms designer name for a component container. It stays
    ''' Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The adapters are only declared here, so each one is Nothing until assigned. As class fields,
    ''' an adapter kept here lives as long as the form instance, across method calls.
    ''' </summary>
    Dim data_adapter49 As SqlDataAdapter
    Dim data_adapter48 As SqlDataAdapter
    Dim data_adapter47 As SqlDataAdapter
    Dim data_adapter46 As SqlDataAdapter
    Dim data_adapter45 As SqlDataAdapter
    Dim data_adapter43 As SqlDataAdapter
    Dim data_adapter41 As SqlDataAdapter
    Dim data_adapter37 As SqlDataAdapter
    Dim data_adapter25 As SqlDataAdapter
    Dim data_adapter23 As SqlDataAdapter
    Dim data_adapter101 As SqlDataAdapter
    Dim data_adapter100 As SqlDataAdapter
    Dim data_adapter89 As SqlDataAdapter
    Dim data_adapter36 As SqlDataAdapter
    Dim data_adapter35 As SqlDataAdapter
    Dim data_adapter34 As SqlDataAdapter
    Dim data_adapter33 As SqlDataAdapter
    Dim data_adapter32 As SqlDataAdapter
    Dim data_adapter31 As SqlDataAdapter
    Dim data_adapter30 As SqlDataAdapter
    Dim data_adapter22 As SqlDataAdapter
    Dim data_adapter21 As SqlDataAdapter
    Dim data_adapter20 As SqlDataAdapter
    Dim data_adapter19 As SqlDataAdapter
    Dim data_adapter18 As SqlDataAdapter
    Dim data_adapter17 As SqlDataAdapter
    Dim data_adapter16 As SqlDataAdapter
    Dim data_adapter15 As SqlDataAdapter
    Dim data_adapter14 As SqlDataAdapter
    Dim data_adapter13 As SqlDataAdapter
    Dim data_adapter12 As SqlDataAdapter
    Dim data_adapter11 As SqlDataAdapter
    Dim data_adapter10 As SqlDataAdapter
    Dim data_adapter9 As SqlDataAdapter
    Dim data_adapter8 As SqlDataAdapter
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    ''' <summary>
    ''' Data sets held at class level keep whatever tables were filled into them for the life of the
    ''' form. Filling the same set again without clearing adds to its existing tables.
    ''' </summary>
    Dim data_set49 As DataSet
    Dim data_set48 As DataSet
    Dim data_set47 As DataSet
    Dim data_set46 As DataSet
    Dim data_set45 As DataSet
    Dim data_set43 As DataSet
    Dim data_set41 As DataSet
    Dim data_set37 As DataSet
    Dim data_set23 As DataSet
    Dim data_set101 As DataSet
    Dim data_set100 As DataSet
    Dim data_set89 As DataSet
    Dim data_set36 As DataSet
    Dim data_set35 As DataSet
    Dim data_set34 As DataSet
    Dim data_set33 As DataSet
    Dim data_set31 As DataSet
    Dim data_set32 As DataSet
    Dim data_set30 As DataSet
    Dim data_set25 As DataSet
    Dim data_set22 As DataSet
    Dim data_set21 As DataSet
    Dim data_set20 As DataSet
    Dim data_set19 As DataSet
    Dim data_set18 As DataSet
    Dim data_set17 As DataSet
    Dim data_set16 As DataSet
    Dim data_set15 As DataSet
    Dim data_set14 As DataSet
    Dim data_set13 As DataSet
    Dim data_set12 As DataSet
    Dim data_set11 As DataSet
    Dim data_set10 As DataSet
    Dim data_set9 As DataSet
    Dim data_set8 As DataSet
    Dim data_set7 As DataSet
    Dim data_set6 As DataSet
    Dim data_set4 As DataSet
    Dim data_set3 As DataSet
    Dim data_set As DataSet
    Dim data_set5 As DataSet
    Dim data_set2 As DataSet
    ''' <summary>
    ''' A DataRow field keeps a reference to a row that belongs to one DataTable. That row stays
    ''' reachable through this field until the field is reassigned.
    ''' </summary>
    Dim data_row49 As DataRow
    Dim data_row48 As DataRow
    Dim data_row47 As DataRow
    Dim data_row46 As DataRow
    Dim data_row45 As DataRow
    Dim data_row43 As DataRow
    Dim data_row41 As DataRow
    Dim data_row37 As DataRow
    Dim data_row10 As DataRow
    Dim data_row101 As DataRow
    Dim data_row23 As DataRow
    Dim data_row100 As DataRow
    Dim data_row89 As DataRow
    Dim data_row36 As DataRow
    Dim data_row35 As DataRow
    Dim data_row34 As DataRow
    Dim data_row33 As DataRow
    Dim data_row32 As DataRow
    Dim data_row31 As DataRow
    Dim data_row30 As DataRow
    Dim data_row25 As DataRow
    Dim data_row22 As DataRow
    Dim data_row21 As DataRow
    Dim data_row20 As DataRow
    Dim data_row19 As DataRow
    Dim data_row18 As DataRow
    Dim data_row17 As DataRow
    Dim data_row16 As DataRow
    Dim data_row15 As DataRow
    Dim data_row14 As DataRow
    Dim data_row12 As DataRow
    Dim data_row11 As DataRow
    Dim data_row13 As DataRow
    Dim data_row9 As DataRow
    Dim data_row8 As DataRow
    Dim data_row7 As DataRow
    Dim data_row6 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row As DataRow
    Dim data_row2 As DataRow
    Dim data_row5 As DataRow
    ''' <summary>
    ''' Integer fields start at 0, so code that reads a counter before assigning it gets 0 rather
    ''' than an error.
    ''' </summary>
    Dim kk49 As Integer
    Dim kk48 As Integer
    Dim kk47 As Integer
    Dim kk46 As Integer
    Dim kk45 As Integer
    Dim kk43 As Integer
    Dim kk41 As Integer
    Dim kk37 As Integer
    Dim kk23 As Integer
    Dim kk101 As Integer
    Dim kk100 As Integer
    Dim kk89 As Integer
    Dim kk36 As Integer
    Dim kk35 As Integer
    Dim kk34 As Integer
    Dim kk33 As Integer
    Dim kk32 As Integer
    Dim kk30 As Integer
    Dim kk25 As Integer
    Dim kk22 As Integer
    Dim kk21 As Integer
    Dim kk20 As Integer
    Dim kk19 As Integer
    Dim kk18 As Integer
    Dim kk17 As Integer
    Dim kk16 As Integer
    Dim kk15 As Integer
    Dim kk14 As Integer
    Dim kk13 As Integer
    Dim kk12 As Integer
    Dim kk11 As Integer
    Dim kk10 As Integer
    Dim kk4 As Integer
    Dim k3 As Integer
    ''' <summary>
    ''' String fields start as Nothing. In Visual Basic, Nothing = "" compares True, but calling a
    ''' member such as Length on Nothing throws.
    ''' </summary>
    Dim strSQL49 As String
    Dim strSQL48 As String
    Dim strSQL47 As String
    Dim strSQL46 As String
    Dim strSQL45 As String
    Dim strSQL43 As String
    Dim strSQL41 As String
    Dim strSQL25 As String
    Dim strSQL6 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    Dim strSQL34 As String
    Dim strSQL13 As String
    Dim strSQL14 As String
    Dim strSQL As String
    Dim strSQL19 As String
    Dim strSQL20 As String
    Dim strSQL11 As String
    Dim strsql15 As String
    Dim strSQL18 As String
    Dim strSQL21 As String
    Dim strSQL89 As String
    ''' <summary>
    ''' The connection is Nothing until created. SqlConnection is IDisposable, so a connection kept
    ''' in a field stays alive until it is closed or disposed.
    ''' </summary>
    Dim sql_connection34 As SqlConnection
    ''' <summary>
    ''' Public fields run no code when set, so any caller can change them without validation or
    ''' notification.
    ''' </summary>
    Public serh67 As Integer
    Dim kk6 As Integer
    Dim kk5 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim kk As Integer
    Dim da34 As Integer
    Dim da3 As Integer
    Dim i As Integer
    Dim pw As Integer
    Dim row_b As Integer
    Dim emp_X As Integer
    Dim xxb As Integer
    Dim b_name2 As String
    Dim pw6 As Integer
    Dim row_b6 As Integer
    Dim emp_X6 As Integer
    Dim xxb6 As Integer
    Dim cr11 As Integer
    Dim crx11 As Integer
    Dim new_number As Integer
    Dim Item As ListViewItem
    Dim xb As Integer
    Dim yb As Integer
    Dim th As Integer
    ''' <summary>
    ''' Decimal keeps exact base-10 arithmetic, so sums of values like 0.1 do not pick up binary
    ''' rounding. Its default is 0D.
    ''' </summary>
    Dim dis As Decimal
    Dim doi_67 As Integer
    Dim order_t As String
    Dim order_t1 As String
    Dim xb6 As Integer
    Dim stor1 As String
    Dim stor2 As String
    Dim yb6 As Integer
    Dim T_name1 As String
    Dim table_aa As String
    Dim th6 As Integer
    ''' <summary>
    ''' The d_price fields and the amounts around them are Decimal, so mixing them with Double
    ''' values needs explicit conversion under Option Strict.
    ''' </summary>
    Dim cost As Decimal
    Dim d_price As Decimal
    Dim d_price1 As Decimal
    Dim d_price2 As Decimal
    Dim d_price3 As Decimal
    Dim d_price4 As Decimal
    Dim d_price5 As Decimal
    Dim d_price6 As Decimal
    Dim ajmal As Decimal
    Dim a1 As Decimal
    Dim Pvat As Decimal
    Dim pi1 As String
    Dim logooo As Integer
    Dim k_name1 As String
    Dim k_name2 As String
    Dim m_cr As String
    Dim m_caa As String
    Dim m_cae As String
    Dim m_cuna As String
    Dim m_cune As String
    Dim m_csh As String
    Dim br11 As String
    Dim datese As String
    Dim box1 As String
    Dim box_N As String
    Dim Acc_VAT As String
    Dim smok_VAT As String
    Dim name25 As String
    Dim name29 As String
    Dim name30 As String
    Dim App_Acc As String
    Dim App_com As String
    Dim zx As Integer
    Dim uu As Integer
    Dim boi As String
    Dim date_t1 As String
    Dim bba As Integer
    Dim m400 As String
    Dim h400 As String
    Dim tt_time As String
    Dim name2 As String
    Dim dd As String
    Dim dd1 As String
    Dim lastID As String
    Dim mmed As Decimal
    Dim per As Decimal
    Dim aamount As Decimal
    Dim per1 As Decimal
    Dim net As Decimal
    Dim tran As Decimal
    Dim desc As Decimal
    Dim gpro As Decimal
    Dim net1 As Decimal
    Dim pre_invoce As Decimal
    Dim a2 As Decimal
    Dim has_jlsa As Decimal
    Dim prii1 As Decimal
    Dim defaa As Decimal
    Dim per_ss As Decimal
    Dim msg2 As Integer
    Dim coust_p As String
    Dim coos2 As String
    Dim mtgg As String
    Public cli As Integer
    Public i_name As String
    Public i_kode As String
    Public i_kode1 As String
    Public i_kode2 As String
    Dim mtw As Integer
    Dim basee As Integer
    Dim n_0 As String
    Dim n_1 As String
    Dim pio As Integer
    Dim cr12 As Integer
    Dim drd As Integer
    Dim btm As Integer
    Dim doun As Integer
    Dim defaa1 As Integer
    Dim clos1 As Integer
    Dim depk As Integer
    Dim acc11 As String
    Dim box222 As String
    Dim dt2 As String
    Dim temp1 As String
    Dim stor_ar As String
    Dim stor_en As String
    Dim save11 As Integer
    Dim dkyf As Integer
    Dim from_row As Integer
    Dim to_row As Integer
    Dim row_voice As Integer
    Dim first As Integer
    ''' <summary>
    ''' new_page defaults to False until code sets it.
    ''' </summary>
    Dim new_page As Boolean
    Dim snnb2 As String
    Dim snnb3 As String
    Dim r1_n2 As String
    Dim r1_n1 As String
    Dim l_u_nm1 As String
    Dim d_t As Integer
    ''' <summary>
    ''' det3 is a plain Dim and not WithEvents, so its events cannot be bound with Handles;
    ''' AddHandler would be needed.
    ''' </summary>
    Dim det3 As DateTimePicker
    Dim KIND_R As String
    Dim KIND_A As String
    Dim KIND_E As String
    Dim KIND_BA As String
    Dim KIND_BE As String
    Dim PRICE_A As String
    Dim PRICE_E As String
    Dim box3 As String
    Dim decl As String
    Dim paypay As String
    Dim m_count1 As String
    Dim m_count11 As String
    Dim m_count2 As String
    Dim m_count3 As String
    Dim nm As String
    Dim bill_num1 As String
    Dim per_bank As String
    Dim ar_card As String
    Dim en_card As String
    Dim now_date_exp As String
    Dim pr_un1 As Decimal
    Dim unit_2 As Decimal
    Dim doa As Integer
    Dim bi As Decimal
    Dim bbi As Decimal
    Dim bib As Decimal
    Dim bbii As Decimal
    Dim prof As Decimal
    Dim c As Decimal
    Dim d As Decimal
    Dim g_price As Decimal
    Dim total As Decimal
    Dim total1 As Decimal
    Dim total3 As Decimal
    Dim tot As Decimal
    Dim has As Decimal
    Dim too As Decimal
    Dim trans As Decimal
    Dim hast As Decimal
    Dim maj As Decimal
    Dim toot As Decimal
    Dim hasper As Decimal
    Dim drdr As Integer
    Dim show_x1 As Integer
    Dim show_x2 As Integer
    Dim show_x3 As Integer
    Dim show_x4 As Integer
    Dim show_x5 As Integer
    Dim show_x6 As Integer
    Dim show_x7 As Integer
    Dim show_x8 As Integer
    Dim show_x9 As Integer
    Dim show_x10 As Integer
    Dim show_x11 As Integer
    Dim show_x12 As Integer
    Dim now_number_bill67 As Integer
    Dim print_i As Integer
    ''' <summary>
    ''' Like det3, ListbX is declared without WithEvents, so any event wiring for it must use
    ''' AddHandler.
    ''' </summary>
    Dim ListbX As ListView
    Dim depr_i1 As String
    Dim depr_i2 As String
    Dim depr_i3 As String
    Dim lod_acc_vat As String
    Dim raes As Integer
    Dim now_number_bill As Integer
    Dim pay_kind67 As String
    ''' <summary>
    ''' These Public fields form the part of the form's state that outside code can read or preset
    ''' on an instance. Each new Form37 instance starts them back at their defaults.
    ''' </summary>
    Public msg1_67 As Integer
    Public pross01 As Integer
    Public pluss_row As Integer
    Public Stattt As String
    Public color1 As String
    Public color2 As String
    ''' <summary>
    ''' diiis and the tot_af and tqm fields are Public Decimals that start at 0D.
    ''' </summary>
    Public diiis As Decimal
    Public PrinterN As String
    Public order67 As String
    Public opeen_table As String
    Public opeen_table1 As String
    Public tot_af_Vat As Decimal
    Public tot_af_d As Decimal
    Public tqm22 As Decimal
    Public tqm25 As Decimal
    Public tqm27 As Decimal
    Public tqm29 As Decimal
    ''' <summary>
    ''' The cus_card strings are Public and start as Nothing until a caller or the form assigns
    ''' them.
    ''' </summary>
    Public cus_card1 As String
    Public cus_card2 As String
    Public cus_card3 As String
    Public cus_card4 As String
    Dim ar_card1 As String
    Dim en_card1 As String
    Dim ar_card2 As String
    Dim en_card2 As String
    Dim ar_card3 As String
    Dim en_card3 As String
    Dim bank1_acc As String
    Dim bank2_acc As String
    Dim bank3_acc As String
    Dim card_acc1 As String
    Dim card_acc2 As String
    Dim card_acc3 As String
    Dim Top_acc1 As String
    Dim Top_acc2 As String
    Dim Top_acc3 As String
    Dim per_acc1 As String
    Dim per_acc2 As String
    Dim per_acc3 As String
    Dim bank1_Commission As String
    Dim bank2_Commission As String
    Dim bank3_Commission As String
    Dim per_bank1 As String
    Dim per_bank2 As String
    Dim per_bank3 As String
    ''' <summary>
    ''' The branch name fields are Public strings, so outside code can set them on an instance.
    ''' </summary>
    Public branch_ar As String
    Public branch_en As String
    Public lod_branch_ar As String
    Public lod_branch_en As String
    Dim datese_vat As String
    Dim app_credit As Integer
    ''' <summary>
    ''' nline and the qr fields are private strings that start as Nothing.
    ''' </summary>
    Dim nline As String
    Dim qr001 As String
    Dim qr002 As String
    Dim qr003 As String
    Dim qr004 As String
    Dim qr005 As String
    Dim decValue As Integer
    Dim price_app As String
    Dim lab_83 As Integer
    ''' <summary>
    ''' DXV1 is Public, unlike the private Integers around it.
    ''' </summary>
    Public DXV1 As Integer
    ''' <summary>
    ''' dragging starts False, and startx and starty start at 0. Any code that reads them before
    ''' assigning them sees exactly that state.
    ''' </summary>
    Dim dragging As Boolean
    Dim startx As Integer
    Dim starty As Integer
End Class
