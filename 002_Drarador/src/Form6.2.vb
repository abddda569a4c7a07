Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the connection string and query clauses for later use. The connection string is
    ''' trimmed, so passing Nothing for it throws a NullReferenceException.
    ''' </summary>
    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, ByVal from_clause As String, Optional ByVal join_clause As String = "", Optional ByVal group_by_clause As String = "", Optional ByVal order_by_clause As String = "")
        m_FormId = form_id
        m_ConnectString = CSUD.Trim
        ' The from clause is kept exactly as passed, with no trimming and no Nothing check.
        m_FromClause = from_clause

        ' Optional parameters can still be passed Nothing explicitly. Here it becomes an empty
        ' clause so the Trim call below does not throw. The group by and order by clauses are
        ' handled the same way.
        If join_clause Is Nothing Then join_clause = ""
        m_JoinClause = join_clause.Trim

        If group_by_clause Is Nothing Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim

        If order_by_clause Is Nothing Then order_by_clause = ""
        m_OrderBy = order_by_clause.Trim
    End Sub
    ' Add a field.
    Public Sub AddField(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
        ' Display names are the Collection keys, so each one must be unique. Collection keys
        ' ignore case, and adding a duplicate throws an ArgumentException. Fields keep the order
        ' in which they were added.
        m_FieldInfos.Add(New FieldInfo(db_name,
            display_name, field_delimiter,
            is_select_field, is_display_field,
            field_alignment),
            display_name)
    End Sub
    ' The collection of fields used when creating the report.
    Private m_FieldInfos As New Collection
    Dim data_set35 As New DataSet

    Dim data_set20 As New DataSet
    Dim data_set19 As New DataSet
    Dim data_set18 As New DataSet
    Dim data_set16 As New DataSet
    Dim data_set2 As New DataSet

    Dim data_set As New DataSet

    Dim xx As Integer = 0
    Dim yy As Integer = -1
    Dim data_set69 As New DataSet
    Dim snnb1 As String = "سند"
    Dim snnb3 As String = "سند دفع"
    Dim click_kind As Integer = 1
    Public Sub New()

        ' This call is necessary by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not when the finalizer
        ' runs.
        If disposing Then
           if components IsNot Nothing Then components.Dispose()
        End If
        ' The base form is disposed in both cases, so its own cleanup always runs.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
