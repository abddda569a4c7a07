' Stores the field descriptions and query settings that callers hand to this form, and declares
' the shared state that the rest of the form works from. AddField wraps each field in a FieldInfo
' and keys it by its display name. InitializeForm saves the form id, the connection string and the
' FROM, join, group-by and order-by clauses. Dispose releases the designer components before the
' base form.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Dim mnuColoring2 As MenuColoring2 = New MenuColoring2
    Dim m_FieldInfos As New Collection

    Public Sub AddField(ByVal db_name As String, ByVal display_name As String, _
        ByVal field_delimiter As String, ByVal is_select_field As Boolean, _
        ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
        ' The display name is the Collection key, so adding two fields with the same display name
        ' raises an ArgumentException.
        m_FieldInfos.Add(New FieldInfo(db_name, display_name, field_delimiter, _
            is_select_field, is_display_field, field_alignment), display_name)
    End Sub

    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, ByVal from_clause As String, Optional ByVal join_clause As String = "", Optional ByVal group_by_clause As String = "", Optional ByVal order_by_clause As String = "")
        ' Save the values.
        m_FormId = form_id
        m_ConnectString = CSUD.Trim
        m_FromClause = from_clause
        ' Missing optional clauses become empty strings so that Trim can run on them; the FROM
        ' clause and form id are stored untrimmed.
        If join_clause Is Nothing Then join_clause = ""
        m_JoinClause = join_clause.Trim
        If group_by_clause Is Nothing Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim
        If order_by_clause Is Nothing Then order_by_clause = ""
        m_OrderBy = order_by_clause.Trim
    End Sub
    ''' <summary>
    ''' With As New, each name in this list gets its own separate DataSet instance.
    ''' </summary>
    Dim data_set45, data_set37, data_set23, data_set101, data_set100, data_set89, data_set38, data_set36, data_set35, data_set34, data_set33, data_set31, data_set32, data_set30, data_set25, data_set22, data_set21, data_set20, data_set19, data_set18, data_set17, data_set16, data_set15, data_set14, data_set13, data_set12, data_set11, data_set10, data_set9, data_set8, data_set7, data_set6, data_set5, data_set4, data_set3, data_set, data_set24, data_set2, data_set1 As New DataSet
    Dim kkshow As Integer = 50
    Dim hoo1 As Integer = 0
    Dim doa As Integer = 1
    Dim serch1 As Integer = 1
    Dim diskin As Integer = 1
    Dim yy As Integer = -1
    Dim cr11 As Integer = -1
    Dim nat As String = "chek"
    Dim nat1 As String = "yes"
    Dim fouc As String = "no"
    Dim add As String = "no"
    Dim tajahl As Integer = 0
    Dim redo As Integer = 1
    Dim doww As Integer = 0
    Dim add_fa As Integer = 1
    Dim btm As Integer = 2
    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "مرتجع مبيعات"
    Dim det3 As New DateTimePicker
    Dim ttr As Integer = 0

    Dim add_fa11 As Integer = 0
    ''' <summary>
    ''' The string "1" is converted implicitly, so the field starts at the integer 1.
    ''' </summary>
    Dim unt_us As Integer = "1"
    Dim msg1_103 As Integer = "1"


    Dim dg_doo As Integer = 1
    Dim decValue As Integer = 0
    Dim text_40 As Integer = 1
    Dim text_41 As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components list is released only on an explicit dispose, and only when the designer
        ' created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
