' Declares the controls of Form62 and the class-level state that its code works through: SQL
' adapters, data rows, SQL text, integer counters, tree nodes, strings and decimal totals. The
' class is Partial, so these declarations merge at compile time with every other Partial Class
' Form62 block. Each field here is therefore visible to all of the form's methods and keeps its
' value for as long as the form instance lives. No field is initialized here, so each starts at
' its type's default until code assigns it. The DesignerGenerated attribute marks the class as
' maintained by the Windows Forms designer.
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports JbsaPrintDataGridView
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any method of the form bind to these controls' events with a Handles
    ''' clause. Assigning a new object to one of these fields moves those handlers to the new
    ''' object. Friend opens the controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents Label88 As Label
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label130 As Label
    Friend WithEvents Label164 As Label
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents Label165 As Label
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents Label131 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents Label153 As Label
    Friend WithEvents Label152 As Label
    Friend WithEvents Label151 As Label
    Friend WithEvents Label150 As Label
    Friend WithEvents Label149 As Label
    Friend WithEvents Label148 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label54 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label91 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents Label27 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label122 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label112 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Label121 As Label
    Friend WithEvents Label132 As Label
    ''' <summary>
    ''' OpenFileDialog1 is only a component field. Nothing happens until code calls ShowDialog and
    ''' checks for DialogResult.OK before it reads FileName.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    ''' <summary>
    ''' ContextMenuStrip1 and the ToolStripMenuItem fields use the ToolStrip menu classes, which
    ''' differ in API from the older ContextMenu and MenuItem types declared further down.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents Label33 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    ''' <summary>
    ''' ContextMenu1 and MenuItem14 use the older Windows Forms menu classes. Code that handles
    ''' MenuItem14 needs MenuItem's Click event and members, not ToolStripMenuItem ones.
    ''' </summary>
    Friend WithEvents ContextMenu1 As ContextMenu
    Friend WithEvents MenuItem14 As MenuItem
    Friend WithEvents Button3 As Button
    ''' <summary>
    ''' DataGrid3 is the older Windows Forms DataGrid, not a DataGridView. It is bound through
    ''' DataSource and DataMember and has no Rows collection, so code written for DataGridView3 or
    ''' DataGridView4 does not carry over to it.
    ''' </summary>
    Friend WithEvents DataGrid3 As DataGrid
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label31 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    ''' <summary>
    ''' ImageList1 supplies images by index or key. A control that points at it shows nothing for an
    ''' index beyond the list's Images count.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents Label74 As Label
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents Label75 As Label
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents Label76 As Label
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents TextBox65 As TextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label59 As Label
    ''' <summary>
    ''' These column fields let code reach a grid column through a field instead of a position. The
    ''' order in which the columns are added to their grid decides where they appear, not the order
    ''' declared here.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents Label98 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents Label101 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column19 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Label104 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents Label105 As Label
    Friend WithEvents ComboBox9 As ComboBox
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents Label106 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label108 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents Label110 As Label
    Friend WithEvents DataGridView3 As DataGridView
    ''' <summary>
    ''' TabPage8 is declared after the other pages, but tab order follows the order in which pages
    ''' are added to TabControl1.TabPages.
    ''' </summary>
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents DataGridView4 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As DataGridViewTextBoxColumn
    Friend WithEvents Column24 As DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn
    Friend WithEvents Column25 As DataGridViewTextBoxColumn
    Friend WithEvents Column26 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As DataGridViewTextBoxColumn
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents Label111 As Label
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents ToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents Column43 As DataGridViewTextBoxColumn
    Friend WithEvents Column44 As DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem05 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents Label196 As Label
    Friend WithEvents Label197 As Label
    Friend WithEvents ListBox5 As ListBox
    Friend WithEvents TextBox67 As TextBox
    Friend WithEvents Label198 As Label
    Friend WithEvents Label199 As Label

    ''' <summary>
    ''' k_name1 and k_name2 are Public, so any code holding a Form62 reference can set them before
    ''' or after showing the form. Until that happens they are Nothing.
    ''' </summary>
    Public k_name1 As String
    Public k_name2 As String

#Region "Load"

    ''' <summary>
    ''' These are SqlClient adapters, not OleDb ones, even though OleDb is imported above. Each one
    ''' is Nothing until code creates it, so calling Fill or Update first raises a
    ''' NullReferenceException.
    ''' </summary>
    Private data_adapter23, data_adapter22, data_adapter21, data_adapter20, data_adapter14, data_adapter191, data_adapter33, data_adapter, data_adapter2, data_adapter4, data_adapter5, data_adapter6, data_adapter7, data_adapter8, data_adapter9, data_adapter10, data_adapter11, data_adapter12, data_adapter13, data_adapter15, data_adapter16, data_adapter17, data_adapter18, data_adapter19 As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Each DataRow field is Nothing until it is assigned. Reading an item through one that was
    ''' never set fails, and a row obtained from a table must still be added to that table before an
    ''' adapter Update sees it.
    ''' </summary>
    Private data_row23, data_row22, data_row21, data_row20, data_row14, data_row33, data_row, data_row191, data_row2, data_row4, data_row5, data_row6, data_row7, data_row8, data_row9, data_row10, data_row11, data_row12, data_row15, data_row13, data_row16, data_row17, data_row18, data_row19 As System.Data.DataRow

    ''' <summary>
    ''' The numeric suffixes do not line up across these groups. For example, strSQL3 exists with no
    ''' data_adapter3, and data_adapter5 has no strSQL5. Match a query to its adapter by how the
    ''' code uses them, not by the number.
    ''' </summary>
    Private strSQL23, strSQL22, strSQL21, strSQL20, strSQL14, strSQL33, strSQL, strSQL2, strSQL191, strSQL3, strSQL4, strSQL8, strSQL9, strSQL10, strSQL11, strSQL12, strSQL13, strSQL15, strSQL16, strSQL17, strSQL18, strSQL19 As String
    ''' <summary>
    ''' A Dim at class level declares a Private field. The query strings therefore behave like the
    ''' Private declarations above and start as Nothing.
    ''' </summary>
    Dim query1 As String
    Dim query2 As String
    Dim query4 As String
    Dim query5 As String
    Dim query6 As String
    Dim query7 As String
    ''' <summary>
    ''' The kk counters start at 0 when the form is created and keep whatever value code last gave
    ''' them until the form is discarded. Code that relies on a fresh count must reset the counter
    ''' itself.
    ''' </summary>
    Dim kk23, kk22, kk21, kk20, kk14, kk33, kk, kk1, kk2, kk4, kk5, kk6, kk7, kk8, kk9, kk10, kk11, kk12, kk13, kk15, kk16, kk17, kk18, kk19, kk191 As Integer
