' Part of a Windows form class that keeps descriptions of database fields and the pieces of a
' query. AddField records one field's settings in a keyed collection, and InitializeForm stores
' the form id, the connection string and the clause text, trimmed. The class also holds many empty
' DataSets and public integer and string settings, all created with each instance. The constructor
' builds the designer controls, and Dispose releases the designer's component container before the
' base form's cleanup.
Imports System.Management
Imports System.IO.Ports

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    Dim mnuColoring1 As New MenuColoring1
    ''' <summary>
    ''' Holds FieldInfo objects keyed by display name, in the order AddField adds them.
    ''' </summary>
    Dim m_FieldInfos As New Collection
    ''' <summary>
    ''' Each DataSet is created empty when the form instance is constructed, before the constructor
    ''' body calls InitializeComponent.
    ''' </summary>
    Dim data_set46 As New DataSet
    Dim data_set45 As New DataSet
    Dim data_set43 As New DataSet
    Dim data_set42 As New DataSet
    Dim data_set41 As New DataSet
    Dim data_set25 As New DataSet
    Dim data_set24 As New DataSet
    Dim data_set23 As New DataSet
    Dim data_set101 As New DataSet
    Dim data_set100 As New DataSet
    Dim data_set89 As New DataSet
    Dim data_set36 As New DataSet
    Dim data_set35 As New DataSet
    Dim data_set34 As New DataSet
    Dim data_set33 As New DataSet
    Dim data_set31 As New DataSet
    Dim data_set32 As New DataSet
    Dim data_set30 As New DataSet
    Dim data_set22 As New DataSet
    Dim data_set21 As New DataSet
    Dim data_set20 As New DataSet
    Dim data_set19 As New DataSet
    Dim data_set18 As New DataSet
    Dim data_set17 As New DataSet
    Dim data_set16 As New DataSet
    Dim data_set15 As New DataSet
    Dim data_set14 As New DataSet
    Dim data_set13 As New DataSet
    Dim data_set12 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_set10 As New DataSet
    Dim data_set9 As New DataSet
    Dim data_set8 As New DataSet
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    ''' <summary>
    ''' Public counters and flags whose starting values are set here; nothing in this part of the
    ''' class changes them.
    ''' </summary>
    Public ch1 As Integer = 0
    Public gr As Integer = 0
    Public amok As Integer = 0
    Public amok1 As Integer = 0
    Public rtty As Integer = 0
    Public rtty8 As Integer = 0
    Public rtty9 As Integer = 0
    Public ado As Integer = 0
    Public dao As Integer = 0
    Public rw As Integer = 0
    Public rw111 As Integer = 0
    Public kkshow As Integer = 50
    Public doa As Integer = 1
    Public hoo1 As Integer = 0
    Public diskin As Integer = 1
    Public xx As Integer = 0
    Public lin As Integer = 0
    Public yy As Integer = -1
    Public cr11 As Integer = -1
    Public nat As String = "chek"
    Public nat1 As String = "yes"
    Public fouc As String = "no"
    Public add As String = "no"
    Public now_number_bill115 As Integer = 0
    Public tajahl As Integer = 0
    Public redo As Integer = 1
    Public doww As Integer = 0
    Public add_fa As Integer = 1
    Public aout As Integer = 0
    Public cli As Integer = 0
    Public mtw As Integer = 0
    Public basee As Integer = 0
    Public drd As Integer = 0
    Public btm As Integer = 2
    Public save11 As Integer = 0
    Public dkyf As Integer = 0
    Public up_alll As Integer = 1
    Public dooooo As Integer = 1
    Public unt_us As Integer = CInt("1")
    Public prossss1 As Integer = 0
    Public Form_Load115 As Integer = 0
    Public serch1 As Integer = CInt("1")
    Public ListV2 As Integer = 1

    Public Sub AddField(ByVal db_name As String,
                        ByVal display_name As String,
                        ByVal field_delimiter As String,
                        ByVal is_select_field As Boolean,
                        ByVal is_display_field As Boolean,
                        ByVal field_alignment As HorizontalAlignment)
        ' The display name is the collection key, so adding a second field with the same display
        ' name raises an error; a VB Collection compares keys without regard to case.
        m_FieldInfos.Add(New FieldInfo(db_name, display_name, field_delimiter, is_select_field, is_display_field, field_alignment), display_name)
    End Sub
    Public Sub InitializeForm(ByVal form_id As String,
                              ByVal CSUD As String,
                              ByVal from_clause As String,
                              Optional ByVal join_clause As String = "",
                              Optional ByVal group_by_clause As String = "",
                              Optional ByVal order_by_clause As String = "")
        m_FormId = form_id
        ' CSUD gets no Nothing check, unlike the optional clauses, so a caller must pass a string;
        ' spaces around the connection string are dropped.
        m_ConnectString = CSUD.Trim()

        ' The FROM clause is kept exactly as passed, while the optional clauses below are trimmed.
        m_FromClause = from_clause
        ' Callers may pass Nothing explicitly for an optional clause; turning it into "" keeps
        ' Trim from failing, so an omitted clause is stored as an empty string.
        If (join_clause Is Nothing) Then join_clause = ""
        m_JoinClause = join_clause.Trim()
        If (group_by_clause Is Nothing) Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim()
        If (order_by_clause Is Nothing) Then order_by_clause = ""
        m_OrderBy = order_by_clause.Trim()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when the call comes from Dispose() and designer
        ' components exist; a call from the finalizer skips this managed cleanup.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's Dispose is called in every case, so its own resources are released.
        MyBase.Dispose(disposing)
    End Sub
End Class
