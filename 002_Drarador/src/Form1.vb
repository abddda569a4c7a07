' Declares the state half of the main window class: the Windows Forms controls and components it
' hosts, thin Win32 entry points for switching the keyboard layout and emptying the Recycle Bin,
' and a large set of form-level fields. The imports pull in ADO.NET SQL Server types, Crystal
' Reports, printing, the ZXing barcode namespaces, WMI, cryptography and culture settings for the
' rest of the partial class. The only member with a body is ActivateKeyboardLayout, which adapts
' Long arguments to the native IntPtr signature. No field here has an initializer, so each keeps
' its type's default, zero or Nothing, until other code in the class assigns it.
Imports System.Data.Sql
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports System.Drawing.Printing
Imports zxing
Imports com.google.zxing
Imports System.Threading
Imports Drarador.calendary1
Imports System.Management
Imports Drarador.calendary12
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports System.Globalization.CultureInfo


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each control is Friend WithEvents, so handler methods in the class can attach to it with a
    ''' Handles clause and code in the same assembly can reach it. The field is Nothing until a
    ''' control is created and assigned, so touching it earlier throws NullReferenceException.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DomainUpDown2 As System.Windows.Forms.DomainUpDown
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGrid is the older Windows Forms grid, not DataGridView. Likewise, ContextMenu and
    ''' MenuItem below are the older menu classes, not ContextMenuStrip, so their APIs differ from
    ''' the newer controls.
    ''' </summary>
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGrid
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem100 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem101 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem102 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem103 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem104 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem105 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem106 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem107 As System.Windows.Forms.MenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    ''' <summary>
    ''' Process components declared WithEvents can raise Exited and output events into this form.
    ''' Exited only fires when EnableRaisingEvents is True on that Process.
    ''' </summary>
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents Process2 As System.Diagnostics.Process
    Friend WithEvents Process3 As System.Diagnostics.Process
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label

    ''' <summary>
    ''' Standard container for non-visual components. It is Nothing unless assigned, so any code
    ''' that disposes it must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' HKL becomes an IntPtr, and flags is narrowed with CInt, which throws OverflowException above
    ''' 2147483647. In a 32-bit process, New IntPtr(Long) also throws OverflowException for values
    ''' beyond the 32-bit range, for example &amp;H100000000. The result is the previously active
    ''' layout handle from Windows widened with ToInt64, or 0 when the call fails.
    ''' </summary>
    Public Function ActivateKeyboardLayout(ByVal HKL As Long, ByVal flags As Long) As Long
        Return ActivateKeyboardLayoutNative(New IntPtr(HKL), CInt(flags)).ToInt64()
    End Function
    ''' <summary>
    ''' Alias binds this private name to the real user32 export, so the public wrapper above can
    ''' keep the API's name without a clash. No strings are passed, so the Auto character set has no
    ''' effect here.
    ''' </summary>
    Private Declare Auto Function ActivateKeyboardLayoutNative Lib "user32" Alias "ActivateKeyboardLayout" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
    ''' <summary>
    ''' This is the ANSI entry point, so pszRootPath is marshalled as an ANSI string, and passing
    ''' Nothing asks Windows to empty the Recycle Bin on every drive. dwFlags takes the SHERB
    ''' constants below combined with Or, and the Integer result is an HRESULT where 0 means
    ''' success.
    ''' </summary>
    Private Declare Ansi Function SHEmptyRecycleBin Lib "shell32.dll" _
    Alias "SHEmptyRecycleBinA" (ByVal hWnd As Integer, _
    ByVal pszRootPath As String, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' Asks the shell to refresh the Recycle Bin icon, so it can show the empty state after the bin
    ''' is emptied.
    ''' </summary>
    Private Declare Ansi Function SHUpdateRecycleBinIcon Lib "shell32.dll" () As Integer

    ''' <summary>
    ''' The three flags are distinct bits that combine. SHERB_NOCONFIRMATION Or SHERB_NOPROGRESSUI
    ''' Or SHERB_NOSOUND gives 1 + 2 + 4 = 7, which empties the bin with no prompt, no progress
    ''' dialog and no sound.
    ''' </summary>
    Const SHERB_NOCONFIRMATION As Integer = &H1
    Const SHERB_NOPROGRESSUI As Integer = &H2
    Const SHERB_NOSOUND As Integer = &H4

    ''' <summary>
    ''' Class-level Dim fields are Private to Form1 and shared by every method of the partial class.
    ''' In a comma list with one As clause, every name takes that type, so each of these is an
    ''' Integer starting at 0.
    ''' </summary>
    Dim x1, x2, xxx, gvisible, xxxx, vvv As Integer


    Dim g_number As Integer
    Dim rrw1 As Integer
    ''' <summary>
    ''' Public, so other code can read or overwrite it, and it stays Nothing until set.
    ''' </summary>
    Public current_databasename As String

    ''' <summary>
    ''' Strings declared this way start as Nothing, so calling a member such as Length on one before
    ''' assignment throws NullReferenceException.
    ''' </summary>
    Dim rand1, rand2, pp, ver_b, tah, er As String

    Dim otime1 As String
    Dim ott1, ott2, ott3 As String
    ''' <summary>
    ''' Every name in this list is a SqlDataAdapter starting as Nothing. The adapters, rows, SQL
    ''' strings and counters below share matching numeric suffixes.
    ''' </summary>
    Dim data_adapter250, data_adapter249, data_adapter100, data_adapter24, data_adapter23, data_adapter22, data_adapter21, data_adapter20, data_adapter78, data_adapter77, data_adapter76, data_adapter8, data_adapter7, data_adapter6, data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1, data_adapter, data_adapter44 As SqlDataAdapter
    Dim data_row250, data_row249, data_row100, data_row78, data_row77, data_row76, data_row24, data_row23, data_row22, data_row21, data_row20, data_row8, data_row7, data_row6, data_row5, data_row4, data_row3, data_row2, data_row1, data_row, data_row44 As DataRow
    Dim strsql250, strsql249, strsql78, strSQL100, strSQL77, strSQL24, strSQL23, strSQL22, strSQL21, strSQL20, strSQL8, strSQL7, strSQL6, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1, strSQL, strSQL44 As String
    ''' <summary>
    ''' The single As Integer applies to every name in the list, so r_date, ind and qcount are
    ''' Integers too, not dates or strings.
    ''' </summary>
    Dim k77, kk250, kk249, kk100, kk76, kk24, kk23, kk22, kk21, kk20, kk8, kk7, kk6, kk5, kk4, kk3, kk2, kk1, kk, kk44, i, r_date, ind, top1, qcount As Integer
    Dim nuum, nuum1, ukind, not_yet, back_up, no_more, restore, b1, b2, b3, b4, b5, b6, p1, p2, p3, p4, p5, p6 As Integer
    Dim query76, query3, date_type As String
    Dim desk As Integer
    Dim new_date1, new_date2, new_date3 As String
    Dim bd As Integer
    Dim bc As Integer
    Dim ii, nz1 As Integer
    Dim to1, fa, dp, name1, ver_b1, new_db_name As String
    ''' <summary>
    ''' As fields rather than locals, this DataSet and adapter keep their contents between method
    ''' calls until reassigned.
    ''' </summary>
    Dim dst2 As DataSet
    Dim Dap2 As SqlDataAdapter
    Dim RestorePath As String
    Dim bbmony, bbbox, dateo, ccomp As String
    ''' <summary>
    ''' Decimal arithmetic keeps base-10 fractions exact: 0.1D + 0.2D equals 0.3D, which Double does
    ''' not guarantee.
    ''' </summary>
    Dim mjmw As Decimal
    Dim txxt_01, i_02 As String
    Dim inm_path As String
    Dim lmit_inv As String
    Dim i_03, i_04, i_cot As Integer
    Dim kkk2 As Integer
    Dim cr11 As Integer

    ''' <summary>
    ''' The AForge types are fully qualified because no Imports covers them. FilterInfoCollection
    ''' lists the DirectShow video input devices, and VideoCaptureDevice opens one of them by its
    ''' moniker string. Both stay Nothing until assigned.
    ''' </summary>
    Private videoCaptureDevices As AForge.Video.DirectShow.FilterInfoCollection
    Private FinalVideo As AForge.Video.DirectShow.VideoCaptureDevice

End Class
