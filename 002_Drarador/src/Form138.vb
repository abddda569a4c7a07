' Declares the designer-created controls and the class-level state of the Form138 window, as one
' part of a partial class. The imports bring SQL Server data access, DotNetBar controls, Crystal
' Reports, component-model and printing types into scope for this part. Controls are Friend
' WithEvents fields, so Handles clauses anywhere in the class can bind to them. The Dim fields are
' private instance state that any method of the class can read and overwrite, so their values
' carry over from one call to the next.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form138
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shows an error icon beside whichever control a SetError call names, and keeps that message
    ''' until another SetError call replaces it.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each menu item field below is WithEvents, so a handler bound with Handles moves to a new
    ''' instance if the field is reassigned.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents أوامرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جديدToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حفظToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حذفToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label77 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is kept between MinDate and MaxDate, and setting it outside that range throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Which ListView each ColumnHeader field belongs to is decided by the Columns collection it is
    ''' added to, not by the order of these declarations.
    ''' </summary>
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DotNetBar ButtonX rather than a standard Button, so its styling and click behaviour come
    ''' from that library.
    ''' </summary>
    Friend WithEvents Button13 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' SelectedIndex is -1 while no item is chosen, so code reading SelectedItem must handle
    ''' Nothing.
    ''' </summary>
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBox3 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' StartInfo.FileName must be set before Start is called, or Start throws
    ''' InvalidOperationException.
    ''' </summary>
    Friend WithEvents Process1 As System.Diagnostics.Process
    ''' <summary>
    ''' Value must lie between Minimum and Maximum, or setting it throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Public, so any code holding a reference to this form can set it, for example before the form
    ''' is shown.
    ''' </summary>
    Public pp As String
    Dim name1 As String
    ''' <summary>
    ''' At class level an adapter and its commands stay alive between method calls until the field
    ''' is reassigned.
    ''' </summary>
    Dim data_adapter14 As SqlDataAdapter
    Dim data_adapter191 As SqlDataAdapter
    Dim data_adapter33 As SqlDataAdapter
    Dim data_adapter As SqlDataAdapter
    ''' <summary>
    ''' In VB.NET, every name in a Dim list with one trailing As clause gets that type, so all seven
    ''' of these fields are SqlDataAdapter.
    ''' </summary>
    Dim data_adapter2, data_adapter4, data_adapter5, data_adapter6, data_adapter7, data_adapter8, data_adapter9 As SqlDataAdapter
    Dim data_adapter10, data_adapter11, data_adapter12, data_adapter13, data_adapter15, data_adapter16, data_adapter17, data_adapter18, data_adapter19 As SqlDataAdapter
    ''' <summary>
    ''' A DataRow is a reference type, so each field points at a row still owned by its table rather
    ''' than holding a copy of it.
    ''' </summary>
    Dim data_row14 As DataRow
    Dim data_row33 As DataRow
    Dim data_row As DataRow
    Dim data_row191 As DataRow
    Dim data_row2 As DataRow
    Dim data_row4 As DataRow
    Dim data_row5 As DataRow
    Dim data_row6 As DataRow
    Dim data_row7 As DataRow
    Dim data_row8 As DataRow
    Dim data_row9 As DataRow
    Dim data_row10 As DataRow
    Dim data_row11 As DataRow
    Dim data_row12 As DataRow
    Dim data_row15 As DataRow
    Dim data_row13 As DataRow
    Dim data_row16 As DataRow
    Dim data_row17 As DataRow
    Dim data_row18 As DataRow
    Dim data_row19 As DataRow

    ''' <summary>
    ''' Each query string starts as Nothing until some method assigns its text.
    ''' </summary>
    Dim strSQL14 As String
    Dim strSQL33 As String
    Dim strSQL As String
    Dim strSQL2 As String
    Dim strSQL191 As String
    Dim strSQL3 As String
    Dim strSQL4 As String
    Dim strSQL5 As String

    Dim strSQL8 As String
    Dim strSQL9 As String
    Dim strSQL10 As String
    Dim strSQL11 As String
    Dim strSQL12 As String
    Dim strSQL13 As String
    Dim strSQL15 As String
    Dim strSQL16 As String
    Dim strSQL17 As String
    Dim strSQL18 As String
    Dim strSQL19 As String

    ''' <summary>
    ''' Integer fields start at 0 when the form is created, and keep whatever value was last
    ''' assigned across calls.
    ''' </summary>
    Dim kk14 As Integer
    Dim kk33 As Integer
    Dim kk As Integer
    Dim kk1 As Integer
    Dim kk2 As Integer
    Dim kk4 As Integer
    Dim kk5 As Integer
    Dim kk6 As Integer
    Dim kk7 As Integer
    Dim kk8 As Integer
    Dim kk9 As Integer
    Dim kk10 As Integer
    Dim kk11 As Integer
    Dim kk12 As Integer
    Dim kk13 As Integer
    Dim kk15 As Integer
    Dim kk16 As Integer
    Dim kk17 As Integer
    Dim kk18 As Integer
    Dim kk19 As Integer
    Dim kk191 As Integer

    ''' <summary>
    ''' Like the other fields here, these are instance state, so two open Form138 windows each hold
    ''' their own values.
    ''' </summary>
    Dim new_number As Integer
    Dim ro_1 As Integer
    Dim idi As Integer
    Dim c As Integer
    Dim sar As Integer
    Dim nee As String
    Dim r1_n1 As String
    Dim mat_name As String
    Dim IM As String
    Dim r1_n2 As String

    '============ VARIABLE ====================
    Public ta1, ta2, ta3, ta4, ta5, ta6, ta7, ta8, ta9, ta10, ta11, ta12, ta13, ta14, ta15 As String
    ''' <summary>
    ''' Each name in these lists gets the String type from the single As clause, and all start as
    ''' Nothing.
    ''' </summary>
    Public ta16, ta17, ta18, ta19, ta20, ta21, ta22, ta23, ta24, ta25, ta26, ta27, ta28, ta29, ta30 As String
    Public te1, te2, te3, te4, te5, te6, te7, te8, te9, te10, te11, te12, te13, te14, te15 As String
    Public te16, te17, te18, te19, te20, te21, te22, te23, te24, te25, te26, te27, te28, te29, te30, te31 As String

    Public ver, ser, nbv, numb As String
    Public path_prog As String
    Public ymdnow As String
    ''' <summary>
    ''' All ten names are 32-bit Integer. Arithmetic that goes past Integer.MaxValue throws
    ''' OverflowException unless integer overflow checks are turned off for the project.
    ''' </summary>
    Public ad1, am1, ya, ma, tot1, i, ay1, nny, sve, starts As Integer
    Public tot As Integer
    Public tot2 As Integer
    Public file_loc As String
    Dim selct As String
    Dim nam As String
    Dim er As String
    Dim eq As String
    Dim eq1 As String
    Dim tt As String
    Dim tt1 As String
    ''' <summary>
    ''' Private String fields that start as Nothing; only methods of this class can read or write
    ''' them.
    ''' </summary>
    Dim co10, co11, co8, co9, co6, co7, co2, co3, co4, co5 As String
    Dim t40, t41, t43, t38, t37, t36, t39 As String
    Dim t34, t42 As String
    Dim yu As String
    Dim yu1 As String
    Dim bb As Integer
    Dim ui As Integer
    Dim clo As Integer
    Dim chk As Integer
    Dim group As String
    Dim nn1 As String
    Dim nn3 As String
    Dim t As String
    Dim nn As String
    Dim picok As String
    Dim pthfile As String
    ''' <summary>
    ''' Like the other Dim fields in this part, this string is private to the class and starts as
    ''' Nothing.
    ''' </summary>
    Dim naem62_3 As String
    '============ API ========================================
    Private Declare Function tapiRequestMakeCall Lib "tapi32" ( _
      ByVal lpszdestaddress As String, _
      ByVal lpszappname As String, _
      ByVal lpszcalledparty As String, _
      ByVal lpszcomment As String) As Long


End Class
