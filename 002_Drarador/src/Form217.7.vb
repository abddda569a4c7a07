' Checks item quantities against per-item movement tables and runs a document-entry grid on a
' form. An item code is looked up in treetable1 by mnumber, trem10 or trem11, and Get_t turns the
' code into the name of a table whose a_in and a_out columns are summed into a running balance.
' chek_date_ex uses that balance to choose an expiry date. mat_limit uses it to list shortfalls in
' ListView2 or limit breaches in ListView3. ToolStripButton1 starts a new document: it resets the
' controls, takes the next number from drarador39 and rebuilds the 150-row grid, which is then
' recolored and renumbered; chek_date_ex and jard_exp both overwrite the form-level fields query3,
' data_set3, kk3 and data_row3.
Imports System.IO.Ports
Imports System.Management
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    '
    '
#Region "Expiry Date"

    ''' <summary>
    ''' Sets now_date_exp to the earliest distinct v_end date, in ascending order, whose balance up
    ''' to that date is above zero; if no date qualifies, now_date_exp stays at ffdate.
    ''' </summary>
    Public Sub chek_date_ex(ByVal t1 As String)
        Try
            now_date_exp = ffdate
            query3 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' kk3 is the row count minus one, so kk3 = 0 means exactly one matching item; no match
            ' or several matches return with now_date_exp still at ffdate.
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                Dim sub1 As Decimal = data_row3("sub1")
                Dim sub2 As Decimal = data_row3("sub2")
                Dim unite1 As String = data_row3("unite1")
                Dim unite2 As String = data_row3("unite2")
                Dim unite3 As String = data_row3("unite3")
            Else
                Exit Sub
            End If
            Dim bb1 As String = Get_t(t1, 1)
            query3 = "select * from " & bb1 & " order by v_end"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The rows are held in a separate reference because jard_exp refills data_set3 and kk3
            ' on each call; the loop keeps this collection, and its upper bound was fixed when the
            ' For started.
            Dim end_rows As DataRowCollection = data_set3.Tables(0).Rows
            For j As Integer = 0 To kk3
                data_row3 = end_rows(j)
                ' jard_exp is called only for the first row and for a row whose v_end differs from
                ' the last tested date, so a repeated date is tested once. Example: dates A, A, B
                ' with balance 0 at A and 4 at B: A is tested at j = 0, the second A is skipped, B
                ' is tested and becomes now_date_exp.
                If j = 0 Then
                    r1_n1 = data_row3("v_end")
                    If CDec(jard_exp(bb1, r1_n1)) > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    End If
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3("v_end")
                    If r1_n1 <> r1_n2 Then
                        If CDec(jard_exp(bb1, r1_n1)) > 0 Then
                            now_date_exp = r1_n1
                            Exit For
                        End If
                        r1_n2 = r1_n1
                    End If
                End If
            Next
        Catch ex As Exception
            ' A failure after the default was set leaves now_date_exp at ffdate, unless a date had
            ' already been chosen.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3010")
        End Try
    End Sub

    ''' <summary>
    ''' Returns total a_in minus total a_out over rows with v_end on or before t2. For in 10 + 5 and
    ''' out 12, it returns 3. Null amounts count as 0; any other error is passed on to chek_date_ex.
    ''' </summary>
    Public Function jard_exp(ByVal t1 As String, ByVal t2 As String) As Object
        ' The v_end comparison runs in SQL, so which rows count depends on the column's type and
        ' on t2's format; a Nothing t2 is sent as the empty string.
        query3 = "select * from " & t1 & " where v_end <= @v_end"
        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
        data_adapter3.SelectCommand.Parameters.AddWithValue("@v_end", If(t2, ""))
        data_set3 = New DataSet()
        data_adapter3.Fill(data_set3)
        ' An empty result gives kk3 = -1, so the loop does not run and the function returns 0.
        kk3 = data_set3.Tables(0).Rows.Count - 1
        Dim a As Decimal = 0
        Dim b As Decimal = 0
        For j As Integer = 0 To kk3
            data_row3 = data_set3.Tables(0).Rows(j)
            a = a + If(IsDBNull(data_row3("a_in")), 0D, data_row3("a_in"))
            b = b + If(IsDBNull(data_row3("a_out")), 0D, data_row3("a_out"))
        Next
        ' The Decimal is returned as Object, and chek_date_ex converts it back with CDec before
        ' testing it against zero.
        jard_exp = a - b
    End Function

#End Region

