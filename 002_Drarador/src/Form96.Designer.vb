Partial Class Form96
    Inherits System.Windows.Forms.Form

    Private mnuColoring As New MenuColoring

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents أوامرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox

    Private data_adapter35 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter34 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter33 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter20 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter2 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter3 As System.Data.SqlClient.SqlDataAdapter
    Private data_set35 As New DataSet
    Private data_set34 As New DataSet
    Private data_set33 As New DataSet
    Private data_set20 As New DataSet
    Private data_set As New DataSet
    Private data_set2 As New DataSet
    Private data_set3 As New DataSet
    Private data_row35 As DataRow
    Private data_row34 As DataRow
    Private data_row33 As DataRow
    Private data_row20 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private query34 As String
    Private query33 As String
    Private query20 As String
    Private query4 As String
    Private kk35 As Integer
    Private kk34 As Integer
    Private kk33 As Integer
    Private kk20 As Integer
    Private i As Integer
    Private ii As Integer
    Private num As Integer
    Private kk3 As Integer
    Private kk2 As Integer
    Private data_adapter4 As System.Data.SqlClient.SqlDataAdapter
    Private data_set4 As New DataSet
    Private data_row4 As DataRow
    Private strSQL35 As String
    Private strSQL As String
    Private bill As String
    Private bond As String
    Private selcon1 As String
    Private selcon2 As String
    Private cdat As String
    Private camount As String
    Private enddate As String
    Private strtdate As String
    Private strSQL2 As String
    Private strSQL3 As String
    Private oCmd As System.Data.SqlClient.SqlCommand
    Private data_row As DataRow
    Private kl As Integer
    Private iir As Integer = 0
    Private doo As Integer = 0
    Private camount1 As Decimal
    Private tas1 As String
    Private tas2 As String
    Private tas3 As String
    Private d As String
    Private strSQL1 As String
    Private strSQL11 As String
    Private strSQL12 As String
    Private strSQL13 As String
    Private strSQL14 As String
    Private strSQL15 As String
    Private strSQL16 As String
    Private strSQL17 As String
    Private strSQL18 As String
    Private strSQL19 As String
    Private strSQL110 As String
    Private strSQL111 As String
    Private strSQL112 As String
    Private query1 As String
    Private data_adapter1 As System.Data.SqlClient.SqlDataAdapter
    Private data_set1 As New DataSet
    Private data_row1 As DataRow
    Private cr11 As Integer
    Private it As Integer
    Private cr12 As Integer
    Private poo As Integer
    Private kk1 As Integer
    Private mhm As String
    Private mhm1 As String
    Private mhm2 As String
    Private kindd1 As Integer

    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As Long, ByVal flags As Long) As Long

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
