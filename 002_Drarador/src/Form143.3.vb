' Holds the setup and shared state for a Windows form that builds database queries. AddField
' records column descriptions in a keyed collection. InitializeForm records the form id, the
' connection string and the FROM, join, GROUP BY and ORDER BY text. The many DataSet fields and
' integer and string fields are created empty or with fixed starting values when the form is
' built, and the other members of the partial class read and change them.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    Dim mnuColoring As New MenuColoring

    ' Initialize the class with values for this query.

    Private m_FieldInfos As New Collection

    Dim data_set37 As New System.Data.DataSet
    Dim data_set23 As New System.Data.DataSet
    Dim data_set101 As New System.Data.DataSet
    Dim data_set100 As New System.Data.DataSet
    Dim data_set89 As New System.Data.DataSet
    Dim data_set36 As New System.Data.DataSet
    Dim data_set35 As New System.Data.DataSet
    Dim data_set34 As New System.Data.DataSet
    Dim data_set33 As New System.Data.DataSet
    Dim data_set31 As New System.Data.DataSet
    Dim data_set32 As New System.Data.DataSet
    Dim data_set30 As New System.Data.DataSet
    Dim data_set22 As New System.Data.DataSet
    Dim data_set21 As New System.Data.DataSet
    Dim data_set20 As New System.Data.DataSet
    Dim data_set19 As New System.Data.DataSet
    Dim data_set18 As New System.Data.DataSet
    Dim data_set17 As New System.Data.DataSet
    Dim data_set16 As New System.Data.DataSet
    Dim data_set15 As New System.Data.DataSet
    Dim data_set14 As New System.Data.DataSet
    Dim data_set13 As New System.Data.DataSet
    Dim data_set12 As New System.Data.DataSet
    Dim data_set11 As New System.Data.DataSet
    Dim data_set10 As New System.Data.DataSet
    Dim data_set9 As New System.Data.DataSet
    Dim data_set8 As New System.Data.DataSet
    Dim data_set7 As New System.Data.DataSet
    Dim data_set6 As New System.Data.DataSet
    Dim data_set4 As New System.Data.DataSet
    Dim data_set3 As New System.Data.DataSet
    Dim data_set As New System.Data.DataSet
    Dim data_set24 As New System.Data.DataSet
    Dim data_set2 As New System.Data.DataSet
    Dim data_set1 As New System.Data.DataSet
    Dim ch1 As Integer = 0
    Dim gr As Integer = 0
    Dim amok As Integer = 0
    Dim amok1 As Integer = 0
    Dim rtty As Integer = 0
    Dim rtty8 As Integer = 0
    Dim rtty9 As Integer = 0
    Dim ado As Integer = 0
    Dim dao As Integer = 0
    Dim rw As Integer = 0
    Dim rw111 As Integer = 0
    ''' <summary>
    ''' Most counters start at zero, but a few start at 1, -1, 50 or 2, and they keep those values
    ''' until other code changes them.
    ''' </summary>
    Dim kkshow As Integer = 50
    Dim dis As Decimal = 0
    Dim hoo1 As Integer = 0
    Dim doa As Integer = 1
    Dim diskin As Integer = 1
    Dim xx As Integer = 0
    Dim lin As Integer = 0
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
    Dim aout As Int16 = 0
    Public cli As Integer = 0
    Dim mtw As Integer = 0
    Dim basee As Integer = 0
    Dim drd As Integer = 0
    Dim btm As Integer = 2

    Dim save11 As Integer = 0
    Dim dkyf As Integer = 0
    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "مبيعات"
    Dim det3 As New DateTimePicker

    Dim ttr As Integer = 0

    ''' <summary>
    ''' Each call wraps its six arguments in one FieldInfo, so the order of the calls sets the order
    ''' of the entries in the collection.
    ''' </summary>
    Public Sub AddField(ByVal db_name As String,
    ByVal display_name As String, ByVal field_delimiter As String,
    ByVal is_select_field As Boolean, ByVal is_display_field As Boolean,
    ByVal field_alignment As HorizontalAlignment)
        ' A VisualBasic Collection raises an ArgumentException on a duplicate key, so two fields
        ' with the same display name cannot both be added, and the keys ignore case.
        m_FieldInfos.Add(New FieldInfo(db_name, display_name, field_delimiter,
            is_select_field, is_display_field, field_alignment), display_name)
    End Sub

    ''' <summary>
    ''' Only stores values; no connection is opened and no query is run here.
    ''' </summary>
    Public Sub InitializeForm(
     ByVal form_id As String,
     ByVal CSUD As String,
     ByVal from_clause As String,
     Optional ByVal join_clause As String = "",
     Optional ByVal group_by_clause As String = "",
     Optional ByVal order_by_clause As String = "")
        m_FormId = form_id
        ' The connection string is trimmed, but the from clause is stored exactly as passed.
        m_ConnectString = CSUD.Trim

        m_FromClause = from_clause

        ' An Optional default only applies when the argument is left out, so a caller can still
        ' pass Nothing, and this check turns it into "" before Trim would throw a
        ' NullReferenceException.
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
        ' The designer's components container is disposed only on an explicit Dispose, not when
        ' the finalizer runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
