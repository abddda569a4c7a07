' Declares the state of a Windows Forms form: its child controls, legacy menu and grid controls,
' SQL Server data-access objects, query strings, and a large set of integer, decimal and string
' working fields. It also declares one native function from user32 for switching the keyboard
' layout. Every member here is only declared, with no logic. All fields are instance-level, so
' values written by one handler stay in place for any later handler on the same form instance.
Imports System.Linq.Enumerable
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Data.DataTableExtensions
Imports JbsaPrintDataGridView
Imports System.Data.Sql

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ' Define a new event
    Public Event RecordSelected As RecordSelectedEventHandler

    ''' <summary>
    ''' These six private strings start as Nothing and stay Nothing until code assigns them. Reading
    ''' one before that gives a null reference, not an empty value.
    ''' </summary>
    Private m_FormId As String
    Private m_ConnectString As String
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String

    ''' <summary>
    ''' Declaring the controls WithEvents lets the class attach handlers with Handles clauses. If
    ''' one of these fields is assigned a different control, Visual Basic detaches the handlers from
    ''' the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    ''' <summary>
    ''' The IContainer disposes every component added to it when it is itself disposed. It is
    ''' Nothing until created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGrid is the older grid control, not DataGridView. It binds through its DataSource and
    ''' DataMember properties, and the two controls do not share an API.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' MainMenu and MenuItem are the legacy menu classes. A MainMenu appears only once it is
    ''' assigned to the form's Menu property, and each MenuItem reports clicks through its Click
    ''' event.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each SqlDataAdapter loads query results into a DataTable or DataSet through Fill. Update
    ''' writes row changes back only if the adapter has matching insert, update or delete commands.
    ''' Keeping separate adapters lets several queries hold their own commands at once.
    ''' </summary>
    Private data_adapter100 As SqlDataAdapter
    Private data_adapter89 As SqlDataAdapter
    Private data_adapter As SqlDataAdapter
    Private data_adapter35 As SqlDataAdapter
    Private data_adapter34 As SqlDataAdapter
    Private data_adapter10 As SqlDataAdapter
    Private data_adapter11 As SqlDataAdapter
    Private data_adapter17 As SqlDataAdapter
    Private data_adapter19 As SqlDataAdapter
    Private data_adapter18 As SqlDataAdapter
    Private data_adapter20 As SqlDataAdapter
    ''' <summary>
    ''' A DataView gives a filtered and sorted view over a DataTable without copying its rows. Edits
    ''' made through the view change the underlying table.
    ''' </summary>
    Private data_table As DataTable
    Private data_view As DataView

    Private des As String
    Private query35 As String

    Private strSQL18 As String
    Private strSQL19 As String
    Private strSQL100 As String
    Private strSQL89 As String
    Private strSQL17 As String
    Private strSQL11 As String
    Private strSQL10 As String
    Private strSQL As String
    ''' <summary>
    ''' In Visual Basic .NET, one As clause applies to every name before it, so both sto and wayp
    ''' are String.
    ''' </summary>
    Private sto, wayp As String
    Private matnamex As String
    Private date_ss As String
    Private discou As String
    Private old_name As String
    Private gm_center As String
    Private gm_discount As String
    Private gm_tran As String
    ''' <summary>
    ''' Integer fields start at 0. Because they live on the form instead of in a method, a value
    ''' left by one call is the value the next call sees.
    ''' </summary>
    Private k As Integer
    Private car As Integer
    Private h As Integer
    Private da As Integer
    Private unt As Integer
    Private i As Integer
    Private j As Integer
    Private r As Integer
    Private f As Integer
    Private xxxl As Integer
    Private y As Integer
    Private nu As Integer
    Private action As Integer
    Private come As Integer
    Private new_number As Integer
    Private na As Integer
    Private acount_exist As Integer
    Private lin As Integer
    Private dsd1 As Integer
    Private first As Integer
    Private level As Integer
    Private level1 As Integer
    ''' <summary>
    ''' SqlConnection allows only one open SqlDataReader at a time unless multiple active result
    ''' sets are enabled. A reader held in this field must be closed before the same connection runs
    ''' another command.
    ''' </summary>
    Private oCmd As SqlCommand
    Private sql_connection34 As SqlConnection
    Private DBR As SqlDataReader
    ''' <summary>
    ''' A DataRow field keeps a reference to a row inside its table. After that row is removed from
    ''' the table, the reference points to a detached row.
    ''' </summary>
    Private data_row89 As DataRow
    Private data_row19 As DataRow
    Private data_row35 As DataRow
    Private data_row34 As DataRow
    Private data_row18 As DataRow
    Private data_row20 As DataRow
    Private data_row10 As DataRow
    Private data_row11 As DataRow
    Private data_row100 As DataRow
    Private data_row As DataRow
    ''' <summary>
    ''' This adapter, row, counter and query string form a further set alongside the numbered sets
    ''' above, with the same default starting values: Nothing for objects and strings, 0 for
    ''' integers.
    ''' </summary>
    Private data_adapter2 As SqlDataAdapter
    Private data_row2 As DataRow
    Private kk2 As Integer
    Private strSQL2 As String
    Private xx As Integer
    Private rw As Integer
    Private gr As Integer
    Private rw111 As Integer
    Private cr1 As Integer
    Private add_update As Integer
    Private base As Integer
    Private kk35 As Integer
    Private rj As Integer
    Private n22 As Integer
    Private n23 As Integer
    Private ff As Integer
    Private now_row As Integer
    Private xn As Integer
    Private da34 As Integer
    Private kk1 As Integer
    Private now_orderz As Integer
    Private ia As Integer
    Private countrow As Integer
    Private x As Integer
    ''' <summary>
    ''' Decimal fields start at 0 and use exact base-ten arithmetic, so money sums do not pick up
    ''' binary rounding error. Results beyond the Decimal range of about plus or minus 7.9 times ten
    ''' to the 28th raise an OverflowException instead of wrapping.
    ''' </summary>
    Private prof As Decimal
    Private c As Decimal
    Private d As Decimal
    Private bi As Decimal
    Private bbi As Decimal
    Private bbii As Decimal
    Private bib As Decimal
    Private tot As Decimal
    Private has As Decimal
    Private too As Decimal
    Private trans As Decimal
    Private hast As Decimal
    Private maj As Decimal
    Private toot As Decimal
    Private hasper As Decimal
    Private rtd As String

    ''' <summary>
    ''' These strings start as Nothing. A query string must be assigned before it is passed to a
    ''' command or adapter.
    ''' </summary>
    Private query20 As String
    Private query34 As String
    Private dd As String
    Private dname As String
    Private pmony1 As String
    Private pmony2 As String

    Private name34 As String
    Private matex As Integer
    Private matex1 As Integer
    Private emte As Integer
    Private xx1 As Integer
    Private m_count As Integer
    Private old_number As Integer
    Private kk89 As Integer
    Private kk17 As Integer
    Private ty As Integer
    Private kk100 As Integer
    Private kk18 As Integer
    Private kk19 As Integer
    Private kkshow As Integer
    Private kl As Integer
    Private kk20 As Integer
    Private kk10 As Integer
    Private kk11 As Integer
    Private kk34 As Integer
    Private l As Integer
    Private i_error As Integer
    Private yy_n As Integer
    ''' <summary>
    ''' The three lode_ strings are plain strings with no link to any control. They change only when
    ''' code assigns them.
    ''' </summary>
    Private lode_ComboBox7 As String
    Private lode_ComboBox8 As String
    Private lode_ComboBox9 As String
    ''' <summary>
    ''' The DataTable and DataSet fields are Nothing until created or assigned. Calling Rows, Tables
    ''' or any other member before that throws a NullReferenceException.
    ''' </summary>
    Private dt As DataTable
    Private xds3 As DataSet
    Private xds4 As DataSet
    ''' <summary>
    ''' netprofit is Decimal, like the other amount fields, so sums with them stay in exact Decimal
    ''' arithmetic without conversion.
    ''' </summary>
    Private netprofit As Decimal
    ''' <summary>
    ''' Closing or disposing a pooled SqlConnection returns its physical connection to the pool for
    ''' reuse instead of ending the session. A connection left open keeps that pooled slot busy.
    ''' </summary>
    Private conn As SqlConnection
    ''' <summary>
    ''' A Declare statement is implicitly Shared and binds at run time to the user32 export of this
    ''' name, with Auto choosing string marshaling for the platform. Per the Win32 API, HKL is a
    ''' keyboard layout handle and flags adjust how the layout is activated. The return value is the
    ''' previously active layout handle, or zero on failure.
    ''' </summary>
    Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
End Class
