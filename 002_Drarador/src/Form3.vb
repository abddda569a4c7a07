' Declares the class-level state of a Windows Forms form that works with SQL Server data: a user32
' import that switches the active keyboard layout, an event that announces a selected record, and
' sets of SqlDataAdapter, DataSet, DataRow and query-string fields grouped by a numeric suffix.
' Every field lives at class level, so any member of the form can read or overwrite it between
' calls, and a value stays set until something assigns it again. Option Strict Off permits late
' binding and implicit narrowing conversions, such as a String assigned to an Integer, which then
' fail only at run time. Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declare Auto lets the runtime pick the ANSI or Unicode entry point in user32. The function
    ''' makes the layout named by the HKL handle active, with flags controlling how. It returns the
    ''' previously active layout handle, or zero on failure, so a caller can keep that handle to
    ''' restore the earlier layout.
    ''' </summary>
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" _
        (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr

    'Raised to tell subscribers which record was selected.
    Public Event RecordSelected As RecordSelectedEventHandler

    ''' <summary>
    ''' These strings are Nothing until assigned. Concatenating Nothing with &amp; in VB gives an
    ''' empty string, so a clause that was never set drops out of a joined statement instead of
    ''' throwing.
    ''' </summary>
    Private m_FormId As String
    Private m_ConnectString As String
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String
    ''' <summary>
    ''' The adapter, dataset, row, query string and kk counter fields come in sets that share a
    ''' suffix: 35, 20, none, 2 and 69. When you change one member of a set, keep the rest of that
    ''' set consistent with it.
    ''' </summary>
    Private data_adapter35 As SqlDataAdapter
    Private data_adapter20 As SqlDataAdapter
    Private data_adapter As SqlDataAdapter
    Private data_set35 As DataSet
    Private data_set20 As DataSet
    Private data_set As DataSet
    ''' <summary>
    ''' A DataView filters and sorts a DataTable without copying its rows, so edits made through
    ''' data_view change data_table itself.
    ''' </summary>
    Private data_table As DataTable
    Private data_view As DataView
    Private data_row35 As DataRow
    Private data_row20 As DataRow
    Private data_row As DataRow
    Private query35 As String
    Private query20 As String
    Private strSQL As String
    Private data_adapter2 As SqlDataAdapter
    Private data_set2 As DataSet
    Private data_row2 As DataRow
    Private kk2 As Integer
    Private strSQL2 As String
    ''' <summary>
    ''' In VB.NET, one As clause types every name in its list, so kk35 and kk20 are both Integer.
    ''' The same holds for the Dim lists below.
    ''' </summary>
    Private kk35, kk20 As Integer
    Private rj As Integer
    Private n22, n23 As Integer
    ''' <summary>
    ''' Dim at class level declares Private fields. Integers start at zero and Strings at Nothing,
    ''' and each keeps its value across method calls rather than resetting.
    ''' </summary>
    Dim i, car, j, na, nu As Integer
    Dim s, kin, depo, fkin As Integer
    Dim old_number, kk1 As Integer
    Dim len, new_number, acoex As Integer
    Dim num, pr, com, en, fi As String
    Dim em1, em2, em3, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9 As String
    Dim adate, fffra As String
    ''' <summary>
    ''' A SqlDataReader keeps its connection busy until it is closed. With one shared reader field,
    ''' close the open reader before running another command on the same connection.
    ''' </summary>
    Dim oCmd As SqlCommand
    Dim DBR As SqlDataReader
    Dim k, h, da, f, des, level, come, action As Integer
    Dim xxxl, level1, lin, updat, bond, last, nex, prev, first As Integer
    Dim fir, exi, new1 As Integer
    ''' <summary>
    ''' Decimal stores base-ten digits exactly, so a sum such as 0.1 + 0.2 equals 0.3 here, unlike
    ''' with Double.
    ''' </summary>
    Dim c, d As Decimal
    Dim xx, yy As Integer
    Dim roro As String
    Private data_adapter69 As SqlDataAdapter
    Private data_set69 As DataSet
    Private data_row69 As DataRow
    Private query69 As String
    Dim kk69 As Integer
    Dim numz, cr11 As Integer
    Dim namz, emz, dnz, sdz As String

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers attach through Handles clauses and lets other code in the
    ''' same assembly reach these controls. The designer regenerates this region, so change the
    ''' controls through the designer.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGrid binds through DataSource and DataMember. When it is bound to a DataSet, DataMember
    ''' must name a table for rows to show directly instead of a navigation link.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is always a full DateTime even when only a date is displayed, so
    ''' compare its Date part when matching date-only values.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 when nothing is chosen, and SelectedItem is then
    ''' Nothing, so check the index before reading the item.
    ''' </summary>
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label83 As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Microsoft.VisualBasic.Collection is 1-based, its keys compare without regard to case, and
    ''' Add with a key already present throws, so check Contains before adding.
    ''' </summary>
    Dim m_FieldInfos As New Microsoft.VisualBasic.Collection
End Class
