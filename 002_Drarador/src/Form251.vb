' Declares part of a Windows Forms form: its controls, a keyed collection of field descriptions
' filled by AddField, and query settings stored by InitializeForm. Neither of these two methods
' runs a query; both only store values in private fields for other members of the class to read.
' The constructor builds the controls, and Dispose releases the component container. A long list
' of DataSet and counter fields holds per-instance state that starts at fixed values each time a
' form is created.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports DevComponents.DotNetBar.Controls
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that methods with Handles clauses can react to these controls'
    ''' events, and the event wiring moves automatically whenever one of these fields is reassigned.
    ''' </summary>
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
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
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

    'إضافة الحقول
    Public Sub AddField(ByVal db_name As String, _
        ByVal display_name As String, ByVal field_delimiter As String, _
        ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, _
        ByVal field_alignment As HorizontalAlignment)

        ' The display name is the collection key, so it must be unique: a Visual Basic Collection
        ' compares keys without regard to case and throws ArgumentException on a duplicate, so
        ' adding a field named "Total" after one named "total" fails and the second field is not
        ' stored.
        m_FieldInfos.Add(New FieldInfo(db_name, display_name, field_delimiter, _
            is_select_field, is_display_field, field_alignment), display_name)
    End Sub

    'تهيئة النموذج باسم الحقول Algorithm To Initialize This Tool
    Public Sub InitializeForm(ByVal form_id As String, _
        ByVal CSUD As String, ByVal from_clause As String, _
        Optional ByVal join_clause As String = "", _
        Optional ByVal group_by_clause As String = "", _
        Optional ByVal order_by_clause As String = "")

        ' The form id.
        m_FormId = form_id

        ' The connect string.
        m_ConnectString = CSUD.Trim

        'The FROM clause.
        m_FromClause = from_clause

        ' The JOIN clause.
        If join_clause Is Nothing Then join_clause = ""
        ' Optional parameters default to an empty string, but a caller can still pass Nothing
        ' explicitly; replacing it first keeps Trim from throwing NullReferenceException. CSUD
        ' gets no such check above and must not be Nothing, and from_clause is stored exactly as
        ' given, without trimming.
        m_JoinClause = join_clause.Trim

        ' The GROUP BY clause.
        If group_by_clause Is Nothing Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim

        ' The ORDER BY clause.
        If order_by_clause Is Nothing Then order_by_clause = ""
        ' Trimming removes only outer whitespace: "  ORDER BY Name  " is stored as "ORDER BY
        ' Name", while spaces inside the clause are kept.
        m_OrderBy = order_by_clause.Trim
    End Sub
    ''' <summary>
    ''' Only builds the controls; the field collection stays empty and the query settings stay unset
    ''' until AddField and InitializeForm are called.
    ''' </summary>
    Public Sub New()
        ' هذا الاستدعاء مطلوب من قبل المصمم.
        InitializeComponent()
    End Sub
    'Form Overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, not during finalization, so managed
        ' components are released only in that case; components is checked first because it may
        ' never have been created.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the base form's own resources
        ' are always released.
        MyBase.Dispose(disposing)
    End Sub
    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' Holds one FieldInfo per AddField call, in call order, keyed by display name; each form
    ''' instance starts with its own empty collection.
    ''' </summary>
    Private m_FieldInfos As New Collection
    ''' <summary>
    ''' Each form instance gets its own set of empty DataSet objects at construction, so data loaded
    ''' into one form's DataSet never shows up in another form.
    ''' </summary>
    Private data_set47 As New DataSet
    Private data_set46 As New DataSet
    Private data_set45 As New DataSet
    Private data_set43 As New DataSet
    Private data_set42 As New DataSet
    Private data_set41 As New DataSet
    Private data_set40 As New DataSet
    Private data_set39 As New DataSet
    Private data_set38 As New DataSet
    Private data_set37 As New DataSet
    Private data_set26 As New DataSet
    Private data_set25 As New DataSet
    Private data_set24 As New DataSet
    Private data_set23 As New DataSet
    Private data_set101 As New DataSet
    Private data_set100 As New DataSet
    Private data_set89 As New DataSet
    Private data_set36 As New DataSet
    Private data_set35 As New DataSet
    Private data_set34 As New DataSet
    Private data_set33 As New DataSet
    Private data_set31 As New DataSet
    Private data_set32 As New DataSet
    Private data_set30 As New DataSet
    Private data_set22 As New DataSet
    Private data_set21 As New DataSet
    Private data_set20 As New DataSet
    Private data_set19 As New DataSet
    Private data_set18 As New DataSet
    Private data_set17 As New DataSet
    Private data_set16 As New DataSet
    Private data_set15 As New DataSet
    Private data_set14 As New DataSet
    Private data_set13 As New DataSet
    Private data_set12 As New DataSet
    Private data_set11 As New DataSet
    Private data_set10 As New DataSet
    Private data_set9 As New DataSet
    Private data_set8 As New DataSet
    Private data_set7 As New DataSet
    Private data_set6 As New DataSet
    Private data_set5 As New DataSet
    Private data_set4 As New DataSet
    Private data_set3 As New DataSet
    Private data_set As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet
    ''' <summary>
    ''' These Integer fields are initialized from string literals, which compiles only with Option
    ''' Strict Off; "0" is converted to the number 0 when the form is constructed, and a non-numeric
    ''' string here would throw at that moment.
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
    ''' dis is Decimal, so "0" converts to 0D rather than to an Integer.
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
    Dim saveeee As Integer = "1"
    Dim tajahl As Integer = "0"
    Dim redo As Integer = "1"
    Dim doww As Integer = "0"
    Dim add_fa As Integer = "1"
    ''' <summary>
    ''' aout is a Short, so the string "0" becomes Short 0, and any later value outside -32768 to
    ''' 32767 would overflow.
    ''' </summary>
    Dim aout As Short = "0"
    Dim cli As Integer = "0"
    Dim mtw As Integer = "0"
    Dim basee As Integer = "0"
    Dim drd As Integer = "0"
    Dim btm As Integer = 2
    Dim save11 As Integer = "0"
    Dim dkyf As Integer = "0"
    ''' <summary>
    ''' snnb2 and snnb3 start as fixed Arabic text literals, not values read from resources.
    ''' </summary>
    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "مبيعات"
    ''' <summary>
    ''' As a field initializer, this DateTimePicker is created before the constructor body and its
    ''' InitializeComponent call run.
    ''' </summary>
    Dim det3 As New DateTimePicker
    Dim ttr As Integer = "0"
    Dim add_fa11 As Integer = "0"
    Dim tgbn As Integer = -1
    Dim msg1_103 As Integer = "1"
    Dim pageNum As Integer = "0"
    Dim doo_103 As Integer = "1"
    ''' <summary>
    ''' per_point1 is Decimal and starts from the string "0", like dis above.
    ''' </summary>
    Dim per_point1 As Decimal = "0"
    Dim dfd103 As Integer = "1"
    Dim dg_doo As Integer = 1
    Dim text_40 As Integer = 1
    Dim text_41 As Integer = 1
    Dim decValue As Integer = 0
    Dim Form_Load103 As Integer = 1
    Dim dec_per As Integer = 0
    Dim per_kind As Integer = 1
    Dim per_kind1 As Integer = 1
    Dim per_amou As Integer = 0
    ''' <summary>
    ''' The per_ fields and the others near them use numeric literals, so unlike the
    ''' string-initialized fields above they need no conversion.
    ''' </summary>
    Dim per_dou As Integer = 0
End Class
