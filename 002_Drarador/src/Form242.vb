''' <summary>
''' Shows one invoice's lines with each line's cost and profit in a grid, and can then pass that
''' grid to a printed report. Load sets the caption and labels from the shared
''' f242_mhm1/f242_mhm2/f242_mhm3 values and calls Process1_Exited, which reads the bill2 rows,
''' looks up each item in treetable1, takes the latest cost from that item's own table, fills the
''' grid and labels the totals. Process1_Exited clears the shared values in its Finally block, so
''' the labels are the only copy left for the report code. MouseUp stores the clicked item's code
''' and name in i_kode/i_name for the item-movement menu command. Label7_Click counts the filled
''' grid rows into cr11, writes one caltevik record per row and opens the report form.
''' </summary>
Public Class Form242
    Dim mnuColoring As New MenuColoring
    Dim data_adapter10 As SqlClient.SqlDataAdapter
    Dim data_adapter9 As SqlClient.SqlDataAdapter
    Dim data_adapter8 As SqlClient.SqlDataAdapter
    Dim data_adapter7 As SqlClient.SqlDataAdapter
    Dim data_adapter6 As SqlClient.SqlDataAdapter
    Dim data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter1 As SqlClient.SqlDataAdapter

    Dim data_set10 As New DataSet
    Dim data_set9 As New DataSet
    Dim data_set8 As New DataSet
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet

    Dim data_row10 As DataRow
    Dim data_row As DataRow
    Dim data_row9 As DataRow
    Dim data_row8 As DataRow
    Dim data_row7 As DataRow
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow

    Dim strSQL10 As String
    Dim strSQL9 As String
    Dim strSQL8 As String
    Dim strSQL7 As String
    Dim strSQL6 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String

    Dim kk10 As Integer
    Dim kk9 As Integer
    Dim kk8 As Integer
    Dim kk7 As Integer
    Dim kk6 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer

    ''' <summary>
    ''' Of the fields below, i_kode and i_name carry the clicked row from DataGridView1_MouseUp to
    ''' ToolStripMenuItem20_Click, and cr11 carries the filled-row count from lap_datagridveiw1 to
    ''' Label7_Click.
    ''' </summary>
    Dim mhm As String
    Dim mhm1 As String
    Dim mhm3 As String

    Dim i_kode As String
    Dim i_name As String

    ''' <summary>
    ''' Index of the last filled grid row, set by lap_datagridveiw1. -1 means no rows, and then
    ''' Label7_Click writes no report lines.
    ''' </summary>
    Dim cr11 As Integer

    Private Sub Form242_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The caption and labels are set here, before Process1_Exited runs, because its Finally
        ' block clears f242_mhm1 and f242_mhm2. From then on Label2, Label3 and Label5 are the
        ' only copies, and Label7_Click reads them into every report line.
        Me.Text = "اظهار معلومات الفاتورة " & f242_mhm1 & " للفرع " & f242_mhm2

        Label2.Text = f242_mhm2
        Label3.Text = f242_mhm1
        Label5.Text = f242_mhm3


        ' Chooses which of two column pairs is visible. "1" or "3" shows Column2 (ppu1) and
        ' Column4 (unite); "2" shows Column15 (bill12) and Column19 (bill27). Any other value
        ' keeps the designer's settings.
        If close_lan = "1" Or close_lan = "3" Then
            Column2.Visible = True
            Column15.Visible = False

            Column4.Visible = True
            Column19.Visible = False
        ElseIf close_lan = "2" Then
            Column2.Visible = False
            Column15.Visible = True


            Column4.Visible = False
            Column19.Visible = True
        End If

        ' Loads the grid at once. The same handler also runs when Process1 exits.
        Process1_Exited(sender, e)

    End Sub

    ''' <summary>
    ''' ii is the index of the last grid row written. It starts at -1 and moves up only for bill
    ''' lines whose item is found, so the written rows stay together at the top with no gaps.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Dim ii As Integer = -1

        Try

            ' Close does not leave this method, so the steps below still run for this call.
            If f242_mhm1 = "" Then Me.Close()

            Dim reem1 As Decimal = 0
            Dim v1 As String
            Dim v2 As String
            Dim v3 As String
            Dim v4 As String
            Dim danext5 As Object

            Dim t1 As Decimal = 0
            Dim t2 As Decimal = 0
            Dim t3 As Decimal = 0
            Dim t4 As Decimal = 0
            Dim t5 As Decimal = 0


            DataGridView1.Rows.Clear()

            Dim mhm11 As String = Modify_num(f242_mhm1)

            ' With bas649 empty, every bill2 row with this number is read, in serial order. With
            ' "1", the rows must also match the branch in bill40, and no order is set.
            If bas649 = "" Then
                strSQL5 = "select * from bill2 where bnumber = @bnumber order by serial"
            ElseIf bas649 = "1" Then
                strSQL5 = "select * from bill2 where bnumber = @bnumber and bill40=@bill40 "
            End If

            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@bnumber", If(mhm11, ""))
            If bas649 = "1" Then
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bill40", If(f242_mhm2, ""))
            End If
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            ' kk5 is the last row index, so an empty result gives -1 and skips straight to
            ' Finally. The totals labels then keep whatever they held before.
            kk5 = data_set5.Tables(0).Rows.Count - 1

            If kk5 < 0 Then
                Exit Try
            End If

            ' Adds five more rows than there are bill lines. Lines skipped below add more unused
            ' rows. Those trailing rows have an empty first cell, and lap_datagridveiw1 stops
            ' counting at the first such cell.
            DataGridView1.Rows.Add(kk5 + 6)

            For i = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                v1 = data_row5.Item("amo1") 'amo

                ' An item can match on mnumber, trem10 or trem11. Only an exact single match goes
                ' on to the grid.
                strSQL4 = "select * from treetable1 where mnumber = @amo or trem10 = @amo or trem11 = @amo "
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@amo", If(v1, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1

                ' kk4 is 0 only when exactly one treetable1 row matched. With no match or several
                ' matches, this bill line is left out of the grid and out of every total.
                If kk4 = "0" Then
                    data_row4 = data_set4.Tables(0).Rows(kk4)
                    v2 = data_row4.Item("mcom")
                    ' The value in mcom goes through Modify_table three times before it is used as
                    ' a table name in the cost query.
                    v2 = Modify_table(v2)
                    v2 = Modify_table(v2)
                    v2 = Modify_table(v2)

                    Dim m_unit1 As String = data_row4.Item("unite1")
                    v3 = data_row4.Item("unite2")
                    v4 = data_row4.Item("unite3")
                    Dim aas1 As Decimal
                    aas1 = Val(data_row4.Item("sub1"))
                    ' A zero or blank conversion factor becomes 1, so a missing factor leaves the
                    ' cost unchanged and does not zero it.
                    If aas1 = 0 Then aas1 = 1

                    Dim aas2 As Decimal
                    aas2 = Val(data_row4.Item("sub2"))
                    If aas2 = 0 Then aas2 = 1

                    ' SQL evaluates AND before OR, so the filter keeps rows dated earlier than the
                    ' bill line, or on the same date with orderz no greater. Sorting both keys in
                    ' descending order with top 1 returns the latest cost entry at or before this
                    ' line. When a row comes back, kk3 is therefore 0.
                    strSQL3 = "select top 1 * from " & v2 & " where bdate <@bdate or bdate =@bdate and orderz <=@orderz order by bdate DESC,orderz DESC"


                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", data_row5.Item("bdate"))
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@orderz", data_row5.Item("orderz"))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    ' When the item's table has no earlier entry, the cost is taken as 0. The
                    ' whole line price then counts as profit.
                    If kk3 < 0 Then
                        reem1 = "0"
                    Else
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        reem1 = data_row3.Item("mmed") 'سعر التكلفة
                    End If

                    ' When aml is "1", the cost is also multiplied by the line's amo2 value.
                    If aml = "1" Then
                        reem1 = reem1 * Val(data_row5.Item("amo2"))
                    End If

                    ' Turns the cost into the unit sold. For example, a cost of 2, a sold unit
                    ' equal to unite2 and sub1 = 12 give 2 × 12 = 24. A unit that matches none of
                    ' the three leaves the cost as read.
                    If m_unit1 = data_row5.Item("unite") Then
                        reem1 = reem1 * 1
                    ElseIf v3 = data_row5.Item("unite") Then
                        reem1 = reem1 * (aas1)
                    ElseIf v4 = data_row5.Item("unite") Then
                        reem1 = reem1 * (aas2)
                    End If

                    ' The grid row moves forward only here, after the item has been found.
                    ii = ii + 1

                    DataGridView1.Rows.Item(ii).Cells.Item("Column1").Value = data_row5.Item("amo1") 'رمز المادة
                    DataGridView1.Rows.Item(ii).Cells.Item("Column2").Value = data_row5.Item("ppu1")
                    DataGridView1.Rows.Item(ii).Cells.Item("Column15").Value = data_row5.Item("bill12")
                    DataGridView1.Rows.Item(ii).Cells.Item("Column3").Value = Val(data_row5.Item("amo")) 'الكمية
                    DataGridView1.Rows.Item(ii).Cells.Item("Column4").Value = data_row5.Item("unite") 'الوحدة
                    DataGridView1.Rows.Item(ii).Cells.Item("Column19").Value = data_row5.Item("bill27") 'الوحدة

                    DataGridView1.Rows.Item(ii).Cells.Item("Column7").Value = data_row5.Item("ppu") 'السعر
                    ' t1 adds price × quantity and t2 adds discount × quantity. t3 adds the line
                    ' totals (msum) as stored on the bill, so t3 need not equal t1 − t2.
                    t1 = t1 + (Val(data_row5.Item("ppu")) * Val(data_row5.Item("amo"))) 'مجموع السعر
                    DataGridView1.Rows.Item(ii).Cells.Item("Column8").Value = data_row5.Item("discount") 'الخصم
                    t2 = t2 + (Val(data_row5.Item("discount")) * Val(data_row5.Item("amo"))) 'مجموع الخصم
                    DataGridView1.Rows.Item(ii).Cells.Item("Column9").Value = data_row5.Item("sum3") 'الافرادي
                    DataGridView1.Rows.Item(ii).Cells.Item("Column10").Value = data_row5.Item("msum") 'الاجمالي
                    t3 = t3 + Val(DataGridView1.Rows.Item(ii).Cells.Item("Column10").Value) 'مجموع الاجمالي


                    ' Column5 is the converted unit cost and Column6 is the unit cost times the
                    ' quantity. t4 adds up the Column6 values.
                    DataGridView1.Rows.Item(ii).Cells.Item("Column5").Value = reem1
                    DataGridView1.Rows.Item(ii).Cells.Item("Column6").Value = (reem1 * Val(data_row5.Item("amo"))) 'اجمالي التكلفة
                    t4 = t4 + Val(DataGridView1.Rows.Item(ii).Cells.Item("Column6").Value) ' مجموع اجمالي التكلفة

                    'حساب الربح
                    DataGridView1.Rows.Item(ii).Cells.Item("Column11").Value = Val(DataGridView1.Rows.Item(ii).Cells.Item("Column9").Value) - Val(DataGridView1.Rows.Item(ii).Cells.Item("Column5").Value)

                    ' Line profit is (unit net price in Column9 − unit cost in Column5) ×
                    ' quantity, formatted with countn. For example, 10 − 7 = 3 per unit, times 3
                    ' units, gives 9. t5 adds the formatted values, so rounding in countn carries
                    ' into the total.
                    danext5 = Val(DataGridView1.Rows.Item(ii).Cells.Item("Column11").Value) * Val(DataGridView1.Rows.Item(ii).Cells.Item("Column3").Value)
                    danext5 = Format(danext5, countn)
                    DataGridView1.Rows.Item(ii).Cells.Item("Column12").Value = danext5
                    t5 = t5 + Val(DataGridView1.Rows.Item(ii).Cells.Item("Column12").Value)

                End If
            Next

            Label19.Text = t1 'مجموع السعر
            Label10.Text = t2 'مجموع الخصم
            Label56.Text = t3 'مجموع بعد الخصم
            Label43.Text = t4 'مجموع اجمالي التكلفة
            Label13.Text = t5 'اجمالي الربح

            ' Coloring and numbering run over every grid row, including the unused rows at the
            ' end.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A5298")

        Finally
            ' Clearing these values means a second call, for example from Process1.Exited, sees an
            ' empty f242_mhm1 and asks to close the form.
            f242_mhm = ""
            f242_mhm1 = ""
            f242_mhm2 = ""

        End Try

    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers and skips the new-row placeholder. The header width is
    ''' always set on DataGridView1, whatever grid is passed in.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 75
            Dim x As Integer = 1
            For Each dr As DataGridViewRow In dgv.Rows
                If dr.IsNewRow Then
                Else
                    dr.HeaderCell.Value = x.ToString
                    x += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A5300")
        End Try

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Alternates row colours starting with LightSkyBlue at row 0, so even-indexed rows are blue
    ''' and odd-indexed rows are white. The flag a records the colour of the previous row.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim a As Integer
        Try
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightSkyBlue
                    a = 1
                ElseIf a = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                    a = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightSkyBlue
                    a = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A5299")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the code (Column1) and the Column2 value of the current row, and shows them in the
    ''' menu item text. If there is no current cell or row, or a value cannot be read as a string,
    ''' the method leaves and the previous values stay.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            Dim kk3 As Integer
            Try
                Dim kk4 As Integer = DataGridView1.CurrentCell.ColumnIndex
                ' The row index becomes a string and is then converted back to an Integer.
                kk3 = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                i_kode = DataGridView1.Rows(kk3).Cells.Item("Column1").Value
                ' Column2 holds ppu1. The value is read even when that column is hidden for
                ' close_lan = "2".
                i_name = DataGridView1.Rows(kk3).Cells.Item("Column2").Value
            Catch ex As Exception
                Exit Sub
            End Try
            ToolStripMenuItem20.Text = "ظهار حركة المادة  " & i_kode & " " & i_name

        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A5294")

        End Try
    End Sub

    ''' <summary>
    ''' Opens the item-movement form for the item saved by the last MouseUp. It runs only when
    ''' umatmovs is not 0.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim from35 As New Form35
            If umatmovs = 0 Then
                Exit Sub
            End If
            ' The form is shown first. Its item labels and date range are then set, and only after
            ' that is its load button clicked, so the query uses these values.
            from35.Show()
            from35.Label26.Text = i_kode
            from35.Label25.Text = i_name
            ' The date range comes from f242_mhm4 and f242_mhm5. The Finally block in
            ' Process1_Exited does not clear these two.
            from35.DateTimePicker1.Value = f242_mhm4
            from35.DateTimePicker2.Value = f242_mhm5
            from35.ToolStripButton1.PerformClick()

        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A5293")
        End Try
    End Sub

    ''' <summary>
    ''' Finds the index of the last filled grid row and deselects each row it passes. The count
    ''' stops at the first row whose first cell is empty or Nothing, which is one of the trailing
    ''' unused rows. If the rows run out first, the exception is ignored and cr11 keeps the count
    ''' reached so far.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try

            cr11 = -1
            For i = 0 To 10000000
                Dim muaz231 As String = DataGridView1.Rows(i).Cells(0).Value
                DataGridView1.Rows.Item(i).Selected = False
                If muaz231 = "" Then
                    Exit For
                Else
                    cr11 = cr11 + 1
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the report data and then opens it. The steps are: count the filled rows, delete the
    ''' earlier caltevik rows for tarkhname, read the header settings, write one record per grid
    ''' row, then open the report.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try

            Call lap_datagridveiw1()

            ' Existing caltevik rows for tarkhname are deleted first, so the report shows only
            ' this invoice's lines.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim lllk7 As String
            Dim lllk2 As String


            ' lllk2 is a fixed caption when bas63 is empty or "0". Otherwise it is blank, and it
            ' goes into every record in the same argument position.
            If bas63 = "" Then
                lllk2 = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = "0" Then
                lllk2 = "برنامج ليبرا للمحاسبة"
            Else
                lllk2 = ""
            End If

            lllk7 = "اظهار معلومات الفاتورة"

            ' Reads the header settings stored for this report title and the current user. They
            ' are used only when exactly one row matches (kk3 = 0). In any other case the header
            ' arguments are passed as empty strings.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", lllk7)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Writes one caltevik row per grid line from 0 to cr11, with aa as the 1-based line
            ' number. The invoice totals and header labels repeat on every row. With cr11 = -1
            ' nothing is written, but the report still opens.
            For i = 0 To cr11
                Dim aa As Integer = i + 1
                If kk3 = "0" Then
                    data_row = data_set3.Tables(0).Rows(kk3)

                    ' Header fields hamza1–hamza39 and hamza42–hamza50 come from the settings row.
                    ' The two slots between them get tarkhname and bas676. After the blanks come
                    ' the line number, the five totals labels, the three invoice labels, and then
                    ' this row's cells from Column12 down to Column1.
                    Insert_record_caltevik("caltevik", data_row.Item("hamza1"),
                                          data_row.Item("hamza2"),
                                          data_row.Item("hamza3"),
                                          data_row.Item("hamza4"),
                                          data_row.Item("hamza5"),
                                          data_row.Item("hamza6"),
                                          data_row.Item("hamza7"),
                                          data_row.Item("hamza8"),
                                          data_row.Item("hamza9"),
                                          data_row.Item("hamza10"),
                                          data_row.Item("hamza11"),
                                          data_row.Item("hamza12"),
                                          data_row.Item("hamza13"),
                                          data_row.Item("hamza14"),
                                          data_row.Item("hamza15"),
                                          data_row.Item("hamza16"),
                                          data_row.Item("hamza17"),
                                          data_row.Item("hamza18"),
                                          data_row.Item("hamza19"),
                                          data_row.Item("hamza20"),
                                          data_row.Item("hamza21"),
                                          data_row.Item("hamza22"),
                                          data_row.Item("hamza23"),
                                          data_row.Item("hamza24"),
                                          data_row.Item("hamza25"),
                                          data_row.Item("hamza26"),
                                          data_row.Item("hamza27"),
                                          data_row.Item("hamza28"),
                                          data_row.Item("hamza29"),
                                          data_row.Item("hamza30"),
                                          data_row.Item("hamza31"),
                                          data_row.Item("hamza32"),
                                          data_row.Item("hamza33"),
                                          data_row.Item("hamza34"),
                                          data_row.Item("hamza35"),
                                          data_row.Item("hamza36"),
                                          data_row.Item("hamza37"),
                                          data_row.Item("hamza38"),
                                          data_row.Item("hamza39"),
                                          tarkhname,
                                          bas676,
                                          data_row.Item("hamza42"),
                                          data_row.Item("hamza43"),
                                          data_row.Item("hamza44"),
                                          data_row.Item("hamza45"),
                                          data_row.Item("hamza46"),
                                          data_row.Item("hamza47"),
                                          data_row.Item("hamza48"),
                                          data_row.Item("hamza49"),
                                          data_row.Item("hamza50"),
                                          lllk2, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", aa.ToString, Label13.Text, Label43.Text, Label56.Text, Label10.Text, Label19.Text, Label5.Text, Label3.Text, Label2.Text, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column11").Value,
                             DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column10").Value, DataGridView1.Rows(i).Cells("Column9").Value, DataGridView1.Rows(i).Cells("Column8").Value, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column4").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else

                    ' Has the same layout as the call above, but all header fields are blank. Only
                    ' tarkhname, bas676, lllk2, the totals, the invoice labels and the grid cells
                    ' are filled.
                    Insert_record_caltevik("caltevik", "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "",
                                          "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", lllk2, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", aa.ToString, Label13.Text, Label43.Text, Label56.Text, Label10.Text, Label19.Text, Label5.Text, Label3.Text, Label2.Text, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column11").Value,
                             DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column10").Value, DataGridView1.Rows(i).Cells("Column9").Value, DataGridView1.Rows(i).Cells("Column8").Value, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column4").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If

            Next

            ' The report file is set in the shared lode_rep before the viewer form is created and
            ' shown.
            lode_rep = "Report347.rdlc"
            Dim f76 As New Form76

            f76.Text = "اظهار معلومات الفاتورة"

            f76.Show()

        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A5616")
        End Try
    End Sub

End Class
