' Records column descriptions and query settings for a Windows Forms form. AddField stores one
' FieldInfo per column in m_FieldInfos, keyed by its display name. InitializeForm stores the form
' id, connection string and query clauses, turning missing optional clauses into empty strings.
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Reflection
Imports ZXing
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient

Partial Public Class Form90
    Inherits System.Windows.Forms.Form

#Region "Members"

#End Region

#Region "Public Methods"
    Public Sub AddField(ByVal db_name As String, ByVal display_name As String, _
        ByVal field_delimiter As String, ByVal is_select_field As Boolean, _
        ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)

        ' The Collection key is display_name, so adding a second field with the same display name
        ' raises an error.
        m_FieldInfos.Add(New FieldInfo(db_name, display_name, field_delimiter, is_select_field, is_display_field, field_alignment), display_name, Nothing, Nothing)
    End Sub

    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, _
        ByVal from_clause As String, Optional ByVal join_clause As String = "", _
        Optional ByVal group_by_clause As String = "", _
        Optional ByVal order_by_clause As String = "")
        m_FormId = form_id
        ' Only the connection string and the optional clauses are trimmed; from_clause is stored
        ' exactly as passed.
        m_ConnectString = CSUD.Trim()
        m_FromClause = from_clause
        ' A caller can pass Nothing explicitly, and Trim on Nothing would throw, so it becomes an
        ' empty string first.
        If (join_clause Is Nothing) Then
            join_clause = ""
        End If
        m_JoinClause = join_clause.Trim()
        If (group_by_clause Is Nothing) Then
            group_by_clause = ""
        End If
        m_GroupBy = group_by_clause.Trim()
        If (order_by_clause Is Nothing) Then
            order_by_clause = ""
        End If
        m_OrderBy = order_by_clause.Trim()
    End Sub

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private m_FieldInfos As New Collection
    Private data_set35 As DataSet = New DataSet
    Private data_set20 As DataSet = New DataSet
    Private data_set As DataSet = New DataSet
    Dim xx As Integer = 0
    Dim yy As Integer = -1

    Private data_set5 As DataSet = New DataSet
    Private data_set69 As DataSet = New DataSet

End Class
