' Searches drarador38 for records dated between the two pickers, optionally narrowed to the name
' in TextBox1, lists them in DataGridView1 and shows their taa55 and taa56 minute totals as hours
' and minutes. TextBox1 is a lookup against taa07 of drarador45: typing in it, leaving it or
' clicking Label10 fills ListBox2, and Enter, a double-click or a single remaining match copies a
' name back into TextBox1. Printing reads what the grid shows, not the query result:
' lap_datagridveiw1 counts the filled rows into cr11, then one caltevik row is inserted per grid
' row and Form76 is opened while lode_rep names the report. The print button therefore relies on
' an earlier search, which also sets the strtdate and enddate written into every inserted row.
Imports System.Data.SqlClient
''' <summary>
''' Maintenance report list: query by date range and optional company, duration totals, and printing
''' through the caltevik table and Report223.rdlc.
''' </summary>
Public Class Form95
    ''' <summary>
    ''' Colour table handed to the ToolStrip renderer on load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim data_adapter5 As SqlDataAdapter


    Dim data_adapter4 As SqlDataAdapter


    Dim data_adapter3 As SqlDataAdapter


    Dim data_adapter2 As SqlDataAdapter

    Dim data_adapter1 As SqlDataAdapter


    Dim data_set5 As New DataSet


    Dim data_set4 As New DataSet


    Dim data_set3 As New DataSet


    Dim data_set2 As New DataSet


    Dim data_set1 As New DataSet


    Dim data_row5 As DataRow

    Dim data_row4 As DataRow

    Dim data_row3 As DataRow

    Dim data_row2 As DataRow

    Dim data_row1 As DataRow


    Dim data_row As DataRow

    Dim strSQL5 As String


    Dim strSQL4 As String


    Dim strSQL3 As String


    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kk field holds Rows.Count - 1 of its latest query, so -1 means no rows, 0 exactly one
    ''' row and a larger value several rows.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' Index of the last filled grid row, set by lap_datagridveiw1; -1 when the first row is
    ''' already empty, which makes the print loop insert nothing.
    ''' </summary>
    Public cr11 As Integer
    ''' <summary>
    ''' Set only by a search, as yyyy/MM/dd text, and reused unchanged by printing, so a print shows
    ''' the range of the last search, not the current picker values.
    ''' </summary>
    Public strtdate As String
    Public enddate As String
    Private Sub Form95_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStripLabel1.Text = comp_name
            DateTimePicker1.Value = Now()
            DateTimePicker1.Value = Now()
            ' Any failure during setup is swallowed silently by the empty Catch.
            Me.DataGridView1.Rows.Clear()
            ' Blank rows give the grid a ruled look before any search; a search that returns
            ' nothing restores the same 250 rows.
            Me.DataGridView1.Rows.Add(250)
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Try
            Me.ListBox2.Items.Clear()
            Dim user_name As String
            user_name = Me.TextBox1.Text.Trim
            ' An empty box hides the list without querying.
            If user_name = "" Then
                Me.ListBox2.Visible = False
                Exit Sub
            End If
            ' Exact match first: exactly one active row (taa24 = '1') means the name is already
            ' complete, so the list stays hidden.
            strSQL1 = "select * from drarador45 where taa07 = @name and taa24 = '1' order by taa07 asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@name", user_name)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                Me.ListBox2.Visible = False
                Exit Sub
            End If
            ' Reached when there are zero or several exact matches; the name is then matched as a
            ' substring anywhere in taa07.
            strSQL1 = "select * from drarador45 where taa07 like '%' + @name + '%' and taa24 = '1' order by taa07 asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@name", user_name)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' No partial match either, so the text is cleared and focus is sent back to the box.
            If kk1 < 0 Then
                Me.TextBox1.Focus()
                Me.TextBox1.SelectAll()
                Me.ListBox2.Visible = False
                Me.TextBox1.Text = ""
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Replaces the partial text with the full name, for example "abc" becomes the only
                ' row containing it; setting Text also fires TextChanged, which runs its queries
                ' again.
                Me.TextBox1.Text = data_row1("taa07")
                Me.ListBox2.Visible = False
            ElseIf kk1 > 0 Then
                ' Several candidates: the list is filled and given focus, which fires
                ' ListBox2_Enter and preselects the first entry.
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    Me.ListBox2.Items.Add(data_row1("taa07"))
                Next
                Me.ListBox2.Visible = True
                Me.ListBox2.BringToFront()
                Me.ListBox2.Select()
                Me.ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4668")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim user_name As String
            user_name = Me.TextBox1.Text.Trim
            Me.ListBox2.Items.Clear()
            ' Runs on every change, so each keystroke costs up to two database round trips;
            ' clearing the items first keeps stale names from showing.
            If user_name = "" Then Exit Sub
            strSQL1 = "select * from drarador45 where taa07 = @name and taa24 = '1'"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@name", user_name)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' A single exact active match ends the search with the list hidden, so picking a name
            ' does not reopen the list.
            If kk1 = 0 Then
                Me.ListBox2.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from drarador45 where taa07 like '%' + @name + '%' and taa24 = '1' order by taa07 asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@name", user_name)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                Me.ListBox2.Visible = False
                Me.TextBox1.Focus()
                ' Focus and a caret at the end let the user keep typing while the list is shown.
                Me.TextBox1.SelectionStart = Me.TextBox1.Text.Length
                Me.TextBox1.SelectionLength = 0

            ElseIf kk1 >= 0 Then
                ' Unlike the Leave handler, even one partial match is only listed, not copied into
                ' the box.
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    Me.ListBox2.Items.Add(data_row1("taa07"))
                Next
                Me.ListBox2.Visible = True
                Me.ListBox2.BringToFront()
                Me.TextBox1.Focus()
                Me.TextBox1.SelectionStart = Me.TextBox1.Text.Length
                Me.TextBox1.SelectionLength = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4667")
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter hands focus to the list; ListBox2_Enter then selects the first item and, with a
        ' single item, copies it straight into TextBox1.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            Me.ListBox2.Select()
            Me.ListBox2.Focus()
        End If
        ' Clearing the text fires TextChanged, which empties the list and stops at the blank-name
        ' check.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            Me.TextBox1.Text = ""
            Me.ListBox2.Visible = False
        End If
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' The list is hidden after the assignment because the assignment fires TextChanged,
            ' which may have made the list visible again.
            Me.TextBox1.Text = Me.ListBox2.SelectedItem
            Me.ListBox2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4669")
        End Try
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Preselecting item 0 lets Enter on the list take the first name without moving the arrow
        ' keys.
        If Me.ListBox2.Items.Count >= 1 Then
            Me.ListBox2.SetSelected(0, True)
            If Me.ListBox2.Items.Count = 1 Then
                Me.ListBox2.SetSelected(0, True)
                Me.ListBox2.Visible = False
                Me.TextBox1.Text = Me.ListBox2.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ' Enter on the list commits the selection through the same path as a double-click.
            Call ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            Me.ListBox2.Visible = False
            Me.TextBox1.Focus()
            Me.TextBox1.SelectAll()
        End If
    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Try
            Me.ListBox2.Items.Clear()
            ' Lists every drarador45 row, without the taa24 = '1' filter used by the typed
            ' lookups.
            strSQL1 = "select * from drarador45 order by taa07 asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    Me.ListBox2.Items.Add(data_row1("taa07"))
                Next
                Me.ListBox2.Visible = True
                Me.ListBox2.BringToFront()
                Me.ListBox2.Select()
                Me.ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2589")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.DataGridView1.Rows.Clear()
            ' The range test compares taa31 with this text, so it follows date order when taa31
            ' holds the same zero-padded yyyy/MM/dd form, because such strings sort
            ' chronologically.
            strtdate = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(Me.DateTimePicker2.Value, "yyyy/MM/dd")
            If Me.TextBox1.Text.Trim = "" Then
                strSQL3 = "select * from drarador38 where taa39='1' and taa31 >= @strtdate and taa31 <= @enddate order by taa31,taa32"
            Else
                strSQL3 = "select * from drarador38 where taa39='1' and taa08 = @name and taa31 >= @strtdate and taa31 <= @enddate order by taa31,taa32"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' @name is always added; the query without a name filter simply does not reference it.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@name", Me.TextBox1.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With results, the grid gets exactly one row per record, so grid row i matches data
            ' row i; with none, the blank layout is restored.
            If kk3 < 0 Then
                Me.DataGridView1.Rows.Add(250)
            Else
                Me.DataGridView1.Rows.Add(kk3 + 1)
            End If
            Dim av, av_worck, sum As Integer
            For i As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                Me.DataGridView1.Rows(i).Cells("Column14").Value = data_row3("taa01")
                Me.DataGridView1.Rows(i).Cells("Column23").Value = data_row3("taa31")
                Me.DataGridView1.Rows(i).Cells("Column24").Value = data_row3("taa32")
                Me.DataGridView1.Rows(i).Cells("Column13").Value = data_row3("taa04")
                Me.DataGridView1.Rows(i).Cells("Column9").Value = data_row3("taa03")
                Me.DataGridView1.Rows(i).Cells("Column10").Value = data_row3("taa05")
                ' taa14, taa15 and taa47 are stored as codes and shown as fixed Arabic labels; a
                ' code outside the listed values leaves the cell empty.
                If data_row3("taa14") = "1" Then
                    Me.DataGridView1.Rows(i).Cells("Column1").Value = "صيانة خارجية"
                ElseIf data_row3("taa14") = "2" Then
                    Me.DataGridView1.Rows(i).Cells("Column1").Value = "صيانة داخلية"
                ElseIf data_row3("taa14") = "3" Then
                    Me.DataGridView1.Rows(i).Cells("Column1").Value = "تحكم عن بعد - انترنيت"
                ElseIf data_row3("taa14") = "4" Then
                    Me.DataGridView1.Rows(i).Cells("Column1").Value = "هاتف"
                End If
                If data_row3("taa15") = "N" Then
                    Me.DataGridView1.Rows(i).Cells("Column2").Value = "زيارة دورية"
                ElseIf data_row3("taa15") = "U" Then
                    Me.DataGridView1.Rows(i).Cells("Column2").Value = "زيارة طارئة"
                ElseIf data_row3("taa15") = "A" Then
                    Me.DataGridView1.Rows(i).Cells("Column2").Value = "زيارة عادية"
                End If
                Me.DataGridView1.Rows(i).Cells("Column3").Value = data_row3("taa16")
                Me.DataGridView1.Rows(i).Cells("Column4").Value = data_row3("taa45")
                Me.DataGridView1.Rows(i).Cells("Column5").Value = data_row3("taa46")
                If data_row3("taa47") = "1" Then
                    Me.DataGridView1.Rows(i).Cells("Column6").Value = "تقرير مغلق"
                ElseIf data_row3("taa47") = "2" Then
                    Me.DataGridView1.Rows(i).Cells("Column6").Value = "تقرير مفتوح صيانة"
                ElseIf data_row3("taa47") = "3" Then
                    Me.DataGridView1.Rows(i).Cells("Column6").Value = "تقرير مفتوح عميل"
                End If
                Me.DataGridView1.Rows(i).Cells("Column7").Value = data_row3("taa48")
                Me.DataGridView1.Rows(i).Cells("Column8").Value = data_row3("taa50")
                Me.DataGridView1.Rows(i).Cells("Column11").Value = data_row3("taa55")
                ' Val turns the stored value into a number, and assigning it to the Integer total
                ' rounds any fraction.
                sum = sum + Val(data_row3("taa55"))
                Me.DataGridView1.Rows(i).Cells("Column12").Value = data_row3("taa56")
                av = av + Val(data_row3("taa56"))
            Next

            Dim num2 As Integer
            Dim ho_ho As String
            Dim d As Integer
            ' moood takes its arguments ByRef and reduces them, so a copy is passed to keep sum
            ' intact.
            num2 = sum
            ' Worked example: sum = 135 gives Fix(135 / 60) = 2 and moood(135, 60) = "15", so
            ' "2:15"; sum = 45 gives "00:45".
            If sum >= 60 Then
                ho_ho = CStr(Fix(sum / 60)) & ":"
                d = 60
                ho_ho = ho_ho & moood(num2, d)
            Else
                ho_ho = "00:"
                d = 60
                ho_ho = ho_ho & moood(num2, d)
            End If
            Me.Label3.Text = ho_ho
            num2 = av
            If av >= 60 Then
                ho_ho = CStr(Fix(av / 60)) & ":"
                d = 60
                ho_ho = ho_ho & moood(num2, d)
            Else
                ho_ho = "00:"
                d = 60
                ho_ho = ho_ho & moood(num2, d)
            End If
            Me.Label8.Text = ho_ho
            ' The grand total has no under-60 branch, so 45 minutes shows as "0:45" rather than
            ' "00:45"; av_worck is altered by moood but is not read again.
            av_worck = sum + av
            ho_ho = CStr(Fix(av_worck / 60)) & ":"
            d = 60
            ho_ho = ho_ho & moood(av_worck, d)
            Me.Label1.Text = ho_ho
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4670")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Computes lf mod ri by repeated subtraction and pads it to two digits, for example 125 and 60
    ''' give 5 and then "05"; both callers pass 60 and read nothing else from it.
    ''' </summary>
    Public Function moood(ByRef lf As Integer, ByRef ri As Integer)
        Do While lf >= ri
            lf = lf - ri
        Loop
        Dim minutes_text As String
        If lf < 10 Then
            minutes_text = 0 & lf
        Else
            minutes_text = lf
        End If
        Return minutes_text
    End Function
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers, skipping the new-row placeholder so the count
    ''' matches the real rows.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Dim irowCount As Integer
            dgv.RowHeadersWidth = 62
            irowCount = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = irowCount.ToString
                    irowCount = irowCount + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Alternates row colours, with even indexes Lavender and odd indexes Ivory; rerun after each
    ''' refill because new rows start without the colours.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim b As Integer
            Dim toggle As Integer
            For b = 0 To dgv.Rows.Count - 1
                If b = 0 Then
                    dgv.Rows(b).DefaultCellStyle.BackColor = Color.Lavender
                    toggle = 1
                Else
                    If toggle = 1 Then
                        dgv.Rows(b).DefaultCellStyle.BackColor = Color.Ivory
                        toggle = 0
                    Else
                        dgv.Rows(b).DefaultCellStyle.BackColor = Color.Lavender
                        toggle = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' Must run first: cr11 decides how many grid rows the insert loop reads.
            lap_datagridveiw1()
            ' Called before any insert, with the same tarkhname value that each inserted row
            ' carries at the hamza40 position.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim leee, tar As String

            ' tar is the fixed caption when bas63 is empty or zero and an empty string otherwise;
            ' it is written into every inserted row.
            If bas63 = "" Then
                tar = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                tar = "برنامج ليبرا للمحاسبة"
            Else
                tar = ""
            End If
            leee = "سجل تقارير الصيانة"
            ' Looks up this user's stored settings row for this report, found by its caption in
            ' hamza1 and the user in hamza15.
            query3 = "select * from hamzatt where hamza1 = @leee and hamza15 = @user_name"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@leee", leee)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' One insert per filled grid row, numbered 1-based through j; when cr11 is -1 the loop
            ' body never runs.
            For i = 0 To cr11
                Dim j As Integer
                j = i + 1
                ' Only when exactly one settings row exists are its hamza1 to hamza50 values
                ' copied, with tarkhname taking the 40th place; zero or several rows fall to the
                ' blank branch.
                If kk3 = 0 Then
                    Me.data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), tar, Me.TextBox1.Text.Trim, strtdate, enddate, Me.DataGridView1.Rows(i).Cells("Column23").Value, Me.DataGridView1.Rows(i).Cells("Column14").Value, Me.DataGridView1.Rows(i).Cells("Column24").Value, Me.DataGridView1.Rows(i).Cells("Column13").Value, Me.DataGridView1.Rows(i).Cells("Column9").Value, Me.DataGridView1.Rows(i).Cells("Column10").Value, Me.DataGridView1.Rows(i).Cells("Column1").Value, Me.DataGridView1.Rows(i).Cells("Column2").Value, Me.DataGridView1.Rows(i).Cells("Column3").Value, Me.DataGridView1.Rows(i).Cells("Column4").Value, Me.DataGridView1.Rows(i).Cells("Column5").Value, Me.DataGridView1.Rows(i).Cells("Column6").Value, Me.DataGridView1.Rows(i).Cells("Column7").Value, Me.DataGridView1.Rows(i).Cells("Column8").Value, j, Me.DataGridView1.Rows(i).Cells("Column11").Value, Me.DataGridView1.Rows(i).Cells("Column12").Value,
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "")
                Else
                    ' Same layout with the settings fields blank: 39 empty strings, tarkhname as
                    ' the 40th, ten more, then the same grid values and padding.
                    Insert_record_caltevik("caltevik",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "",
                        tarkhname,
                        "", "", "", "", "", "", "", "", "", "",
                        tar, Me.TextBox1.Text.Trim, strtdate, enddate, Me.DataGridView1.Rows(i).Cells("Column23").Value, Me.DataGridView1.Rows(i).Cells("Column14").Value, Me.DataGridView1.Rows(i).Cells("Column24").Value, Me.DataGridView1.Rows(i).Cells("Column13").Value, Me.DataGridView1.Rows(i).Cells("Column9").Value, Me.DataGridView1.Rows(i).Cells("Column10").Value, Me.DataGridView1.Rows(i).Cells("Column1").Value, Me.DataGridView1.Rows(i).Cells("Column2").Value, Me.DataGridView1.Rows(i).Cells("Column3").Value, Me.DataGridView1.Rows(i).Cells("Column4").Value, Me.DataGridView1.Rows(i).Cells("Column5").Value, Me.DataGridView1.Rows(i).Cells("Column6").Value, Me.DataGridView1.Rows(i).Cells("Column7").Value, Me.DataGridView1.Rows(i).Cells("Column8").Value, j, Me.DataGridView1.Rows(i).Cells("Column11").Value, Me.DataGridView1.Rows(i).Cells("Column12").Value,
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' lode_rep is set only while Form76 is created and shown, then emptied, so Form76 must
            ' read it before Show returns.
            lode_rep = "Report223.rdlc"
            Dim cr As New Form76
            cr.Text = "معاينة سجل تقارير الصيانة للعملاء"
            cr.Show()
            lode_rep = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4671")
        End Try
    End Sub
    ''' <summary>
    ''' Counts consecutive rows from the top whose first cell holds text, stopping at the first
    ''' empty one.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            cr11 = -1
            Dim g As Integer = 0
            Do
                ' A cell holding Nothing compares equal to "" in Visual Basic, so an unfilled cell
                ' ends the count; when every row is filled, indexing past the last row throws, the
                ' empty Catch swallows it and cr11 stays at the last index.
                Dim return_space As String = Me.DataGridView1.Rows(g).Cells(0).Value
                If return_space = "" Then
                    Exit Do
                Else
                    cr11 = cr11 + 1
                    g = g + 1
                End If
            Loop While g <= 1000000000
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Closes only this form; rows already written to caltevik stay in place.
        Me.Close()
    End Sub

End Class
