' Declares the part of Form4 that holds its controls and working state: toolbars, combo boxes,
' labels, text boxes, list boxes, a picture box, a date picker and a DataGridView with its
' columns, plus SQL data adapters, datasets, rows, counters and query strings. Each control field
' is declared WithEvents so event handlers can bind to it. The constructor builds the controls
' through InitializeComponent. Dispose releases the component container before the base form
' cleans itself up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new object to a
    ''' field moves those handlers onto it. Friend exposes the controls to other code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents DomainUpDown1 As DomainUpDown
    Friend WithEvents Label207 As Label
    Friend WithEvents ComboBox19 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Label8 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents ListBox11 As ListBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents ListBox6 As ListBox
    Friend WithEvents PictureBox1 As PictureBox
    ''' <summary>
    ''' Column1 is typed as CalendarColumn, while every other grid column declared here is a plain
    ''' text box column.
    ''' </summary>
    Friend WithEvents Column1 As CalendarColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Field initializers run before the constructor body, so mnuColoring1 and the five datasets
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Dim mnuColoring1 As New MenuColoring1
    ''' <summary>
    ''' There are five adapter and dataset pairs. The adapters start as Nothing and must be assigned
    ''' before use, while each dataset starts empty.
    ''' </summary>
    Dim data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_set1 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_row As DataRow
    Dim data_row1 As DataRow
    Dim data_row2 As DataRow
    Dim data_row3 As DataRow
    Dim data_row4 As DataRow
    Dim data_row5 As DataRow
    Dim kk1 As Integer
    Dim kk2 As Integer
    Dim kk3 As Integer
    Dim kk4 As Integer
    Dim kk5 As Integer
    Dim query4 As String
    Dim strSQL1 As String
    Dim strSQL2 As String
    Dim strSQL3 As String
    Dim strSQL4 As String
    Dim strSQL5 As String
    Dim bba As Integer
    Dim cr12 As Integer
    Dim nnb1 As Integer
    Dim nnb As Integer
    Dim boi As String
    Dim dtt1 As String
    Dim snnb As String
    Dim snnb1 As String
    ''' <summary>
    ''' doo1 starts at 1 and cr11 at -1. The other integers default to 0, and the strings and data
    ''' rows default to Nothing.
    ''' </summary>
    Dim doo1 As Integer = 1
    Dim cr11 As Integer = -1
    Dim old_orderz1 As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, not from a finalizer,
            ' and only when it was created. Here components is Nothing unless something assigns it
            ' a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the form's window handle and its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
