' Form12 collects field descriptions and SQL clause fragments for later use by its other members.
' AddField stores each field in m_FieldInfos, keyed by its display name. InitializeForm records
' the form id, the connection string and the FROM, JOIN, GROUP BY and ORDER BY text.
Imports System.ComponentModel
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    Public Sub AddField( _
     ByVal db_name As String, _
     ByVal display_name As String, _
     ByVal field_delimiter As String, _
     ByVal is_select_field As Boolean, _
     ByVal is_display_field As Boolean, _
     ByVal field_alignment As System.Windows.Forms.HorizontalAlignment)
        ' A VB Collection rejects a key it already holds, so adding a second field with the same
        ' display name throws ArgumentException.
        m_FieldInfos.Add(New FieldInfo(db_name, display_name, field_delimiter, is_select_field, is_display_field, field_alignment), display_name, Nothing, Nothing)
    End Sub


    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, ByVal from_clause As String, Optional ByVal join_clause As String = "", Optional ByVal group_by_clause As String = "", Optional ByVal order_by_clause As String = "")
        m_FormId = form_id

        m_ConnectString = CSUD.Trim

        ' The FROM clause is kept as given, without trimming.
        m_FromClause = from_clause

        ' An explicit Nothing becomes an empty string so that Trim does not throw.
        If join_clause Is Nothing Then join_clause = ""
        m_JoinClause = join_clause.Trim

        If group_by_clause Is Nothing Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim


        If order_by_clause Is Nothing Then order_by_clause = ""
        m_OrderBy = order_by_clause.Trim

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private m_FieldInfos As New Collection

    ''' <summary>
    ''' Because of As New, each variable in the list gets its own DataSet instance.
    ''' </summary>
    Dim data_set100, data_set89, data_set35, data_set34 As New DataSet
    Dim data_set18, data_set19, data_set20, data_set11, data_set10, data_set17, data_set As New DataSet
    Dim ch1 As Integer = 0
    Dim nat1 As String = "yes"
    Dim data_set2 As New DataSet
    Dim dis As Decimal = 0
    Dim yy As Integer = -1
    Dim cr11 As Integer = -1

    Dim add As String = "no"
    Dim fouc As String = "no"
    Dim now_number_bill12 As Integer = 0

End Class