#End Region

#Region "Declare"

    ''' <summary>
    ''' These strings start as Nothing. The &amp; operator treats Nothing as an empty string, so
    ''' concatenation works, but calling a member such as Length or Trim on an unassigned one
    ''' throws.
    ''' </summary>
    Dim n_storid, n_storname, n_storname1, dname, ser_lode As String
    Dim new_num, new_name, old_num, old_name, xx, xx1, xx2, xx3, xx4, xx5, xx6, xx7, xx8, xx9, xx10, xx11 As String

    Dim acount1 As String
    Dim selected_fathrname As String
    Dim selected_frac As String
    Dim mest As String

    Dim kindd, nodeup, frak, lnumbr, fnumbr, new_neme, father, namee, num, did, did1, des, name2, namedd, d11, pfra, Cmd, oname, prim1, number1, f_name As String

    Dim txg, unt, kgm, ssnn, ft, matname_name, pbnumber, d, combqb1, ef_combqb1, nname, frasw, anp, arp, frp, sad, dr1, unit_n, xxx As String
    Dim nt, olde_num, olde_name As String
    ''' <summary>
    ''' All of these Integer fields are 32-bit and start at 0. Any arithmetic here that exceeds
    ''' 2,147,483,647 raises an OverflowException when integer overflow checks are enabled.
    ''' </summary>
    Dim iui, rr, gm, ch3, ch4, chn, it, cuti, ch1, mew_mat, mew_grop, leveln, sds, dsd1, matex1, yy, lin, dsd2, dsd3, arive As Integer
    Dim r_ch4, r_ch6, level1, level, acount_come, acount_exist, mat_po, NFI, cr11, i, j, na, nu, form, outsel, outsel1, khkh, ghfg, se, i1, mokr, serial, row_num, number11, xnew, mnumber, come, g_count, m_count, add_kind, del_kind, up_kind, sto, lodd_tre As Integer
    Dim mow_data1_row, ie As Integer
    ''' <summary>
    ''' These Decimal fields are the only Public numeric state here, so outside code can read or
    ''' preset them. Decimal keeps base-10 fractions exact: 0.1D + 0.2D gives exactly 0.3D, where
    ''' Double would not.
    ''' </summary>
    Public d_price, cost, bd, bc, balance As Decimal

    Dim gmed, dis, pri, pers, amo1, amo2, amo3, tr As Decimal

    ''' <summary>
    ''' n() is declared without a size, so the array is Nothing until a ReDim. Indexing it first
    ''' throws, and growing it with ReDim without Preserve discards the nodes already stored.
    ''' </summary>
    Dim n() As TreeNode
    ''' <summary>
    ''' lang is a 64-bit Long. Assigning it to any of the Integer fields needs a conversion, which
    ''' throws if the value falls outside the Integer range.
    ''' </summary>
    Dim lang As Long
    Dim ch As Integer
    ''' <summary>
    ''' These TreeNode fields only hold references. A node is not displayed until it is added to a
    ''' TreeView or to another node's Nodes collection, and one node cannot be added in two places
    ''' at once.
    ''' </summary>
    Dim name_node, name_node1, name_node2, name_node3, name_node4, name_node5, name_node6, name_node7, name_node8, name_node9, name_node10 As TreeNode
    Dim a_seri As Integer
    Dim serial_kk191 As Integer
    ''' <summary>
    ''' sav_node holds one TreeNode reference across calls. It stays Nothing until assigned, so
    ''' check it before reading its Text or Nodes.
    ''' </summary>
    Dim sav_node As TreeNode
    Dim namm1 As String
    Dim roww As Integer
    Dim ndn As String
    Dim ii, lap1, mt_sfr As Integer
    Dim frac, mat_name, grop_n, uiti, pth3 As String
    Dim pro6, total, tot_amo1, tot_amo2, dd_price As Decimal
    Dim picok As String
    Dim vat_k, cr7 As Integer
    Dim clo_r, en_mcom As String
    Dim lode_unite1, lode_unite2, lode_unite3, lode_unite_e_1 As String
    Dim lst_tree_1, lst_tree_2 As String
    Dim lode_depA As String
    Dim lode_depE As String
    Dim lode_depP As String
    Dim i_n1, i_n2, i_n3, i_n4, mtgg, cc9 As String
#End Region
#Region "Declare1"
    ''' <summary>
    ''' pthfile and naem62_3 start as Nothing. File APIs that receive an unassigned path throw
    ''' rather than fall back to a default location.
    ''' </summary>
    Dim pthfile As String
    Dim naem62_3 As String

#End Region

End Class