#Region "Paint Cells"

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The flags are compared as a whole, so the exception is suppressed only when the context
        ' is exactly Formatting combined with PreferredSize; any other context keeps the grid's
        ' default ThrowException.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub

    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Removing rows shifts row indices, so header numbers and the alternating colors are
        ' rebuilt for the rows that remain.
        AutoNumberDataGridRows(DataGridView1)
        coloring_rows_DataGridView(DataGridView1)
    End Sub

    ' b delete from row4 *********************
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' Setting Handled on Cancel stops the grid's own handling of the Delete key; choosing
            ' OK lets the key through as usual.
            If e.KeyCode = Keys.Delete Then
                Dim message As String = "Confirm"
                Dim question As String = "really delete row?"
                Dim buttons As MessageBoxButtons = MessageBoxButtons.OKCancel
                ' delete
                If MessageBox.Show(question, message, buttons) = DialogResult.Cancel Then
                    'cancel
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try
    End Sub

    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' Every cell gets its background painted first. Columns 0, 1 and 2 then have their text
        ' drawn here, column 1 right-aligned, and are marked handled; other columns go on to the
        ' grid's default content painting.
        e.PaintBackground(e.CellBounds, True)
        If e.ColumnIndex = 1 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, _
                e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, _
                TextFormatFlags.Right)
            e.Handled = True
            Exit Sub
        End If
        If e.ColumnIndex = 0 Or e.ColumnIndex = 2 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, _
                e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, _
                TextFormatFlags.Default)
            e.Handled = True

        End If
    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            ' Position comes from CurrentCell rather than from e. Editing in column 6 stores that
            ' row's Column4 value in wd1, and any other column clears it; the empty Catch lets the
            ' edit go ahead even if this fails.
            Dim col_index As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim row_index As Integer = CInt(DataGridView1.CurrentRow.Index.ToString)
            If col_index = 6 Then
                wd1 = DataGridView1.Rows(row_index).Cells("Column4").Value
            Else
                wd1 = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' color_change records whether the previous row was Lavender, so rows alternate Lavender,
    ''' Ivory, Lavender, Ivory from row 0 on; Rows.Count includes the new-row placeholder if there
    ''' is one.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim h As Integer
            Dim kk As Integer = dgv.Rows.Count - 1
            Dim color_change As Integer
            For h = 0 To kk
                If h = 0 Then
                    dgv.Rows(h).DefaultCellStyle.BackColor = System.Drawing.Color.Lavender
                    color_change = 1
                    Continue For
                End If
                If color_change = 1 Then
                    dgv.Rows(h).DefaultCellStyle.BackColor = System.Drawing.Color.Ivory
                    color_change = 0
                    Continue For
                End If
                dgv.Rows(h).DefaultCellStyle.BackColor = System.Drawing.Color.Lavender
                color_change = 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

#End Region

#Region "Auto Number"

    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' enable lamp
            doo_217 = 2
            dgv.RowHeadersWidth = 62
            Dim iRow As Integer = 1
            ' The new-row placeholder is skipped, so headers run 1, 2, 3 over data rows only; with
            ' 150 added rows the last header reads 150.
            For Each r As DataGridViewRow In dgv.Rows
                If r.IsNewRow Then
                    Continue For
                End If
                r.HeaderCell.Value = iRow.ToString
                iRow = iRow + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        Finally
            doo_217 = 1
        End Try
    End Sub

#End Region

#Region "Clear Forme"

    ''' <summary>
    ''' There is no Try here, so a failing stores1 query passes to the caller; ToolStripButton1
    ''' reports it under R1252.
    ''' </summary>
    Public Sub cler_datagrid()
        DataGridView1.Rows.Clear()
        ' The grid is rebuilt as 150 blank rows before coloring and numbering, so those two passes
        ' cover the whole fixed-size grid.
        DataGridView1.Rows.Add(150)
        first = 0
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        ' Both lists are cleared before refilling so repeated resets don't duplicate entries;
        ' Column11 gets sname and Column18 gets sname1, highest sdef first.
        Column11.Items.Clear()
        Column18.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2("sname"))
            Column18.Items.Add(data_row2("sname1"))
        Next
    End Sub

#End Region

#Region "New Document"

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Only uc81 values of 0 and 1 change ToolStripButton2; any other value leaves it as it
            ' was.
            If uc81 = 0 Then
                ToolStripButton2.Enabled = False
            ElseIf uc81 = 1 Then
                ToolStripButton2.Enabled = True
            End If
            unit_2 = 1
            tgbn = -1
            add_fa = 0
            ' get_number sets new_number, which becomes the bill number; if get_number fails, it
            ' shows its own message and new_number keeps its previous value.
            get_number("drarador39")
            now_number_bill = new_number
            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill
            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripButton3.Enabled = False
            ToolStripSplitButton3.Enabled = False
            ToolStripButton10.Enabled = False
            TextBox2.Text = ""
            ComboBox19.Text = ""
            lode_comb2()
            TextBox2.Text = ""
            TextBox7.Text = ""
            TextBox3.Text = ""
            TextBox5.Text = ""
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            ' set default rezerve1
            If bas634 = "" Then
                ' An empty bas634 falls back to the first item, which requires ToolStripComboBox2
                ' to hold at least one item; otherwise the index error skips every reset below and
                ' is reported under R1252.
                ToolStripComboBox2.Text = ToolStripComboBox2.Items(0)
            Else
                ToolStripComboBox2.Text = bas634
            End If
            ComboBox2.Text = bas635
            ComboBox10.Text = bas656
            Label47.Text = "0"
            Label2.Text = "0"
            Label3.Text = "0"
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            DomainUpDown1.Text = "1"
            ' The grid reload runs after the header fields are reset, so a database error here
            ' leaves those fields already cleared.
            cler_datagrid()
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1252")
        Finally
            ' The cursor and progress bar are restored even when a reset step throws.
            Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub

