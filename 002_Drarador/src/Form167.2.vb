' Holds the state for Form167: the table name, connection string and SQL clause pieces that
' InitializeForm stores, plus many counters, flags and DataSets. Every field is initialised when
' the form is constructed, before InitializeComponent runs. Dispose releases the designer's
' components before the base form cleans up.
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    Private mnuColoring As MenuColoring = New MenuColoring

    Private m_FieldInfos As Collection = New Collection

    ''' <summary>
    ''' Stores the identifier and trimmed query parts. The join, group-by and order-by parts may be
    ''' omitted or passed as Nothing, and both become an empty string. The connection string has no
    ''' such guard, so it must not be Nothing.
    ''' </summary>
    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, ByVal from_clause As String,
    Optional ByVal join_clause As String = "",
    Optional ByVal group_by_clause As String = "", Optional ByVal order_by_clause As String = "")

        m_FormId = form_id
        m_ConnectString = CSUD.Trim
        m_FromClause = from_clause
        ' The Optional default applies only when the argument is left out; an explicit Nothing
        ' would reach Trim and throw a NullReferenceException, so it is replaced first.
        If join_clause Is Nothing Then join_clause = ""
        m_JoinClause = join_clause.Trim
        If group_by_clause Is Nothing Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim
        If order_by_clause Is Nothing Then order_by_clause = ""
        m_OrderBy = order_by_clause.Trim
    End Sub

    ''' <summary>
    ''' Each DataSet is created empty when the form is constructed, so none of them is Nothing.
    ''' </summary>
    Dim data_set46 As New DataSet, data_set45 As New DataSet, data_set40 As New DataSet, data_set37 As New DataSet, data_set23 As New DataSet, data_set101 As New DataSet, data_set100 As New DataSet, data_set89 As New DataSet, data_set36 As New DataSet, data_set35 As New DataSet, data_set34 As New DataSet, data_set33 As New DataSet, data_set31 As New DataSet, data_set32 As New DataSet, data_set30 As New DataSet, data_set24 As New DataSet, data_set22 As New DataSet, data_set21 As New DataSet, data_set20 As New DataSet, data_set19 As New DataSet, data_set18 As New DataSet, data_set17 As New DataSet, data_set16 As New DataSet, data_set15 As New DataSet, data_set14 As New DataSet, data_set13 As New DataSet, data_set12 As New DataSet, data_set11 As New DataSet, data_set10 As New DataSet, data_set9 As New DataSet, data_set8 As New DataSet, data_set7 As New DataSet, data_set6 As New DataSet, data_set5 As New DataSet, data_set4 As New DataSet, data_set3 As New DataSet, data_set2 As New DataSet, data_set1 As New DataSet, data_set As New DataSet
    Public dooo_103 As Integer = 1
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
    Dim kkshow As Integer = 50
    Dim dis As Decimal = 0
    Dim hoo1 As Integer = 0
    Dim doa As Integer = 1
    Dim serch1 As Integer = 1
    Dim diskin As Integer = 1
    Dim xx As Integer = 0
    Dim lin As Integer = 0
    Dim yy As Integer = -1
    Dim cr11 As Integer = -1
    ''' <summary>
    ''' The string "1" is converted to the Integer 1 at initialisation, which Visual Basic allows
    ''' only with Option Strict Off; unt_us and pageNum below rely on the same conversion.
    ''' </summary>
    Dim doo_103 As Integer = "1"
    Dim nat As String = "chek"
    Dim nat1 As String = "yes"
    Dim fouc As String = "no"
    Dim [add] As String = "no"
    Dim tajahl As Integer = 0
    Dim redo As Integer = 1
    Dim doww As Integer = 0
    Dim add_fa As Integer = 1
    Dim aout As Short = 0
    Public cli As Integer = 0
    Dim mtw As Integer = 0
    Dim basee As Integer = 0
    Dim drd As Integer = 0
    Dim btm As Integer = 2
    Dim save11 As Integer = 0
    Dim dkyf As Integer = 0
    ''' <summary>
    ''' The Arabic literal means "invoice", and snnb3 on the next line means "price quote".
    ''' </summary>
    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "عرض سعر"
    Dim det3 As New DateTimePicker, ttr As Integer = 0, tgbn As Integer = -1, unt_us As Integer = "1", dg_doo As Integer = 1
    Dim text_40 As Integer = 1
    Dim text_41 As Integer = 1
    Dim pageNum As Integer = "0"

    Dim Form_Load167 As Integer = 0
    Dim decValue As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container may be Nothing when the designer added no components, so it is
        ' checked before being disposed.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
