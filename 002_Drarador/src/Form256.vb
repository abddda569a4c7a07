' Declares the controls and data fields of a Windows Forms window, builds its controls when
' constructed and releases them on disposal. The labels, text boxes, list view, DotNetBar buttons,
' combo boxes, radio buttons, panels and grid columns are all WithEvents fields, so handlers
' declared with Handles attach to them. Five numbered sets of SqlDataAdapter, DataSet, DataRow,
' SQL string and Integer counter hold query state. Public Integer and String fields are exposed
' for other code to read or set.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form256
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind through Handles clauses, and reassigning one of these
    ''' fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label29 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Label33 As Label
    Friend WithEvents ButtonX9 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX7 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ToolStripLabel6 As ToolStripLabel
    Friend WithEvents ToolStripComboBox2 As ToolStripComboBox
    Friend WithEvents ToolStripComboBox4 As ToolStripComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ToolStripLabel8 As ToolStripLabel
    Friend WithEvents ToolStripLabel9 As ToolStripLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label8 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents ButtonX10 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As Panel
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents ButtonX11 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents RadioButton3 As RadioButton

    ''' <summary>
    ''' A field initializer, so this MenuColoring instance is created during construction before
    ''' InitializeComponent runs.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' The adapters, rows and SQL strings start as Nothing until assigned. The five DataSets below
    ''' exist from construction.
    ''' </summary>
    Dim data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1 As SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    ''' <summary>
    ''' Like the other Integer fields without an initializer, these counters start at 0.
    ''' </summary>
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    Public new_number As Integer
    Public now_number_bill As Integer
    ''' <summary>
    ''' Starts at 1, unlike the other public Integers, which start at 0.
    ''' </summary>
    Public dooo_256 As Integer = 1
    Public dtt1 As String
    Public boi As String
    Public bba As Integer
    Public cr12 As Integer
    Public chh12 As Integer
    Public hdh As Integer 'hàng đã in
    ''' <summary>
    ''' Private and initialised to -1 rather than the default 0 that cr12 and chh12 get.
    ''' </summary>
    Dim cr11 As Integer = -1
    ''' <summary>
    ''' These six public strings start as Nothing, so a reader must handle that until something
    ''' assigns them.
    ''' </summary>
    Public text_1 As String
    Public text_2 As String
    Public text_3 As String
    Public text_4 As String
    Public text_5 As String
    Public text_6 As String

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields are Nothing until
    ''' it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone. The Nothing check covers a form with no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
