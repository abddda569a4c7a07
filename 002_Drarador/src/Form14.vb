' Declares the state behind one Windows Forms window. It includes a public RecordSelected event,
' String fields for an identifier, a connection string and SQL clause pieces, and ADO.NET adapter,
' table, view, row, command and reader fields for SQL Server access. It also declares many scratch
' Integer, Decimal and String fields, a large set of controls, and an import of the Win32
' ActivateKeyboardLayout function. All of these are instance fields, so every method of one Form14
' object reads and writes the same values, and they keep their values between calls.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Drawing.Drawing2D
Partial Public Class Form14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised with RaiseEvent using the RecordSelectedEventHandler delegate signature. If no
    ''' handler is attached, RaiseEvent does nothing and throws no error, so callers may leave it
    ''' unsubscribed.
    ''' </summary>
    Public Event RecordSelected As RecordSelectedEventHandler

#Region " Data Member Declarations "
    ''' <summary>
    ''' Every String field in this class starts as Nothing. VB's &amp; operator treats Nothing as an
    ''' empty string, so an unset field adds no text when joined into a larger string.
    ''' </summary>
    Private m_FormId As String
    Private m_ConnectString As String
    ''' <summary>
    ''' The from, join, group-by and order-by texts are held as four separate fields. Each can be
    ''' replaced on its own, and a Nothing piece adds nothing to a joined string.
    ''' </summary>
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String
    ''' <summary>
    ''' A DateTimePicker's Value must stay between its MinDate and MaxDate. Assigning a date outside
    ''' that range raises ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
