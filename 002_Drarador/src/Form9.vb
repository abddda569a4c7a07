' Declares the fields of a Windows Forms window that talks to SQL Server through
' System.Data.SqlClient. It holds an event the form can raise, a set of string fields named for
' query clauses, and the WithEvents controls: labels, text boxes, combo boxes, list boxes, group
' boxes, buttons, date pickers, a DataGrid and a menu. It also holds adapters, rows, a command, a
' reader and many Integer, Decimal and String working variables that any of its methods can read
' and change. A Win32 keyboard-layout function is imported for calling from managed code.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.ComponentModel
Partial Public Class Form9

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Listeners attach with AddHandler or a Handles clause, and the form notifies them with
    ''' RaiseEvent. The argument list is fixed by the RecordSelectedEventHandler delegate type.
    ''' </summary>
    Public Event RecordSelected As RecordSelectedEventHandler
    ''' <summary>
    ''' Dim at class level makes these fields Private. Each starts as Nothing until assigned, and
    ''' the &amp; operator treats Nothing as an empty string when the fields are concatenated.
    ''' </summary>
    Dim m_FormId As String
    Dim m_ConnectString As String
    Dim m_FromClause As String
    Dim m_JoinClause As String
    Dim m_GroupBy As String
    Dim m_OrderBy As String
    ''' <summary>
    ''' Because the field is WithEvents, assigning a different control to it moves any
    ''' Handles-clause handlers to the new instance. Friend access lets other code in the same
    ''' assembly reach the control.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    ''' <summary>
    ''' Non-visual components added to this IContainer are disposed together when the container is
    ''' disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGrid shows whatever is set as its DataSource, such as a DataTable or DataView,
    ''' optionally narrowed by DataMember.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A MainMenu appears only once it is assigned to the form's Menu property. Its MenuItem
    ''' entries raise Click events.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' If the adapter's connection is closed when Fill runs, Fill opens it and closes it again
    ''' afterwards. If the connection is already open, it is left open.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter35 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter20 As SqlDataAdapter
    ''' <summary>
    ''' A DataView over a DataTable can sort and filter rows for display without reordering or
    ''' removing rows in the table itself.
    ''' </summary>
    Dim data_table As DataTable
    Dim data_view As DataView
    Dim kk2 As Integer
    ''' <summary>
    ''' In VB.NET every name in a single Dim list takes the trailing As type, so all six fields here
    ''' are DataRow. The same holds for the String, Integer and Decimal lists below.
    ''' </summary>
    Dim data_row, data_row1, data_row2, data_row35, data_row4, data_row20 As DataRow
    Dim strSQL, strSQL1, strSQL2, strSQL3, strSQL35, strSQL4, strSQL20 As String
    ''' <summary>
    ''' While a SqlDataReader is open, its connection cannot run another command unless multiple
    ''' active result sets are enabled. The reader must be closed before the connection is reused.
    ''' </summary>
    Dim oCmd As SqlCommand
    Dim DBR As SqlDataReader
    ''' <summary>
    ''' These Integer fields start at 0 and, being class fields, keep their values between method
    ''' calls. A value left by one handler is therefore still there when another handler runs.
    ''' </summary>
    Dim da, i, car, j, k, h, f, r, kin, acoex, depo, fkin, acount_exist1, gdep, gkin, new_number As Integer
    ''' <summary>
    ''' Decimal stores base-10 fractions exactly, so 0.1 + 0.2 equals 0.3 here, whereas with Double
    ''' it does not.
    ''' </summary>
    Dim bc, bd, hh, c, d, balance, balance1 As Decimal
    Dim kk1, kk35, kk4, kk20, na, nu, s, lin, updat, bond, last, come, action As Integer
    Dim xxxl, nex, prev As Integer
    Dim fir, level, level1 As Integer
    Dim exi, new1, len, first, old_number As Integer
    Dim num, pr, com, en, fi As String
    Dim em1, em2, em3, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, adate, des As String
    Dim fffra As String
    Dim name1, name2, old_name As String
    Dim data_adapter69 As SqlDataAdapter
    Dim data_row69 As DataRow
    Dim query69 As String
    Dim kk69 As Integer
    Dim numz As Integer
    Dim namz As String
    Dim emz, dnz, sdz As String
    Dim x, y As Integer
    Dim dd As String
    Dim acount As String
    Dim sdeb, sver As Decimal
    ''' <summary>
    ''' Declare Auto makes this a platform-invoke call into user32, using the Unicode entry point on
    ''' Windows NT-based systems. ActivateKeyboardLayout takes a keyboard-layout handle and flags.
    ''' It returns the previously active layout's handle, or IntPtr.Zero if it fails.
    ''' </summary>
    Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
End Class
