' Builds a form's data configuration: callers register each field through AddField, which files it
' by display name in a shared collection, and set the connection string and query clauses through
' InitializeForm. The constructor creates the designer controls, and Dispose releases them along
' with the base form.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Public Sub AddField( _
        ByVal db_name As String, _
        ByVal display_name As String, _
        ByVal field_delimiter As String, _
        ByVal is_select_field As Boolean, _
        ByVal is_display_field As Boolean, _
        ByVal field_alignment As HorizontalAlignment _
    )
        ' The display name is the collection key, so adding two fields with the same display name
        ' throws an ArgumentException.
        m_FieldInfos.Add(New FieldInfo( _
            db_name, display_name, field_delimiter, _
            is_select_field, is_display_field, _
            field_alignment), _
            display_name)
    End Sub

    Public Sub InitializeForm( _
        ByVal form_id As String, _
        ByVal CSUD As String, _
        ByVal from_clause As String, _
        Optional ByVal join_clause As String = "", _
        Optional ByVal group_by_clause As String = "", _
        Optional ByVal order_by_clause As String = "")

        m_FormId = form_id
        ' Only the connection string is trimmed without a Nothing check, so CSUD must be supplied.
        m_ConnectString = CSUD.Trim

        m_FromClause = from_clause

        ' Each optional clause is turned from Nothing into an empty string before trimming, so "
        ' GROUP BY a " is stored as "GROUP BY a".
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

    ''' <summary>
    ''' The designer components are released only on an explicit dispose, not during finalization.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private m_FieldInfos As New Collection
    Dim data_set As New DataSet, data_set1 As New DataSet, data_set2 As New DataSet
    Dim data_set35 As New DataSet

    Dim data_set4 As New DataSet
    Dim data_set20 As New DataSet
    Dim xx As Integer = 0
    Dim yy As Integer = -1
    Dim data_set69 As New DataSet
End Class
