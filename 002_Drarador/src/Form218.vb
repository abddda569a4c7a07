' Declares the controls of a Windows Forms window (text and combo boxes, list boxes, a data grid
' with its columns, a date picker, group box and two toolbars) together with per-instance state
' for SQL Server access: parallel sets of data adapters, datasets, rows, counters and query
' strings, plus assorted integers, strings and decimal totals. The constructor builds the controls
' through InitializeComponent before anything else runs. Dispose frees the designer's component
' container and then always hands off to the base form's cleanup.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form218
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents ComboBox9 As ComboBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents Label15 As Label
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label27 As Label
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Label21 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents ToolStripLabel5 As ToolStripLabel

    ''' <summary>
    ''' Created per form instance as part of construction, before InitializeComponent builds the
    ''' controls.
    ''' </summary>
    Dim mnuColoring As New MenuColoring()


    ''' <summary>
    ''' The type after As applies to every name in the list; adapters start as Nothing and must be
    ''' created before any Fill or Update call.
    ''' </summary>
    Dim data_adapter69, data_adapter1, data_adapter2, data_adapter3, data_adapter4, data_adapter5, data_adapter6 As SqlDataAdapter
    ''' <summary>
    ''' With As New, each name gets its own empty DataSet, so filling one never changes another.
    ''' </summary>
    Dim data_set69, data_set1, data_set2, data_set3, data_set4, data_set5, data_set6 As New DataSet
    ''' <summary>
    ''' Rows start as Nothing and need a reference from a table before their fields can be read.
    ''' </summary>
    Dim data_row69, data_row1, data_row2, data_row3, data_row4, data_row5, data_row6 As DataRow
    ''' <summary>
    ''' All of these start at zero, as do the other undeclared-initial integers below.
    ''' </summary>
    Dim kk69, kk1, kk2, kk3, kk4, kk5, kk6 As Integer
    Dim strSQL69, strSQL1, strSQL2, strSQL3, strSQL4, strSQL5, strSQL6 As String
    Dim bba, nnb, cr12, rnub, sere As Integer
    Dim boi, dtt1, snnb As String
    ''' <summary>
    ''' Unlike the neighbouring integers, this one starts at -1 rather than zero.
    ''' </summary>
    Dim cr11 As Integer = -1
    Dim r1_n1, r1_n2 As String
    Dim nnb1, numz As Integer
    Dim snnb1 As String
    Dim name2, bb1 As String
    Dim namz, emz, dnz, sdz As String
    Dim k_num As Integer
    ''' <summary>
    ''' Both values start at zero; doo is set explicitly.
    ''' </summary>
    Dim old_orderz1 As Integer, doo As Integer = 0
    ''' <summary>
    ''' Decimal totals start at zero, so sums added to them need no reset on first use.
    ''' </summary>
    Dim totv, totv1, totvw As Decimal
    ''' <summary>
    ''' Starts at 1, unlike most counters here.
    ''' </summary>
    Dim doo1 As Integer = 1
    Dim code_acc, Name_acc, E_Name_acc As String

    ''' <summary>
    ''' WithEvents control fields stay Nothing until InitializeComponent creates them, so code that
    ''' touches a control must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even when releasing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose (disposing is True); from a
            ' finalizer, managed objects must not be touched. The field is Nothing when the
            ' designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
