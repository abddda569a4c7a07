' Searches the drarador37 table in two ways and lists the matches in DataGridView1. Typing two or
' more characters in TextBox1 runs a LIKE search over eleven text columns. ToolStripButton1 picks
' one of a fixed set of equality queries from the country combo box and up to three other combo
' boxes, optionally adds a range on taa29, and always requires taa30 = '1'. Load fills the combo
' boxes with distinct column values by sorting and comparing each row with the one before, and
' choosing a country refills the city list. Both searches rebuild the grid and then call
' coloring_rows_DataGridView and AutoNumberDataGridRows, which the Sorted handler also calls; a
' click stores the row's card number in mhm and a double-click passes it on and opens Form11.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
''' <summary>
''' Customer-card search over drarador37. It filters by country with up to three other fields and an
''' optional date range, or by free text. Results fill a numbered, striped grid.
''' </summary>
Public Class Form190

    ''' <summary>
    ''' Adapters, data sets and rows are shared by all handlers and overwritten on each query.
    ''' strSQL2 and data_set2 are used both by load and by the country handler.
    ''' </summary>
    Dim data_adapter7 As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Each adapter is created anew per query with its SQL text and the connection given by CSUD.
    ''' Fill opens and closes a connection on its own when none is open, so none of these fields
    ''' holds a connection between calls.
    ''' </summary>
    Dim data_adapter6 As SqlClient.SqlDataAdapter
    Dim data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter1 As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Each handler assigns a New DataSet before Fill. Filling a DataSet that already holds a table
    ''' would add the new rows to that same table, and Tables(0) would then mix old and new results.
    ''' </summary>
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    ''' <summary>
    ''' Row fields keep the last row read by a loop. Nothing reads them after the loop ends, so
    ''' their value between handlers carries no meaning.
    ''' </summary>
    Dim data_row As DataRow
    Dim data_row7 As DataRow
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    ''' <summary>
    ''' Query fields keep the SQL text of the latest query of their kind. The filter search
    ''' overwrites strSQL1 in every branch it takes, and the text search sets it again on every
    ''' keystroke.
    ''' </summary>
    Dim strSQL7 As String
    Dim strSQL6 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kk field holds a row count minus one, which is the last valid row index. An empty
    ''' result gives -1, so For loops from 0 to kk skip and the checks "kk &gt;= 0" are false.
    ''' </summary>
    Dim kk7 As Integer
    Dim kk6 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer

    ''' <summary>
    ''' Handed to ToolStripProfessionalRenderer in load, so MenuColoring must be usable as that
    ''' renderer's color table. The toolbar then takes its paint colors from it.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim rer As Integer
    ''' <summary>
    ''' Card number (Column4) of the row last clicked in the grid; set on MouseUp and read on
    ''' double-click.
    ''' </summary>
    Dim mhm As String


    ''' <summary>
    ''' Fills the filter lists with the distinct values found in drarador37 and prepares the empty
    ''' grid. Any failure stops filling at that point and shows the message.
    ''' </summary>
    Private Sub Form190_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The renderer is set before anything else inside the Try. The toolbar therefore gets
            ' its colors even when a later query fails and the catch ends the load.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ' The label shows whatever comp_name holds when the form loads. A later change to
            ' comp_name does not update the label.
            ToolStripLabel1.Text = comp_name
            '---------------------------------------------------------------
            DateTimePicker1.Value = ffdate
            ' A DateTimePicker throws when given a value outside its MinDate to MaxDate range.
            ' Such a throw jumps to the catch and leaves the grid and every combo box unfilled.
            DateTimePicker2.Value = new_date
            '---------------------------------------------------------------
            DataGridView1.Rows.Add(100)
            ' Striping runs before numbering, and both run after the 100 blank rows are added so
            ' that every row gets a color and a number. If the grid keeps a new-entry row, the
            ' coloring loop paints it too but the numbering skips it, so the rows read 1 to 100.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            ' bvb holds the value of the current row and bvb1 the last value added to the list.
            ' The same pair is reused for all four lists, and each list's first row sets both
            ' before any comparison is made.
            Dim bvb As String = ""
            Dim bvb1 As String = ""

            ComboBox2.Items.Clear()
            ' The ORDER BY places equal values next to each other. Comparing each row with the
            ' previous one then keeps exactly one entry per value. Without the sort, repeated
            ' values would be listed again.
            strSQL2 = "select * from drarador37 order by taa10"
            ' The query text is a fixed string with no user input in it, so it needs no
            ' parameters. It reads every column although only taa10 is used here.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' With no rows the count is -1, the loop does not run and the list stays empty.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Worked example: sorted values A, A, B, B, C add A at j = 0, skip the second A, add
            ' B, skip the second B and add C. That leaves three entries.
            For j = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(j)
                If j = 0 Then
                    ' Assigning a DBNull field to a String throws. The catch then shows the
                    ' message, and the combo boxes after this point stay unfilled.
                    bvb = data_row2("taa10")
                    ' ComboBox2 gets no blank entry, so after load the country cannot be set back
                    ' to empty from the list.
                    ComboBox2.Items.Add(bvb)
                    bvb1 = bvb
                    ' Setting Text on a DropDownList selects the matching item. That raises
                    ' SelectedIndexChanged, which fills and enables the city list for this first
                    ' country.
                    ComboBox2.Text = bvb
                Else
                    ' Any later row whose taa10 is DBNull throws at this assignment as well. The
                    ' list is then left with only the values added before that row.
                    bvb = data_row2("taa10")
                    ' This comparison follows the VB Option Compare setting. With the default
                    ' binary compare, values that differ only in letter case count as different
                    ' and are both listed.
                    If bvb <> bvb1 Then
                        ComboBox2.Items.Add(bvb)
                        bvb1 = bvb
                    End If
                End If
            Next

            ComboBox18.Items.Clear()
            ' Only employees whose agent column equals 1 are read. There is no ORDER BY, so the
            ' names appear in whatever order the server returns them.
            strSQL4 = "select * from employee where agent = 1 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For j = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(j)
                If j = 0 Then
                    ' The blank first entry lets the user clear the responsible-person filter. It
                    ' is added only when at least one employee row exists. Names are not
                    ' deduplicated.
                    ComboBox18.Items.Add("")
                End If
                ' Each name is added as the raw field value rather than through a String variable.
                ' A DBNull name therefore does not raise the String-assignment exception that the
                ' other lists can hit.
                ComboBox18.Items.Add(data_row4("ename"))
            Next

            ComboBox19.Items.Clear()
            ' Same sort-then-compare pattern as the country list, keyed on taa23. Rows with the
            ' same distributor come out adjacent, so only the first of each run is added.
            strSQL2 = "select * from drarador37 order by taa23"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For j = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(j)
                If j = 0 Then
                    ' A DBNull distributor in the first sorted row throws here, before the blank
                    ' entry is added. ComboBox19 and the lists after it then stay empty.
                    bvb = data_row2("taa23")
                    ' A blank first entry, as for ComboBox18, so the distributor filter can be
                    ' cleared.
                    ComboBox19.Items.Add("")
                    ' The first real value goes in right after the blank entry. For values X, X, Y
                    ' the list becomes blank, X, Y.
                    ComboBox19.Items.Add(bvb)
                    bvb1 = bvb
                Else
                    bvb = data_row2("taa23")
                    If bvb <> bvb1 Then
                        ComboBox19.Items.Add(bvb)
                        bvb1 = bvb
                    End If
                End If
            Next

            ComboBox1.Items.Clear()
            ' The field list follows the same pattern on taa05. Its blank entry is added before
            ' the first value is read, so a DBNull in the first row still leaves the blank entry
            ' in the list.
            strSQL2 = "select * from drarador37 order by taa05"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For j = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(j)
                If j = 0 Then
                    ComboBox1.Items.Add("")
                    bvb = data_row2("taa05")
                    ComboBox1.Items.Add(bvb)
                    bvb1 = bvb
                Else
                    bvb = data_row2("taa05")
                    If bvb <> bvb1 Then
                        ComboBox1.Items.Add(bvb)
                        bvb1 = bvb
                    End If
                End If
            Next

            ' The j = 0 branch below sets both variables again before any comparison. The
            ' program-name list therefore does not depend on what the earlier lists left in them.
            bvb = ""
            bvb1 = ""
            ' Like ComboBox2, ComboBox6 gets no blank entry. Once a program name is chosen from
            ' the list, the list offers no way back to an empty program filter.
            ComboBox6.Items.Clear()
            strSQL2 = "select * from drarador37 order by taa26"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For j = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(j)
                If j = 0 Then
                    bvb = data_row2("taa26")
                    ComboBox6.Items.Add(bvb)
                    bvb1 = bvb
                Else
                    bvb = data_row2("taa26")
                    ' Equal values fall into the empty Then branch and are skipped. Only a change
                    ' from the previous value reaches the Else and adds an entry.
                    If bvb = bvb1 Then
                    Else
                        ComboBox6.Items.Add(bvb)
                        bvb1 = bvb
                    End If
                End If
            Next


        Catch ex As Exception
            ' Each catch in this form shows a different code in its title. The code identifies
            ' which handler raised the message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4413")
        End Try
    End Sub

    '----------------------------------------------------------------------------
    Public Sub AutoNumberDataGridRows(ByVal dgv As System.Windows.Forms.DataGridView)
        ' Writes 1-based numbers into the row headers, skipping the placeholder row for new
        ' entries. Numbers belong to the row objects, so they must be rewritten after every fill
        ' or sort.
        Try

            'لتوسيع رأس الأعمدة ليسع الرقم
            DataGridView1.RowHeadersWidth = 68
            'ترقيم الأسطر
            Dim i As Integer = 1
            ' The header width is set on DataGridView1 itself, whichever grid is passed in. Only
            ' the numbering loop works on dgv.
            Dim mySetting As DataGridViewRow
            For Each mySetting In dgv.Rows
                If Not mySetting.IsNewRow Then
                    ' The count goes up only for rows that are not the new-entry row. For three
                    ' filled rows and a trailing new-entry row the headers read "1", "2", "3", and
                    ' the last row gets nothing.
                    mySetting.HeaderCell.Value = i.ToString
                    i += 1
                End If
            Next

        Catch ex As Exception

            ' A failure here shows a message but leaves the rows numbered so far as they are. The
            ' caller carries on after this method returns.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2137")

        End Try

    End Sub
    '-----------------------------------------------------
    Public Sub coloring_rows_DataGridView(ByVal dgv As System.Windows.Forms.DataGridView)
        ' Alternates Lavender and White starting with Lavender on row 0. For rows 0, 1, 2, 3 this
        ' gives Lavender, White, Lavender, White. v holds the color to switch away from.
        Dim v As Integer
        ' An empty grid makes the upper bound -1, so the loop does not run and nothing is colored.
        Try
            '-----------------------------------------------------------------------
            For jo = 0 To dgv.Rows.Count - 1
                ' Row 0 always starts Lavender, whatever colors the rows had before. A repeat call
                ' therefore gives the same pattern.
                If jo = 0 Then
                    dgv.Rows(jo).DefaultCellStyle.BackColor = Color.Lavender
                    v = 1
                Else
                    ' v = 1 means the previous row was Lavender, so this row becomes White. v = 0
                    ' means the previous row was White, so this row becomes Lavender.
                    If v = 1 Then
                        dgv.Rows(jo).DefaultCellStyle.BackColor = Color.White
                        v = 0
                    Else
                        dgv.Rows(jo).DefaultCellStyle.BackColor = Color.Lavender
                        v = 1
                    End If
                End If
            Next
            '-----------------------------------------------------------------------
        Catch ex As Exception
            ' A failure partway through leaves the rows after that point with the colors they had
            ' before the call.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2135")
        End Try
    End Sub
    '-----------------------------------------------------
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            ' The wait cursor shows while the query runs on the UI thread. The form does not
            ' respond to input until Fill returns.
            Me.Cursor = Cursors.WaitCursor

            ' Runs on every keystroke. The grid is cleared first, so fewer than two characters
            ' leaves it empty rather than showing the previous results.
            DataGridView1.Rows.Clear()
            ' Trimming happens before both the length check and the pattern. For example, " a "
            ' becomes "a", which is one character, so no query runs.
            Dim nm As String = TextBox1.Text.Trim
            ' Leaving here still runs the Finally block, which restores the cursor.
            If nm.Length < 2 Then Exit Sub
            '-----------------------------------------------
            strSQL1 = "select * from drarador37 where taa04 like @nm or taa06 like @nm or taa07 like @nm or taa08 like @nm or taa09 like @nm or taa14 like @nm or taa15 like @nm or taa16 like @nm or taa17 like @nm or taa21 like @nm or taa24 like @nm order by taa29 DESC,taa01 DESC"
            ' A fresh adapter and parameter list are built for every keystroke of two or more
            ' characters. No command is reused between keystrokes.
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            ' Only the wrapping % signs are added. Any %, _ or [ the user types still acts as a
            ' LIKE wildcard.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@nm", "%" & nm & "%")
            data_set1 = New DataSet
            ' Fill blocks until the server answers. Fast typing therefore runs one full query per
            ' character, one after another.
            data_adapter1.Fill(data_set1)
            ' With no match the grid stays empty, unlike the filter search, which adds blank rows.
            ' Label8 is not touched here and keeps the count of the last filter search.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                ' The grid was just cleared, so row i here lines up with data row i.
                DataGridView1.Rows.Add(kk1 + 1)
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' Column4 carries taa01, the value that MouseUp stores in mhm and double-click
                    ' passes on. A row with a DBNull here can still be shown, but it makes the
                    ' MouseUp read fail.
                    DataGridView1.Rows(i).Cells("Column4").Value = data_row1("taa01")
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row1("taa04")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row1("taa05")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row1("taa06")
                    ' Column2 and Column12 receive the same taa06 value. Column12 is one of the
                    ' two columns that only the text search makes visible.
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row1("taa06")
                    ' Column19 is not filled by this search. After a text search it stays empty
                    ' for every row.
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row1("taa19")
                    DataGridView1.Rows(i).Cells("Column14").Value = data_row1("taa09")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row1("taa07")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row1("taa10")
                    DataGridView1.Rows(i).Cells("Column7").Value = data_row1("taa11")
                    DataGridView1.Rows(i).Cells("Column8").Value = data_row1("taa12")
                    DataGridView1.Rows(i).Cells("Column9").Value = data_row1("taa15")
                    DataGridView1.Rows(i).Cells("Column10").Value = data_row1("taa16")
                    DataGridView1.Rows(i).Cells("Column11").Value = data_row1("taa17")
                    DataGridView1.Rows(i).Cells("Column15").Value = data_row1("taa21")
                    DataGridView1.Rows(i).Cells("Column16").Value = data_row1("taa22")
                    DataGridView1.Rows(i).Cells("Column17").Value = data_row1("taa23")
                    DataGridView1.Rows(i).Cells("Column18").Value = data_row1("taa24")
                Next
            End If
            ' Column12 and Column13 are shown only for text search; the filter search hides them
            ' again.
            Column12.Visible = True
            Column13.Visible = True
            ' The rows just added have no back color of their own, because Rows.Clear removed the
            ' old rows with their styles. Striping and numbering must therefore run again after
            ' every fill.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            ' The grid keeps whatever rows were filled before the exception.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4395")
        Finally
            ' Finally also runs after the early Exit Sub, so the cursor never stays as the wait
            ' cursor.
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    '-----------------------------------------
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Clearing first means each branch starts from an empty grid. Row i added below is
            ' then data row i, and no row from an earlier search remains.
            DataGridView1.Rows.Clear()
            ' sel2, sel3 and sel4 stay Nothing unless the chosen branch sets them. taa10 is set by
            ' every branch except the Else, which jumps past every use of it.
            Dim taa10, sel2, sel3, sel4 As String

            ' The pattern is year first, so two strings of this form compare as text in calendar
            ' order. The '/' is the current culture's date separator, so the exact text sent
            ' depends on the machine's regional settings.
            Dim new_date1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Both strings are built even when CheckBox1 is unchecked, because @d1 and @d2 are
            ' always added as parameters.
            Dim new_date2 As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")


            ' Only the country plus the exact sets of other filters listed in these branches are
            ' searched. Each combo box must match its branch exactly, filled or empty. Combo box
            ' to column: ComboBox5 city taa11, ComboBox1 field taa05, ComboBox18 responsible
            ' taa22, ComboBox19 distributor taa23, ComboBox4 has-program taa25, ComboBox3 need
            ' taa28, ComboBox6 program name taa26. Any other set, including an empty country,
            ' falls to the Else.
            If ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' Country only. ComboBox2 is the one filter that every branch requires, so a blank
                ' country always falls to the Else.
                taa10 = ComboBox2.Text
                ' With the box unchecked both pickers are ignored by the query, and records of any
                ' taa29 value are returned.
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    ' Both ends are inclusive and the time of day is dropped by the format. If
                    ' both pickers show the same day, only that day is matched, when taa29 holds
                    ' text in the same form.
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' Country and city. The city list holds only cities found for the chosen country,
                ' so a city typed or left over from another country may match nothing.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' Country and field on taa05, with the field value in sel2 as @p2.
                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' Country and responsible person. ComboBox18 is filled from employee.ename, so the
                ' match on taa22 holds only where taa22 stores that same name text.
                taa10 = ComboBox2.Text
                sel2 = ComboBox18.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' Country and distributor on taa23, with the distributor value in sel2 as @p2.
                taa10 = ComboBox2.Text
                sel2 = ComboBox19.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa23 = @p2 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa23 = @p2 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                ' Country and has-program on taa25. ComboBox4 is not filled in this form, so its
                ' items come from elsewhere.
                taa10 = ComboBox2.Text
                sel2 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa25 = @p2 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa25 = @p2 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' Country and need on taa28. ComboBox3 is not filled in this form either.
                taa10 = ComboBox2.Text
                sel2 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa28 = @p2 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa28 = @p2 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                ' Country and program name on taa26. The program-name list offers no blank entry,
                ' so this filter stays set once a value is picked from it.
                taa10 = ComboBox2.Text
                sel2 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa26 = @p2 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa26 = @p2 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' The two-filter branches start here. Every pair of the seven other filters has a
                ' branch, and the first combo box named in the query goes in sel2 and the second
                ' in sel3.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox1.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' City and responsible person: sel2 binds to taa11 and sel3 to taa22, in the same
                ' order as they appear in the query.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox18.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' City and distributor, bound as taa11 = @p2 and taa23 = @p3.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox19.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa23 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa23 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                ' City and has-program, bound as taa11 = @p2 and taa25 = @p3.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa25 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa25 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa25 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa25 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' City and need. Like every branch, the date range is added only when CheckBox1 is
                ' checked.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa28 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa28 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa26 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa26 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' Field and responsible person. The field value goes in sel2 because taa05 is the
                ' first column after the country in this query.
                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox18.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox19.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa23 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa23 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                ' Field and has-program, bound as taa05 = @p2 and taa25 = @p3.
                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa25 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa25 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa28 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa28 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa26 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa26 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' Responsible person and distributor. Neither the city nor the field is used, and
                ' both must be empty for this branch to match.
                taa10 = ComboBox2.Text
                sel2 = ComboBox18.Text
                sel3 = ComboBox19.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa23 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa23 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox18.Text
                sel3 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa25 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa25 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox18.Text
                sel3 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa28 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa28 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox18.Text
                sel3 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa26 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa22 = @p2 and taa26 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                ' Distributor and has-program, bound as taa23 = @p2 and taa25 = @p3.
                taa10 = ComboBox2.Text
                sel2 = ComboBox19.Text
                sel3 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa23 = @p2 and taa25 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa23 = @p2 and taa25 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox19.Text
                sel3 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa23 = @p2 and taa28 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa23 = @p2 and taa28 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox19.Text
                sel3 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa23 = @p2 and taa26 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa23 = @p2 and taa26 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                ' ComboBox4 goes in sel2 and ComboBox3 in sel3 because the query compares taa25
                ' with @p2 and taa28 with @p3. Each selN must hold the value for the column
                ' compared with @pN, or the search silently matches nothing.
                taa10 = ComboBox2.Text
                sel2 = ComboBox4.Text
                sel3 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa25 = @p2 and taa28 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa25 = @p2 and taa28 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox4.Text
                sel3 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa25 = @p2 and taa26 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa25 = @p2 and taa26 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                ' Here sel2 is the need value and sel3 the program name, matching taa28 = @p2 and
                ' taa26 = @p3 in this query.
                taa10 = ComboBox2.Text
                sel2 = ComboBox3.Text
                sel3 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa28 = @p2 and taa26 = @p3 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa28 = @p2 and taa26 = @p3 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text <> "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' The three-filter branches start here. Each of them includes the city or the
                ' field, so a set such as responsible, distributor and need, together with the
                ' country, has no branch and goes to the Else.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox1.Text
                sel4 = ComboBox18.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa22 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa22 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox1.Text
                sel4 = ComboBox19.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa23 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa23 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                ' City, field and has-program, bound as @p2, @p3 and @p4 in that order.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox1.Text
                sel4 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa25 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa25 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox1.Text
                sel4 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa28 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa05 = @p3 and taa28 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' City, responsible person and distributor, with ComboBox1 required to be empty.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox18.Text
                sel4 = ComboBox19.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa23 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa23 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox18.Text
                sel4 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa25 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa25 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox18.Text
                sel4 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa28 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa28 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox18.Text
                sel4 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa26 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa22 = @p3 and taa26 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox19.Text
                sel4 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa23 = @p3 and taa25 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa23 = @p3 and taa25 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox19.Text
                sel4 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa23 = @p3 and taa28 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa23 = @p3 and taa28 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox19.Text
                sel4 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa23 = @p3 and taa26 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa23 = @p3 and taa26 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                ' City, has-program and need. sel3 takes ComboBox4 and sel4 takes ComboBox3,
                ' following taa25 = @p3 and taa28 = @p4.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox4.Text
                sel4 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa25 = @p3 and taa28 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa25 = @p3 and taa28 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text <> "" And ComboBox1.Text = "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                ' City, need and program name. sel3 takes the need value for taa28 and sel4 the
                ' program name for taa26.
                taa10 = ComboBox2.Text
                sel2 = ComboBox5.Text
                sel3 = ComboBox3.Text
                sel4 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa28 = @p3 and taa26 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa11 = @p2 and taa28 = @p3 and taa26 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text <> "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                ' From here on the field replaces the city as the first extra filter, and
                ' ComboBox5 must be empty.
                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox18.Text
                sel4 = ComboBox19.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa23 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa23 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox18.Text
                sel4 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa25 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa25 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox18.Text
                sel4 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa28 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa28 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text <> "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox18.Text
                sel4 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa26 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa22 = @p3 and taa26 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox19.Text
                sel4 = ComboBox4.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa23 = @p3 and taa25 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa23 = @p3 and taa25 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text = "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox19.Text
                sel4 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa23 = @p3 and taa28 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa23 = @p3 and taa28 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text <> "" And ComboBox3.Text = "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox19.Text
                sel4 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa23 = @p3 and taa26 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa23 = @p3 and taa26 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text <> "" And ComboBox6.Text = "" Then

                ' Field, has-program and need. ComboBox4 comes before ComboBox3 because taa25 =
                ' @p3 precedes taa28 = @p4.
                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox4.Text
                sel4 = ComboBox3.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa25 = @p3 and taa28 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa25 = @p3 and taa28 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text = "" And ComboBox4.Text <> "" And ComboBox6.Text <> "" Then

                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox4.Text
                sel4 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa25 = @p3 and taa26 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa25 = @p3 and taa26 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If

            ElseIf ComboBox2.Text <> "" And ComboBox5.Text = "" And ComboBox1.Text <> "" And ComboBox18.Text = "" And ComboBox19.Text = "" And ComboBox3.Text <> "" And ComboBox4.Text = "" And ComboBox6.Text <> "" Then

                ' Field, need and program name, bound as taa28 = @p3 and taa26 = @p4.
                taa10 = ComboBox2.Text
                sel2 = ComboBox1.Text
                sel3 = ComboBox3.Text
                sel4 = ComboBox6.Text
                If CheckBox1.Checked = False Then
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa28 = @p3 and taa26 = @p4 and taa30='1' order by taa29 DESC,taa01 DESC"
                Else
                    strSQL1 = "select * from drarador37 where taa10 = @p1 and taa05 = @p2 and taa28 = @p3 and taa26 = @p4 and taa29 >= @d1 and taa29 <= @d2 and taa30='1' order by taa29 DESC,taa01 DESC"
                End If
            Else

                ' A count of -1 makes Label8 show 0. The jump skips the query and goes straight to
                ' the shared finishing steps.
                kk1 = -1
                ' Five blank rows are added for an unsupported filter set, against the hundred
                ' added when a supported query finds nothing. The grid's size hints at which of
                ' the two happened.
                DataGridView1.Rows.Add(5)
                GoTo hhhh
            End If

            ' Every parameter is added on every search, even those the chosen query does not use;
            ' extra parameters are accepted and ignored. Empty filters become "" instead of
            ' Nothing, because a parameter whose value is Nothing is not sent and SQL Server then
            ' rejects the command for a missing parameter.
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            ' Every branch that reaches here requires a non-empty ComboBox2.Text, so @p1 always
            ' carries a real country value.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", taa10)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p2", If(sel2, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p3", If(sel3, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p4", If(sel4, ""))
            ' AddWithValue with a String sends the dates as nvarchar text. How SQL Server then
            ' compares that text with taa29 depends on the column's type.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d1", new_date1)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d2", new_date2)
            data_set1 = New DataSet
            ' Only this one Fill runs per click. Its result replaces data_set1 from any earlier
            ' text or filter search.
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                ' The grid was cleared at the start, so these rows are indexed 0 to kk1 to match
                ' the data rows.
                DataGridView1.Rows.Add(kk1 + 1)
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' Same column mapping as the text search, so a row's cells mean the same in
                    ' both modes. The only difference is Column19, added below.
                    DataGridView1.Rows(i).Cells("Column4").Value = data_row1("taa01")
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row1("taa04")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row1("taa05")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row1("taa06")
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row1("taa06")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row1("taa19")
                    DataGridView1.Rows(i).Cells("Column14").Value = data_row1("taa09")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row1("taa07")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row1("taa10")
                    DataGridView1.Rows(i).Cells("Column7").Value = data_row1("taa11")
                    DataGridView1.Rows(i).Cells("Column8").Value = data_row1("taa12")
                    DataGridView1.Rows(i).Cells("Column9").Value = data_row1("taa15")
                    DataGridView1.Rows(i).Cells("Column10").Value = data_row1("taa16")
                    DataGridView1.Rows(i).Cells("Column11").Value = data_row1("taa17")
                    DataGridView1.Rows(i).Cells("Column15").Value = data_row1("taa21")
                    DataGridView1.Rows(i).Cells("Column16").Value = data_row1("taa22")
                    DataGridView1.Rows(i).Cells("Column17").Value = data_row1("taa23")
                    DataGridView1.Rows(i).Cells("Column18").Value = data_row1("taa24")
                    ' Only this search fills Column19 from taa29.
                    DataGridView1.Rows(i).Cells("Column19").Value = data_row1("taa29")
                Next
            Else
                ' No match leaves 100 blank rows, so the grid looks as it did on load rather than
                ' empty.
                DataGridView1.Rows.Add(100)
            End If

' Both the normal path and the Else jump arrive here, so the column hiding, the count, the
' striping and the numbering run after every click.
hhhh:
999999:
            ' These columns are hidden even after the Else jump. The grid then looks the same for
            ' an unsupported filter set as for a real search.
            Column12.Visible = False
            Column13.Visible = False
            ' Count of rows found, for example 3 rows gives kk1 = 2 and shows "3".
            Label8.Text = kk1 + 1
            ' Striping and numbering run over the blank placeholder rows too. A no-match result
            ' still shows 100 numbered, striped rows.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ' The Finally block also resets the cursor, so an exception raised before this line
            ' still restores it.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' On failure Label8 keeps its previous count, because the update comes after the
            ' query.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4682")
        Finally
            ' This reset runs on every exit path, including after the catch has shown its message.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    '----------------------------------------------------
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        ' Sorting moves rows together with their header numbers and back colors. Both are redone
        ' here so they follow screen position again.
        coloring_rows_DataGridView(DataGridView1)
        ' Both helpers work from screen order, so after any column-header sort the numbers run 1,
        ' 2, 3 from the top and the stripes alternate again.
        AutoNumberDataGridRows(DataGridView1)

    End Sub
    '-----------------------------------------------------------
    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick

        ' Hands over the card number stored by the last MouseUp. If no row has been clicked yet,
        ' mhm is still Nothing.
        number = mhm
        ' A new Form11 is created on each double-click and shown without blocking. Several such
        ' windows can be open at once while this form stays usable.
        Dim MyForm = New Form11
        ' number is assigned before the form is created, so any read of it while Form11 is
        ' constructed or loaded sees this card.
        MyForm.Show()
    End Sub
    '-----------------------------------------
    Private Sub DataGridView1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp

        ' Stores the card number of the clicked row for the double-click handler. During a
        ' double-click, MouseDoubleClick is raised before the second MouseUp, so the first click's
        ' MouseUp has already stored this row.
        If DataGridView1.Rows.Count >= -1 Then
            Try
                ' Reading CurrentCell throws when the grid has no current cell, for example after
                ' a search that returned nothing. The catch then clears mhm.
                Dim nuk As Integer = DataGridView1.CurrentCell.ColumnIndex
                ' The row is the grid's current row, not one hit-tested from the mouse position.
                ' Releasing over a header or empty space takes whatever row is current at that
                ' moment.
                Dim nuk1 As Integer = DataGridView1.CurrentRow.Index.ToString()
                ' If this read throws, for example when the cell holds DBNull, the exception is
                ' swallowed and mhm is cleared so no earlier card is kept.
                mhm = DataGridView1.Rows(nuk1).Cells("Column4").Value
            Catch Ex As Exception
                ' Clearing mhm here means a double-click after a failed read passes Nothing on
                ' rather than a card from an earlier click.
                mhm = Nothing
            End Try
        End If

    End Sub
    '-----------------------------------------
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Closing the form ends this search window. The grid, the filter choices and the stored
        ' card number go with it.
        Me.Close()
    End Sub
    '-----------------------------------------
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

        ' The catch covers only this refill, so a failure leaves the city list cleared or partly
        ' filled. The country selection stays as it is.
        Try
            ' jj11 and jj12 play the same roles as bvb and bvb1 in load: the current city and the
            ' last city added.
            Dim jj11 As String
            Dim jj12 As String
            ' The list is cleared before the blank-country check, so the city list is empty in
            ' both paths.
            ComboBox5.Items.Clear()
            ' With no country, the city filter is emptied and disabled, so the button only takes
            ' branches with ComboBox5 empty.
            If ComboBox2.Text.Trim = "" Then
                ComboBox5.Text = ""
                ' A disabled city box keeps ComboBox5.Text at "" while the country is blank, since
                ' the user cannot type into it.
                ComboBox5.Enabled = False
                Exit Sub
            Else
                ' The city box is enabled again as soon as a country is present, even before the
                ' query below runs.
                ComboBox5.Enabled = True
            End If
            ' Same sorted de-duplication as in load, limited to cities of the chosen country. An
            ' empty result leaves the city list empty but enabled.
            strSQL2 = "select * from drarador37 where taa10= @p1 order by taa11"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' The country goes in as a parameter, so any text in ComboBox2 reaches the server only
            ' as a value and never as SQL.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@p1", ComboBox2.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For j = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(j)
                If j = 0 Then
                    ' The city text is cleared only when at least one row came back. Before that,
                    ' ComboBox5.Items.Clear above has already emptied the list.
                    ComboBox5.Text = ""
                    ' A DBNull city in the first sorted row throws here. The catch shows the
                    ' message and the city list stays empty.
                    jj11 = data_row2("taa11")
                    ComboBox5.Items.Add(jj11)
                    jj12 = jj11
                Else
                    jj11 = data_row2("taa11")
                    ' Sorted cities Amman, Amman, Irbid give two entries. Each later row is
                    ' compared only with the last city added.
                    If jj11 <> jj12 Then
                        ComboBox5.Items.Add(jj11)
                        jj12 = jj11
                    End If

                End If


            Next

        Catch ex As Exception
            ' The message appears once per failed refill. Load sets ComboBox2.Text while filling
            ' the country list, so a failure there also surfaces during load.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4681")
        End Try
    End Sub
    '-----------------------------------------------------
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only the start of the range is reset to ffdate, and the end date stays where it was.
        DateTimePicker1.Value = ffdate
    End Sub
    '-----------------------------------------------------
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Moves the start back one day and sets the end to the same day, giving a one-day range.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        ' For a start on day 10, the start becomes day 9 and the end is copied from it, so d1 and
        ' d2 both format to day 9.
        DateTimePicker2.Value = DateTimePicker1.Value

    End Sub
    '-----------------------------------------------------
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Moves the start forward one day and sets the end to the same day, giving a one-day
        ' range.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        ' For a start on day 10, both pickers end on day 11, so a checked date filter then matches
        ' that one day only.
        DateTimePicker2.Value = DateTimePicker1.Value

    End Sub
    '-----------------------------------------------------
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Sets the end of the range to the current moment. Only its date part reaches the query.
        DateTimePicker2.Value = Now
    End Sub
    '--------------------------------------------------------------
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
