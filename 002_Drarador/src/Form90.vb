Imports System.Data.SqlClient
Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DateTimePicker.Value is a DateTime that carries a time of day, so comparing two pickers also
    ''' compares their times unless the code reads .Date first.
    ''' </summary>
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' RaiseEvent on this does nothing when no handler is attached, so raising it needs no Nothing
    ''' check; handlers must match the signature of the RecordSelectedEventHandler delegate.
    ''' </summary>
    Public Event RecordSelected As RecordSelectedEventHandler
    ''' <summary>
    ''' These strings start as Nothing. VB's &amp; operator treats Nothing as empty text, so joining
    ''' them into longer text before they are set gives an empty piece, while calling a member on
    ''' them, such as .Trim, throws NullReferenceException.
    ''' </summary>
    Private m_FormId As String
    Private m_ConnectString As String
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label

#Region " Print Report "
    ''' <summary>
    ''' A GroupBox is a container: controls placed in it take their Location relative to the box,
    ''' and hiding or disabling the box hides or disables them too.
    ''' </summary>
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox with nothing chosen has SelectedIndex -1 and SelectedItem Nothing, so code
    ''' reading the choice must handle that case.
    ''' </summary>
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
#End Region

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Holds components that are not controls; disposing an IContainer disposes each component
    ''' added to it, so they go away with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' TextBox.Text holds whatever was typed, so converting text that is not a number with CInt or
    ''' CDec throws InvalidCastException, and numeric input needs checking before conversion.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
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
    ''' The DataGrid shows whatever is set as its DataSource; given a DataView, it follows that
    ''' view's RowFilter and Sort rather than the raw table order.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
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
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' MainMenu and MenuItem are the older menu classes; a MainMenu appears only once it is
    ''' assigned to the form's Menu property.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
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
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Separate adapters let several queries each keep their own SelectCommand. Fill opens a closed
    ''' connection itself and closes it again afterwards, but leaves an already open connection
    ''' open.
    ''' </summary>
    Dim data_adapter35 As SqlDataAdapter
    Dim data_adapter20 As SqlDataAdapter
    Dim data_adapter As SqlDataAdapter
    ''' <summary>
    ''' Because the table lives at class level, its rows survive between calls. A second Fill into
    ''' it appends rows, or merges them by primary key when one is set, unless the table is cleared
    ''' or replaced first.
    ''' </summary>
    Dim data_table As DataTable
    ''' <summary>
    ''' A DataView is a live, filtered and sorted window over one DataTable. Row changes in the
    ''' table show up in the view, and a view index counts rows of the view, not of the table.
    ''' </summary>
    Dim data_view As DataView
    ''' <summary>
    ''' A DataRow stays tied to its table; reading a field of a row marked Deleted throws
    ''' DeletedRowInaccessibleException.
    ''' </summary>
    Dim data_row35 As DataRow
    Dim data_row20 As DataRow
    Dim data_row As DataRow
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' While a SqlDataReader is open it keeps its connection busy, so another command on the same
    ''' connection fails until the reader is closed, unless Multiple Active Result Sets is enabled.
    ''' </summary>
    Dim DBR As SqlDataReader
    Dim strSQL As String
    ''' <summary>
    ''' Integer fields start at 0 and keep their value between calls. VB checks Integer arithmetic
    ''' by default, so 2147483647 + 1 raises OverflowException instead of wrapping to a negative
    ''' number.
    ''' </summary>
    Dim kk35 As Integer
    Dim n22 As Integer
    Dim n23 As Integer
    Dim rj As Integer
    Dim da As Integer
    Dim i As Integer
    Dim car As Integer
    Dim j As Integer
    Dim k As Integer
    Dim h As Integer
    Dim f As Integer
    Dim r As Integer
    Dim kin As Integer
    Dim come As Integer
    Dim action As Integer
    Dim xxxl As Integer
    Dim depo As Integer
    Dim acount_exist1 As Integer
    Dim fkin As Integer
    Dim gdep As Integer
    Dim gkin As Integer
    ''' <summary>
    ''' Decimal stores base-10 digits exactly: 0.1D + 0.2D equals 0.3D, where Double would give
    ''' 0.30000000000000004. That keeps sums of money-like values free of binary rounding.
    ''' </summary>
    Dim bc As Decimal
    Dim bd As Decimal
    Dim hh As Decimal
    Dim c As Decimal
    Dim d As Decimal
    Dim balance As Decimal
    Dim kk20 As Integer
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
    Dim new_number As Integer
    Dim exi As Integer
    Dim new1 As Integer
    ''' <summary>
    ''' VB names ignore case, so inside this class len names this Integer field and hides the Len
    ''' string function, which then has to be written as Strings.Len.
    ''' </summary>
    Dim len As Integer
    Dim level As Integer
    Dim level1 As Integer
    Dim first As Integer
    Dim acoex As Integer
    Dim old_number As Integer
    ''' <summary>
    ''' String fields are Nothing until assigned, unlike TextBox.Text, which is never Nothing.
    ''' </summary>
    Dim num As String
    Dim pr As String
    Dim com As String
    Dim en As String
    Dim fi As String
    Dim em1 As String
    Dim em2 As String
    Dim em3 As String
    Dim ph1 As String
    Dim ph2 As String
    Dim ph3 As String
    Dim ph4 As String
    Dim ph5 As String
    Dim ph6 As String
    Dim ph7 As String
    Dim ph8 As String
    Dim ph9 As String
    Dim adate As String
    Dim des As String
    Dim fffra As String
    Dim query35 As String
    Dim query20 As String
    Dim name1 As String
    Dim name2 As String
    Dim old_name As String
    Dim len2 As Integer
    Dim r1_n1 As String
    Dim r1_n2 As String
    ''' <summary>
    ''' Field initializers run each time a Form90 is built, before the constructor body. The second
    ''' text starts with the first one followed by a space and another word, so a check that a value
    ''' contains snnb1 is also true for snnb3.
    ''' </summary>
    Dim snnb1 As String = "سند"
    Dim snnb3 As String = "سند قبض"


#Region " ژنراتور ترتیب فاکتور - قبض ارسالی"
    ''' <summary>
    ''' These adapters, rows and counters are apart from the earlier set, so a fill through
    ''' data_adapter5 or data_adapter69 leaves data_adapter, data_row and their counters unchanged.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter69 As SqlDataAdapter
    Dim data_row5 As DataRow
    Dim data_row69 As DataRow
    Dim strSQL5 As String
    Dim query69 As String
    Dim kk5 As Integer
    Dim kk69 As Integer
    Dim kk1 As Integer
    Dim numz As Integer
    Dim namz As String
    Dim emz As String
    Dim dnz As String
    Dim sdz As String
    Dim now_orderz As String
    Dim get_order As String
    ''' <summary>
    ''' Like every field above, these belong to one instance: two open Form90 windows each hold
    ''' their own copy, so a value set in one is not seen by the other.
    ''' </summary>
    Dim new_bond11 As String
    ''' <summary>
    ''' Declare statements are implicitly Shared, so this can be called without a Form90 instance.
    ''' It calls the Win32 user32 routine that switches the calling thread's active input keyboard
    ''' layout to the given layout handle. The flags value controls how the layout is activated.
    ''' </summary>
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr

#End Region
End Class
