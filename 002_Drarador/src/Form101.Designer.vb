Partial Class Form101
    Inherits System.Windows.Forms.Form

    Public Event RecordSelected As RecordSelectedEventHandler

    Private m_FormId As String
    Private m_ConnectString As String
    Private m_FromClause As String
    Private m_JoinClause As String
    Private m_GroupBy As String
    Private m_OrderBy As String
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Private m_FieldInfos As New Collection
    Private components As System.ComponentModel.IContainer


    Public Sub AddField(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As System.Windows.Forms.HorizontalAlignment)
        Me.m_FieldInfos.Add(New Form101.FieldInfo(db_name, display_name, field_delimiter, is_select_field, is_display_field, field_alignment), display_name)
    End Sub

    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, ByVal from_clause As String, Optional ByVal join_clause As String = "", Optional ByVal group_by_clause As String = "", Optional ByVal order_by_clause As String = "")
        m_FormId = form_id
        m_ConnectString = CSUD.Trim
        m_FromClause = from_clause
        If join_clause Is Nothing Then join_clause = ""
        m_JoinClause = join_clause.Trim
        If group_by_clause Is Nothing Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim
        If order_by_clause Is Nothing Then order_by_clause = ""
        m_OrderBy = order_by_clause.Trim

    End Sub
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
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
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Private data_set As New DataSet
    Private data_set1 As New DataSet
    Private data_set2 As New DataSet
    Private data_set4 As New DataSet
    Private xx As Integer = 0
    Private yy As Integer = -1
    Private data_set69 As New DataSet
End Class
