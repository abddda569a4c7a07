' Searches eight document tables for rows whose key column matches the text in TextBox1 and whose
' date lies between the two pickers, merges all hits into DataGridView1, and opens the matching
' document form on double-click. Process1_Exited does the search; it runs on Process1.Exited, on
' every change to TextBox1 and on ToolStripButton1. After filling, it sorts the grid by date,
' stripes the rows and numbers the row headers. MouseUp copies the clicked row's label, number and
' Column2 into the public fields mhm, mhm1 and Invoice_Branch. MouseDoubleClick reads those fields
' to choose and show a form, so it relies on MouseUp having run first.
Option Explicit On

Imports System.Data.SqlClient

Public Class Form257
    ''' <summary>
    ''' Supplies the colors for the ToolStripProfessionalRenderer built in Form257_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Private data_set5 As New DataSet
    Private data_set4 As New DataSet
    ''' <summary>
    ''' Replaced by a new DataSet before every Fill, so Tables(0) holds only the current query's
    ''' rows and never keeps rows from the previous table.
    ''' </summary>
    Private data_set3 As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet
    Private data_row5 As DataRow
    Private data_row4 As DataRow
    ''' <summary>
    ''' Holds the source row being copied into the grid during each fill loop.
    ''' </summary>
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow
    Private strSQL5 As String
    Private strSQL4 As String
    ''' <summary>
    ''' Holds the SQL text of the current query; each table's block overwrites it with its
    ''' exact-match or contains-match form.
    ''' </summary>
    Private strSQL3 As String
    Private strSQL2 As String
    Private strSQL1 As String
    Private kk5 As Integer
    Private kk4 As Integer
    ''' <summary>
    ''' Index of the last row in data_set3.Tables(0), which is Count minus 1. For example, 5 rows
    ''' give 4 and an empty result gives -1, which skips that table's fill loop.
    ''' </summary>
    Private kk3 As Integer
    Private kk2 As Integer
    Private kk1 As Integer
''' <summary>
''' Column3 label of the last clicked row, set in MouseUp; MouseDoubleClick compares it against the
''' fixed label strings to pick a form.
''' </summary>
Public mhm As String
''' <summary>
''' Column4 document number of the last clicked row; it is copied into number before the chosen form
''' is created.
''' </summary>
Public mhm1 As String
''' <summary>
''' Column2 value of the last clicked row; which source column that holds depends on the table the
''' row came from.
''' </summary>
Public Invoice_Branch As String
''' <summary>
''' Chooses among the sales-invoice forms on double-click; within this class it is only ever set to
''' "0", by MouseUp.
''' </summary>
Public kindd1 As String
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Resets only the start of the range; none of the date buttons reruns the search, so the
        ' grid keeps its rows until the text changes or ToolStripButton1 is pressed.
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' Moves the end of the range to the current date and time; the search later drops the time
        ' part when it formats the date.
        DateTimePicker2.Value = Now
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Steps the start forward one day and makes the end equal to it, so the range becomes that
        ' single day; a range from day N to day N+5 becomes day N+1 to day N+1.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Same single-day step as Button3, but one day back.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Form257_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Paints the toolbar with the colors from mnuColoring.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel1.Text = comp_name

            ' Sets the initial search range from the shared values ffdate and new_date.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = new_date

            ' Puts the caret in the search box so typing can start at once; each keystroke then
            ' triggers a search.
            TextBox1.Focus()
            TextBox1.Select()

            Call CenterToScreen()
        Catch ex As Exception
            ' 48 shows the message box with the exclamation icon; the last argument is the box
            ' title.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5575")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Call Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Every keystroke reruns all eight queries. With fewer than 2 characters the grid is only
        ' cleared.
        Call Process1_Exited(sender, e)
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        ' Reruns the search by hand, which is needed after changing the dates or the match-mode
        ' radio buttons, since those do not trigger it.
        Call Process1_Exited(sender, e)
    End Sub

    Private Sub Process1_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process1.Exited
        ' Starts at -1 and goes up by one with each added row, so it always equals the index of
        ' the row just added across all eight tables. For example, if the first table returns 3
        ' rows, it ends at 2, and the next table's first row lands at index 3.
        Dim mAutoIncrement As Integer = -1
        Try

            ' Clearing comes before the length check, so text shorter than 2 characters leaves an
            ' empty grid rather than stale results.
            DataGridView1.Rows.Clear()
            Dim md1 As String
            md1 = TextBox1.Text
            ' Needs at least 2 characters before querying, which keeps one-character
            ' contains-searches from matching large parts of every table.
            If md1.Length < 2 Then
                Exit Sub
            End If

            Dim mfrom As String
            ' Both bounds are sent as text with no time part. The server converts them when
            ' comparing against each table's date column.
            mfrom = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim mto As String
            mto = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            ' RadioButton1 asks for an exact match on the key column; RadioButton2 asks for a
            ' contains-match built in SQL from the parameter.
            If RadioButton1.Checked = True Then
                strSQL3 = "select * from drarador50 where taa08 = @md1 and taa28 >= @mfrom And taa28 <= @mto order by taa28"
            ElseIf RadioButton2.Checked = True Then
                ' The wildcards are added inside SQL and the text stays a parameter. For example,
                ' "12" matches "12", "312" and "1205".
                strSQL3 = "select * from drarador50 where taa08 like '%' + @md1 + '%' and taa28 >= @mfrom And taa28 <= @mto order by taa28"
            End If
            ' The adapter gets a connection string, so Fill opens and closes the connection by
            ' itself for each query.
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            ' If this or any later Fill throws, the Catch shows the message and the rows already
            ' added stay in the grid, unsorted and unnumbered.
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                ' With kk3 = 2, v goes from -1 to 0, 1 and 2; the loop stops when v reaches 2, so
                ' each row is read exactly once.
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    ' Every source maps into the same seven columns: date, a per-table value, type
                    ' label, document number, matched key, note, and name.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("taa28")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("taa26")
                    ' The type label is the dispatch key for double-click, so it must match the
                    ' string in MouseDoubleClick exactly.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "اذن صرف مالي"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("taa01")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("taa08")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("taa07")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("taa30")
                End While
            End If

            If RadioButton1.Checked = True Then
                ' Only this bond1 query also requires bon25 = '1'; the bon19 query below has no
                ' such filter.
                strSQL3 = "select * from bond1 where bon20 = @md1 and bon25='1' and dedate >= @mfrom And dedate <= @mto order by dedate"
            ElseIf RadioButton2.Checked = True Then
                strSQL3 = "select * from bond1 where bon20 like '%' + @md1 + '%' and bon25='1' and dedate >= @mfrom And dedate <= @mto order by dedate"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("dedate")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("bon16")
                    ' Both bond1 queries use the same label, so both open Form120 on double-click.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "سند قيد"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("bnumber")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("bon20")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("bnote")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("bname")
                End While
            End If

            If RadioButton1.Checked = True Then
                ' A bond1 row whose bon20 and bon19 both match, and whose bon25 is '1', is listed
                ' twice, once from each query.
                strSQL3 = "select * from bond1 where bon19 = @md1 and dedate >= @mfrom And dedate <= @mto order by dedate"
            ElseIf RadioButton2.Checked = True Then
                strSQL3 = "select * from bond1 where bon19 like '%' + @md1 + '%' and dedate >= @mfrom And dedate <= @mto order by dedate"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("dedate")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("bon16")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "سند قيد"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("bnumber")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("bon19")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("bnote")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("bname")
                End While
            End If

            If RadioButton1.Checked = True Then
                ' This query and the ones that follow also take the date range.
                strSQL3 = "select * from bond2 where bon12 = @md1 and dedate >= @mfrom And dedate <= @mto order by dedate"
            ElseIf RadioButton2.Checked = True Then
                strSQL3 = "select * from bond2 where bon12 like '%' + @md1 + '%' and dedate >= @mfrom And dedate <= @mto order by dedate"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("dedate")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("bon13")
                    ' bond2 rows get their own label, so they open Form8 on double-click.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "سند قبض"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("bnumber")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("bon12")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("bnote")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("bname")
                End While
            End If

            If RadioButton1.Checked = True Then
                strSQL3 = "select * from bond3 where bon12 = @md1 and dedate >= @mfrom And dedate <= @mto order by dedate"
            ElseIf RadioButton2.Checked = True Then
                strSQL3 = "select * from bond3 where bon12 like '%' + @md1 + '%' and dedate >= @mfrom And dedate <= @mto order by dedate"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("dedate")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("bon13")
                    ' bond3 rows share bond2's column layout but get a different label, which
                    ' routes them to Form6.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "سند دفع"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("bnumber")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("bon12")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("bnote")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("bname")
                End While
            End If

            'فاتورة مشتريات
            If RadioButton1.Checked = True Then
                ' The four bill tables share the column names scubnum, bdate, bill40, bnumber,
                ' declaration and bname; only the table and the label differ between their blocks.
                strSQL3 = "select * from bill where scubnum = @md1 and bdate >= @mfrom And bdate <= @mto order by bdate"
            ElseIf RadioButton2.Checked = True Then
                strSQL3 = "select * from bill where scubnum like '%' + @md1 + '%' and bdate >= @mfrom And bdate <= @mto order by bdate"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("bdate")
                    ' For bill rows Column2 comes from bill40, and MouseUp copies it into
                    ' Invoice_Branch.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("bill40")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "فاتورة مشتريات"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("bnumber")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("scubnum")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("declaration")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("bname")
                End While
            End If

            If RadioButton1.Checked = True Then
                strSQL3 = "select * from bill4 where scubnum = @md1 and bdate >= @mfrom And bdate <= @mto order by bdate"
            ElseIf RadioButton2.Checked = True Then
                strSQL3 = "select * from bill4 where scubnum like '%' + @md1 + '%' and bdate >= @mfrom And bdate <= @mto order by bdate"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("bdate")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("bill40")
                    ' Purchase-return label; double-click opens Form241 for these rows.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "فاتورة مرتجع مشتريات"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("bnumber")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("scubnum")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("declaration")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("bname")
                End While
            End If

            'فاتورة مبيعات
            If RadioButton1.Checked = True Then
                strSQL3 = "select * from bill2 where scubnum = @md1 and bdate >= @mfrom And bdate <= @mto order by bdate"
            ElseIf RadioButton2.Checked = True Then
                strSQL3 = "select * from bill2 where scubnum like '%' + @md1 + '%' and bdate >= @mfrom And bdate <= @mto order by bdate"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("bdate")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("bill40")
                    ' This label is the one case where double-click also looks at kindd1.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "فاتورة مبيعات"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("bnumber")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("scubnum")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("declaration")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("bname")
                End While
            End If

            If RadioButton1.Checked = True Then
                strSQL3 = "select * from bill3 where scubnum = @md1 and bdate >= @mfrom And bdate <= @mto order by bdate"
            ElseIf RadioButton2.Checked = True Then
                strSQL3 = "select * from bill3 where scubnum like '%' + @md1 + '%' and bdate >= @mfrom And bdate <= @mto order by bdate"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@md1", md1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mfrom", mfrom)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mto", mto)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then '=====
                Dim v As Integer
                v = -1
                While v < kk3
                    v = v + 1
                    data_row3 = data_set3.Tables(0).Rows(v)
                    DataGridView1.Rows.Add()
                    mAutoIncrement = mAutoIncrement + 1
                    DataGridView1.Rows(mAutoIncrement).Cells("Column1").Value = data_row3("bdate")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column2").Value = data_row3("bill40")
                    ' Rows from bill3 get the sales-return label, so double-click opens them as
                    ' returns.
                    DataGridView1.Rows(mAutoIncrement).Cells("Column3").Value = "فاتورة مرتجع مبيعات"
                    DataGridView1.Rows(mAutoIncrement).Cells("Column4").Value = data_row3("bnumber")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column5").Value = data_row3("scubnum")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column6").Value = data_row3("declaration")
                    DataGridView1.Rows(mAutoIncrement).Cells("Column7").Value = data_row3("bname")
                End While
            End If

            ' The rows were added table by table, so sorting on Column1 is what interleaves the
            ' eight sources in date order.
            DataGridView1.Sort(DataGridView1.Columns("Column1"), System.ComponentModel.ListSortDirection.Ascending)

            ' Striping and numbering run after the sort because both depend on row positions.
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            ' The title text identifies this handler; the other handlers use different titles.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5576")
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers in current display order; it is rerun after
    ''' each sort.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' Widens the header column so multi-digit numbers fit.
            DataGridView1.RowHeadersWidth = 68
            Dim ct As Integer = 1

            For Each dr As DataGridViewRow In dgv.Rows
                ' Skips the new-row placeholder, so 3 data rows plus a placeholder get headers 1,
                ' 2 and 3.
                If dr.IsNewRow = False Then
                    dr.HeaderCell.Value = ct.ToString
                    ct += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates Lavender and White by position: even indices get Lavender and odd indices get
    ''' White. The placeholder row is included in this count.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim i As Integer
            Dim tt As Integer

            For i = 0 To dgv.Rows.Count - 1
                ' Row 0 starts the pattern and tt then flips on every row, so the colors alternate
                ' however many rows there are.
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    tt = 1
                ElseIf tt = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                    tt = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    tt = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' A header click reorders the rows, so the stripes and numbers must be recomputed to follow
    ''' their new positions.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' Captures the clicked row before a double-click reads it, since MouseUp comes before
    ''' MouseDoubleClick.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        If DataGridView1.Rows.Count >= -1 Then
            Try
                ' With no current cell this throws, and the Catch clears mhm so double-click
                ' opens nothing.
                Dim AzColumn As Integer = DataGridView1.CurrentCell.ColumnIndex
                ' The row index comes through ToString and is converted back to Integer on
                ' assignment.
                Dim CurrentRowIndex As Integer = DataGridView1.CurrentRow.Index.ToString
                mhm = DataGridView1.Rows(CurrentRowIndex).Cells("Column3").Value
                mhm1 = DataGridView1.Rows(CurrentRowIndex).Cells("Column4").Value
                ' The cell values are assigned to String fields, so they are converted on
                ' assignment.
                Invoice_Branch = DataGridView1.Rows(CurrentRowIndex).Cells("Column2").Value

                ' Resets the sales-invoice variant on every click, so a double-click on a sales
                ' row opens Form103.
                kindd1 = "0"
            Catch ex As Exception
                mhm = ""
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each branch sets number from mhm1 before creating its form, so the form is created after
    ''' number already holds the clicked document's number.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        Invoice_Branch = Invoice_Branch

        If mhm = "اذن صرف مالي" Then
            number = mhm1
            Dim rs As New Form256
            rs.Show()
        ElseIf mhm = "سند قيد" Then
            number = mhm1
            Dim rs As New Form120
            rs.Show()
        ElseIf mhm = "سند قبض" Then
            number = mhm1
            Dim rs As New Form8
            rs.Show()
        ElseIf mhm = "سند دفع" Then
            number = mhm1
            Dim rs As New Form6
            rs.Show()
        ElseIf mhm = "فاتورة مشتريات" Then
            number = mhm1
            Dim rs As New Form115
            rs.Show()

        ElseIf mhm = "فاتورة مرتجع مشتريات" Then
            number = mhm1
            Dim rs As New Form241
            rs.Show()

        ElseIf mhm = "فاتورة مبيعات" Then
            ' "0" and "" both lead to Form103, and "1", "2" and "3" lead to other forms. Any other
            ' value opens nothing.
            If kindd1 = "0" Or kindd1 = "" Then
                number = mhm1
                Dim rs As New Form103
                rs.Show()
            ElseIf kindd1 = "1" Then
                number = mhm1
                Dim rs As New Form67
                rs.Show()
            ElseIf kindd1 = "2" Then
                number = mhm1
                Dim rs As New Form37
                rs.Show()
            ElseIf kindd1 = "3" Then
                number = mhm1
                Dim rs As New Form130
                rs.Show()
            End If
        ElseIf mhm = "فاتورة مرتجع مبيعات" Then
            ' bill3 rows reach this branch through their sales-return label and open Form176.
            number = mhm1
            Dim rs As New Form176
            rs.Show()
        End If
    End Sub

End Class
