' Builds a movement report for one entry of treetable over a date range. The user picks that
' entry, and optionally a material or group from treetable1, through search-as-you-type lists,
' then Label3_Click fills the cdraw table and shows it in DataGrid1. The rows come from mdraw,
' which reads a table whose name is derived from a material name, filters it by account and dates,
' computes each line total and inserts it into cdraw through insert_record while adding to maj1;
' mdraw1, mdraw2 and mdraw3 decide which materials reach mdraw. Reads go through the connection
' string CSUD, while cdraw and tbalance are written, read back and emptied through CSQD, and
' closing the form empties both. MenuItem1_Click opens another form chosen by the menu text,
' passing a value through the shared variable number.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Printing

Imports System

Public Class Form38

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared adapter that Label2_Click, Label7_Click, mdraw, mdraw1, mdraw2, mdraw3 and
    ''' Label3_Click each replace with a new query, so whatever it held before a call is lost.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    ''' <summary>
    ''' Form-level data set that DisplayResults and DisplayResults1 bind through Tables(0), so
    ''' Label3_Click must refill it from cdraw after drawing; mdraw also replaces it, which is why
    ''' the routines that loop over rows while calling mdraw use a local data set of their own.
    ''' </summary>
    Dim data_set As New DataSet
    Dim data_table As DataTable
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' Row cursor shared by Label2_Click, Label7_Click, mdraw, mdraw1 and mdraw2; mdraw1 and mdraw2
    ''' read mcom from it before calling mdraw, which then points it at rows of a different table.
    ''' </summary>
    Dim data_row, data_row1 As DataRow
    Dim strSQL As String
    Dim name1 As String
    ''' <summary>
    ''' Report bounds as yyyy/MM/dd text, set by Label3_Click from the two date pickers and bound as
    ''' query parameters in mdraw.
    ''' </summary>
    Dim strtdate, enddate As String
    ''' <summary>
    ''' Running sum of every line total that mdraw inserts during a report; Label3_Click shows it in
    ''' Label18 once drawing is done.
    ''' </summary>
    Dim maj1 As Decimal = 0
    ''' <summary>
    ''' Line counter raised by one before each cdraw insert and passed as the eighth value, so
    ''' successive inserted rows get 1, 2, 3 and so on across all mdraw calls.
    ''' </summary>
    Dim ir As Integer
    ''' <summary>
    ''' Holds the mchek value of the chosen material (set by mat_kind, or 4 in Label3_Click); it
    ''' selects the drawing routine and grid layout in Label3_Click and the bond_kind value in
    ''' Label19_Click.
    ''' </summary>
    Dim matkin As Integer
    Dim kk As Integer
    ''' <summary>
    ''' Also serves as the counter of the For loops in TextBox1_TextChanged and
    ''' TextBox2_TextChanged, which declare no counter of their own.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Set to 0 or 1 by acount_exist and tested by Label3_Click before any drawing starts.
    ''' </summary>
    Dim acoex As Integer
    ''' <summary>
    ''' Set to 0 or 1 by material_exist and tested by Label3_Click after the account check passes.
    ''' </summary>
    Dim matex As Integer
    ''' <summary>
    ''' Declares the Win32 ActivateKeyboardLayout entry in user32, which takes a keyboard layout
    ''' handle and flags and returns the previously active layout handle.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="ActivateKeyboardLayout", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> Public Shared Function ActivateKeyboardLayout(ByVal HKL As IntPtr, _
      ByVal flags As Integer) As IntPtr
    End Function

    ''' <summary>
    ''' Styles DataGrid1 for a report drawn from a single material, so no material-name column is
    ''' shown; it binds data_set.Tables(0), so data_set must already hold the cdraw rows.
    ''' </summary>
    Private Sub DisplayResults()

        Dim TableStyle As New DataGridTableStyle

        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)
        ' A table style only takes effect when its MappingName equals the bound table's name, so
        ' it is copied from the table itself (Table after an unmapped Fill).
        TableStyle.MappingName = data_set.Tables(0).TableName


        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.PapayaWhip
        TableStyle.ForeColor = Color.SaddleBrown
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.NavajoWhite
        TableStyle.HeaderForeColor = Color.SaddleBrown
        ' With sorting off the grid keeps the order of the query that filled the table, which
        ' Label3_Click orders by bdate.
        TableStyle.AllowSorting = False
        TableStyle.RowHeaderWidth = 15


        Dim Column20 As New DataGridTextBoxColumn

        ' Each column style binds a cdraw column by name; only the styles added here are
        ' displayed, in the order they are added.
        Column20.MappingName = "cdraw1"
        Column20.HeaderText = "السطر"
        Column20.NullText = ""
        Column20.Width = 42
        TableStyle.GridColumnStyles.Add(Column20)

        Dim Column0 As New DataGridTextBoxColumn
        Column0.MappingName = "bkind"
        Column0.HeaderText = "نوع الفاتورة"
        Column0.NullText = ""
        Column0.Width = 135
        TableStyle.GridColumnStyles.Add(Column0)

        Dim Column1 As New DataGridTextBoxColumn
        Column1.MappingName = "bnumber"
        Column1.HeaderText = "رقمها"
        Column1.NullText = ""
        Column1.Width = 120
        TableStyle.GridColumnStyles.Add(Column1)

        Dim Column2 As New DataGridTextBoxColumn
        Column2.MappingName = "bdate"
        Column2.HeaderText = "تاريخها"
        Column2.NullText = ""
        Column2.Width = 125
        TableStyle.GridColumnStyles.Add(Column2)

        Dim Column22 As New DataGridTextBoxColumn
        Column22.MappingName = "amo"
        Column22.HeaderText = "الكمية"
        Column22.NullText = ""
        Column22.Width = 120
        TableStyle.GridColumnStyles.Add(Column22)


        Dim Column21 As New DataGridTextBoxColumn
        Column21.MappingName = "unite"
        Column21.HeaderText = "الوحدة"
        Column21.NullText = ""
        Column21.Width = 120
        TableStyle.GridColumnStyles.Add(Column21)

        Dim Column23 As New DataGridTextBoxColumn
        Column23.MappingName = "ppu"
        Column23.HeaderText = "الافرادي"
        Column23.NullText = ""
        Column23.Width = 135
        TableStyle.GridColumnStyles.Add(Column23)

        Dim Column24 As New DataGridTextBoxColumn
        Column24.MappingName = "cdraw2"
        Column24.HeaderText = "الإجمالي"
        Column24.NullText = ""
        Column24.Width = 135
        TableStyle.GridColumnStyles.Add(Column24)

        DataGrid1.TableStyles.Add(TableStyle)
    End Sub
    ''' <summary>
    ''' Same grid layout as DisplayResults plus a material-name column in second place, with
    ''' narrower columns to make room; Label3_Click uses it whenever matkin is not 1, when rows can
    ''' come from several materials.
    ''' </summary>
    Private Sub DisplayResults1()

        Dim TableStyle As New DataGridTableStyle

        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)
        TableStyle.MappingName = data_set.Tables(0).TableName


        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.PapayaWhip
        TableStyle.ForeColor = Color.SaddleBrown
        TableStyle.GridLineColor = Color.OldLace
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.NavajoWhite
        TableStyle.HeaderForeColor = Color.SaddleBrown
        TableStyle.AllowSorting = False
        TableStyle.RowHeaderWidth = 15


        Dim Column20 As New DataGridTextBoxColumn

        Column20.MappingName = "cdraw1"
        Column20.HeaderText = "السطر"
        Column20.NullText = ""
        Column20.Width = 42
        TableStyle.GridColumnStyles.Add(Column20)

        Dim Column26 As New DataGridTextBoxColumn
        ' Material column, needed because group and all-materials reports mix rows of several
        ' materials in cdraw.
        Column26.MappingName = "material"
        Column26.HeaderText = "اسم المادة"
        Column26.NullText = ""
        Column26.Width = 235
        TableStyle.GridColumnStyles.Add(Column26)

        Dim Column0 As New DataGridTextBoxColumn
        Column0.MappingName = "bkind"
        Column0.HeaderText = "نوع الفاتورة"
        Column0.NullText = ""
        Column0.Width = 100
        TableStyle.GridColumnStyles.Add(Column0)

        Dim Column1 As New DataGridTextBoxColumn
        Column1.MappingName = "bnumber"
        Column1.HeaderText = "رقمها"
        Column1.NullText = ""
        Column1.Width = 75
        TableStyle.GridColumnStyles.Add(Column1)

        Dim Column2 As New DataGridTextBoxColumn
        Column2.MappingName = "bdate"
        Column2.HeaderText = "تاريخها"
        Column2.NullText = ""
        Column2.Width = 100
        TableStyle.GridColumnStyles.Add(Column2)

        Dim Column22 As New DataGridTextBoxColumn
        Column22.MappingName = "amo"
        Column22.HeaderText = "الكمية"
        Column22.NullText = ""
        Column22.Width = 75
        TableStyle.GridColumnStyles.Add(Column22)


        Dim Column21 As New DataGridTextBoxColumn
        Column21.MappingName = "unite"
        Column21.HeaderText = "الوحدة"
        Column21.NullText = ""
        Column21.Width = 75
        TableStyle.GridColumnStyles.Add(Column21)

        Dim Column23 As New DataGridTextBoxColumn
        Column23.MappingName = "ppu"
        Column23.HeaderText = "الافرادي"
        Column23.NullText = ""
        Column23.Width = 100
        TableStyle.GridColumnStyles.Add(Column23)

        Dim Column24 As New DataGridTextBoxColumn
        Column24.MappingName = "cdraw2"
        Column24.HeaderText = "الإجمالي"
        Column24.NullText = ""
        Column24.Width = 135
        TableStyle.GridColumnStyles.Add(Column24)


        DataGrid1.TableStyles.Add(TableStyle)
    End Sub

    ''' <summary>
    ''' Prepares the selection panel: switches input language, sizes and places the form relative to
    ''' the active form, creates the command's connection and loads default dates before focusing
    ''' the account box.
    ''' </summary>
    Private Sub Form38_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frm1 As New Form1

        ' Set current language to 2nd in list (with only one installed, the current language stays).
        If InputLanguage.InstalledInputLanguages.Count > 1 Then
            InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(1)
        End If
        Me.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(241, Byte), CType(242, Byte), CType(228, Byte))

        ' ActiveForm returns the form that currently has focus, replacing the freshly created
        ' Form1, so the position below is computed from whichever form was active when this one
        ' loaded.
        frm1 = Me.ActiveForm
        Me.GroupBox1.Top = 0
        Me.GroupBox1.Left = 2
        ' Top is taken from the active form's width and Left from its height; for a 1200 by 900
        ' form, Top becomes 200 and Left 450.
        Me.Top = frm1.Width / 6
        Me.Left = frm1.Height / 2
        Me.Height = 228
        Me.Width = 332
        ' The connection is only created here, not opened; insert_record and the other helpers
        ' later replace oCmd with their own connections.
        oCmd = New SqlCommand()
        oCmd.Connection = New _
        SqlConnection(CSUD)
        ' ffdate and new_date are converted with CDate, so they must hold text or values that
        ' parse as dates, or loading fails.
        Me.DateTimePicker1.Value = CDate(ffdate)
        Me.DateTimePicker2.Value = CDate(new_date)

        Me.TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Enter runs the report exactly as clicking Label3 does, and Escape closes the form through
    ''' Label4_Click.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            Label3_Click(sender, Nothing)
        End If
        If e.KeyChar = Chr(27) Then
            Label4_Click(sender, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Gives the material box the same Enter and Escape behaviour as the account box.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            Label3_Click(sender, Nothing)
        End If
        If e.KeyChar = Chr(27) Then
            Label4_Click(sender, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Searches treetable on every edit of the account box and either completes the text, shows a
    ''' pick list, or hides the list when nothing matches.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim sql_str As String
        ' Local data set and row shadow the form fields, so a search does not disturb the report
        ' data already bound to the grid.
        Dim data_set As New DataSet
        Dim data_row As DataRow

        Dim data_view1 As DataView

        ListBox1.Items.Clear()

        ' AND binds tighter than OR, so each alternative carries its own cchek = 1 test: rows
        ' match when aname or anumber contains the typed text and cchek is 1.
        sql_str = "select * from treetable where aname like '%' + @text + '%' AND cchek = 1 or anumber like '%' + @text + '%' AND cchek = 1 order by aname asc"

        Try
            Dim data_adapter As New SqlDataAdapter(sql_str, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@text", Me.TextBox1.Text.Trim)
            data_adapter.TableMappings.Add("Table", "treetable")
            '3.   Get result into a DataTable
            data_adapter.Fill(data_set)

            Dim data_table As DataTable = data_set.Tables("treetable")

            data_view1 = New DataView(data_table)
            ' Branches on the number of matches minus one: below zero means no match, zero means
            ' exactly one, above zero means several.
            Select Case data_set.Tables("treetable").Rows.Count - 1
                Case Is < 0
                    ListBox1.Visible = False
                    Me.TextBox1.Focus()
                    ' Refocusing and placing the caret at the end lets the user keep typing after
                    ' the list appears or disappears.
                    Me.TextBox1.SelectionStart = Me.TextBox1.Text.Length
                    Me.TextBox1.SelectionLength = 0
                Case Is = 0
                    data_row = data_set.Tables("treetable").Rows(0)
                    ' With one match the box is filled with its acom value; assigning Text raises
                    ' TextChanged again, which repeats the search with the full value.
                    Me.TextBox1.Text = CStr(data_row("acom"))
                Case Is > 0
                    ' Several matches: for example typing 12 that matches three rows lists their
                    ' three acom values and brings the list above other controls.
                    For i = 0 To data_set.Tables("treetable").Rows.Count - 1
                        data_row = data_set.Tables("treetable").Rows(i)
                        ListBox1.Items.Add(data_row("acom"))
                    Next i
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                    Me.TextBox1.Focus()
                    Me.TextBox1.SelectionStart = Me.TextBox1.Text.Length
                    Me.TextBox1.SelectionLength = 0
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same search for the material box over treetable1, accepting any row whose mchek is not 0 and
    ''' listing mcom values in ListBox2.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim sql_str As String
        Dim data_set As New DataSet
        Dim data_row As DataRow

        Dim data_view1 As DataView

        ListBox2.Items.Clear()

        ' As in the account search, each OR branch repeats the mchek test so both name and number
        ' matches exclude mchek = 0 rows.
        sql_str = "select * from treetable1 where mname like '%' + @text + '%' AND mchek <> 0 or mnumber like '%' + @text + '%' AND mchek <> 0 order by mname asc"

        Try
            Dim data_adapter As New SqlDataAdapter(sql_str, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@text", Me.TextBox2.Text.Trim)
            data_adapter.TableMappings.Add("Table", "treetable1")
            '3.   Get result into a DataTable
            data_adapter.Fill(data_set)

            Dim data_table As DataTable = data_set.Tables("treetable1")

            data_view1 = New DataView(data_table)
            Select Case data_set.Tables("treetable1").Rows.Count - 1
                Case Is < 0
                    ListBox2.Visible = False
                    Me.TextBox2.Focus()
                    Me.TextBox2.SelectionStart = Me.TextBox2.Text.Length
                    Me.TextBox2.SelectionLength = 0
                Case Is = 0
                    data_row = data_set.Tables("treetable1").Rows(0)
                    Me.TextBox2.Text = CStr(data_row("mcom"))
                Case Is > 0
                    For i = 0 To data_set.Tables("treetable1").Rows.Count - 1
                        data_row = data_set.Tables("treetable1").Rows(i)
                        ListBox2.Items.Add(data_row("mcom"))
                    Next i
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    Me.TextBox2.Focus()
                    Me.TextBox2.SelectionStart = Me.TextBox2.Text.Length
                    Me.TextBox2.SelectionLength = 0
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen entry into the account box, which triggers its search and, for a single
    ''' match, leaves the full acom value there.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Me.TextBox1.Text = CStr(ListBox1.SelectedItem)
        Me.ListBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Entering the list selects its first entry; when that is the only entry it is accepted at
    ''' once and the list is hidden.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        If Me.ListBox1.Items.Count >= 1 Then
            Me.ListBox1.SetSelected(0, True)
            If Me.ListBox1.Items.Count = 1 Then
                Me.ListBox1.SetSelected(0, True)
                Me.TextBox1.Text = CStr(ListBox1.SelectedItem)
                Me.ListBox1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter accepts the selected entry through the double-click handler and Escape just hides the
    ''' list.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            Me.ListBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' After accepting a material, focus moves to Button1 so the next Enter press activates it and
    ''' runs the report.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Me.TextBox2.Text = CStr(ListBox2.SelectedItem)
        Me.ListBox2.Visible = False
        Me.Button1.Select()
    End Sub

    ''' <summary>
    ''' Same automatic selection as ListBox1_Enter, also moving focus to Button1 when a single entry
    ''' is accepted.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If Me.ListBox2.Items.Count >= 1 Then
            Me.ListBox2.SetSelected(0, True)
            If Me.ListBox2.Items.Count = 1 Then
                Me.ListBox2.SetSelected(0, True)
                Me.TextBox2.Text = CStr(ListBox2.SelectedItem)
                Me.ListBox2.Visible = False
                Me.Button1.Select()
            End If
        End If
    End Sub

    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            Me.ListBox2.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Fills ListBox1 with every treetable entry whose acom contains a space and whose cchek is 1,
    ''' so the user can browse instead of typing.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        Dim i As Integer
        ListBox1.Items.Clear()

        Me.TextBox1.Text.Trim()
        ' The pattern '% %' matches any acom value holding at least one space.
        strSQL = "select * from treetable where acom like'% %' AND cchek = 1 order by aname asc"

        Try
            data_adapter = New SqlDataAdapter(strSQL, CSUD)


            ' 3.   Get result into a DataTable

            data_set = New DataSet
            ' The mapping renames the default result table to treetable, so the lookups below find
            ' it by that name.
            data_adapter.TableMappings.Add("Table", "treetable")
            data_adapter.Fill(data_set)

            data_table = data_set.Tables("treetable")


            Dim kk As Integer
            kk = data_set.Tables("treetable").Rows.Count - 1
            ListBox1.Visible = True
            ListBox1.BringToFront()

            For i = 0 To kk
                data_row = data_set.Tables("treetable").Rows(i)

                ListBox1.Items.Add(data_row("acom"))

            Next i

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Browses all treetable1 entries whose mcom contains a space and whose mchek is not 0, filling
    ''' ListBox2 the same way Label2_Click fills ListBox1.
    ''' </summary>
    Private Sub Label7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.Click
        Dim i As Integer
        ListBox2.Items.Clear()
        Me.TextBox2.Text.Trim()
        strSQL = "select * from treetable1 where mcom like'% %' AND mchek <> 0 order by mname asc"
        Try
            data_adapter = New SqlDataAdapter(strSQL, CSUD)

            data_set = New DataSet

            data_adapter.TableMappings.Add("Table", "treetable1")
            data_adapter.Fill(data_set)

            data_table = data_set.Tables("treetable1")
            Dim kk As Integer
            kk = data_set.Tables("treetable1").Rows.Count - 1
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.BringToFront()
            For i = 0 To kk
                data_row = data_set.Tables("treetable1").Rows(i)

                ListBox2.Items.Add(data_row("mcom"))

            Next i

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Turns a table name into a schema-qualified, bracket-quoted name by asking SQL Server to
    ''' resolve it, so the name can be placed into dynamic SQL.
    ''' </summary>
    Private Function QuotedTableName(ByVal table_name As String, ByVal conn_str As String) As String
        Using cn As New SqlConnection(conn_str)
            ' object_id resolves the name; quotename brackets each part, so a table cdraw in the
            ' dbo schema comes back as [dbo].[cdraw].
            Using cmd As New SqlCommand("select quotename(object_schema_name(object_id(@name))) + '.' + quotename(object_name(object_id(@name)))", cn)
                cmd.Parameters.AddWithValue("@name", If(table_name, ""))
                cn.Open()
                Dim result As Object = cmd.ExecuteScalar()
                ' For a name that does not resolve, object_id gives NULL and the concatenation is
                ' NULL, which is turned into an ArgumentException; a Nothing name is sent as an
                ' empty string and fails the same way.
                If result Is Nothing OrElse IsDBNull(result) Then
                    Throw New ArgumentException("Invalid object name '" & table_name & "'.", "table_name")
                End If
                Return CStr(result)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Inserts one row of nine text values into the named table through a new CSQD connection,
    ''' showing any failure in a message box instead of throwing.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String,
 ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
 ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)


        ' oCmd is replaced with a command whose connection is shared by oCmd2, so closing
        ' oCmd.Connection in Finally also ends oCmd2's connection.
        oCmd = New SqlCommand()
        oCmd.Connection = New _
        SqlConnection(CSQD)

        Dim s As String

        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
        For k As Integer = 0 To 8
            ' Parameters are named @t1 to @t9 in argument order, and Nothing arguments are sent as
            ' empty strings.
            oCmd2.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
        Next

        Try
            ' The insert names no columns, so the nine values fill the table's columns by position
            ' and the argument order must match the table's column order.
            s = "insert into " + QuotedTableName(table_name, CSQD) + " values" & _
              " ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            oCmd2.CommandText = s
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same insert as insert_record, but the connection is opened before the Try, so a failure to
    ''' connect reaches the caller rather than the message box.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String,
 ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
 ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)


        oCmd = New SqlCommand()
        oCmd.Connection = New _
        SqlConnection(CSQD)

        oCmd.Connection.Open()

        Dim sc As SqlCommand = New SqlCommand("", oCmd.Connection)


        Try
            sc.CommandText = "insert into " + QuotedTableName(table_name, CSQD) + " values" & _
                             " ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
            For k As Integer = 0 To 8
                sc.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
            Next
            sc.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row of the named table on the CSUD database; the table name is quoted through
    ''' QuotedTableName and errors are shown in a message box.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New _
        SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim s As String

        'Execute this query
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)

        Try
            ' The statement has no WHERE clause, so the whole table is emptied.
            s = "delete from " + QuotedTableName(table_name, CSUD)
            oCmd2.CommandText = s
            oCmd2.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally

            'Don't need the connection any more
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same full-table delete as delet_record but on the CSQD database, where the report tables
    ''' cdraw and tbalance are kept.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New _
        SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim s As String

        'Execute this query
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)

        Try
            s = "delete from " + QuotedTableName(table_name, CSQD)
            oCmd2.CommandText = s
            oCmd2.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally

            'Don't need the connection any more
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Stores in matkin the mchek value of the treetable1 row whose mcom equals the given name,
    ''' which Label3_Click uses to pick a drawing routine.
    ''' </summary>
    Public Sub mat_kind(ByVal mat_name As String)

        Dim data_set As New DataSet
        Dim sql_str As String = "select * from treetable1 where mcom = @mcom"
        Dim data_adapter As New SqlDataAdapter(sql_str, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@mcom", If(mat_name, ""))


        Dim data_row As DataRow

        data_set = New DataSet
        data_adapter.Fill(data_set)
        Dim i As Integer
        ' Index of the last matching row; when several rows share the name, the mchek of the last
        ' one read wins.
        i = data_set.Tables(0).Rows.Count - 1

        data_row = data_set.Tables(0).Rows(i)

        matkin = data_row("mchek")

    End Sub

    ''' <summary>
    ''' Copies into cdraw every movement of the chosen account for one material within the report
    ''' dates, formatting quantity and price, computing each line total and adding it to maj1.
    ''' </summary>
    Public Sub mdraw(ByVal mat As String)

        ' The material name is passed through Modify_table three times in a row to get the name of
        ' the table that holds its movements.
        Dim cc As String = Modify_table(mat)
        cc = Modify_table(cc)
        cc = Modify_table(cc)
        Dim sql_str As String = "select * from " + QuotedTableName(cc, CSUD) + " where acount = @acount and bdate >= @strtdate and bdate <= @enddate"
        data_adapter = New SqlDataAdapter(sql_str, CSUD)
        ' A space is appended to the account text, so acount must be stored with that trailing
        ' space to match.
        data_adapter.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text + " ")
        ' The dates are sent as yyyy/MM/dd text, so the comparisons on bdate depend on SQL Server
        ' converting that text.
        data_adapter.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
        data_adapter.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))

        data_set = New DataSet
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        Dim i, j As Integer
        Dim mbcom As Decimal

        j = data_set.Tables(0).Rows.Count - 1
        If j >= 0 Then

            For i = 0 To j
                data_row = data_set.Tables(0).Rows(i)
                ' Val gives 0 for empty or non-numeric text; nonzero values are rewritten in the
                ' count format before being copied to cdraw.
                If Val(data_row("amo")) <> 0 Then
                    data_row("amo") = Format(Val(data_row("amo")), count)
                End If
                If Val(data_row("ppu")) <> 0 Then
                    data_row("ppu") = Format(Val(data_row("ppu")), count)
                End If
                ' Line total is quantity times unit price, for example amo 3 and ppu 2.5 give 7.5;
                ' assigning the formatted text back to the Decimal rounds it to the precision
                ' count produces.
                mbcom = Val(data_row("amo")) * Val(data_row("ppu"))
                If mbcom <> 0 Then
                    mbcom = Format(mbcom, count)
                End If

                ir = ir + 1
                ' Arguments follow the cdraw column order: material, bkind, bnumber, bdate, amo,
                ' unite, ppu, then the line counter and the line total.
                insert_record("cdraw", data_row("material"), data_row("bkind"), data_row("bnumber"), data_row("bdate"), data_row("amo") _
                              , data_row("unite"), data_row("ppu"), ir, mbcom)
                ' Each row's total is added to the report sum before the next row is read, so maj1
                ' ends as the total of all inserted lines.
                maj1 = maj1 + mbcom

            Next i
        End If
    End Sub
    ''' <summary>
    ''' Draws every treetable1 material whose mchek is 1, calling mdraw once per material.
    ''' </summary>
    Public Sub mdraw1()
        Dim sql_str As String
        ' The local data set keeps this loop's rows intact while mdraw replaces the form-level
        ' data set on each call.
        Dim data_set As New DataSet
        Dim i, j As Integer

        sql_str = "select * from treetable1 where mchek = 1 "
        data_adapter = New SqlDataAdapter(sql_str, CSUD)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        j = data_set.Tables(0).Rows.Count - 1

        If j >= 0 Then

            For i = 0 To j

                data_row = data_set.Tables(0).Rows(i)
                mdraw(data_row("mcom"))
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Draws only the treetable1 materials whose parent mprime equals the given name and whose
    ''' mchek is 1, one mdraw call each.
    ''' </summary>
    Public Sub mdraw2(ByVal mparant As String)
        Dim sql_str As String
        Dim data_set As New DataSet
        Dim i, j As Integer

        sql_str = "select * from treetable1 where mprime = @mprime and mchek = 1 "
        data_adapter = New SqlDataAdapter(sql_str, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", If(mparant, ""))
        data_set = New DataSet
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        j = data_set.Tables(0).Rows.Count - 1

        If j >= 0 Then

            For i = 0 To j

                data_row = data_set.Tables(0).Rows(i)
                mdraw(data_row("mcom"))
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Walks the treetable1 tree below the given group level by level, emptying the derived tables
    ''' of the group and of its entries with mchek 0, 2 or 3, then drawing every entry with mchek 1
    ''' from the deepest level upwards.
    ''' </summary>
    Public Sub mdraw3(ByVal prii As String)
        Dim data_set As New DataSet
        Dim sql_str As String
        Dim data_row As DataRow
        Dim i, j As Integer
        ' ListBox3 to ListBox8 hold the entries found one to six levels below the group; they are
        ' cleared so a previous run's entries are not drawn again.
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        ListBox6.Items.Clear()
        ListBox7.Items.Clear()
        ListBox8.Items.Clear()

        sql_str = "select * from treetable1 where mprime = @mprime"
        data_adapter = New SqlDataAdapter(sql_str, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", prii)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        j = data_set.Tables(0).Rows.Count - 1
        ' The group's own derived table is emptied first, whatever its mchek, using the same
        ' triple Modify_table step as mdraw.
        Dim pri = prii.Trim()
        pri = Modify_table(pri)
        pri = Modify_table(pri)
        pri = Modify_table(pri)
        delet_record(pri)

        For i = 0 To j

            data_row = data_set.Tables(0).Rows(i)
            ' Entries with mchek 0, 2 or 3 have their derived tables emptied; mchek 1 entries are
            ' left for the drawing passes below.
            If data_row("mchek") = 0 Or data_row("mchek") = 2 Or data_row("mchek") = 3 Then
                pri = data_row("mcom").ToString.Trim
                pri = Modify_table(pri)
                pri = Modify_table(pri)
                pri = Modify_table(pri)
                delet_record(pri)
            End If
            ' Each entry adds four items in a fixed order: mcom, mchek, mprime, mnumber, so item
            ' 4*i is an entry's name and item 4*i+1 its mchek.
            ListBox3.Items.Add(data_row("mcom").ToString.Trim)
            ListBox3.Items.Add(data_row("mchek").ToString.Trim)
            ListBox3.Items.Add(data_row("mprime").ToString.Trim)
            ListBox3.Items.Add(data_row("mnumber").ToString.Trim)
        Next i
        If ListBox3.Items.Count > 0 Then
            ' Item count divided by four is the number of entries at this level; for eight items
            ' the loop runs i = 0 and 1, querying the children of each.
            For i = 0 To (ListBox3.Items.Count / 4 - 1)
                sql_str = "select * from treetable1 where mprime = @mprime"
                data_adapter = New SqlDataAdapter(sql_str, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", ListBox3.Items(4 * i).ToString.Trim)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                j = data_set.Tables(0).Rows.Count - 1
                For ki As Integer = 0 To j
                    data_row = data_set.Tables(0).Rows(ki)
                    If data_row("mchek") = 0 Or data_row("mchek") = 2 Or data_row("mchek") = 3 Then
                        pri = data_row("mcom").ToString.Trim
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        delet_record(pri)
                    End If
                    ListBox4.Items.Add(data_row("mcom").ToString.Trim)
                    ListBox4.Items.Add(data_row("mchek").ToString.Trim)
                    ListBox4.Items.Add(data_row("mprime").ToString.Trim)
                    ListBox4.Items.Add(data_row("mnumber").ToString.Trim)
                Next ki
            Next i
        End If
        ' Repeats the same step one level deeper, reading names from ListBox4 and storing the
        ' children in ListBox5; the following blocks continue down to ListBox8.
        If ListBox4.Items.Count > 0 Then
            For i = 0 To (ListBox4.Items.Count / 4 - 1)
                sql_str = "select * from treetable1 where mprime = @mprime"
                data_adapter = New SqlDataAdapter(sql_str, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", ListBox4.Items(4 * i).ToString.Trim)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                j = data_set.Tables(0).Rows.Count - 1
                For ki As Integer = 0 To j
                    data_row = data_set.Tables(0).Rows(ki)
                    If data_row("mchek") = 0 Or data_row("mchek") = 2 Or data_row("mchek") = 3 Then
                        pri = data_row("mcom").ToString.Trim
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        delet_record(pri)
                    End If
                    ListBox5.Items.Add(data_row("mcom").ToString.Trim)
                    ListBox5.Items.Add(data_row("mchek").ToString.Trim)
                    ListBox5.Items.Add(data_row("mprime").ToString.Trim)
                    ListBox5.Items.Add(data_row("mnumber").ToString.Trim)

                Next ki
            Next i
        End If
        If ListBox5.Items.Count > 0 Then
            For i = 0 To (ListBox5.Items.Count / 4 - 1)
                sql_str = "select * from treetable1 where mprime = @mprime"
                data_adapter = New SqlDataAdapter(sql_str, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", ListBox5.Items(4 * i).ToString.Trim)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                j = data_set.Tables(0).Rows.Count - 1
                For ki As Integer = 0 To j
                    data_row = data_set.Tables(0).Rows(ki)
                    If data_row("mchek") = 0 Or data_row("mchek") = 2 Or data_row("mchek") = 3 Then
                        pri = data_row("mcom").ToString.Trim
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        delet_record(pri)
                    End If
                    ListBox6.Items.Add(data_row("mcom").ToString.Trim)
                    ListBox6.Items.Add(data_row("mchek").ToString.Trim)
                    ListBox6.Items.Add(data_row("mprime").ToString.Trim)
                    ListBox6.Items.Add(data_row("mnumber").ToString.Trim)

                Next ki
            Next i
        End If
        If ListBox6.Items.Count > 0 Then
            For i = 0 To (ListBox6.Items.Count / 4 - 1)
                sql_str = "select * from treetable1 where mprime = @mprime"
                data_adapter = New SqlDataAdapter(sql_str, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", ListBox6.Items(4 * i).ToString.Trim)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                j = data_set.Tables(0).Rows.Count - 1
                For ki As Integer = 0 To j
                    data_row = data_set.Tables(0).Rows(ki)
                    If data_row("mchek") = 0 Or data_row("mchek") = 2 Or data_row("mchek") = 3 Then
                        pri = data_row("mcom").ToString.Trim
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        delet_record(pri)
                    End If
                    ListBox7.Items.Add(data_row("mcom").ToString.Trim)
                    ListBox7.Items.Add(data_row("mchek").ToString.Trim)
                    ListBox7.Items.Add(data_row("mprime").ToString.Trim)
                    ListBox7.Items.Add(data_row("mnumber").ToString.Trim)

                Next ki
            Next i
        End If
        If ListBox7.Items.Count > 0 Then
            For i = 0 To (ListBox7.Items.Count / 4 - 1)
                sql_str = "select * from treetable1 where mprime = @mprime"
                data_adapter = New SqlDataAdapter(sql_str, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", ListBox7.Items(4 * i).ToString.Trim)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                j = data_set.Tables(0).Rows.Count - 1
                For ki As Integer = 0 To j
                    data_row = data_set.Tables(0).Rows(ki)
                    If data_row("mchek") = 0 Or data_row("mchek") = 2 Or data_row("mchek") = 3 Then
                        pri = data_row("mcom").ToString.Trim
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        pri = Modify_table(pri)
                        delet_record(pri)
                    End If
                    ListBox8.Items.Add(data_row("mcom").ToString.Trim)
                    ListBox8.Items.Add(data_row("mchek").ToString.Trim)
                    ListBox8.Items.Add(data_row("mprime").ToString.Trim)
                    ListBox8.Items.Add(data_row("mnumber").ToString.Trim)

                Next ki
            Next i
        End If
        ' The level below ListBox8 is not stored; its mchek 1 entries are drawn straight away, so
        ' the walk reaches seven levels below the group.
        If ListBox8.Items.Count > 0 Then
            For i = 0 To (ListBox8.Items.Count / 4 - 1)
                sql_str = "select * from treetable1 where mprime = @mprime"
                data_adapter = New SqlDataAdapter(sql_str, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", ListBox8.Items(4 * i).ToString.Trim)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                j = data_set.Tables(0).Rows.Count - 1
                For ki As Integer = 0 To j
                    data_row = data_set.Tables(0).Rows(ki)
                    If data_row("mchek") = 1 Then
                        mdraw(data_row("mcom").ToString.Trim)
                    End If
                Next ki
            Next i
        End If
        ' Drawing then moves upwards from ListBox8 to ListBox3, calling mdraw for each stored
        ' entry whose mchek is 1.
        If ListBox8.Items.Count > 0 Then
            For i = 0 To (ListBox8.Items.Count / 4 - 1)
                ' The stored mchek is text, which VB converts when comparing it with the number 1.
                If ListBox8.Items(4 * i + 1) = 1 Then
                    mdraw(ListBox8.Items(4 * i).ToString.Trim)
                End If
            Next i
        End If
        If ListBox7.Items.Count > 0 Then
            For i = 0 To (ListBox7.Items.Count / 4 - 1)
                If ListBox7.Items(4 * i + 1) = 1 Then
                    mdraw(ListBox7.Items(4 * i).ToString.Trim)
                End If
            Next i
        End If
        If ListBox6.Items.Count > 0 Then
            For i = 0 To (ListBox6.Items.Count / 4 - 1)
                If ListBox6.Items(4 * i + 1) = 1 Then
                    mdraw(ListBox6.Items(4 * i).ToString.Trim)
                End If
            Next i
        End If

        If ListBox5.Items.Count > 0 Then
            For i = 0 To (ListBox5.Items.Count / 4 - 1)
                If ListBox5.Items(4 * i + 1) = 1 Then
                    mdraw(ListBox5.Items(4 * i).ToString.Trim)
                End If
            Next i
        End If
        If ListBox4.Items.Count > 0 Then
            For i = 0 To (ListBox4.Items.Count / 4 - 1)
                If ListBox4.Items(4 * i + 1) = 1 Then
                    mdraw(ListBox4.Items(4 * i).ToString.Trim)
                End If
            Next i
        End If
        If ListBox3.Items.Count > 0 Then
            For i = 0 To (ListBox3.Items.Count / 4 - 1)
                If ListBox3.Items(4 * i + 1) = 1 Then
                    mdraw(ListBox3.Items(4 * i).ToString.Trim)
                End If

            Next i
        End If

    End Sub

    ''' <summary>
    ''' Sets acoex to 0 when no treetable row has the given acom and to 1 when exactly one row does.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim data_set As New DataSet
        Dim sql_str As String
        Dim i As Integer

        sql_str = "select * from treetable where acom = @acom"
        Dim data_connection As New SqlConnection(CSUD)
        Dim data_adapter As New SqlDataAdapter(sql_str, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))

        data_set = New DataSet
        data_adapter.Fill(data_set)
        i = data_set.Tables(0).Rows.Count - 1
        If i < 0 Then
            acoex = 0
        Else
            If i = 0 Then
                acoex = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets matex to 0 for an empty name or no treetable1 row with that mcom, and to 1 when exactly
    ''' one row matches.
    ''' </summary>
    Private Sub material_exist(ByVal matname As String)
        Dim data_set As New DataSet

        Dim sql_str As String
        Dim i As Integer
        ' An empty name is treated as not found without querying the database.
        If matname = "" Then
            matex = 0
        Else

            sql_str = "select * from treetable1 where mcom = @mcom"
            Dim data_connection As New SqlConnection(CSUD)
            Dim data_adapter As New SqlDataAdapter(sql_str, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@mcom", matname)

            data_set = New DataSet
            data_adapter.Fill(data_set)
            i = data_set.Tables(0).Rows.Count - 1
            If i < 0 Then
                matex = 0
            Else
                If i = 0 Then
                    matex = 1
                End If
            End If


        End If
    End Sub

    ''' <summary>
    ''' Validates the chosen account and material, draws the report into cdraw, stores its heading
    ''' in tbalance, then shows cdraw in the grid maximized with the total.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' Resets the Label3 and Label4 fonts, since this handler also runs from keys and buttons
        ' without a mouse move.
        Label5_MouseMove(sender, Nothing)
        ' An empty account box closes the form through Label4_Click.
        If Me.TextBox1.Text = "" Then
            Label4_Click(sender, e)
        End If
        material_exist(Me.TextBox2.Text)
        acount_exist(Me.TextBox1.Text)

        ' An unknown account sends focus back to the account box and a known one with an unknown
        ' material to the material box; nothing is drawn in either case.
        If acoex = 0 Then
            Me.TextBox1.Focus()
        Else
            If matex = 0 Then
                Me.TextBox2.Focus()
            Else
                Me.Cursor = Cursors.WaitCursor
                ' The account text is appended to the window title on each run.
                Me.Text = Me.Text + " " + TextBox1.Text

                ' When ucdrawp is 0, Label19 is disabled so the preview cannot be opened.
                If ucdrawp = 0 Then
                    Label19.Enabled = False
                End If
                Me.Label9.Text = TextBox1.Text
                ' The dates are formatted once here and reused for the heading labels, mdraw's
                ' parameters and the tbalance row.
                strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                Me.Label13.Text = strtdate
                Me.Label14.Text = enddate
                ' With no material text matkin is set to 4; otherwise mat_kind reads the
                ' material's mchek.
                If Me.TextBox2.Text = "" Then
                    matkin = 4
                Else
                    mat_kind(TextBox2.Text)
                End If
                ' matkin picks the drawing routine: 4 draws all materials, 1 the single material,
                ' 3 a group's direct members and 2 the whole group tree; any other value draws
                ' nothing.
                If matkin = 4 Then

                    Me.Label12.Text = "من جميع المواد"
                    mdraw1()
                Else
                    If matkin = 1 Then
                        Me.Label12.Text = "من المادة " + TextBox2.Text
                        mdraw(Me.TextBox2.Text)
                    Else
                        If matkin = 3 Then
                            Me.Label12.Text = "من المجموعة " + TextBox2.Text
                            mdraw2(TextBox2.Text)
                        Else
                            If matkin = 2 Then
                                Me.Label12.Text = "من المجموعة " + TextBox2.Text

                                mdraw3(TextBox2.Text)

                            End If
                        End If
                    End If
                End If


                ' Stores the report heading in tbalance by position: the scope text in the fourth
                ' column, the two dates in the fifth and sixth, and the account in the seventh,
                ' with single spaces elsewhere.
                insert_record1("tbalance", " ", " ", " ", Label12.Text, strtdate, enddate, Label9.Text, " ", " ")

                ' The drawn rows are read back from cdraw on the CSQD database in date order,
                ' filling the form-level data set the grid styles bind to.
                strSQL = "select * from cdraw order by bdate "

                data_adapter = New SqlDataAdapter(strSQL, CSQD)


                data_set = New DataSet
                data_adapter.Fill(data_set)
                ' A single-material report uses the layout without a material column; every other
                ' case shows the material column.
                If matkin = 1 Then
                    DisplayResults()
                Else
                    If matkin = 2 Or matkin = 3 Then
                        DisplayResults1()
                    Else
                        DisplayResults1()
                    End If
                End If
                ' maj1 was summed during drawing, so the total shown matches the lines inserted
                ' into cdraw.
                Label18.Text = CStr(maj1)
                Label18.Visible = True
                Label21.Visible = True

                ' Rebinding after the style is set keeps the grid on the freshly filled cdraw
                ' table.
                DataGrid1.DataSource = data_set.Tables(0)

                GroupBox1.Visible = False
                DataGrid1.Visible = True
                ' The selection panel is hidden and the form becomes sizable and maximized to show
                ' the grid.
                Me.FormBorderStyle = FormBorderStyle.Sizable
                Me.MaximizeBox = True
                Me.WindowState = FormWindowState.Maximized
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empties cdraw and tbalance on the CSQD database on closing, so the next report starts from
    ''' empty tables.
    ''' </summary>
    Private Sub Form38_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        delet_record1("cdraw")
        delet_record1("tbalance")
    End Sub

    ''' <summary>
    ''' Resets the label fonts and closes the form, which runs Form38_Closing.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Label5_MouseMove(sender, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hover effect: all labels are reset first, then Label3 is drawn larger, bold and underlined.
    ''' </summary>
    Private Sub Label3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        Label5_MouseMove(sender, e)
        Me.Label3.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or _
       FontStyle.Underline)
    End Sub

    Private Sub Label4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        Label5_MouseMove(sender, e)

        Me.Label4.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or _
        FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Puts Label3 and Label4 back to regular 13-point text; the other handlers call it to clear
    ''' any hover effect.
    ''' </summary>
    Private Sub Label5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseMove
        Me.Label3.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Me.Label4.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The buttons run the same actions as Label3 and Label4, so keyboard users get the same
    ''' behaviour.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label3_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Label4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus on a button gives its label the same highlight that hovering does, and leaving clears
    ''' it.
    ''' </summary>
    Private Sub Button1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Label5_MouseMove(sender, Nothing)
        Label3_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Label5_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Label5_MouseMove(sender, Nothing)
        Label4_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Label5_MouseMove(sender, Nothing)
    End Sub


    ''' <summary>
    ''' Tells the shared bond_kind which layout to preview, cdraw for a single material and cdraw1
    ''' otherwise, then opens Form18 without waiting for it.
    ''' </summary>
    Private Sub Label19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label19.Click
        Dim frm18 As New Form18

        If matkin = 1 Then
            bond_kind = "cdraw"
        Else : bond_kind = "cdraw1"
        End If
        frm18.Text = "معاينة كشف مسحوبات زبون"
        frm18.Show()
    End Sub

    Private Sub Label19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label19.MouseMove
        Label20_MouseMove(sender, e)
        Me.Label19.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or _
          FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Hovering Label20 leaves Label19 bold but removes its underline and size stays 14, which
    ''' undoes Label19's hover.
    ''' </summary>
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Me.Label19.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)

    End Sub

    ''' <summary>
    ''' Clicking any of these labels empties and hides both suggestion lists.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click,
                                                                                          Label10.Click,
                                                                                          Label11.Click,
                                                                                          Label17.Click,
                                                                                          Label6.Click,
                                                                                          Label5.Click

        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox1.Visible = False
        ListBox2.Visible = False
    End Sub


    ''' <summary>
    ''' Opens the form matching the document kind named in the menu text, passing the chosen
    ''' document number through the shared variable number.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim numb As Integer
        ' Row of the grid's current cell; its column 1 value is what most branches pass as number.
        numb = DataGrid1.CurrentCell.RowNumber
        If MenuItem1.Text = "" Then Exit Sub
        ' The kind is read from index 6 of the menu text with a length equal to each keyword's
        ' length, and the tests run in order so the first match wins.
        If MenuItem1.Text.Substring(6, 3) = "دفع" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm6 As New Form6
            frm6.Show()
        ElseIf MenuItem1.Text.Substring(6, 3) = "قبض" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm8 As New Form8
            frm8.Show()
        ElseIf MenuItem1.Text.Substring(6, 3) = "قيد" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm120 As New Form120
            frm120.Show()
        ElseIf MenuItem1.Text.Substring(6, 5) = "يومية" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm9 As New Form9
            frm9.Show()
        ElseIf MenuItem1.Text.Substring(6, 7) = "ميزانية" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm14 As New Form14
            frm14.Show()
        ElseIf MenuItem1.Text.Substring(6, 7) = "افتتاحي" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm20 As New Form20
            frm20.Show()
        ElseIf MenuItem1.Text.Substring(6, 7) = "أول مدة" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm80 As New Form80
            frm80.Show()
        ElseIf MenuItem1.Text.Substring(6, 8) = "شراء آجل" Then
            ' For this 8-character keyword, which occupies indexes 6 to 13, reading from index 15
            ' skips it and the one character after it, and the rest of the text becomes number.
            number = MenuItem1.Text.Substring(15, MenuItem1.Text.Length - 15)
            Dim frm115 As New Form115
            ' When ubuys is 0 a message is shown and the created form is disposed without being
            ' shown.
            If ubuys = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                frm115.Dispose()
            Else
                frm115.Show()
            End If
        ElseIf MenuItem1.Text.Substring(6, 9) = "شراء نقدي" Then
            ' This keyword has 9 characters, at indexes 6 to 14, so the number starts one place
            ' later, at index 16.
            number = MenuItem1.Text.Substring(16, MenuItem1.Text.Length - 16)
            Dim frm115 As New Form115
            If ubuys = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                frm115.Dispose()
            Else
                frm115.Show()
            End If

        ElseIf MenuItem1.Text.Substring(6, 8) = "مبيع آجل" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm103 As New Form103
            frm103.Show()
        ElseIf MenuItem1.Text.Substring(6, 9) = "مبيع نقدي" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm103 As New Form103
            frm103.Show()

        ElseIf MenuItem1.Text.Substring(6, 14) = "مرتجع شراء آجل" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm241 As New Form241
            frm241.Show()
        ElseIf MenuItem1.Text.Substring(6, 14) = "مرتجع مبيع آجل" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm176 As New Form176
            frm176.Show()
        ElseIf MenuItem1.Text.Substring(6, 15) = "مرتجع شراء نقدي" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm241 As New Form241
            frm241.Show()
        ElseIf MenuItem1.Text.Substring(6, 15) = "مرتجع مبيع نقدي" Then
            number = DataGrid1(numb, 1).ToString
            Dim frm176 As New Form176
            frm176.Show()

        End If

    End Sub
End Class
