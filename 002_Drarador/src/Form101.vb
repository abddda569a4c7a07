' Declares the form's controls and the instance state its methods share: ADO.NET adapters, tables,
' rows, commands and a reader, SQL text, integer counters, decimal amounts and strings. Because
' the class is Partial, every field here is visible to all parts of the class, and the values
' persist between calls for as long as the form instance exists. The Compatibility and
' Cryptography imports bring those namespaces into scope for this part only.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form101
    Inherits System.Windows.Forms.Form
#Region " Code générér par le Concepteur Windows Form "

    ''' <summary>
    ''' Friend WithEvents lets any part of the class attach handlers through Handles clauses. Each
    ''' field stays Nothing until a control instance is assigned to it.
    ''' </summary>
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
    ''' MainMenu and MenuItem are the older Windows Forms menu classes. They appear only once the
    ''' MainMenu is assigned to the form's Menu property.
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
    ''' <summary>
    ''' Its Value property is a DateTime, so it holds a time of day as well as a date.
    ''' </summary>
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

#End Region
    ''' <summary>
    ''' Dim at class level means Private. Each adapter keeps whatever SelectCommand was last given
    ''' to it, so later uses depend on earlier assignments.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_table As DataTable
    Dim data_view As DataView
    ''' <summary>
    ''' One As clause after a comma list gives every name that type, so all four are DataRow and
    ''' start as Nothing.
    ''' </summary>
    Dim data_row, data_row1, data_row2, data_row4 As DataRow
    Dim strSQL, strSQL1, strSQL2, strSQL3, strSQL4 As String
    ''' <summary>
    ''' While DBR is open, its connection cannot run other commands, so it must be closed before
    ''' oCmd or an adapter reuses that connection.
    ''' </summary>
    Private oCmd As SqlCommand
    Private DBR As SqlDataReader
    ''' <summary>
    ''' All thirteen are Integer and start at 0. Methods that use them as counters must reset them,
    ''' because values carry over between calls.
    ''' </summary>
    Dim da, i, car, j, k, h, f, r, kin, acoex, depo, fkin, acount_exist1 As Integer
    Dim gdep, gkin As Integer
    Dim new_number As Integer
    ''' <summary>
    ''' Decimal keeps base-10 amounts exact, so 0.1D + 0.2D equals 0.3D, which Double would not
    ''' give.
    ''' </summary>
    Dim bc, bd As Decimal
    Dim hh As Decimal
    Dim c As Decimal
    Dim d As Decimal
    Dim balance As Decimal
    Dim balance1 As Decimal
    Dim kk1, kk2, kk4, na, nu, s, lin, updat, bond, last, come, action, xxxl, nex, prev, fir, level, level1 As Integer
    ''' <summary>
    ''' A field named len hides the Len function inside this class, so any string length here must
    ''' be written Strings.Len.
    ''' </summary>
    Dim exi, new1, len, first, old_number As Integer

    ''' <summary>
    ''' String fields start as Nothing. The &amp; operator treats Nothing as an empty string, but
    ''' calling a method on one throws NullReferenceException.
    ''' </summary>
    Dim num, pr, com, en, fi As String
    Dim em1, em2, em3, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, adate, des, fffra As String
    Dim name1, name2, old_name As String
    ''' <summary>
    ''' These form a second, independent set of adapter, row and query fields, so using them does
    ''' not disturb data_adapter or data_row.
    ''' </summary>
    Dim data_adapter69 As SqlDataAdapter
    Dim data_row69 As DataRow
    Dim query69 As String
    Dim kk69, numz As Integer
    Dim namz, emz, dnz, sdz As String
    Dim x, y As Integer
    Dim dd As String
    Dim acount As String

    ''' <summary>
    ''' Declare statements are implicitly Shared, so every instance of the form uses this one user32
    ''' entry point. It switches the active input keyboard layout through Windows. HKL and the result
    ''' are handles (pointer-sized IntPtr) and flags is a 32-bit Integer, as user32 declares them.
    ''' </summary>
    Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
End Class
