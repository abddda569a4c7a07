' Finds a customer account by its acom code, then builds a dated statement of that account's
' drarador003 movements in DataGridView1 and hands the filled rows to a report. The TextBox4
' handlers, Label40 and ListBox3 form a lookup loop: typing or leaving the box queries treetable,
' a single match completes the box, several matches open the list, and picking from the list
' writes back into the box. ToolStripButton1 has to run before ToolStripButton2, because printing
' reads the grid cells and total labels that the statement step fills. Printing also relies on the
' blank padding rows to find where the data ends. Class fields such as kk2, cr11, sdt1 and edt2
' carry counts and dates between these handlers.
Imports JbsaPrintDataGridView
Imports System.Data.SqlClient
''' <summary>
''' This is the customer statement screen. It looks up an account in treetable, lists drarador003
''' movements with a running balance and totals, and copies the grid into caltevik for the report
''' preview.
''' </summary>
Public Class Form91
    ''' <summary>
    ''' Colour table handed to the ToolStrip renderer when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring()
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter100 As SqlDataAdapter
    Dim data_set2 As New DataSet
    Dim data_set100 As New DataSet
    Dim data_row2 As DataRow
    ''' <summary>
    ''' kk2 and kk1 hold a row count minus one, so -1 means no rows and 0 means exactly one row; the
    ''' handlers branch on those two values.
    ''' </summary>
    Dim kk2, i As Integer
    Dim kk1 As Integer
    Dim strSQL2 As String
    ''' <summary>
    ''' sdt1 and edt2 are set by ToolStripButton1 as yyyy/MM/dd text and are reused as the period
    ''' fields of every printed row.
    ''' </summary>
    Public sdt1 As String
    Public edt2 As String
    Dim trt1, trt2, trt5, trt6, trt7 As String
    ''' <summary>
    ''' tdep and tcre are running sums of taa03 and taa04, and totr is their final difference.
    ''' </summary>
    Dim tdep, tcre, trt3, trt4, totr As Decimal
    Dim trt8 As Integer
    ''' <summary>
    ''' Index of the last filled grid row, or -1 when there is none; lap_datagridveiw1 sets it and
    ''' it bounds the print loop.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Live search while typing. An exact single match is left alone, and otherwise partial matches
    ''' are offered in ListBox3 without changing the typed text.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Try
            Dim trtx01 As String
            trtx01 = TextBox4.Text.Trim
            ListBox3.Items.Clear()
            If trtx01 = "" Then
                ListBox3.Visible = False
                Return
            End If
            ' AND binds tighter than OR, so the filter reads as two groups: this exact acom with
            ' aend '1', and cchek either 0 or 1.
            strSQL2 = "select * from treetable where acom = @acom AND aend = '1' AND cchek = 0 OR acom = @acom AND aend = '1' AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", trtx01)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Exactly one exact match ends the search here, with the list emptied but its
            ' visibility unchanged. Zero exact matches, or more than one, fall through to the
            ' partial search.
            If kk2 = 0 Then
                Exit Sub
            End If

            strSQL2 = "select * from treetable where acom like @acom AND aend = '1' AND cchek = 0 OR acom like @acom AND aend = '1' AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' The text is wrapped for a substring match: typing 12 searches for %12% and finds any
            ' code containing 12.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & trtx01 & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' With no partial match the caret is kept at the end of the text so typing can
            ' continue.
            If kk2 < 0 Then
                TextBox4.Focus()
                TextBox4.SelectionStart = TextBox4.Text.Length
                TextBox4.SelectionLength = 0
                ListBox3.Visible = False
            ElseIf kk2 = 0 Then
                ' A single partial match is only offered in the list here, whereas TextBox4_Leave
                ' writes it straight into the box.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox3.Items.Add(data_row2("acom"))
                ListBox3.Visible = True
                ListBox3.BringToFront()

            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row2("acom"))
                Next
                ListBox3.Visible = True
                ListBox3.BringToFront()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2344")
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the same lookup as leaving the box.
    ''' </summary>
    Private Sub TextBox4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox4_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox3.Visible = True Then
                ListBox3.Visible = False
            ElseIf ListBox3.Visible = True Then
                ListBox3.Visible = False
            End If
            ' Clearing the text raises TextChanged with an empty value, which hides the list.
            TextBox4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same two-stage lookup as TextChanged, but a single partial match completes the box and
    ''' several matches move focus into the list.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As System.EventArgs) Handles TextBox4.Leave
        Try
            Dim trtx01 As String
            trtx01 = TextBox4.Text.Trim
            ListBox3.Items.Clear()
            ' Returns early only when the box is empty and no list is open. An empty box with the
            ' list open goes on to search %%, which matches every account with a non-null acom.
            If trtx01 = "" And ListBox3.Visible = False Then
                Return
            End If

            strSQL2 = "select * from treetable where acom = @acom AND aend = '1' AND cchek = 0 OR acom = @acom AND aend = '1' AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", trtx01)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                Exit Sub
            End If

            strSQL2 = "select * from treetable where acom like @acom AND aend = '1' AND cchek = 0 OR acom like @acom AND aend = '1' AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & trtx01 & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' With no match the text is reselected so the next keystroke replaces it.
            If kk2 < 0 Then
                ListBox3.Visible = False
                TextBox4.Select()
                TextBox4.Focus()
                TextBox4.SelectAll()
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Setting Text runs TextChanged first, and the list is hidden afterwards whatever
                ' that handler showed.
                TextBox4.Text = data_row2("acom")
                ListBox3.Visible = False

            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row2("acom"))
                Next
                ListBox3.Visible = True
                ListBox3.BringToFront()
                ' Focusing the list raises ListBox3_Enter, which preselects the first entry.
                ListBox3.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2345")
        End Try
    End Sub

    ''' <summary>
    ''' With text in the box this reruns the typing search; with an empty box it lists every
    ''' account, sorted by aname.
    ''' </summary>
    Private Sub Label40_Click(sender As Object, e As System.EventArgs) Handles Label40.Click
        Try
            If Not TextBox4.Text.Trim = "" Then
                TextBox4_TextChanged(sender, e)
            Else
                ListBox3.Items.Clear()

                strSQL1 = "select * from treetable where aend = '1' AND cchek = 0 OR aend = '1' AND cchek = 1 order by aname asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ListBox3.Items.Clear()
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row1("acom"))
                    ' Visibility is set inside the loop, so with no accounts the list keeps its
                    ' previous state.
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                Next
            End If
            TextBox4.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2346")
        End Try
    End Sub

    Private Sub ListBox3_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox3.DoubleClick
        ' Writing the chosen code into the box raises TextChanged, which finds the exact match and
        ' stops.
        TextBox4.Text = ListBox3.SelectedItem
        ListBox3.Visible = False
    End Sub

    ''' <summary>
    ''' Preselecting the first entry lets Enter pick it without using the arrow keys.
    ''' </summary>
    Private Sub ListBox3_Enter(sender As Object, e As System.EventArgs) Handles ListBox3.Enter
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)
        End If
    End Sub


    ''' <summary>
    ''' Enter picks the highlighted entry as a double click would. Escape closes the list and
    ''' returns to the box with its text selected.
    ''' </summary>
    Private Sub ListBox3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox3_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox3.Visible = False
            TextBox4.Focus()
            TextBox4.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Builds the statement for the account in TextBox4 over the two picker dates, then pads,
    ''' numbers and colours the grid and fills the total labels.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            DataGridView1.Rows.Clear()
            ' Both bounds are sent as yyyy/MM/dd text and are inclusive in the query; rows come
            ' back ordered by taa02.
            sdt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            edt2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            tdep = 0
            tcre = 0
            strSQL1 = "select * from drarador003 where taa05= @taa05 and taa02 >= @sdt1 and taa02 <= @edt2 order by taa02"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa05", TextBox4.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@sdt1", sdt1)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@edt2", edt2)
            data_set100 = New DataSet
            data_adapter1.Fill(data_set100)
            kk1 = data_set100.Tables(0).Rows.Count - 1
            ' The grid was cleared above, so grid row i lines up with data row i.
            For i = 0 To kk1
                data_row1 = data_set100.Tables(0).Rows(i)
                trt2 = data_row1("taa02")
                trt3 = data_row1("taa03")
                tdep = tdep + trt3
                trt4 = data_row1("taa04")
                tcre = tcre + trt4
                trt5 = data_row1("taa10")
                ' Running balance after this row. For example, rows with taa03 100 then taa04 30
                ' show 100 and then 70.
                trt6 = tdep - tcre
                ' taa07 wins over taa09. When neither is positive, trt7 and trt8 are cleared so
                ' the row shows blanks.
                If Val(data_row1("taa07")) > 0 Then
                    trt7 = "بطاقة تقسيط"
                    trt8 = data_row1("taa07")
                ElseIf Val(data_row1("taa09")) > 0 Then
                    trt7 = "قبض قسط"
                    trt8 = data_row1("taa09")
                Else
                    trt7 = ""
                    trt8 = 0
                End If

                DataGridView1.Rows.Add()
                DataGridView1.Rows(i).Cells(0).Value = trt2
                DataGridView1.Rows(i).Cells(1).Value = trt3
                DataGridView1.Rows(i).Cells(2).Value = trt4
                DataGridView1.Rows(i).Cells(3).Value = trt5
                DataGridView1.Rows(i).Cells(4).Value = trt6
                DataGridView1.Rows(i).Cells(5).Value = trt7
                ' The cell stays blank when no type was chosen, instead of showing 0.
                DataGridView1.Rows(i).Cells(6).Value = If(trt7 = "", "", CObj(trt8))
            Next
            ' Adds 26 blank rows after the data. lap_datagridveiw1 later treats the first blank
            ' row as the end of the data.
            For i = 0 To 25
                DataGridView1.Rows.Add()
            Next
            AutoNumberDataGridRows(DataGridView1)
            coloring_rows_DataGridView(DataGridView1)
            Label13.Text = tdep
            Label14.Text = tcre
            totr = tdep - tcre
            ' The net balance goes into one of two labels: a positive totr into Label27, a
            ' negative one into Label16 as its absolute value, and 0 into both.
            If totr > 0 Then
                Label16.Text = 0
                Label27.Text = Math.Abs(totr)
            ElseIf totr < 0 Then
                Label16.Text = Math.Abs(totr)
                Label27.Text = 0
            ElseIf totr = 0 Then
                Label16.Text = 0
                Label27.Text = 0
            End If
            ' Each side is completed with the balancing figure. For tdep 500 and tcre 200, totr is
            ' 300, so Label27 is 300, Label3 is 500 and Label1 is 200 + 300 = 500. In every branch
            ' both grand totals equal the larger of the two sums.
            Label3.Text = Val(Label13.Text) + Val(Label16.Text)
            Label1.Text = Val(Label14.Text) + Val(Label27.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2346")
        End Try
    End Sub

    ''' <summary>
    ''' Gives even-indexed rows Lavender and odd-indexed rows Ivory. ST4 remembers which colour the
    ''' previous row got.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim ST4 As Integer
        Try
            For row As Integer = 0 To dgv.Rows.Count - 1
                If row = 0 Then
                    dgv.Rows(row).DefaultCellStyle.BackColor = Color.Lavender
                    ST4 = 1
                Else
                    If ST4 = 1 Then
                        dgv.Rows(row).DefaultCellStyle.BackColor = Color.Ivory
                        ST4 = 0
                    Else
                        dgv.Rows(row).DefaultCellStyle.BackColor = Color.Lavender
                        ST4 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Numbers row headers from 1, skipping the new-row placeholder so only real rows are counted.
    ''' The header width is set on DataGridView1 whatever grid is passed in.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 60
            Dim rowNumber As Integer = 1

            For Each Row As DataGridViewRow In dgv.Rows
                If Not Row.IsNewRow Then
                    Row.HeaderCell.Value = rowNumber.ToString
                    rowNumber += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Shows 21 coloured blank rows so the empty grid looks ruled. It also loads the default period
    ''' from ffdate and new_date and shows comp_name in the toolbar.
    ''' </summary>
    Private Sub Form91_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            Dim i As Integer
            For i = 0 To 20
                DataGridView1.Rows.Add()
                coloring_rows_DataGridView(DataGridView1)
            Next
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = new_date
            ToolStripLabel1.Text = comp_name
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the filled statement rows into caltevik, one record per grid row with the totals and
    ''' period repeated, then opens the report preview.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            Dim s1 As Integer
            Dim com10 As String
            Dim n1, nn As Integer
            Dim kkk1 As Integer
            n1 = DataGridView1.CurrentCell.ColumnIndex
            nn = DataGridView1.CurrentRow.Index
            Dim hhhh As String

            hhhh = nn.ToString
            kkk1 = hhhh
            ' cr11 has to be recomputed from the current grid before the insert loop uses it.
            lap_datagridveiw1()
            ' The same tarkhname is written into the hamza40 position of every record inserted
            ' below.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            com10 = "كشف حساب مستحقات عميل"
            ' Looks up the header template stored for this report title and the current user; a
            ' null user_name is sent as an empty string.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", com10)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' When cr11 is -1 the loop does not run and nothing is inserted, but the preview still
            ' opens.
            For s1 = 0 To cr11
                ' Template fields are copied only when exactly one template row exists. Zero or
                ' several rows give a record with blank header fields.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' After the header fields come the six total labels, end and start dates and
                    ' the account. Then come grid cells 6 down to 0 in reverse order, and s1 + 1
                    ' as a 1-based line number.
                    Insert_record_caltevik("caltevik", data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"), data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"), data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"), data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"), data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"), data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"), data_row3("hamza31"), data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"), tarkhname, data_row3("hamza41"), data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"), data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"), "", "", "", Label1.Text, Label3.Text, Label27.Text, Label16.Text, Label14.Text, Label13.Text, edt2, sdt1, TextBox4.Text.Trim, DataGridView1.Item(6, s1).Value _
                                       , DataGridView1.Item(5, s1).Value _
                                       , DataGridView1.Item(4, s1).Value _
                                       , DataGridView1.Item(3, s1).Value _
                                       , DataGridView1.Item(2, s1).Value _
                                       , DataGridView1.Item(1, s1).Value _
                                       , DataGridView1.Item(0, s1).Value _
                                       , s1 + 1, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", Label1.Text, Label3.Text, Label27.Text, Label16.Text, Label14.Text, Label13.Text, edt2, sdt1, TextBox4.Text.Trim, DataGridView1.Item(6, s1).Value _
                                       , DataGridView1.Item(5, s1).Value _
                                       , DataGridView1.Item(4, s1).Value _
                                       , DataGridView1.Item(3, s1).Value _
                                       , DataGridView1.Item(2, s1).Value _
                                       , DataGridView1.Item(1, s1).Value _
                                       , DataGridView1.Item(0, s1).Value _
                                       , s1 + 1, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
            Next


            ' lode_rep names the report layout before Form76 is shown; Show opens it without
            ' blocking this form.
            lode_rep = "Report2.rdlc"
            Dim frm19 As New Form76
            frm19.Text = "معاينة كشف حساب مستحقات عميل"
            frm19.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2392")

        End Try
    End Sub

    ''' <summary>
    ''' Counts the leading filled rows of DataGridView1, leaving the last filled index in cr11.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            Dim bb1, bn1 As String

            cr11 = -1
            For i As Integer = 0 To 10000000
                Dim row = DataGridView1.Rows(i)
                bb1 = row.Cells(0).Value
                bn1 = row.Cells(1).Value
                ' In Visual Basic, Nothing compares equal to an empty string, so cells that were
                ' never set count as blank. A padding row stops the loop. If there were no blank
                ' row, Rows(i) would throw past the end, the exception would be swallowed, and
                ' cr11 would keep the count reached.
                If bb1 = "" And bn1 = "" Then
                    Exit For
                Else
                    cr11 = cr11 + 1
                End If

            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of a table whose given column equals t2. Table and column names are put
    ''' into the SQL text because identifiers cannot be parameters; the value is a parameter, and
    ''' null becomes an empty string.
    ''' </summary>
    Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The connection opens before the Try, so an open failure reaches the caller; once it is
        ' open, Finally closes it even when the delete fails.
        oCmd.Connection.Open()
        Dim strSQL10 As String
        strSQL10 = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim strSQL110 As New SqlClient.SqlCommand(strSQL10, oCmd.Connection)
        strSQL110.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            strSQL110.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2394")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table, with the same open-before-Try and close-in-Finally
    ''' handling as delet_caltevik.
    ''' </summary>
    Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL10 As String
        strSQL10 = "delete from " & table_name
        Dim strSQL110 As New SqlClient.SqlCommand(strSQL10, oCmd.Connection)
        Try
            strSQL110.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
