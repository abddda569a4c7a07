' Declares the designer-generated half of a Windows Forms form together with its form-level
' working fields. The form is built from a panel, labels, DotNetBar tab panels and tab items,
' DotNetBar toolbars with button items, a status strip with status labels, and a DataGridView with
' text-box columns. Alongside the controls it keeps SQL Server data adapters, data rows, query
' strings and integer counters as fields, so any method of the class can share them. Because the
' class is Partial, every Partial Form132 declaration merges into this one type, and all of them
' see the same fields.
Imports System.ComponentModel
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Media
Imports System.Random
Imports DevComponents.DotNetBar
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls. WithEvents lets methods
    ''' declared with a Handles clause receive their events, and that wiring follows whichever
    ''' object is currently assigned to the field.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The tab panels and tab items come from the DotNetBar library, not from Windows Forms, so
    ''' that assembly must stay referenced for the form to compile.
    ''' </summary>
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    ''' <summary>
    ''' A ToolStripStatusLabel is a ToolStripItem, not a Control. It appears only once it is added
    ''' to a strip's Items collection, such as the collection of StatusStrip1.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel13 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Ten DataGridViewTextBoxColumn fields are declared in this class. A column affects a grid
    ''' only after it is added to that grid's Columns collection.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A ButtonItem is a DotNetBar item, not a Control. It shows only inside a Bar's item
    ''' collection, and its clicks reach handlers through the WithEvents field.
    ''' </summary>
    Friend WithEvents bar3 As DevComponents.DotNetBar.Bar
    Friend WithEvents bBack As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bForward As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bStop As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bRefresh As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bSearch As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bHome As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents barLocation As DevComponents.DotNetBar.Bar
    Friend WithEvents bGo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Bar5 As DevComponents.DotNetBar.Bar
    Friend WithEvents ButtonItem8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem13 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem19 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem20 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem30 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Bar2 As DevComponents.DotNetBar.Bar
    Friend WithEvents ButtonItem21 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Bar4 As DevComponents.DotNetBar.Bar
    Friend WithEvents ButtonItem22 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem23 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem24 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem25 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem26 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A class-level Dim is Private. One As clause types every name in its list, so all twelve
    ''' fields are SqlDataAdapter. Each field is Nothing until an adapter is assigned, so calling
    ''' Fill or Update on it before then throws NullReferenceException.
    ''' </summary>
    Dim data_adapter250, data_adapter20, data_adapter78, data_adapter77, data_adapter76, data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1, data_adapter, data_adapter44 As SqlDataAdapter
    ''' <summary>
    ''' Both As DataRow clauses give the type DataRow, so all twelve names are DataRow fields. Each
    ''' stays Nothing until a row is assigned.
    ''' </summary>
    Dim data_row250, data_row78, data_row77, data_row76 As DataRow, data_row20, data_row5, data_row4, data_row3, data_row2, data_row1, data_row, data_row44 As DataRow
    Dim strsql250 As String
    Dim strsql78 As String
    ''' <summary>
    ''' Visual Basic identifiers ignore case. A name such as strSQL250 would therefore refer to the
    ''' strsql250 field declared above, not to a new field.
    ''' </summary>
    Dim strSQL77, strSQL20, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1, strSQL, strSQL44 As String
    ''' <summary>
    ''' All twelve counters are Integer fields, and each starts at 0 when the form is constructed.
    ''' </summary>
    Dim k77, kk250, kk76, kk20, kk5, kk4, kk3, kk2, kk1, kk, kk44, kkk2 As Integer
    Dim i As Integer
    Dim gvisible As Integer
    Dim nz1 As Integer
    Dim top1 As Integer
    ''' <summary>
    ''' All four names share the String type, and each starts as Nothing until it is assigned.
    ''' </summary>
    Dim pp, ver_b, dbname, tah As String
    Dim date_type As String
    Private b1 As Integer
    Private b2 As Integer
    Private b3 As Integer
    Private b4 As Integer
    Private b5 As Integer
    Private b6 As Integer
    Private p1 As Integer
    Private p2 As Integer
    Private p3 As Integer
    Private p4 As Integer
    Private p5 As Integer
    Private p6 As Integer
    ''' <summary>
    ''' Decimal stores base-10 values exactly and starts at 0. Adding 0.1 ten times gives exactly 1,
    ''' which Double arithmetic does not.
    ''' </summary>
    Private mjmw As Decimal
End Class
