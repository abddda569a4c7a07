' Declares a Windows Forms window and the state it keeps: its controls, many DataSet fields, and
' integer, decimal and string fields that act as flags and counters. Field initializers run first,
' as the form is constructed. The constructor then calls InitializeComponent to build the
' controls. Dispose releases the component container before the base Form cleans up. Several
' numeric fields are initialized from string literals, which the language converts at runtime.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.AccessControl
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports AxSHDocVw
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports System.Windows.Forms.DataVisualization.Charting.Chart
Imports System.ComponentModel
Imports System.Data
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Media
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both objects are created once per form instance, before the constructor body runs.
    ''' m_FieldInfos is a Visual Basic Collection, so its items are indexed starting at 1.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim m_FieldInfos As New Collection

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents fields start as Nothing because they have no New. When a control is assigned to
    ''' one of them, any handler declared with a Handles clause for that field is attached to the
    ''' new object.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents ListBox13 As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label

    ''' <summary>
    ''' With As New and several names, each variable gets its own separate DataSet instance, not one
    ''' shared object.
    ''' </summary>
    Dim data_set47, data_set46, data_set45, data_set43, data_set42, data_set41, data_set40, data_set39, data_set38, data_set37, data_set26, data_set25, data_set24, data_set23, data_set101, data_set100, data_set89, data_set36, data_set35 As New DataSet
    Dim data_set34, data_set33, data_set31, data_set32, data_set30, data_set22, data_set21, data_set20, data_set19, data_set18, data_set17, data_set16, data_set15 As New DataSet
    Dim data_set14, data_set13, data_set12, data_set11, data_set10, data_set9, data_set8, data_set7, data_set6, data_set5, data_set4, data_set3 As New DataSet
    Dim data_set, data_set2, data_set1 As New DataSet
    ''' <summary>
    ''' The string "0" is converted to the Integer 0 when the field is initialized, and this
    ''' compiles only with Option Strict Off. The same holds for every quoted number below, such as
    ''' "1" becoming 1.
    ''' </summary>
    Dim ch1 As Integer = "0"
    ''' <summary>
    ''' kkshow is the only field on this line with a non-zero start value, 50.
    ''' </summary>
    Dim gr As Integer = "0", amok As Integer = "0", amok1 As Integer = "0", rtty As Integer = "0", rtty8 As Integer = "0", rtty9 As Integer = "0", ado As Integer = "0", dao As Integer = "0", rw As Integer = "0", rw111 As Integer = "0", kkshow As Integer = 50
    Dim dis As Decimal = "0", hoo1 As Integer = "0"
    Dim doa As Integer = "1"
    Dim serch1 As Integer = "1"
    Dim diskin As Integer = "1"
    ''' <summary>
    ''' dooo_103 and cli, further down, are Public, so code outside this class can read and change
    ''' them.
    ''' </summary>
    Public dooo_103 As Integer = 1
    Dim unt_us As Integer = "1"
    ''' <summary>
    ''' yy and cr11 start at -1, not 0, so a check for -1 can tell them apart from a set value of 0.
    ''' </summary>
    Dim xx As Integer = "0", lin As Integer = "0", yy As Integer = -1, cr11 As Integer = -1
    Dim nat As String = "chek"
    Dim nat1 As String = "yes"
    Dim fouc As String = "no"
    Dim add As String = "no"
    Dim saveeee As Integer = "1"
    Dim tajahl As Integer = "0", redo As Integer = "1"
    Dim doww As Integer = "0"
    Dim add_fa As Integer = "1"
    Dim aout As Short = "0"
    Public cli As Integer = "0"
    Dim mtw As Integer = "0"
    Dim basee As Integer = "0"
    Dim drd As Integer = "0"
    Dim btm As Integer = 2
    Dim save11 As Integer = "0"
    Dim dkyf As Integer = "0"
    ''' <summary>
    ''' snnb2 and snnb3 hold fixed Arabic text strings.
    ''' </summary>
    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "مبيعات"
    ''' <summary>
    ''' The DateTimePicker is created with the form and lives as long as it does.
    ''' </summary>
    Dim det3 As New DateTimePicker
    Dim ttr As Integer = "0"
    Dim add_fa11 As Integer = "0"
    ''' <summary>
    ''' tgbn also starts at -1, while its neighbours msg1_103 and pageNum start at 1 and 0.
    ''' </summary>
    Dim tgbn As Integer = -1, msg1_103 As Integer = "1", pageNum As Integer = "0"
    Dim doo_103 As Integer = "1"
    Dim per_point1 As Decimal = "0"
    Dim dfd103 As Integer = "1"
    Dim dg_doo As Integer = 1
    Dim text_40 As Integer = 1
    Dim text_41 As Integer = 1
    Dim decValue As Integer = 0
    Dim Form_Load103 As Integer = 1
    Dim dec_per As Integer = 0
    Dim per_kind As Integer = 1
    Dim per_kind1 As Integer = 1
    Dim per_amou As Decimal = 0
    Dim per_dou As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any WithEvents control field is used, because until then
    ''' those fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing, so it is checked before use. Managed objects are disposed
        ' only when disposing is True, which means Dispose was called explicitly and not from a
        ' finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so the Form releases its own window handle and child controls
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
End Class
