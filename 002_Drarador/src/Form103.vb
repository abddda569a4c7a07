' Part of a Windows Forms class that declares grid columns and controls wired with WithEvents,
' plus setup members for a field-driven search. AddField records each field's database name,
' display name, delimiter, select and display flags and alignment in m_FieldInfos, keyed by
' display name. InitializeForm stores the form id, the connection string and the FROM, join, GROUP
' BY and ORDER BY fragments. The constructor gives every data set and state variable its start
' value before InitializeComponent runs, and Dispose releases the designer's component container.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Math

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns, a text box, a label and a panel declared WithEvents, so Handles clauses in the
    ''' class bind to their events whenever an instance is assigned to the field.
    ''' </summary>
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

#Region " TEXT SEARCH COMBO A-+"

    ''' <summary>
    ''' Adds one FieldInfo to m_FieldInfos using display_name as the Collection key, so adding a
    ''' second field with the same display name makes Collection.Add throw an ArgumentException.
    ''' </summary>
    Public Sub AddField(ByVal db_name As String, ByVal display_name As String, _
         ByVal field_delimiter As String, ByVal is_select_field As Boolean, _
         ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)

        m_FieldInfos.Add(New FieldInfo(db_name, display_name, field_delimiter, _
            is_select_field, is_display_field, field_alignment), display_name)
    End Sub

    ''' <summary>
    ''' Only stores values and runs no query. CSUD is trimmed without a Nothing check, so it must be
    ''' a real string. The three optional clauses turn Nothing into an empty string before trimming,
    ''' so "  INNER JOIN t ON a=b " is kept as "INNER JOIN t ON a=b". from_clause is stored exactly
    ''' as passed, without trimming.
    ''' </summary>
    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, ByVal from_clause As String, _
        Optional ByVal join_clause As String = "", Optional ByVal group_by_clause As String = "", _
        Optional ByVal order_by_clause As String = "")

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
#End Region
    ''' <summary>
    ''' Sets every field before InitializeComponent, so any handler that fires while control
    ''' properties are being set already finds the data sets created and the counters at their start
    ''' values.
    ''' </summary>
    Public Sub New()
        mnuColoring = New MenuColoring()
        m_FieldInfos = New Collection()
        data_set47 = New DataSet()
        data_set46 = New DataSet()
        data_set45 = New DataSet()
        data_set43 = New DataSet()
        data_set42 = New DataSet()
        data_set41 = New DataSet()
        data_set40 = New DataSet()
        data_set39 = New DataSet()
        data_set38 = New DataSet()
        data_set37 = New DataSet()
        data_set26 = New DataSet()
        data_set25 = New DataSet()
        data_set24 = New DataSet()
        data_set23 = New DataSet()
        data_set101 = New DataSet()
        data_set100 = New DataSet()
        data_set89 = New DataSet()
        data_set36 = New DataSet()
        data_set35 = New DataSet()
        data_set34 = New DataSet()
        data_set33 = New DataSet()
        data_set31 = New DataSet()
        data_set32 = New DataSet()
        data_set30 = New DataSet()
        data_set22 = New DataSet()
        data_set21 = New DataSet()
        data_set20 = New DataSet()
        data_set19 = New DataSet()
        data_set18 = New DataSet()
        data_set17 = New DataSet()
        data_set16 = New DataSet()
        data_set15 = New DataSet()
        data_set14 = New DataSet()
        data_set13 = New DataSet()
        data_set12 = New DataSet()
        data_set11 = New DataSet()
        data_set10 = New DataSet()
        data_set9 = New DataSet()
        data_set8 = New DataSet()
        data_set7 = New DataSet()
        data_set6 = New DataSet()
        data_set5 = New DataSet()
        data_set4 = New DataSet()
        data_set3 = New DataSet()
        data_set = New DataSet()
        data_set2 = New DataSet()
        data_set1 = New DataSet()
        ' CInt("0") parses the string into the Integer 0. The CInt("1"), CDec("0") and CShort("0")
        ' calls below work the same way and give 1, 0D and 0S.
        ch1 = CInt("0")
        gr = CInt("0")
        amok = CInt("0")
        amok1 = CInt("0")
        rtty = CInt("0")
        rtty8 = CInt("0")
        rtty9 = CInt("0")
        ado = CInt("0")
        dao = CInt("0")
        rw = CInt("0")
        rw111 = CInt("0")
        kkshow = 50
        dis = CDec("0")
        hoo1 = CInt("0")
        doa = CInt("1")
        serch1 = CInt("1")
        diskin = CInt("1")
        dooo_103 = 1
        unt_us = CInt("1")
        xx = CInt("0")
        lin = CInt("0")
        yy = -1
        cr11 = -1
        nat = "chek"
        nat1 = "yes"
        fouc = "no"
        add = "no"
        saveeee = CInt("1")
        tajahl = CInt("0")
        redo = CInt("1")
        doww = CInt("0")
        add_fa = CInt("1")
        aout = CShort("0")
        cli = CInt("0")
        mtw = CInt("0")
        basee = CInt("0")
        drd = CInt("0")
        btm = 2
        save11 = CInt("0")
        dkyf = CInt("0")
        snnb2 = "فاتورة"
        snnb3 = "مبيعات"
        ' det3 is created here without being added to any Controls collection, so this constructor
        ' does not place it on the form.
        det3 = New DateTimePicker()
        ttr = CInt("0")
        add_fa11 = CInt("0")
        tgbn = -1
        msg1_103 = CInt("1")
        pageNum = CInt("0")
        doo_103 = CInt("1")
        per_point1 = CDec("0")
        dfd103 = CInt("1")
        dg_doo = 1
        text_40 = 1
        text_41 = 1
        decValue = 0
        Form_Load103 = 1
        dec_per = 0
        per_kind = 1
        per_kind1 = 1
        per_amou = Nothing
        per_dou = 0

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is released only when disposing is True, which means an explicit Dispose call
        ' rather than finalization. The base Dispose runs in both cases, so the form's own handle
        ' and child controls are still cleaned up.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' More controls declared WithEvents. Like the fields above, each stays Nothing until assigned,
    ''' and its Handles clauses only take effect from that point.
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

End Class
