' Declares the shared state of one Windows Forms window that works against SQL Server: the parts
' of a query, the form's controls, ADO.NET objects, many numeric and text working fields, and a
' user32 entry point that switches the keyboard layout. Every field is a class-level member, so
' all methods of this partial class share one copy per form instance, and values persist between
' calls until overwritten. Adapters, rows, counters and query strings carry matching numeric
' suffixes such as 35, 69 and 20. The imports bring Crystal Reports, printing, mail and WMI types
' into scope.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Management

Partial Public Class Form6
    Inherits System.Windows.Forms.Form
    ' Declare an event:
    Private Event RecordSelected As RecordSelectedEventHandler

    Dim m_FormId As String          ' holds the ID used for each copy of the form
    Dim m_ConnectString As String   ' used to hold how to access the database
    ''' <summary>
    ''' The query parts are held as separate strings that start as Nothing; VB's &amp; operator
    ''' treats Nothing as an empty string, so a part never assigned adds nothing when joined rather
    ''' than throwing.
    ''' </summary>
    Dim m_FromClause As String      ' used to hold which table to call from
    Dim m_JoinClause As String      ' holds which tables to join in the query
    Dim m_GroupBy As String         ' holds the GROUP BY fields for the query
    Dim m_OrderBy As String         ' holds the ORDER BY clause for the query
    ''' <summary>
    ''' Declaring a control WithEvents lets methods attach to its events with a Handles clause, and
    ''' assigning a new control to the field moves those handlers from the old instance to the new
    ''' one.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The context menu is only a container: its two items are declared separately so each can have
    ''' its own Click handler.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' PrintDocument1 does no drawing itself; output comes from handlers of its PrintPage event,
    ''' which WithEvents makes attachable by Handles.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    ''' <summary>
    ''' The top menu's items are separate WithEvents fields, so each gets its own Click handler
    ''' rather than one shared handler switching on the sender.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    ''' <summary>
    ''' In the Windows Forms designer pattern this container owns components that are not controls,
    ''' so they are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button

    ''' <summary>
    ''' A DataView sorts and filters the rows of its DataTable in place rather than copying them, so
    ''' changes to the table show through the view.
    ''' </summary>
    Private data_table As DataTable
    Private data_view As DataView
    ''' <summary>
    ''' An open SqlDataReader keeps its connection busy; unless multiple active result sets are
    ''' enabled, another command on the same connection fails until the reader is closed.
    ''' </summary>
    Private oCmd As SqlCommand
    Private DBR As SqlDataReader
    ''' <summary>
    ''' Each adapter has a DataRow and an Integer counter with the same suffix, so work on one
    ''' numbered query can keep its state apart from the others.
    ''' </summary>
    Private data_adapter35 As SqlDataAdapter
    Private data_adapter20 As SqlDataAdapter
    Private data_adapter19 As SqlDataAdapter
    Private data_adapter18 As SqlDataAdapter
    Private data_adapter16 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter As SqlDataAdapter

    Private data_row35 As DataRow
    Private data_row20 As DataRow
    Private data_row19 As DataRow
    Private data_row18 As DataRow
    Private data_row16 As DataRow
    Private data_row2 As DataRow
    Private data_row As DataRow

    ''' <summary>
    ''' Integer fields start at 0 when the form is constructed and keep their last value afterwards,
    ''' so a counter reused by a later call must be reset before use.
    ''' </summary>
    Private kk35 As Integer
    Private kk20 As Integer
    Private kk19 As Integer
    Private kk18 As Integer
    Private kk16 As Integer
    Private kk2 As Integer
    Private kk1 As Integer

    ''' <summary>
    ''' These SQL text fields start as Nothing; passing Nothing as a command's text leaves it unset,
    ''' and executing it then fails.
    ''' </summary>
    Private strSQL19 As String
    Private strSQL18 As String
    Private strSQL16 As String
    Private strSQL2 As String
    Private strSQL As String
    ''' <summary>
    ''' Decimal stores base-10 digits exactly, so sums such as 0.1 + 0.2 come out as 0.3 instead of
    ''' the nearest binary approximation a Double gives.
    ''' </summary>
    Private amount1 As Decimal
    Private query35 As String

    ''' <summary>
    ''' The short integer names hold plain working values; being fields, not locals, they are
    ''' visible to every method of the form and are never cleared automatically between uses.
    ''' </summary>
    Private rj As Integer
    Private n22 As Integer
    Private n23 As Integer
    Private da As Integer
    Private i As Integer
    Private j As Integer
    Private k As Integer
    Private h As Integer
    Private f As Integer
    Private r As Integer
    Private acoex As Integer
    Private kin As Integer
    Private depo As Integer
    Private acount_exist1 As Integer
    Private fkin As Integer
    Private gdep As Integer
    Private gkin As Integer
    Private first As Integer

    ''' <summary>
    ''' Keeping these amounts in Decimal, like amount1, keeps arithmetic between them exact for
    ''' values with up to 28 significant digits.
    ''' </summary>
    Private bc As Decimal
    Private bd As Decimal
    Private hh As Decimal
    Private c As Decimal
    Private d As Decimal
    Private balance As Decimal


    ''' <summary>
    ''' Further Integer fields that also start at 0 and keep their values for the life of the form
    ''' instance.
    ''' </summary>
    Private na As Integer
    Private nu As Integer
    Private s As Integer
    Private lin As Integer
    Private updat As Integer
    Private bond As Integer
    Private come As Integer
    Private action As Integer
    Private xxxl As Integer
    Private last As Integer
    Private nex As Integer
    Private prev As Integer
    Private fir As Integer


    ''' <summary>
    ''' An Integer holds values from -2147483648 to 2147483647; arithmetic past that range raises
    ''' OverflowException unless overflow checks are turned off for the project.
    ''' </summary>
    Private new_number As Integer
    Private exi As Integer
    Private new1 As Integer
    Private len As Integer


    Private level As Integer
    Private level1 As Integer
    Private old_number As Integer

    ''' <summary>
    ''' String fields start as Nothing; comparing one to "" with = is True in VB, but calling a
    ''' member such as Length on it throws NullReferenceException.
    ''' </summary>
    Private num As String
    Private pr As String
    Private com As String

    Private en As String
    Private fi As String


    ''' <summary>
    ''' These text fields are plain Strings with no length or format limits of their own, so any
    ''' checks on their contents must be made where they are assigned.
    ''' </summary>
    Private em1 As String
    Private em2 As String
    Private em3 As String
    Private des As String
    Private fffra As String
    Private ph1 As String
    Private ph2 As String
    Private ph3 As String
    Private ph4 As String
    Private ph5 As String
    Private ph6 As String
    Private ph7 As String
    Private ph8 As String
    Private ph9 As String
    Private adate As String
    Private old_name As String
    Private temp1 As String

    Private name1 As String
    Private name2 As String
    Private car As String
    ''' <summary>
    ''' This adapter, row, query string and counter form a set with suffix 69, separate from the
    ''' other numbered sets.
    ''' </summary>
    Private data_adapter69 As SqlDataAdapter
    Private data_row69 As DataRow

    Private query69 As String
    Private query20 As String
    Private kk69 As Integer
    Private get_order As Integer
    Private numz As String
    Private namz As String
    Private emz As String
    Private dnz As String
    Private sdz As String


    ''' <summary>
    ''' These two String fields also start as Nothing and are shared by all methods of the form
    ''' instance.
    ''' </summary>
    Private now_orderz As String
    Private new_i As String
    ''' <summary>
    ''' The imported ActivateKeyboardLayout takes a keyboard layout handle and flags and returns the
    ''' previously active layout's handle, or zero on failure; SetLastError lets
    ''' Marshal.GetLastWin32Error read the reason, and the empty Shared body is supplied by the
    ''' runtime from user32.
    ''' </summary>
    <Runtime.InteropServices.DllImport("user32",
        EntryPoint:="ActivateKeyboardLayout",
        CharSet:=System.Runtime.InteropServices.CharSet.Auto,
        SetLastError:=True)>
    Public Shared Function ActivateKeyboardLayout(ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
    End Function

End Class
