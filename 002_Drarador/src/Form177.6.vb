' Keeps the item grid's totals, row numbers and colours in step, resets the form for a new bill,
' and checks stock balances read from SQL Server tables. ref needs lap_datagridveiw1 to set cr11
' and cr12 before it totals rows, and the grid event handlers renumber and recolour rows after a
' deletion. chek_date_ex and mat_limit both resolve an item through treetable1, then read a
' per-item table named by Get_t and sum a_in minus a_out. chek_date_ex calls jard_exp once per
' distinct v_end date. Results pass through shared fields such as now_date_exp, new_number, ul,
' ll, qq and amok rather than return values, so callers read those fields after each call.
Imports System.Data.SqlClient
Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    Sub ref()
        lap_datagridveiw1()
        Dim uxx As Decimal
        Dim uuv As Decimal
        ' cr11 is the index of the last row with content, so blank rows inside that range are
        ' still totalled. A grid with no content (cr11 = -1) skips the loop and leaves every total
        ' at 0.
        For r As Integer = 0 To cr11
            ' Val turns empty or non-numeric cells into 0. For example, Column3 = 2 and Column7 =
            ' 4.5 give Column8 = 9, which adds 2 to the Column3 total and 9 to the Column8 total.
            DataGridView1.Rows(r).Cells("Column8").Value = Val(DataGridView1.Rows(r).Cells("Column7").Value) * Val(DataGridView1.Rows(r).Cells("Column3").Value)
            uxx = uxx + Val(DataGridView1.Rows(r).Cells("Column3").Value)
            uuv = uuv + Val(DataGridView1.Rows(r).Cells("Column8").Value)
        Next r
        ' Label2 shows the count of non-empty rows, which is smaller than cr11 + 1 when blank rows
        ' sit between filled ones.
        Label2.Text = cr12
        Label47.Text = uxx
        Label3.Text = uuv
    End Sub
    ''' <summary>
    ''' Sets now_date_exp to the earliest distinct v_end date in the item's table at which the
    ''' running balance from jard_exp is positive. It falls back to Module1.ffdate when no such date
    ''' exists or when the item is not matched by exactly one row.
    ''' </summary>
    Sub chek_date_ex(t1 As String)
        Try
            now_date_exp = Module1.ffdate
            ' The same value is tried against mnumber, trem10 and trem11, and If(t1, "") passes an
            ' empty string in place of Nothing.
            query3 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Only exactly one matching row continues; no match or several matches leave
            ' now_date_exp at the fallback date.
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                Dim xsub1, xsub2 As Decimal
                Dim xunit1, xunit2, xunit3 As String
                xsub1 = data_row3.Item("sub1")
                xsub2 = data_row3.Item("sub2")
                xunit1 = data_row3.Item("unite1")
                xunit2 = data_row3.Item("unite2")
                xunit3 = data_row3.Item("unite3")
            Else
                Exit Sub
            End If
            Dim t2 As String
            t2 = Get_t(t1, 1)
            ' Ordering by v_end makes the first positive balance the earliest date. It also puts
            ' equal dates next to each other, so the r1_n2 check below can skip them.
            query3 = "select * from " & t2 & " order by v_end"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The For bound is evaluated once, so jard_exp overwriting the shared kk3 and query3
            ' inside the loop does not change the range.
            For n As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(n)
                If n = 0 Then
                    r1_n1 = data_row3.Item("v_end")
                    Dim d_f As Decimal
                    d_f = jard_exp(t2, r1_n1)
                    If d_f > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    Else
                        r1_n2 = r1_n1
                    End If
                Else
                    r1_n1 = data_row3.Item("v_end")
                    ' A v_end equal to the previous one would give the same cumulative sum, so it
                    ' is skipped. For example, dates D1 (in 5, out 5) and D2 (in 3) give balances
                    ' 0 then 3, so now_date_exp becomes D2.
                    If r1_n1 <> r1_n2 Then
                        Dim d_d As Decimal
                        d_d = jard_exp(t2, r1_n1)
                        If d_d > 0 Then
                            now_date_exp = r1_n1
                            Exit For
                        Else
                            r1_n2 = r1_n1
                        End If
                    End If
                End If
            Next n
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3010")
        End Try
    End Sub
    ''' <summary>
    ''' Returns a_in minus a_out over all rows with v_end on or before t2. Null amounts count as 0.
    ''' Any other exception is passed on to the caller.
    ''' </summary>
    Function jard_exp(t1 As String, t2 As String)
        ' The table name comes in as t1 and is placed into the query text, while the cutoff date
        ' goes through the @t2 parameter. The adapter and data set are local, so the caller's
        ' data_set3 stays intact, but the shared query3 and kk3 are overwritten.
        query3 = "select * from " & t1 & " where v_end <= @t2"
        Dim jard_adapter As SqlDataAdapter = New SqlDataAdapter(query3, CSUD)
        jard_adapter.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        Dim jard_set As New DataSet
        jard_adapter.Fill(jard_set)
        kk3 = jard_set.Tables(0).Rows.Count - 1
        Dim s_in, s_out As Decimal
        s_in = 0
        s_out = 0
        For n As Integer = 0 To kk3
            Dim jard_row As DataRow = jard_set.Tables(0).Rows(n)
            ' Each column is checked for DBNull on its own, so a row with only an a_out value
            ' still counts its outflow.
            s_in += If(IsDBNull(jard_row.Item("a_in")), 0D, jard_row.Item("a_in"))
            s_out += If(IsDBNull(jard_row.Item("a_out")), 0D, jard_row.Item("a_out"))
        Next n
        ' The function has no declared return type, so the Decimal result is returned as Object,
        ' and chek_date_ex converts it back to Decimal on assignment.
        jard_exp = s_in - s_out
    End Function
    Private Sub DataGridView1_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The context must equal the combined Formatting and PreferredSize flags exactly. Errors
        ' from any other context, including Formatting alone, still throw.
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Deleting rows shifts the later ones up, so the numbers and alternating colours are
        ' recomputed from the first row.
        AutoNumberDataGridRows(DataGridView1)
        coloring_rows_DataGridView(DataGridView1)
    End Sub
    Private Sub DataGridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' Cancel marks the key as handled so the grid keeps the selected rows. OK lets the
            ' deletion go ahead, and RowsRemoved then renumbers and recolours the grid.
            If e.KeyCode = Keys.Delete Then
                Dim cm2, cm3 As String
                Dim cb2 As MessageBoxButtons
                cm2 = "Confirm"
                cm3 = "really delete row?"
                cb2 = MessageBoxButtons.OKCancel
                If MessageBox.Show(cm3, cm2, cb2) = DialogResult.Cancel Then 'click cancel
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try
    End Sub
    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' The background is painted first, with selection highlight, because setting Handled skips
        ' the default painting. Column 1 text is right-aligned, columns 0 and 2 use default
        ' alignment, and other columns get normal painting.
        e.PaintBackground(e.CellBounds, True)
        If e.ColumnIndex = 1 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Right)
            e.Handled = True
        ElseIf e.ColumnIndex = 0 Or e.ColumnIndex = 2 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub
    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            Dim i1, j1 As Integer
            ' The indices come from CurrentCell and CurrentRow rather than from e, and the row
            ' index goes through ToString and is converted back to Integer implicitly.
            j1 = DataGridView1.CurrentCell.ColumnIndex
            i1 = DataGridView1.CurrentRow.Index.ToString
            ' Editing column index 6 stores that row's Column4 value in wd1; editing any other
            ' column clears wd1. Exceptions, such as having no current cell, are ignored.
            If j1 = 6 Then
                wd1 = DataGridView1.Rows(i1).Cells("Column4").Value
            Else
                wd1 = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    Sub coloring_rows_DataGridView(dgv As DataGridView)
        Try
            Dim temp2 As Integer
            ' temp2 flips after every row, so rows 0, 1, 2, 3 get Beige, Ivory, Beige, Ivory.
            For y = 0 To dgv.Rows.Count - 1
                If y = 0 Then
                    Dim xcolor1 As Color = Color.Beige
                    dgv.Rows(y).DefaultCellStyle.BackColor = xcolor1 ' even row 
                    temp2 = 1
                ElseIf temp2 = 1 Then  ' odd row 
                    Dim xcolor1 As Color = Color.Ivory
                    dgv.Rows(y).DefaultCellStyle.BackColor = xcolor1
                    temp2 = 0
                Else
                    Dim xcolor1 As Color = Color.Beige
                    dgv.Rows(y).DefaultCellStyle.BackColor = xcolor1 ' even row 
                    temp2 = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Dim intCounter As Integer
            ' Width 65 leaves room for the numbers. The grid's new-row placeholder is skipped, so
            ' numbering runs from 1 over real rows only.
            dgv.RowHeadersWidth = 65
            intCounter = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = intCounter.ToString
                    intCounter += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    Sub cler_datagrid()
        DataGridView1.Rows.Clear()
        ' The 150 blank rows are what lap_datagridveiw1 later scans for content.
        DataGridView1.Rows.Add(150)
        first = 0
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        ' Both combo columns' item lists are cleared before refilling so repeated calls do not add
        ' duplicates. Store names arrive in descending sdef order.
        Column11.Items.Clear()
        Column18.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2.Item("sname"))
            Column18.Items.Add(data_row2.Item("sname1"))
        Next
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Any uc44 value other than 0 or 1 leaves ToolStripButton2 as it was.
            If uc44 = 0 Then
                ToolStripButton2.Enabled = False
            ElseIf uc44 = 1 Then
                ToolStripButton2.Enabled = True
            End If
            unit_2 = 1
            tgbn = -1
            add_fa = 0
            cler_datagrid()
            ' get_number catches its own errors, so on failure new_number keeps its earlier value,
            ' and that value is shown as the bill number.
            get_number("drarador37")
            now_number_bill = new_number
            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill
            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripButton3.Enabled = False
            ToolStripSplitButton3.Enabled = False
            ToolStripButton10.Enabled = False
            lode_comb2()
            TextBox7.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox5.Text = ""
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            Label47.Text = "0"
            Label2.Text = "0"
            Label3.Text = "0"
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            ToolStripComboBox4.Text = ""
            ToolStripComboBox2.Text = ""
            DomainUpDown1.Text = "1"
            ' When bas772 is empty, the item at index 1 of ComboBox6 is chosen, which needs at
            ' least two items.
            If bas772 = "" Then
                ComboBox6.Text = ComboBox6.Items(1)
            Else
                ComboBox6.Text = bas772
            End If
            ToolStripCombo2()
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1252")
        Finally
            ' Finally restores the cursor whether or not the reset succeeded.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub get_number(ByVal table_name As String)
        Try
            Dim data_set As New DataSet
            Dim query As String
            ' Only the row with the highest taa01 is read. A top taa01 of 41 gives new_number 42,
            ' and an empty table gives 1.
            query = "select top 1 * from " & table_name & " order by taa01 DESC"
            Dim data_adapter As SqlDataAdapter = New SqlDataAdapter(query, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim non1 As Integer
            non1 = data_set.Tables(0).Rows.Count - 1
            If non1 < 0 Then
                new_number = 1
            Else
                ' data_row here is the shared field, not a local, so its earlier contents are
                ' replaced.
                data_row = data_set.Tables(0).Rows(non1)
                new_number = data_row.Item("taa01") + 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")
        End Try
    End Sub
    Public Sub lap_datagridveiw1()
        Try
            cr11 = -1
            cr12 = 0
            ' The scan stops at the first index past the grid's last row, because the out-of-range
            ' exception is caught and ignored. cr11 and cr12 keep what was counted up to that
            ' point.
            For r As Integer = 0 To 1000
                With DataGridView1
                    Dim vugroup As String = CType(.Rows(r).Cells(0).Value, String)
                    Dim vuname As String = CType(.Rows(r).Cells(1).Value, String)
                    ' A row counts when column 0 or column 1 is non-empty. In Visual Basic a
                    ' Nothing string compares equal to "", so empty cells do not count.
                    If vugroup <> "" Or vuname <> "" Then
                        cr12 = cr12 + 1
                        cr11 = r
                    End If

                End With
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Checks quantity t2 in unit t3 of item t1 against the balance as of date t4. Mode t5 = 2
    ''' reports a remainder of zero or less in ListView2; mode t5 = 1 compares the remainder with ul
    ''' and ll and reports in ListView3.
    ''' </summary>
    Public Sub mat_limit(t1 As String, t2 As String, t3 As String, t4 As String, t5 As Integer)
        Try
            Dim data_set As DataSet
            Dim data_row As DataRow
            Dim query As String
            data_set = New DataSet
            query = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            Dim data_adapter As SqlDataAdapter = New SqlDataAdapter(query, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim xsub1, xsub2 As Decimal
            Dim xname11 As String
            Dim xunit1, xunit2, xunit3 As String
            Dim kk1 As Integer
            kk1 = data_set.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                data_row = data_set.Tables(0).Rows(kk1)
                ' ul and ll are shared fields loaded from the item's ulimit and llimit columns,
                ' and they are used again after the remainder is computed.
                ul = data_row.Item("ulimit")
                ll = data_row.Item("llimit")
                xsub1 = data_row.Item("sub1")
                xsub2 = data_row.Item("sub2")
                xunit1 = data_row.Item("unite1")
                xunit2 = data_row.Item("unite2")
                xunit3 = data_row.Item("unite3")
                xname11 = data_row.Item("mname")
                ' Items whose mchek value converts to 5 are not checked at all.
                If CStr(data_row.Item("mchek")) = 5 Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            Dim d1, d0, d2 As Decimal
            ' In mode 1, an item with both limits at zero is skipped.
            If ul = 0 And ll = 0 And t5 = 1 Then
                Exit Sub
            End If
            ' The quantity is scaled by unit: unite1 by 1, unite2 by sub1, unite3 by sub2. For
            ' example, 3 in unite2 with sub1 = 12 gives d1 = 36. A unit matching none of the three
            ' leaves d1 at 0.
            If t3 = xunit1 Then
                d1 = t2 * 1
            ElseIf t3 = xunit2 Then
                d1 = t2 * xsub1
            ElseIf t3 = xunit3 Then
                d1 = t2 * xsub2
            End If
            Dim t11 As String
            t11 = Get_t(t1, 1)
            ' d2 becomes a_in minus a_out over rows with bdate on or before t4, and d0 is d2 less
            ' d1. With no rows, d2 is 0 and d0 is -d1.
            query = "select * from " & t11 & " where bdate <= @t4"
            data_adapter = New SqlDataAdapter(query, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk1 = data_set.Tables(0).Rows.Count - 1
            Dim s_in, s_out As Decimal
            s_in = 0
            s_out = 0
            If kk1 >= 0 Then
                For i = 0 To kk1
                    data_row = data_set.Tables(0).Rows(i)
                    s_in += data_row.Item("a_in")
                    s_out += data_row.Item("a_out")
                Next i
                d2 = s_in - s_out
                d0 = d2 - d1
            Else
                d2 = 0
                d0 = d2 - d1
            End If
            ' Both values are formatted with the countn format string and parsed back, so they
            ' carry its rounding.
            d2 = CDbl(d2.ToString(countn))
            d0 = CDbl(d0.ToString(countn))
            ' Mode 2 example: d2 = 5 and d1 = 7 give d0 = -2. A ListView2 row is then added with
            ' the balance and remainder multiplied by the unit factor, and amok1 is set to 1.
            If t5 = 2 Then
                If d0 <= 0 Then
                    Dim i1, i2 As Decimal
                    If t3 = xunit1 Then
                        i1 = d2 * 1
                        i2 = d0 * 1
                    ElseIf t3 = xunit2 Then
                        i1 = d2 * xsub1
                        i2 = d0 * xsub1
                    ElseIf t3 = xunit3 Then
                        i1 = d2 * xsub2
                        i2 = d0 * xsub2
                    End If
                    amok1 = 1
                    item = ListView2.Items.Add(t1)
                    item.SubItems.Add(xname11)
                    item.SubItems.Add(CStr(i1))
                    item.SubItems.Add(t2)
                    item.SubItems.Add(CStr(i2))
                    item.SubItems.Add(t3)
                End If
            ElseIf t5 = 1 Then
                ' d0 is tested against ul first, and against ll only when that test fails. qq is
                ' the distance from whichever limit matched, so ul = 10 and d0 = 8 give qq = -2.
                ' This method only sets amok and never clears it, so a value of 1 on entry also
                ' lets the row through.
                If d0 <= ul Then
                    qq = d0 - ul
                    amok = 1
                ElseIf d0 >= ll Then
                    qq = d0 - ll
                    amok = 1
                End If
                If amok = 0 Then
                    Exit Sub
                End If
                ' The limits are rounded the same way as d2 and d0 before they are scaled by the
                ' unit factor and written to ListView3.
                ul = CDbl(ul.ToString(countn))
                ll = CDbl(ll.ToString(countn))
                Dim i1, i2, i6, i7, i8 As Decimal
                If t3 = xunit1 Then
                    i1 = d2 * 1
                    i2 = d0 * 1
                    i6 = ul * 1
                    i7 = ll * 1
                    i8 = qq * 1
                ElseIf t3 = xunit2 Then
                    i1 = d2 * xsub1
                    i2 = d0 * xsub1
                    i6 = ul * xsub1
                    i7 = ll * xsub1
                    i8 = qq * xsub1
                ElseIf t3 = xunit3 Then
                    i1 = d2 * xsub2
                    i2 = d0 * xsub2
                    i6 = ul * xsub2
                    i7 = ll * xsub2
                    i8 = qq * xsub2
                End If


                item = ListView3.Items.Add(t1)
                item.SubItems.Add(xname11)
                item.SubItems.Add(CStr(i1))
                item.SubItems.Add(t2)
                item.SubItems.Add(CStr(i2))
                item.SubItems.Add(CStr(i6))
                item.SubItems.Add(CStr(i7))
                item.SubItems.Add(CStr(i8))
                item.SubItems.Add(t3)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1636")
        End Try
    End Sub

End Class
