' Gathers what a query needs and stores it on the form: AddField records one field description in
' a collection keyed by its display name, and InitializeForm saves the form id, the trimmed
' connection string and the FROM, JOIN, GROUP BY and ORDER BY clauses.
Imports System.ComponentModel
Imports System.Drawing.Printing

Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb

Partial Public Class Form14
    Inherits System.Windows.Forms.Form

    Public Sub AddField( _
        ByVal db_name As String, _
        ByVal display_name As String, _
        ByVal field_delimiter As String, _
        ByVal is_select_field As Boolean, _
        ByVal is_display_field As Boolean, _
        ByVal field_alignment As HorizontalAlignment _
    )
        ' The display name is the collection key, so adding the same display name twice makes
        ' Collection.Add throw.
        m_FieldInfos.Add(New FieldInfo( _
            db_name, display_name, field_delimiter, _
            is_select_field, is_display_field, field_alignment), _
            display_name _
        )
    End Sub

    Public Sub InitializeForm( _
        ByVal form_id As String, _
        ByVal CSUD As String, _
        ByVal from_clause As String, _
        Optional ByVal join_clause As String = "", _
        Optional ByVal group_by_clause As String = "", _
        Optional ByVal order_by_clause As String = "" _
    )
        m_FormId = form_id
        ' Only the optional clauses get a Nothing check, so CSUD must not be Nothing. The FROM
        ' clause is stored as given, without trimming.
        m_ConnectString = CSUD.Trim()
        m_FromClause = from_clause
        ' Turning Nothing into an empty string first lets Trim run safely and means the stored
        ' clause is never Nothing.
        If join_clause Is Nothing Then join_clause = ""
        m_JoinClause = join_clause.Trim()
        If group_by_clause Is Nothing Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim()
        If order_by_clause Is Nothing Then order_by_clause = ""
        m_OrderBy = order_by_clause.Trim()
    End Sub


    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit dispose, while the base class is
        ' disposed in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


    ''' <summary>
    ''' Holds the FieldInfo entries added by AddField, in the order they were added.
    ''' </summary>
    Dim m_FieldInfos As New Collection
    Dim data_set As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set20 As New DataSet

    Dim xx As Integer = 0
    Dim yy As Integer = -1
End Class
