''' <summary>
''' Lists the delivery-order invoices of one store that have no drarador35 record yet, optionally
''' limited to a date range. Loading fills the store list from stores1 and sets default dates.
''' ToolStripButton1 reads bill2 rows with a fixed bill41 value for the chosen store, skips
''' back-to-back repeats of one invoice and branch, and adds each invoice with no drarador35 match
''' to the grid. It then colors and numbers the rows. Double-clicking a row stores its invoice
''' number, the store and its branch in the ff166 values and opens Form166.
''' </summary>
Public Class Form145

#Region "                                                                                                              Order_Report "

    ''' <summary>
    ''' Color table for the ToolStrip's professional renderer, assigned when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring

    Private Sub Form145_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        ' The start date comes from the shared ffdate text, so it takes whatever date that string
        ' parses to.
        DateTimePicker1.Text = ffdate
        DateTimePicker2.Value = Now
        ' The default end date is two days ahead: opened on the 10th, the range ends on the 12th.
        DateTimePicker2.Value = DateTimePicker2.Value.AddDays(2)
        Call lode_comb1()
    End Sub

    Dim cr11 As Integer = -1
    Dim r1_ndd As Integer = -1 'clickedcelln

    ''' <summary>
    ''' Fills ComboBox1 with every stores1 name ordered by sdef, then shows the preselected store
    ''' selp. Its text is the place filter for the report.
    ''' </summary>
    Sub lode_comb1()
        Try
            ComboBox1.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' An empty stores1 table gives -1 here, so the loop is skipped and only selp is shown.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox1.Items.Add(data_row2.Item("sname"))
            Next
            ComboBox1.Text = selp
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2492")
            Exit Sub
        End Try
    End Sub

    Dim data_adapter37, data_adapter23, data_adapter101, data_adapter100, data_adapter89, data_adapter36, data_adapter35, data_adapter34, data_adapter33, data_adapter32, data_adapter31, data_adapter30, data_adapter22, data_adapter21, data_adapter20, data_adapter19, data_adapter18, data_adapter17, data_adapter16, data_adapter15, data_adapter14, data_adapter13, data_adapter12, data_adapter11, data_adapter10, data_adapter9, data_adapter8, data_adapter7, data_adapter6, data_adapter4, data_adapter3, data_adapter As SqlClient.SqlDataAdapter
    Dim data_set37 As New DataSet
    Dim data_set23 As New DataSet
    Dim data_set101 As New DataSet
    Dim data_set100 As New DataSet
    Dim data_set89 As New DataSet
    Dim data_set36 As New DataSet
    Dim data_set35 As New DataSet
    Dim data_set34 As New DataSet
    Dim data_set33 As New DataSet
    Dim data_set31 As New DataSet
    Dim data_set32 As New DataSet
    Dim data_set30 As New DataSet
    Dim data_set22 As New DataSet
    Dim data_set21 As New DataSet
    Dim data_set20 As New DataSet
    Dim data_set19 As New DataSet
    Dim data_set18 As New DataSet
    Dim data_set17 As New DataSet
    Dim data_set16 As New DataSet
    Dim data_set15 As New DataSet
    Dim data_set14 As New DataSet
    Dim data_set13 As New DataSet
    Dim data_set12 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_set10 As New DataSet
    Dim data_set9 As New DataSet
    Dim data_set8 As New DataSet
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set As New DataSet
    Dim data_row37, data_row10, data_row101, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row22, data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13, data_row9, data_row8, data_row7, data_row6, data_row4, data_row3, data_row As DataRow
    Dim kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk4, k3 As Integer
    Dim query101, query35, query34, query31, query22, query21, query20, query19, query17, query13, query9, query8, query6, query4, query3 As String
    Dim strSQL37, strSQL23, strSQL20, strSQL100, strSQL89, strSQL36, strSQL32, strSQL30, strSQL19, strSQL18, strSQL17, strsql16, strsql15, strsql14, strsql11, strSQL10, strSQL, strSQL2 As String

    ''' <summary>
    ''' These hold the current and previous invoice numbers across loop passes; they are strings
    ''' holding the numeric result of Val.
    ''' </summary>
    Dim dd1, dd2 As String
    ''' <summary>
    ''' Builds the report from scratch on each click: clear the grid, query bill2, check each
    ''' distinct invoice against drarador35, and list only the unmatched ones.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim i As Integer
        Dim bb2 As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The grid is cleared before the store check, so an empty store choice leaves an empty
            ' grid.
            DataGridView1.Rows.Clear()

            ' Leaving inside the Try still runs the Finally block, which restores the cursor.
            If ComboBox1.Text = "" Then
                Exit Sub
            End If

            '///////////////////// order out /////////////////////////
            Dim date_from As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim date_to As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            ' If neither radio button is checked, strSQL19 keeps whatever query it held from the
            ' previous click.
            If RadioButton1.Checked = True Then
                strSQL19 = "select * from bill2 where bill41 = '" & "أمر تسليم" & "' and place = @place order by bill37,bill38"
            ElseIf RadioButton2.Checked = True Then
                strSQL19 = "select * from bill2 where bill41 = '" & "أمر تسليم" & "' and place = @place and bill37 >= @date_from and bill37 <= @date_to order by bill37,bill38"
            End If

            data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
            ' All three parameters are added in both cases; the query without a range simply does
            ' not refer to the date ones.
            data_adapter19.SelectCommand.Parameters.AddWithValue("@place", ComboBox1.Text)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@date_from", date_from)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@date_to", date_to)
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1

            ' Repeats of one invoice in one branch are skipped only when they come right after each other, so
            ' the order by bill37,bill38 decides which rows count as repeats; a repeat split by
            ' another invoice is looked up and may be listed again.
            For i = 0 To kk19
                data_row19 = data_set19.Tables(0).Rows(i)
                '////
                If i = 0 Then
                    ' Val drops leading zeros and text, so "0012" is stored as "12", the same form
                    ' used for the lookup and the grid.
                    dd1 = Val(data_row19.Item("bnumber"))
                    dd2 = dd1
                    bb2 = data_row19.Item("bill40").ToString()
                Else
                    dd1 = Val(data_row19.Item("bnumber"))
                    ' With ordered rows (5,A), (5,A), (6,A), the second row is skipped and the
                    ' third is looked up. Row (5,B) after (5,A) is also looked up, because the
                    ' branch changed.
                    If dd1 <> dd2 Or data_row19.Item("bill40").ToString() <> bb2 Then
                        dd2 = dd1
                        bb2 = data_row19.Item("bill40").ToString()
                    ElseIf dd1 = dd2 Then
                        GoTo lop19
                    End If
                End If
                ' dd2 equals the current row's number at this point, so the match is on this
                ' invoice number and this row's branch.
                strSQL18 = "select * from drarador35 where taa01 = @taa01 and taa02 = @taa02 order by taa01"
                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
                data_adapter18.SelectCommand.Parameters.AddWithValue("@taa01", dd2)
                data_adapter18.SelectCommand.Parameters.AddWithValue("@taa02", data_row19.Item("bill40").ToString())
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1

                ' No drarador35 row for this invoice number and branch (bill40) means it has no
                ' delivery record yet, so only those invoices are listed.
                If kk18 < 0 Then
                    '/////////
                    Dim rw As Integer = DataGridView1.Rows.Add()
                    DataGridView1.Rows(rw).Cells("Column1").Value() = data_row19.Item("bill40")
                    ' Column2 keeps the numeric invoice number; the double-click handler reads it
                    ' back from here.
                    DataGridView1.Rows(rw).Cells("Column2").Value() = Val(data_row19.Item("bnumber"))
                    DataGridView1.Rows(rw).Cells("Column12").Value() = data_row19.Item("bdate")
                    DataGridView1.Rows(rw).Cells("Column13").Value() = data_row19.Item("bname")
                    DataGridView1.Rows(rw).Cells("Column3").Value() = data_row19.Item("bill34")
                    DataGridView1.Rows(rw).Cells("Column14").Value() = data_row19.Item("bill35")
                    DataGridView1.Rows(rw).Cells("Column4").Value() = data_row19.Item("bill37")
                    DataGridView1.Rows(rw).Cells("Column5").Value() = data_row19.Item("bill38")
                    DataGridView1.Rows(rw).Cells("Column6").Value() = data_row19.Item("bill36")
                    DataGridView1.Rows(rw).Cells("Column7").Value() = data_row19.Item("bill39")
                    DataGridView1.Rows(rw).Cells("Column8").Value() = data_row19.Item("bill46")
                    DataGridView1.Rows(rw).Cells("Column9").Value() = data_row19.Item("agent")
                End If
lop19:
            Next
            '//////////////
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
            '------------------------------------------------
        Catch ex As Exception
            ' On any error the rows added before the failure stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3227")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ' The row index is held as text and converted back when used to index Rows.
            Dim hh As String = DataGridView1.CurrentRow.Index()
            ' All three ff166 values are set before Form166 is created, so they are in place when
            ' it opens.
            ff166_t1 = Modify_num(Val(DataGridView1.Rows(hh).Cells("Column2").Value))
            ff166_t2 = ComboBox1.Text
            ff166_t3 = DataGridView1.Rows(hh).Cells("Column1").Value
            Dim frm As New Form166
            ' Show is modeless, so each double-click opens another Form166 while this list stays
            ' usable.
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3335")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1-based numbers into the row headers; three data rows get 1, 2 and 3. The new-row
    ''' placeholder is skipped and gets no number.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            'number the rows of a datagridview for rowheader
            'changing rowheader to +1 of actual rownumber
            dgv.RowHeadersWidth = 40
            Dim rowerror As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    'shows error if the cells of newrow have no value
                    r.HeaderCell.Value = rowerror.ToString
                    rowerror += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row colors starting with Lavender: rows 0, 1, 2 become Lavender, Ivory, Lavender.
    ''' Every row in the collection is colored, including a new-row placeholder if there is one.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim xdg As Integer
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then

                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    xdg = 1
                ElseIf xdg = 1 Then

                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    xdg = 0
                Else

                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    xdg = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
            Exit Sub
        End Try
    End Sub
#End Region


End Class