#End Region


    ''' <summary>
    ''' SqlDataAdapter.Fill loads query results into a DataTable such as data_table and opens and
    ''' closes a closed connection by itself. The adapter and table stay as fields, so later calls
    ''' can reuse the loaded rows without querying again.
    ''' </summary>
    Private data_adapter As System.Data.SqlClient.SqlDataAdapter
    Private data_table As System.Data.DataTable
    ''' <summary>
    ''' A DataView filters and sorts the rows of its DataTable without copying them. An edit made
    ''' through the view therefore changes the underlying table, and a grid bound to the view
    ''' follows any new RowFilter or Sort.
    ''' </summary>
    Private data_view As System.Data.DataView
    Private data_row As System.Data.DataRow
    ''' <summary>
    ''' This set of adapter, row, counter and text fields is separate from data_adapter and
    ''' data_row. The two sets can therefore hold results from different queries at the same time
    ''' without overwriting each other.
    ''' </summary>
    Private data_adapter2 As System.Data.SqlClient.SqlDataAdapter
    Private data_row2 As System.Data.DataRow
    Dim kk2 As Integer
    Dim strSQL2 As String
    ''' <summary>
    ''' This is a third independent set of adapter, row, counter and query-text fields, kept apart
    ''' from the other two for the same reason.
    ''' </summary>
    Private data_adapter20 As System.Data.SqlClient.SqlDataAdapter
    Private data_row20 As System.Data.DataRow
    Dim kk20 As Integer
    Dim query20 As String
    ''' <summary>
    ''' A single SqlCommand field is shared by the whole form, so each new use replaces the command
    ''' text and parameters left by the previous one.
    ''' </summary>
    Dim oCmd As SqlClient.SqlCommand
    ''' <summary>
    ''' A SqlDataReader is forward-only and keeps its connection busy until Close is called. Another
    ''' command on the same connection fails while the reader is open unless multiple active result
    ''' sets are enabled, so it must be closed before the next query.
    ''' </summary>
    Dim DBR As SqlClient.SqlDataReader
    Dim strSQL As String
    ''' <summary>
    ''' A plain Dim at class level declares a Private field. Integer fields start at 0, so code that
    ''' reads them before assigning sees 0, not an error.
    ''' </summary>
    Dim da As Integer
    Dim i As Integer
    Dim car As Integer
    Dim j As Integer
    Dim k As Integer
    Dim h As Integer
    Dim f As Integer
    Dim r As Integer
    Dim kin As Integer
    Dim depo As Integer
    Dim come As Integer
    Dim action As Integer
    Dim xxxl As Integer
    Dim acoex As Integer
    Dim fkin As Integer
    Dim acount_exist1 As Integer
    Dim gdep As Integer
    Dim gkin As Integer
    Dim first As Integer
    Dim new_number As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' Decimal fields start at 0D and hold base-10 values exactly. For example, 0.1D + 0.2D equals
    ''' 0.3D, while the same sum in Double does not.
    ''' </summary>
    Dim bc As Decimal
    Dim bd As Decimal
    Dim hh As Decimal
    Dim c As Decimal
    Dim d As Decimal
    Dim balance As Decimal
    Dim balance1 As Decimal
    Dim na As Integer
    Dim nu As Integer
    Dim s As Integer
    Dim lin As Integer
    Dim updat As Integer
    Dim bond As Integer
    Dim last As Integer
    Dim nex As Integer
    Dim prev As Integer
    Dim fir As Integer
    Dim exi As Integer
    Dim new1 As Integer
    ''' <summary>
    ''' A field named len hides the Len function inside this class, because VB names are not
    ''' case-sensitive. Any string-length call written here must be qualified, for example
    ''' Strings.Len(text), or use the String's Length property.
    ''' </summary>
    Dim len As Integer
    Dim level As Integer
    Dim level1 As Integer
    Dim old_number As Integer
    ''' <summary>
    ''' These String fields start as Nothing. Calling a method such as Trim or Length on one before
    ''' it is assigned raises NullReferenceException, while joining it with &amp; does not.
    ''' </summary>
    Dim num As String
    Dim pr As String
    Dim com As String
    Dim en As String
    Dim fi As String
    Dim em1 As String
    Dim em2 As String
    Dim em3 As String
    ''' <summary>
    ''' There are nine String fields of identical shape, each independent and each Nothing until
    ''' set.
    ''' </summary>
    Dim ph1 As String
    Dim ph2 As String
    Dim ph3 As String
    Dim ph4 As String
    Dim ph5 As String
    Dim ph6 As String
    Dim ph7 As String
    Dim ph8 As String
    Dim ph9 As String
    ''' <summary>
    ''' adate is typed String rather than Date. Comparing or sorting it follows text order, so
    ''' "10/1" sorts before "9/1" unless the text is kept in a sortable format.
    ''' </summary>
    Dim adate As String
    Dim des As String
    Dim fffra As String
    Dim name1 As String
    Dim name2 As String
    Dim old_name As String
    ''' <summary>
    ''' WithEvents fields let methods declared with Handles bind to the control's events. Assigning
    ''' a new control to the field moves those handlers to the new object and detaches them from the
    ''' old one.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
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
    ''' DataGrid is the older Windows Forms grid. It displays whatever DataSource it is given, such
    ''' as a DataTable or DataView, and shows changes made to that source.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A MainMenu appears only once it is assigned to the form's Menu property. Each MenuItem
    ''' raises Click, which WithEvents lets a Handles clause receive.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox9 As System.Windows.Forms.ListBox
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
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ProgressBar's Value must stay between its Minimum and Maximum. Setting a value outside
    ''' that range raises ArgumentOutOfRangeException, so any step count must be clamped or the
    ''' Maximum set first.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' An IContainer holds components that are disposed together when its Dispose is called. It
    ''' stays Nothing until a container is created and assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declare statements are implicitly Shared, so this can be called without a Form14 instance.
    ''' Auto lets the runtime pick the ANSI or Unicode entry point. The function switches the input
    ''' keyboard layout to the handle passed in HKL, with flags selecting how the switch is applied.
    ''' It returns the previous layout handle, or zero if the switch fails.
    ''' </summary>
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (
ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr

End Class