#End Region

#Region "Get Number"

    Private Sub get_number(ByVal table_name As String)
        Try
            Dim ds As DataSet = New DataSet
            Dim da_last_number As SqlClient.SqlDataAdapter
            ' Only the row with the highest taa01 is fetched, and new_number becomes that value
            ' plus one. Example: a top taa01 of 41 gives 42, and an empty table gives 1.
            strSQL18 = "select top 1 * from " & table_name & " order by taa01 DESC"
            da_last_number = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
            ds = New DataSet
            da_last_number.Fill(ds)
            Dim kk As Integer = ds.Tables(0).Rows.Count - 1
            If kk < 0 Then
                new_number = 1
                Exit Sub
            End If
            data_row = ds.Tables(0).Rows(kk)
            new_number = CInt(data_row.Item("taa01") + 1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4989")
        End Try
    End Sub

#End Region

#Region "limit ctok"

    ' in two step : step1: IF t5=1 wrarn and block new mat sempre *** 
    '              step2: if t5=2 selct mat after find from table*****
    'i call for t5=1 and call get_g1 and fill it in codek and if t5=2 I will use the codek.

    Public Sub lap_datagridveiw1()
        Dim c96, c97 As String
        Dim i As Integer
        Try
            cr11 = -1
            cr12 = 0 ' mean no same product ********
            ' The loop stops when the index passes the last grid row: the resulting exception is
            ' swallowed, and cr11 and cr12 keep the counts made up to that point. cr12 counts rows
            ' where column 0 or 1 holds text, and cr11 is the last such index, or -1 if there is
            ' none.
            For i = 0 To 1000
                c96 = DataGridView1.Rows(i).Cells(0).Value
                c97 = DataGridView1.Rows(i).Cells(1).Value

                ' In Visual Basic string comparison Nothing equals "", so empty cells are not
                ' counted.
                If c96 <> "" Or c97 <> "" Then
                    cr12 = cr12 + 1
                    cr11 = i
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Converts the quantity ggg of unit vvv into the base unit, works out the balance up to
    ''' bdate_d before the request (cc) and after it (cc12), and, depending on t5, adds a row to
    ''' ListView2 or ListView3 with the values scaled by the unit's factor.
    ''' </summary>
    Sub mat_limit(ByVal t1 As String, ByVal ggg As String, ByVal vvv As String, ByVal bdate_d As String, ByVal t5 As Integer)
        Try
            Dim data_set4 As DataSet = New DataSet
            Dim data_adapter4 As SqlClient.SqlDataAdapter
            Dim data_row4 As DataRow
            Dim query4 As String
            query4 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            data_adapter4 = New SqlClient.SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            Dim sub1 As Decimal
            Dim sub2 As Decimal
            Dim unite1 As String
            Dim unite2 As String
            Dim unite3 As String
            Dim mname As String
            Dim kk1 As Integer = data_set4.Tables(0).Rows.Count - 1
            ' Only a single matching item is checked, and an item whose mchek is 5 is skipped.
            If kk1 = 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk1)
                ul = data_row4("ulimit")
                ll = data_row4("llimit")
                sub1 = data_row4("sub1")
                sub2 = data_row4("sub2")
                unite1 = data_row4("unite1")
                unite2 = data_row4("unite2")
                unite3 = data_row4("unite3")
                mname = data_row4("mname")
                If CStr(data_row4("mchek")) = 5 Then
                    Exit Sub
                End If

            Else
                Exit Sub
            End If
            ' With t5 = 1, an item whose ul and ll are both zero is not checked; t5 = 2 does not
            ' use the limits.
            If ul = 0 And ll = 0 And t5 = 1 Then
                Exit Sub
            End If
            ' ***************************************************************************************
            Dim d9 As Decimal
            ' d9 is the requested quantity in the base unit: unite2 multiplies by sub1 and unite3
            ' by sub2. Example: 3 of unite2 with sub1 = 12 gives d9 = 36. A vvv that matches none
            ' of the units leaves d9 at 0.
            If vvv = unite1 Then
                d9 = ggg * 1
            ElseIf vvv = unite2 Then
                d9 = ggg * sub1
            ElseIf vvv = unite3 Then
                d9 = ggg * sub2
            End If
            Dim bb1 As String = Get_t(t1, 1)
            Dim data_adapter As SqlClient.SqlDataAdapter
            Dim data_set As DataSet
            Dim data_row As DataRow
            query4 = "select * from " & bb1 & " where bdate <= @bdate"
            data_adapter = New SqlClient.SqlDataAdapter(query4, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@bdate", If(bdate_d, ""))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim kk As Integer
            Dim a As Decimal
            Dim b As Decimal
            Dim cc As Decimal
            Dim cc11 As Decimal
            Dim cc12 As Decimal
            Dim cc13 As Decimal
            Dim cc14 As Decimal
            Dim d1 As Decimal
            Dim d2 As Decimal
            kk = data_set.Tables(0).Rows.Count - 1
            a = 0
            b = 0
            ' cc is total in minus total out, and cc12 is what would remain after the request.
            ' Example: in 100, out 40, d9 36 gives cc = 60 and cc12 = 24. With no rows, cc is 0
            ' and cc12 is -d9.
            If kk >= 0 Then
                For i = 0 To kk
                    data_row = data_set.Tables(0).Rows(i)
                    a = a + data_row("a_in")
                    b = b + data_row("a_out")
                Next
                cc = a - b
                cc12 = cc - d9
            Else
                cc = 0
                cc12 = cc - d9
            End If
            ' Both balances are rounded by formatting them with countn and parsing the text back.
            cc = CDbl(cc.ToString(countn))
            cc12 = CDbl(cc12.ToString(countn))
            ' **********************************************
            If t5 = 2 Then
                ' With t5 = 2, a row is added to ListView2 and amok1 is set only when nothing, or
                ' less than nothing, would remain. The row shows the code, mname, cc and cc12
                ' multiplied by the unit's factor, ggg and vvv.
                If cc12 <= 0 Then
                    If vvv = unite1 Then
                        d1 = cc * 1
                        d2 = cc12 * 1
                    ElseIf vvv = unite2 Then
                        d1 = cc * sub1
                        d2 = cc12 * sub1
                    ElseIf vvv = unite3 Then
                        d1 = cc * sub2
                        d2 = cc12 * sub2
                    End If
                    amok1 = 1
                    item = ListView2.Items.Add(t1)
                    item.SubItems.Add(mname)
                    item.SubItems.Add(CStr(d1))
                    item.SubItems.Add(ggg)
                    item.SubItems.Add(CStr(d2))
                    item.SubItems.Add(vvv)
                End If
            ElseIf t5 = 1 Then
                ' cc12 at or below ul sets qq to its distance below ul; otherwise, cc12 at or
                ' above ll sets qq to its excess over ll. A value strictly between the two returns
                ' without a row. Example: ul 10, ll 500, cc12 4 gives qq = -6 and adds a ListView3
                ' row.
                If cc12 <= ul Then
                    qq = cc12 - ul
                    amok = 1
                ElseIf cc12 >= ll Then
                    qq = cc12 - ll
                    amok = 1
                End If
                If cc12 > ul And cc12 < ll Then
                    Exit Sub
                End If
                ' The limits are rounded with countn only after the comparison, so the test uses
                ' the unrounded values.
                ul = CDbl(ul.ToString(countn))
                ll = CDbl(ll.ToString(countn))
                If vvv = unite1 Then
                    d1 = cc * 1
                    d2 = cc12 * 1
                    cc11 = ul * 1
                    cc13 = ll * 1
                    cc14 = qq * 1
                ElseIf vvv = unite2 Then
                    d1 = cc * sub1
                    d2 = cc12 * sub1
                    cc11 = ul * sub1
                    cc13 = ll * sub1
                    cc14 = qq * sub1
                ElseIf vvv = unite3 Then
                    d1 = cc * sub2
                    d2 = cc12 * sub2
                    cc11 = ul * sub2
                    cc13 = ll * sub2
                    cc14 = qq * sub2
                End If
                ' The ListView3 row holds the code, mname, the balance before and after, ggg, both
                ' limits, and qq, all multiplied by the unit's factor, followed by vvv.
                item = ListView3.Items.Add(t1)
                item.SubItems.Add(mname)
                item.SubItems.Add(CStr(d1))
                item.SubItems.Add(ggg)
                item.SubItems.Add(CStr(d2))
                item.SubItems.Add(CStr(cc11))
                item.SubItems.Add(CStr(cc13))
                item.SubItems.Add(CStr(cc14))
                item.SubItems.Add(vvv)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1636")
        End Try
    End Sub

#End Region

End Class
