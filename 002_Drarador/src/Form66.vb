Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Partial Public Class Form66
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class use Handles clauses on these controls, and assigning a
    ''' new instance to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label17 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents ListView1 As ListView
    Friend WithEvents Label4 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents Label44 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label43 As Label
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents Label212 As Label
    Friend WithEvents Label213 As Label
    Friend WithEvents Label210 As Label
    Friend WithEvents Label211 As Label
    Friend WithEvents Label208 As Label
    Friend WithEvents Label209 As Label
    Friend WithEvents Label205 As Label
    Friend WithEvents Label206 As Label
    Friend WithEvents Label203 As Label
    Friend WithEvents Label204 As Label
    Friend WithEvents Label201 As Label
    Friend WithEvents Label202 As Label
    Friend WithEvents Label199 As Label
    Friend WithEvents Label200 As Label
    Friend WithEvents Label197 As Label
    Friend WithEvents Label198 As Label
    Friend WithEvents Label195 As Label
    Friend WithEvents Label196 As Label
    Friend WithEvents Label194 As Label
    Friend WithEvents Label193 As Label
    Friend WithEvents Button12 As Button
    Friend WithEvents Label24 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Label175 As Label
    Friend WithEvents TextBox10 As TextBox

    ''' <summary>
    ''' A single SqlCommand is kept for the whole form; it is Nothing until assigned, so member
    ''' access before assignment throws NullReferenceException.
    ''' </summary>
    Private oCmd As SqlCommand
    Private data_adapter35 As SqlDataAdapter
    Private data_adapter19 As SqlDataAdapter
    Private data_adapter16 As SqlDataAdapter
    Private data_adapter15 As SqlDataAdapter
    Private data_adapter14 As SqlDataAdapter
    Private data_adapter13 As SqlDataAdapter
    Private data_adapter12 As SqlDataAdapter
    Private data_adapter11 As SqlDataAdapter
    Private data_adapter10 As SqlDataAdapter
    Private data_adapter9 As SqlDataAdapter
    Private data_adapter8 As SqlDataAdapter
    Private data_adapter7 As SqlDataAdapter
    Private data_adapter6 As SqlDataAdapter
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Private data_adapter18 As SqlDataAdapter
    Private data_adapter66 As SqlDataAdapter



    ''' <summary>
    ''' Each DataRow field starts as Nothing and holds a reference to one row at a time, so storing
    ''' another row replaces the earlier reference.
    ''' </summary>
    Private data_row35 As DataRow
    Private data_row19 As DataRow
    Private data_row As DataRow
    Private data_row16 As DataRow
    Private data_row15 As DataRow
    Private data_row14 As DataRow
    Private data_row13 As DataRow
    Private data_row12 As DataRow
    Private data_row11 As DataRow
    Private data_row10 As DataRow
    Private data_row9 As DataRow
    Private data_row8 As DataRow
    Private data_row7 As DataRow
    Private data_row6 As DataRow
    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow
    Private data_row18 As DataRow
    Private data_row66 As DataRow

    ''' <summary>
    ''' Query text is kept in String fields, which are Nothing until assigned.
    ''' </summary>
    Private strSQL35 As String
    Private strSQL16 As String
    Private strSQL15 As String
    Private strSQL14 As String
    Private query13 As String
    Private query12 As String
    Private query11 As String
    Private query10 As String
    Private query9 As String
    Private query8 As String
    Private query7 As String
    Private query6 As String
    Private query5 As String
    Private query4 As String
    Private query3 As String
    Private query2 As String
    Private query1 As String
    Private strsql11 As String
    Private query66 As String

    ''' <summary>
    ''' Because they share one declaration, all twenty names are Integer and each starts at 0.
    ''' </summary>
    Private kk35, kk19, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk9, kk8, kk7, kk6, kk5, kk4, kk3, kk2, kk1, kk18, kk66 As Integer

    ''' <summary>
    ''' The value is stored as text rather than as a Date, so date arithmetic on it needs a parse
    ''' first.
    ''' </summary>
    Private enddate As String

    ''' <summary>
    ''' Dim at class level gives Private access, so this field has the same visibility as strSQL18.
    ''' </summary>
    Dim strSQL19 As String
    Private strSQL18 As String

    Dim entt, no, yes As String
    Private stmv As String
    ''' <summary>
    ''' Every name here is an Integer field starting at 0; because names such as i and j are fields
    ''' rather than locals, a loop using them shares its counter with every other method of the
    ''' form.
    ''' </summary>
    Dim numz, res, lasp, lass, kkshow, fz, j, rnub, uu, ron, mow_data1_row, lap1, halh, first As Integer

    Dim namz, emz, dnz, sdz, ntj, now_orderz, wd3, c_mo, dd, lastID As String
    Private mmnn12 As String
    Private name2 As String
    Dim numb, i, ii, cr11, jj, now_number_mov, cr12, new_number As Integer
    ''' <summary>
    ''' Decimal fields start at 0D and keep base-10 values exactly, so adding 0.1 and 0.2 gives 0.3
    ''' without binary rounding.
    ''' </summary>
    Dim pri1, pri2, pri3, amo1, amott, amo2, aamount As Decimal
    ''' <summary>
    ''' These Public fields can be read and written by any code holding the form instance, so their
    ''' values may be set before the form is shown.
    ''' </summary>
    Public date66 As String
    Public m_com, m_com1, n_n As String
    Public now_invo As Integer

    ''' <summary>
    ''' One shared ListViewItem reference; each new assignment replaces the previous item in this
    ''' field without affecting items already added to a list.
    ''' </summary>
    Private item As ListViewItem
    Dim stor11 As String
    ''' <summary>
    ''' The As String applies to i_name and i_kode together. Both are Public.
    ''' </summary>
    Public i_name, i_kode As String
    ''' <summary>
    ''' The initializer runs when an instance is constructed, and the value is the text "-1", not an
    ''' Integer, so comparisons must use the string form.
    ''' </summary>
    Public mtgg As String = "-1"

    ''' <summary>
    ''' Private String field that stays Nothing until assigned.
    ''' </summary>
    Private serch_name1 As String


End Class
