' Holds the state of a Windows Forms form: references to designer-created grid columns, lists,
' combo boxes and labels, many integer and string counters and flags, a set of empty DataSets, and
' the parts of a query. AddField records column descriptions in a keyed collection. InitializeForm
' stores the form id, connection string and the FROM, join, GROUP BY and ORDER BY text in private
' fields. The constructor must run InitializeComponent before any control field is used, because
' that call is what assigns the control objects.
Imports System.Data.SqlClient

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid text columns and a list column header are declared WithEvents so that Handles clauses
    ''' can attach to them. They stay Nothing until InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column68 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column69 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column67 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' Input and display controls follow the same rule as the columns above: they are filled in by
    ''' InitializeComponent, not at declaration.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents ListBox13 As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These Integer fields are initialized from string literals, which VB converts when the form
    ''' is constructed, so "0" becomes 0. This only compiles with Option Strict Off, and a
    ''' non-numeric literal would throw InvalidCastException when the form is created.
    ''' </summary>
    Dim ch1 As Integer = "0"

    Dim gr As Integer = "0"
    Dim amok As Integer = "0"
    Dim amok1 As Integer = "0"
    Dim rtty As Integer = "0"
    Dim rtty8 As Integer = "0"
    Dim rtty9 As Integer = "0"
    Dim ado As Integer = "0"
    Dim dao As Integer = "0"
    Dim rw As Integer = "0"
    Dim rw111 As Integer = "0"

    Dim kkshow As Integer = 50

    ''' <summary>
    ''' The literal "0" is converted to the Decimal 0 in the same way.
    ''' </summary>
    Dim dis As Decimal = "0"

    Dim hoo1 As Integer = "0"
    Dim doa As Integer = "1"

    Dim serch1 As Integer = "1"
    Dim diskin As Integer = "1"

    Dim dooo_103 As Integer = 1
    Dim unt_us As Integer = "1"

    Dim xx As Integer = "0"
    Dim lin As Integer = "0"
    Dim yy As Integer = -1
    Dim cr11 As Integer = -1
    Dim nat As String = "chek"
    Dim nat1 As String = "yes"
    Dim fouc As String = "no"
    Dim add As String = "no"

    ''' <summary>
    ''' Each DataSet is created empty along with the form, so code can fill it or read its Tables
    ''' without a null check. Tables.Count is 0 until something is loaded into it.
    ''' </summary>
    Dim data_set47 As DataSet = New DataSet
    Dim data_set46 As DataSet = New DataSet
    Dim data_set45 As DataSet = New DataSet
    Dim data_set43 As DataSet = New DataSet
    Dim data_set42 As DataSet = New DataSet
    Dim data_set41 As DataSet = New DataSet
    Dim data_set40 As DataSet = New DataSet
    Dim data_set39 As DataSet = New DataSet
    Dim data_set38 As DataSet = New DataSet
    Dim data_set37 As DataSet = New DataSet
    Dim data_set26 As DataSet = New DataSet
    Dim data_set25 As DataSet = New DataSet
    Dim data_set24 As DataSet = New DataSet
    Dim data_set23 As DataSet = New DataSet
    Dim data_set101 As DataSet = New DataSet
    Dim data_set100 As DataSet = New DataSet
    Dim data_set89 As DataSet = New DataSet

    Dim data_set36 As DataSet = New DataSet
    Dim data_set35 As DataSet = New DataSet
    Dim data_set34 As DataSet = New DataSet
    Dim data_set33 As DataSet = New DataSet
    Dim data_set31 As DataSet = New DataSet
    Dim data_set32 As DataSet = New DataSet
    Dim data_set30 As DataSet = New DataSet

    Dim data_set22 As DataSet = New DataSet
    Dim data_set21 As DataSet = New DataSet

    Dim data_set20 As DataSet = New DataSet
    Dim data_set19 As DataSet = New DataSet
    Dim data_set18 As DataSet = New DataSet

    Dim data_set17 As DataSet = New DataSet
    Dim data_set16 As DataSet = New DataSet
    Dim data_set15 As DataSet = New DataSet

    Dim data_set14 As DataSet = New DataSet

    Dim data_set13 As DataSet = New DataSet
    Dim data_set12 As DataSet = New DataSet
    Dim data_set11 As DataSet = New DataSet
    Dim data_set10 As DataSet = New DataSet
    Dim data_set9 As DataSet = New DataSet
    Dim data_set8 As DataSet = New DataSet

    Dim data_set7 As DataSet = New DataSet
    Dim data_set6 As DataSet = New DataSet
    Dim data_set5 As DataSet = New DataSet
    Dim data_set4 As DataSet = New DataSet
    Dim data_set3 As DataSet = New DataSet
    Dim data_set As DataSet = New DataSet

    Dim data_set2 As DataSet = New DataSet
    Dim data_set1 As DataSet = New DataSet

    ''' <summary>
    ''' The string "0" is converted to a Short here, so the field starts at 0.
    ''' </summary>
    Dim aout As Short = "0"

    Dim cli As Integer = "0"
    Dim mtw As Integer = "0"
    Dim basee As Integer = "0"

    Dim saveeee As Integer = "1"
    Dim tajahl As Integer = "0"
    Dim redo As Integer = "1"

    Dim doww As Integer = "0"

    Dim drd As Integer = "0"

    Dim btm As Integer = 2

    Dim add_fa As Integer = "1"
    Dim save11 As Integer = "0"

    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "مبيعات"
    Dim dkyf As Integer = "0"


    ''' <summary>
    ''' This picker is built with the form, and its Value defaults to the date and time at which it
    ''' was created.
    ''' </summary>
    Dim det3 As DateTimePicker = New DateTimePicker
    Dim ttr As Integer = "0"

    Dim add_fa11 As Integer = "0"
    Dim tgbn As Integer = -1
    Dim msg1_103 As Integer = "1"
    Dim pageNum As Integer = "0"

    ' Define a collection to hold our fields.
    Private m_FieldInfos As New Collection

    ''' <summary>
    ''' Set only by InitializeForm, so it stays Nothing until that method runs.
    ''' </summary>
    Private m_FormId As String
    Private m_FromClause As String

    ''' <summary>
    ''' Stored trimmed, so leading or trailing spaces in the caller's string never reach a
    ''' connection.
    ''' </summary>
    Private m_ConnectString As String

    ' Join and sort statements.
    Private m_JoinClause As String
    ''' <summary>
    ''' After InitializeForm runs, both fields are non-null and trimmed, and they hold an empty
    ''' string when the caller gave no clause.
    ''' </summary>
    Private m_GroupBy As String
    Private m_OrderBy As String

    Private doo_103 As Integer = "1"
    Private per_point1 As Decimal = "0"

    Private dfd103 As Integer = "1"

    Private dg_doo As Integer = 1

    Dim text_40 As Integer = 1
    Dim text_41 As Integer = 1
    Dim decValue As Integer = 0
    Dim Form_Load103 As Integer = 1

    Dim dec_per As Integer = 0

    Dim per_kind As Integer = 1
    Dim per_kind1 As Integer = 1
    Dim per_amou As Integer = 0
    Dim per_dou As Integer = 0

    Private mnuColoring As MenuColoring = New MenuColoring

    ''' <summary>
    ''' InitializeComponent creates and wires every control field. Without this call, each
    ''' WithEvents field above would stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Disposes the designer's components container only on an explicit Dispose. When disposing is
    ''' False, as during finalization, managed objects are left alone.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Form Code"

    ''' <summary>
    ''' Wraps the arguments in a FieldInfo and stores it under display_name as the key. Keys in a VB
    ''' Collection compare without regard to case, and adding a repeat key throws ArgumentException,
    ''' so display names must be unique. For example, adding "Customer" and then "customer" fails on
    ''' the second call.
    ''' </summary>
    Public Sub AddField(ByVal db_name As String,
        ByVal display_name As String,
        ByVal field_delimiter As String,
        ByVal is_select_field As Boolean,
        ByVal is_display_field As Boolean,
        ByVal field_alignment As HorizontalAlignment)
        ' The key lets an item be fetched by its display name, while the collection also keeps
        ' insertion order for 1-based indexing.
        m_FieldInfos.Add(New FieldInfo(db_name, display_name,
            field_delimiter, is_select_field, is_display_field,
            field_alignment), display_name)
    End Sub

    ''' <summary>
    ''' Stores its arguments in fields and nothing else. A second call replaces every stored value.
    ''' The optional clauses default to "", but a caller can still pass Nothing explicitly, which is
    ''' why they are checked below.
    ''' </summary>
    Public Sub InitializeForm(ByVal form_id As String,
                             ByVal CSUD As String,
                             ByVal from_clause As String,
        Optional ByVal join_clause As String = "",
        Optional ByVal group_by_clause As String = "",
        Optional ByVal order_by_clause As String = ""
    )
        ' Save the form ID, connection string,
        ' and FROM clause.
        m_FormId = form_id
        ' CSUD is trimmed without a null check, so it must not be Nothing, or Trim raises
        ' NullReferenceException.
        m_ConnectString = CSUD.Trim
        ' Unlike the other clauses, the FROM text is kept exactly as passed, with no trim and no
        ' conversion from Nothing.
        m_FromClause = from_clause

        ' Save the join and sort statements.
        If join_clause Is Nothing Then join_clause = ""
        ' A join clause such as "  INNER JOIN t ON a=b " is stored as "INNER JOIN t ON a=b", and a
        ' null clause becomes "".
        m_JoinClause = join_clause.Trim
        If group_by_clause Is Nothing Then
            group_by_clause = ""
        End If
        ' The same null-to-empty-then-trim rule applies to GROUP BY.
        m_GroupBy = group_by_clause.Trim
        If order_by_clause Is Nothing Then
            order_by_clause = ""
        End If
        ' ORDER BY follows the same rule, so all three stored clauses can be tested with a plain
        ' length check.
        m_OrderBy = order_by_clause.Trim
    End Sub
#End Region ' Form Code

End Class
