' Builds a purchase report in DataGridView1 when Process1 raises Exited. It reads purchase bills
' (table bill), purchase returns (bill4) and journal entries flagged bon24 = '1' (bond1) for the
' picked date range. Lines that share a bill number are merged into one grid row, with amounts
' spread across category columns. The three combo boxes decide which tables are read and which
' filter is applied, and TextBox2 optionally narrows each query to one bill7/bon1 value. Per-bill
' accumulators are flushed into run totals, which feed the summary labels. When CheckBox1 is
' ticked, each row's Column11 is checked against a rate picked by the row's date.
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D

Partial Public Class Form215

    ''' <summary>
    ''' Runs the whole report in one pass with no caller arguments. It clears the grid, resolves the
    ''' date bounds, and runs one branch of the combo-box ElseIf chain, which fills rows and run
    ''' totals. It then sorts and numbers the grid, writes the summary labels, and can run the rate
    ''' check. Any exception lands in the Catch at the end, and the grid keeps whatever rows were
    ''' added before the failure.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited

        Try

            ' The wait cursor stays on for the whole run. It is reset at the end of the Try and
            ' again in Finally, so an exception also brings the normal cursor back.
            Me.Cursor = Cursors.WaitCursor

            ' Emptying the grid first is what lets kk, starting at -1, match the index of each row
            ' added below. Rows left over from an earlier run would throw every kk-based cell
            ' write off by their count.
            DataGridView1.Rows.Clear()

            ' kk always holds the index of the last grid row added. Every Rows.Add is followed by
            ' kk = kk + 1, so the first row gets index 0. kk keeps counting across the bill, bill4
            ' and bond1 loops of one branch, so later tables append below earlier ones.
            Dim kk As Integer = -1
            ' xx and yy are the lower and upper date bounds, sent as query text. They are only set
            ' when bas84 is one of the listed codes. Otherwise they stay Nothing, and the If(xx,
            ' "") calls below send empty strings instead.
            Dim xx As String
            Dim yy As String

            ' The iiz1..iiz8 run totals span the whole report. iiz1..iiz6 collect the
            ' purchase-side category amounts when a bill closes. iiz7 sums the per-row Column15
            ' style amounts for bills and non-return journal rows, and iiz8 sums bon23 of journal
            ' return rows.
            Dim iiz1, iiz2, iiz3, iiz4, iiz5, iiz6, iiz7, iiz8 As Decimal
            ' These are the return-side counterparts of iiz1..iiz7. They are fed by bill4 rows and
            ' by journal rows tagged as basic-rate purchase returns, and they drive Label43
            ' through Label45.
            Dim iiz100001, iiz100002, iiz100003, iiz100004, iiz100005, iiz100006, iiz100007 As Decimal
            ' These are per-bill accumulators for bill and bond1 rows: mb101 goes to Column6,
            ' mb102 to Column9, mb103 to Column10, mb104 to Column14, mb105 to Column8, mb106 to
            ' Column11 and mb107 to the return bon23. They are zeroed whenever a new grid row
            ' starts. In the bill loops nothing ever adds to mb102, so Column9 is filled only by
            ' journal rows.
            Dim mb101, mb102, mb103, mb104, mb105, mb106, mb107 As Decimal
            ' These are per-bill accumulators for bill4 rows. Only mb100 (msum, shown in Column6)
            ' and mb600 (bill15) are ever increased. mb200..mb500 stay zero, so return rows leave
            ' Column9, Column14, Column10 and Column8 empty.
            Dim mb100, mb200, mb300, mb400, mb500, mb600 As Decimal
            ' In the bill loops, hesab is the msum + bill15 of the current source row. hesab4
            ' holds the Column11 figure for return rows, either an absolute or a negated bill15
            ' total depending on the branch.
            Dim hesab, hesab4 As Decimal
            ' bbb holds the bill number of the grid row being built. Each later source row is
            ' compared against it to decide between merging and starting a new row.
            Dim bbb As String

            ' With bas84 codes 10, 1, 12 or 2, the picker values are formatted directly as
            ' yyyy/MM/dd. Codes 6 and 0 take the picker's displayed text instead, and any other
            ' code leaves both bounds unset.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then

                xx = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                yy = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            ElseIf bas84 = "6" Or bas84 = "0" Then

                ' This path starts from the text as the picker shows it. The text is only
                ' reordered below when it looks like a day-first layout; otherwise it is sent to
                ' the query exactly as displayed.
                xx = DateTimePicker1.Text.ToString
                yy = DateTimePicker2.Text.ToString

                ' A slash at index 2 is read as a dd/MM/yyyy layout. Characters 0-1 are the day,
                ' 3-4 the month and 6-9 the year. Only xx is tested, so yy is assumed to share the
                ' same layout.
                If xx.Substring(2, 1).ToString = "/" Then

                    ' The day-first text is rebuilt as year/month/day. This matches the yyyy/MM/dd
                    ' form the other bas84 codes produce, so the >= and <= comparisons on
                    ' bdate/dedate receive the same layout either way.
                    Dim Day As String = xx.Substring(0, 2).ToString
                    Dim Mon As String = xx.Substring(3, 2).ToString
                    Dim Year As String = xx.Substring(6, 4).ToString
                    xx = Year & "/" & Mon & "/" & Day

                    ' The same slicing is applied to the upper bound. It would give a wrong or
                    ' failing substring if yy were shorter than ten characters.
                    Day = yy.Substring(0, 2).ToString
                    Mon = yy.Substring(3, 2).ToString
                    Year = yy.Substring(6, 4).ToString
                    yy = Year & "/" & Mon & "/" & Day

                End If

            End If

            ' sppr1 is a running Column15 sum inside one bill, used by the show-all branch and the
            ' return branch. backCredit sums the credit of journal return rows across the run; it
            ' is added into Label43 and Label31 and is never shown per row.
            Dim sppr1 As Decimal = 0
            Dim backCredit As Decimal = 0

            ' This is the first ElseIf case: all three combos are on the show-all text. It reads
            ' bill, then bill4, then bond1, each limited only by date and the optional TextBox2
            ' value.
            If ComboBox5.Text = "عرض الكل" And ComboBox3.Text = "عرض الكل" And ComboBox2.Text = "عرض الكل" Then

                ' A blank TextBox2 drops the bill7 condition, and any text adds it. Both query
                ' texts order by date and then bill number, which the merge logic below depends on
                ' to see lines of one bill next to each other.
                If TextBox2.Text.Trim = "" Then
                    strSQL2 = "select * from bill where bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bill where bill7 = @bill7 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                End If
                ' A new adapter is built on the shared CSUD connection for each query. Fill opens
                ' and closes the connection itself when it is not already open.
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                ' @bill7 is added whether or not the chosen query text mentions it, so one
                ' parameter setup serves both query variants.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill7", TextBox2.Text)
                ' A Nothing bound, left when bas84 matched no code, is sent as an empty string
                ' rather than as a null parameter value.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the last row index, or -1 when the query returns nothing. In that case
                ' the For loop does not run, no grid rows are added, and the totals are left as
                ' they were.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    ' The first source row always opens a grid row, because there is no earlier
                    ' bill number to compare against yet.
                    If i = 0 Then

                        DataGridView1.Rows.Add()
                        kk = kk + 1

                        mb101 = 0
                        mb102 = 0
                        mb104 = 0
                        mb103 = 0
                        mb105 = 0
                        mb106 = 0

                        ' The bill number is stored as text. Later rows are compared with CStr of
                        ' their bnumber, so the match is an exact text match.
                        bbb = data_row2.Item("bnumber")

                        DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                        DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                        DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                        ' Column2 receives the numeric value of bnumber through Val, while bbb
                        ' keeps the raw text for grouping.
                        DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                        DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                        DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                        DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                        DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                        ' An empty bill19 sends the whole msum to mb105 (Column8), whatever
                        ' bill100 says. The bill15 amount is added through implicit conversion
                        ' here rather than through Val.
                        If data_row2.Item("bill19") = "" Then

                            mb101 = mb101 + 0
                            mb102 = mb102 + 0
                            mb104 = mb104 + 0
                            mb103 = mb103 + 0
                            mb105 = mb105 + Val(data_row2.Item("msum"))
                            mb106 += data_row2.Item("bill15")

                        Else

                            ' With a non-empty bill19, bill100 picks the column: "1" goes to
                            ' mb101/Column6, "2" to mb103/Column10, "3" to mb105/Column8 and "4"
                            ' to mb104/Column14. Any other value adds msum to no column, but its
                            ' bill15 still reaches mb106.
                            If data_row2.Item("bill100") = "1" Then
                                mb101 = mb101 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "2" Then
                                mb103 = mb103 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "3" Then
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "4" Then
                                mb104 = mb104 + Val(data_row2.Item("msum"))
                            End If
                            mb106 = mb106 + Val(data_row2.Item("bill15"))

                        End If


                        ' Category cells are written only when the total is above zero. A zero or
                        ' negative category leaves its cell as it was, which for a fresh row means
                        ' empty.
                        If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                        If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                        If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                        If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                        If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                        ' Column11 is always written, even when it is zero, so every bill row
                        ' shows a bill15 total.
                        DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                        'الحساب 
                        hesab = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))
                        ' Column15 here is a running sum within the bill. For example, lines with
                        ' msum 100 / bill15 15 and msum 50 / bill15 7.5 give 115 after the first
                        ' line and 172.5 after the second.
                        sppr1 = sppr1 + hesab
                        DataGridView1.Rows(kk).Cells("Column15").Value = sppr1

                        DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")
                        '*****

                    Else

                        ' A row whose bnumber matches bbb belongs to the current bill. Its amounts
                        ' are added to the same grid row kk, and the visible cells are rewritten
                        ' with the new totals.
                        If CStr(data_row2.Item("bnumber")) = bbb Then

                            If data_row2.Item("bill19") = "" Then

                                mb101 = mb101 + 0
                                mb102 = mb102 + 0
                                mb104 = mb104 + 0
                                mb103 = mb103 + 0
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                                mb106 += data_row2.Item("bill15")

                            Else

                                If data_row2.Item("bill100") = "1" Then
                                    mb101 = mb101 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "2" Then
                                    mb103 = mb103 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "3" Then
                                    mb105 = mb105 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "4" Then
                                    mb104 = mb104 + Val(data_row2.Item("msum"))
                                End If
                                mb106 = mb106 + Val(data_row2.Item("bill15"))

                            End If

                            ' These cells are overwritten with the accumulated values. For
                            ' example, two bill100 = "1" lines of 100 and 50 leave Column6 at 150,
                            ' not 50.
                            If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                            If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                            If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                            If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                            If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                            DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                            'الحساب 
                            hesab = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))
                            sppr1 = sppr1 + hesab
                            DataGridView1.Rows(kk).Cells("Column15").Value = sppr1

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")
                            '*****

                        Else

                            ' sppr1 restarts at zero before the new bill, so its Column15 running
                            ' sum counts only the new bill's lines.
                            sppr1 = 0

                            DataGridView1.Rows.Add()
                            kk = kk + 1

                            ' The closing bill's accumulators must be added to the run totals
                            ' before the zeroing below. Reversing the order would lose every bill
                            ' except the last one.
                            iiz1 = iiz1 + mb101
                            iiz2 = iiz2 + mb102
                            iiz4 = iiz4 + mb104
                            iiz3 = iiz3 + mb103
                            iiz5 = iiz5 + mb105
                            iiz6 = iiz6 + mb106

                            mb101 = 0
                            mb102 = 0
                            mb104 = 0
                            mb103 = 0
                            mb105 = 0
                            mb106 = 0
                            ' No journal row has added to backCredit yet at this point in this
                            ' branch, since the bond1 loop runs afterwards.
                            backCredit = 0
                            mb107 = 0

                            ' The new row's bill number becomes the grouping key, and its first
                            ' line is then written exactly as in the i = 0 case.
                            bbb = data_row2.Item("bnumber")

                            DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                            DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                            DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                            DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                            DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                            DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                            DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                            DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                            DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                            If data_row2.Item("bill19") = "" Then

                                mb101 = mb101 + 0
                                mb102 = mb102 + 0
                                mb104 = mb104 + 0
                                mb103 = mb103 + 0
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                                mb106 += data_row2.Item("bill15")

                            Else

                                If data_row2.Item("bill100") = "1" Then
                                    mb101 = mb101 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "2" Then
                                    mb103 = mb103 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "3" Then
                                    mb105 = mb105 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "4" Then
                                    mb104 = mb104 + Val(data_row2.Item("msum"))
                                End If
                                mb106 = mb106 + Val(data_row2.Item("bill15"))

                            End If


                            If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                            If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                            If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                            If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                            If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                            DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                            'الحساب 
                            hesab = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))
                            sppr1 = sppr1 + hesab
                            DataGridView1.Rows(kk).Cells("Column15").Value = sppr1

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")
                            '*****

                        End If

                    End If

                    ' The last source row has no following row to trigger a flush, so its open
                    ' bill is added here. Example: bill numbers 7, 7, 9 with bill100 = "1" and
                    ' msum 100, 50, 30. At i = 2 the new bill flushes 150 into iiz1, and this step
                    ' adds 30, giving 180.
                    If i = kk2 Then

                        iiz1 = iiz1 + mb101
                        iiz2 = iiz2 + mb102
                        iiz4 = iiz4 + mb104
                        iiz3 = iiz3 + mb103
                        iiz5 = iiz5 + mb105
                        iiz6 = iiz6 + mb106

                    End If

                    ' iiz7 receives this row's own msum + bill15, because every path through the
                    ' loop body sets hesab first. It therefore sums all source lines, not the
                    ' merged Column15 values.
                    iiz7 = iiz7 + hesab

                    ' Sppr receives the current and last index, and the resulting ppr is shown on
                    ' ProgressBar1.
                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    ' DoEvents lets the form repaint the grid and progress bar during long loads.
                    ' It is called once per source row.
                    Application.DoEvents()

                Next

                '*********

                If TextBox2.Text.Trim = "" Then
                    ' Return bills come from bill4 under the same date and optional bill7 filter.
                    ' kk is not reset, so their rows are appended below the purchase rows.
                    strSQL2 = "select * from bill4 where bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bill4 where bill7 = @bill7 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill7", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is reused for the new result set. Its value from the bill loop no longer
                ' matters, because each loop reads kk2 only after setting it.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        DataGridView1.Rows.Add()
                        kk = kk + 1

                        ' The return accumulators start from zero for the first return bill. Of
                        ' these, only mb100 and mb600 are changed later in the loop.
                        mb100 = 0
                        mb200 = 0
                        mb400 = 0
                        mb300 = 0
                        mb500 = 0
                        mb600 = 0

                        bbb = data_row2.Item("bnumber")

                        DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                        DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                        DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                        DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                        DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                        DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                        DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                        DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                        ' For a return line, the whole msum goes to Column6 and bill15 goes to
                        ' mb600, with no split by bill19 or bill100.
                        mb100 = mb100 + Val(data_row2.Item("msum"))
                        mb600 = mb600 + Val(data_row2.Item("bill15"))


                        If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                        If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                        If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                        If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                        If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                        ' Column11 shows the size of mb600 without its sign. For example, an mb600
                        ' of -12 or of 12 both display as 12.
                        If mb600 <= 0 Then
                            hesab4 = mb600 * -1
                        Else
                            hesab4 = mb600
                        End If

                        DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                        'الحساب 
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column11").Value)

                        ' The first return row adds its whole Column15 to iiz100007. Column15 is
                        ' the sum of the displayed category cells plus Column11.
                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                        DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")
                        '*****

                    Else

                        ' Lines of the same return bill are merged into grid row kk, and only
                        ' mb100 and mb600 grow.
                        If CStr(data_row2.Item("bnumber")) = bbb Then

                            mb100 = mb100 + Val(data_row2.Item("msum"))

                            If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                            If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                            If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                            If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                            If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                            mb600 = mb600 + Val(data_row2.Item("bill15"))

                            If mb600 <= 0 Then
                                hesab4 = mb600 * -1
                            Else
                                hesab4 = mb600
                            End If

                            DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                            'الحساب 
                            hesab = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))
                            ' Column15 is recomputed from the visible cells instead of being
                            ' carried forward. For example, Column6 = 150 and Column11 = 20 give
                            ' 170.
                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column11").Value)

                            ' For a merged line, iiz100007 adds that line's signed msum + bill15,
                            ' while the opening line of each bill added its whole Column15.
                            iiz100007 = iiz100007 + hesab

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")
                            '*****

                        Else

                            mb106 = 0

                            DataGridView1.Rows.Add()
                            kk = kk + 1

                            ' The closing return bill is flushed into the return-side totals
                            ' before its accumulators are cleared for the next bill number.
                            iiz100001 = iiz100001 + mb100
                            iiz100002 = iiz100002 + mb200
                            iiz100004 = iiz100004 + mb400
                            iiz100003 = iiz100003 + mb300
                            iiz100005 = iiz100005 + mb500
                            iiz100006 = iiz100006 + mb600

                            mb100 = 0
                            mb200 = 0
                            mb400 = 0
                            mb300 = 0
                            mb500 = 0
                            mb600 = 0

                            bbb = data_row2.Item("bnumber")

                            DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                            DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                            DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                            DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                            DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                            DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                            DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                            DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                            DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                            mb100 = mb100 + Val(data_row2.Item("msum"))
                            mb600 = mb600 + Val(data_row2.Item("bill15"))


                            If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                            If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                            If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                            If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                            If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                            If hesab4 <= 0 Then
                                hesab4 = hesab4 * -1
                            End If

                            ' Column11 is set from the new bill's mb600 as an absolute value, the
                            ' same rule used for the first row.
                            If mb600 <= 0 Then
                                hesab4 = mb600 * -1
                            Else
                                hesab4 = mb600
                            End If

                            DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                            'الحساب 
                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column11").Value)

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                            ' Each newly opened return bill adds its first-line Column15 to
                            ' iiz100007, mirroring the i = 0 case.
                            iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value
                            '*****

                        End If

                    End If

                    ' The last return bill is flushed here. iiz100007 also takes the final row's
                    ' Column15 once more, on top of what it already received when that row was
                    ' built.
                    If i = kk2 Then

                        iiz100001 = iiz100001 + mb100
                        iiz100002 = iiz100002 + mb200
                        iiz100004 = iiz100004 + mb400
                        iiz100003 = iiz100003 + mb300
                        iiz100005 = iiz100005 + mb500
                        iiz100006 = iiz100006 + mb600

                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                    End If

                    ' Every return row, merged or new, is set to red text, which marks it apart
                    ' from the purchase rows above.
                    DataGridView1.Rows(kk).DefaultCellStyle.ForeColor = Color.Red

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next

                '********************
                If TextBox2.Text.Trim = "" Then
                    ' Journal rows are taken from bond1 only when bon24 = '1'. They are filtered
                    ' and ordered by dedate instead of bdate.
                    strSQL2 = "select * from bond1 where bon24 ='1' and dedate >= @xx and dedate <= @yy " & _
                    "order by dedate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bond1 where bon24 ='1' and bon1 = @bon1 and dedate >= @xx and dedate <= @yy " & _
                    "order by dedate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                ' The TextBox2 value is matched against bon1 in bond1, in place of bill7 used for
                ' the bill tables.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bon1", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Unlike bills, journal rows are never merged. Each source row gets its own grid
                ' row and is flushed into the totals in the same iteration.
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    DataGridView1.Rows.Add()
                    kk = kk + 1

                    ' All accumulators are zeroed for every journal row, so each mb value below
                    ' holds only this row's amount.
                    mb101 = 0
                    mb102 = 0
                    mb104 = 0
                    mb103 = 0
                    mb105 = 0
                    mb106 = 0
                    mb107 = 0


                    ' Journal fields fill the same columns as bills. bon16 goes to Column12, bon19
                    ' to Column7, bon21 to Column4 and bon17 to Column13, and Column17 (place) is
                    ' left empty.
                    DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("dedate")
                    DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bon16")
                    DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                    DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                    DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("bon19")
                    DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("bon21")
                    DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                    DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bon17")

                    ' bon22 holds the category label, and a blank bon22 is treated the same as the
                    ' basic-rate purchases label. The debt amount then goes to Column6, Column9,
                    ' Column14, Column10 or Column8, according to the label.
                    If data_row2.Item("bon22") = "مشتريات بنسبة اساسية" Or _
                    data_row2.Item("bon22") = "" Then

                        mb101 = mb101 + Val(data_row2.Item("debt"))

                        If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101

                    ElseIf data_row2.Item("bon22") = "استيرادات بنسبة اساسية" Then

                        mb102 = mb102 + Val(data_row2.Item("debt"))

                        If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102

                    ElseIf data_row2.Item("bon22") = "استيرادات بحتساب عكسي" Then

                        mb104 = mb104 + Val(data_row2.Item("debt"))

                        If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104

                    ElseIf data_row2.Item("bon22") = "مشتريات بنسبة صفرية" Then

                        ' mb104 was zeroed at the top of this row and is only raised in the other
                        ' ElseIf arm, so mb103 ends up as just this row's debt.
                        mb103 = mb104 + Val(data_row2.Item("debt"))

                        If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103

                    ElseIf data_row2.Item("bon22") = "مشتريات بنسبة معفاة" Then

                        mb105 = mb105 + Val(data_row2.Item("debt"))

                        If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                    ElseIf data_row2.Item("bon22") = "مرتجع مشتريات بنسبة اساسية" Then

                        ' A basic-rate purchase-return row has the return wording appended to its
                        ' kind in Column3. Its credit, not its debt, goes to backCredit and to
                        ' Column6.
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind") + " " + "مرتجع مشتريات"
                        backCredit = backCredit + Val(data_row2.Item("credit"))

                        If Val(data_row2.Item("credit")) > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = Val(data_row2.Item("credit"))

                    End If

                    ' A second test on the same label separates how Column11 and Column15 are
                    ' filled for return rows and for all other journal rows.
                    If data_row2.Item("bon22") = "مرتجع مشتريات بنسبة اساسية" Then

                        ' The return's bon23 is stored in mb107 and shown negated in Column11. For
                        ' example, a bon23 of 30 displays as -30.
                        mb107 = mb107 + Val(data_row2.Item("bon23"))

                        hesab4 = mb107 * -1
                        DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                        ' Column15 for a return row is credit + bon23, both positive. For example,
                        ' 200 + 30 gives 230, which is added to the return-side total iiz100007.
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("credit")) + Val(data_row2.Item("bon23"))
                        DataGridView1.Rows(kk).DefaultCellStyle.ForeColor = Color.Red

                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                    Else

                        ' A non-return journal row puts bon23 in Column11 and debt + bon23 in
                        ' Column15. That Column15 goes into iiz7 together with the bill rows.
                        mb106 = mb106 + Val(data_row2.Item("bon23"))

                        DataGridView1.Rows(kk).Cells("Column11").Value = mb106
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("debt")) + Val(data_row2.Item("bon23"))
                        iiz7 += DataGridView1.Rows(kk).Cells("Column15").Value

                    End If

                    DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bon1")

                    ' The flush happens on every journal row. A return row has mb101..mb106 at
                    ' zero, so only iiz8 grows for it; any other row leaves iiz8 unchanged.
                    iiz1 = iiz1 + mb101
                    iiz2 = iiz2 + mb102
                    iiz4 = iiz4 + mb104
                    iiz3 = iiz3 + mb103
                    iiz5 = iiz5 + mb105
                    iiz6 = iiz6 + mb106
                    iiz8 = iiz8 + mb107

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next

            ElseIf ComboBox5.Text <> "عرض الكل" And ComboBox3.Text = "عرض الكل" And ComboBox2.Text = "عرض الكل" Then

                If TextBox2.Text.Trim = "" Then
                    strSQL2 = "select * from bill where bill40 = @bill40 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bill where bill40 = @bill40 and bill7 = @bill7 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                End If

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                ' One combo value fills @bill40 here and @bon16 for the journal query further
                ' down.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox5.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill7", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' The grouping rules match the show-all branch. The difference is that Column15
                ' here holds one line's amount rather than a running sum.
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        DataGridView1.Rows.Add()
                        kk = kk + 1

                        mb101 = 0
                        mb102 = 0
                        mb104 = 0
                        mb103 = 0
                        mb105 = 0
                        mb106 = 0
                        mb107 = 0

                        bbb = data_row2.Item("bnumber")

                        DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                        DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                        DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                        DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                        DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                        DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                        DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                        DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                        If data_row2.Item("bill19") = "" Then

                            mb101 = mb101 + 0
                            mb102 = mb102 + 0
                            mb104 = mb104 + 0
                            mb103 = mb103 + 0
                            mb105 = mb105 + Val(data_row2.Item("msum"))
                            mb106 += data_row2.Item("bill15")

                        Else

                            If data_row2.Item("bill100") = "1" Then
                                mb101 = mb101 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "2" Then
                                mb103 = mb103 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "3" Then
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "4" Then
                                mb104 = mb104 + Val(data_row2.Item("msum"))
                            End If
                            mb106 = mb106 + Val(data_row2.Item("bill15"))

                        End If

                        If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                        If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                        If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                        If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                        If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                        DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                        ' Column15 is set to this line's msum + bill15 only, so a merged bill row
                        ' ends up showing its last line's amount.
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))

                        DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                    Else

                        If CStr(data_row2.Item("bnumber")) = bbb Then

                            If data_row2.Item("bill19") = "" Then

                                mb101 = mb101 + 0
                                mb102 = mb102 + 0
                                mb104 = mb104 + 0
                                mb103 = mb103 + 0
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                                mb106 += data_row2.Item("bill15")

                            Else

                                If data_row2.Item("bill100") = "1" Then
                                    mb101 = mb101 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "2" Then
                                    mb103 = mb103 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "3" Then
                                    mb105 = mb105 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "4" Then
                                    mb104 = mb104 + Val(data_row2.Item("msum"))
                                End If
                                mb106 = mb106 + Val(data_row2.Item("bill15"))

                            End If

                            If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                            If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                            If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                            If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                            If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                            DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                            ' Merged lines overwrite Column15 with their own amount, and the
                            ' earlier line's value is replaced.
                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        Else

                            ' No sppr1 reset is needed here, since this branch never uses the
                            ' running sum.
                            DataGridView1.Rows.Add()
                            kk = kk + 1

                            iiz1 = iiz1 + mb101
                            iiz2 = iiz2 + mb102
                            iiz4 = iiz4 + mb104
                            iiz3 = iiz3 + mb103
                            iiz5 = iiz5 + mb105
                            iiz6 = iiz6 + mb106

                            mb101 = 0
                            mb102 = 0
                            mb104 = 0
                            mb103 = 0
                            mb105 = 0
                            mb106 = 0
                            mb107 = 0

                            bbb = data_row2.Item("bnumber")

                            DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                            DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                            DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                            DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                            DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                            DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                            DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                            DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                            DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                            If data_row2.Item("bill19") = "" Then

                                mb101 = mb101 + 0
                                mb102 = mb102 + 0
                                mb104 = mb104 + 0
                                mb103 = mb103 + 0
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                                mb106 += data_row2.Item("bill15")

                            Else

                                If data_row2.Item("bill100") = "1" Then
                                    mb101 = mb101 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "2" Then
                                    mb103 = mb103 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "3" Then
                                    mb105 = mb105 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "4" Then
                                    mb104 = mb104 + Val(data_row2.Item("msum"))
                                End If
                                mb106 = mb106 + Val(data_row2.Item("bill15"))

                            End If


                            If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                            If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                            If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                            If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                            If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                            DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        End If

                    End If

                    ' The last open bill is flushed into iiz1..iiz6, as in the other bill loops.
                    If i = kk2 Then

                        iiz1 = iiz1 + mb101
                        iiz2 = iiz2 + mb102
                        iiz4 = iiz4 + mb104
                        iiz3 = iiz3 + mb103
                        iiz5 = iiz5 + mb105
                        iiz6 = iiz6 + mb106

                    End If

                    ' Column15 holds this line's own msum + bill15 at this point, so iiz7 sums
                    ' every source line even when lines merge.
                    iiz7 += DataGridView1.Rows(kk).Cells("Column15").Value

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next  ' for i = 0 To kk2

                '***********
                If TextBox2.Text.Trim = "" Then
                    ' Return bills are filtered by the same bill40 value and appended below the
                    ' purchases.
                    strSQL2 = "select * from bill4 where bill40 = @bill40 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bill4 where bill40 = @bill40 and bill7 = @bill7 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox5.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill7", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' The return rows reuse the grouping rules of the show-all branch, but the sign of
                ' Column11 differs.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        DataGridView1.Rows.Add()
                        kk = kk + 1

                        mb100 = 0
                        mb200 = 0
                        mb400 = 0
                        mb300 = 0
                        mb500 = 0
                        mb600 = 0

                        bbb = data_row2.Item("bnumber")

                        DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                        DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                        DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                        DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                        DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                        DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                        DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                        DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                        mb100 = mb100 + Val(data_row2.Item("msum"))
                        mb600 = mb600 + Val(data_row2.Item("bill15"))

                        If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                        If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                        If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                        If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                        If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                        ' In this branch Column11 shows bill15 negated, and Column15 flips it
                        ' back. For example, msum 100 and bill15 15 give Column11 = -15 and
                        ' Column15 = 115.
                        hesab4 = mb600 * -1

                        DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column11").Value * -1)

                        DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                    Else

                        ' A matching bnumber grows mb100 and mb600 and recomputes Column11 and
                        ' Column15 from the new totals.
                        If CStr(data_row2.Item("bnumber")) = bbb Then

                            mb100 = mb100 + Val(data_row2.Item("msum"))

                            mb600 = mb600 + Val(data_row2.Item("bill15"))

                            If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                            If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                            If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                            If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                            If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                            hesab4 = mb600 * -1

                            DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column11").Value * -1)

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        Else

                            mb106 = 0

                            DataGridView1.Rows.Add()
                            kk = kk + 1

                            ' The closing return bill is added to the return-side totals before
                            ' the reset below.
                            iiz100001 = iiz100001 + mb100
                            iiz100002 = iiz100002 + mb200
                            iiz100004 = iiz100004 + mb400
                            iiz100003 = iiz100003 + mb300
                            iiz100005 = iiz100005 + mb500
                            iiz100006 = iiz100006 + mb600

                            mb100 = 0
                            mb200 = 0
                            mb400 = 0
                            mb300 = 0
                            mb500 = 0
                            mb600 = 0

                            bbb = data_row2.Item("bnumber")

                            DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                            DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                            DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                            DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                            DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                            DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                            DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                            DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                            DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                            mb100 = mb100 + Val(data_row2.Item("msum"))
                            ' mb106 was set to zero a few lines above, so mb600 starts as this
                            ' line's bill15 alone.
                            mb600 = mb106 + Val(data_row2.Item("bill15"))

                            If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                            If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                            If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                            If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                            If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                            hesab4 = mb600 * -1

                            DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column11").Value * -1)

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        End If

                    End If

                    ' iiz100007 receives only the final row's Column15 in this loop. Earlier
                    ' merged or new rows do not add to it here.
                    If i = kk2 Then

                        iiz100001 = iiz100001 + mb100
                        iiz100002 = iiz100002 + mb200
                        iiz100004 = iiz100004 + mb400
                        iiz100003 = iiz100003 + mb300
                        iiz100005 = iiz100005 + mb500
                        iiz100006 = iiz100006 + mb600

                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                    End If

                    ' Return rows keep red text in this branch as well, applied to the current
                    ' grid row on each pass.
                    DataGridView1.Rows(kk).DefaultCellStyle.ForeColor = Color.Red

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next  ' for i = 0 To kk2

                '************************
                If TextBox2.Text.Trim = "" Then
                    ' The journal query is limited by bon16 matching ComboBox5, on top of bon24 =
                    ' '1' and the date range.
                    strSQL2 = "select * from bond1 where bon16 = @bon16 and bon24 ='1' and dedate >= @xx and dedate <= @yy " & _
                    "order by dedate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bond1 where bon16 = @bon16 and bon24 ='1' and bon1 = @bon1 and dedate >= @xx and dedate <= @yy " & _
                    "order by dedate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bon16", ComboBox5.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bon1", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Each journal row gets its own grid row and its own reset accumulators, exactly
                ' as in the show-all branch.
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    DataGridView1.Rows.Add()
                    kk = kk + 1

                    mb101 = 0
                    mb102 = 0
                    mb104 = 0
                    mb103 = 0
                    mb105 = 0
                    mb106 = 0
                    mb107 = 0

                    DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("dedate")
                    DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bon16")
                    DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                    DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                    DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("bon19")
                    DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("bon21")
                    DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                    DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bon17")

                    ' bon22 chooses the debt column here too, and a blank label again counts as
                    ' basic-rate purchases.
                    If data_row2.Item("bon22") = "مشتريات بنسبة اساسية" Or _
                    data_row2.Item("bon22") = "" Then

                        mb101 = mb101 + Val(data_row2.Item("debt"))

                        If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101

                    ElseIf data_row2.Item("bon22") = "استيرادات بنسبة اساسية" Then

                        mb102 = mb102 + Val(data_row2.Item("debt"))

                        If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102

                    ElseIf data_row2.Item("bon22") = "استيرادات بحتساب عكسي" Then

                        mb104 = mb104 + Val(data_row2.Item("debt"))

                        If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104

                    ElseIf data_row2.Item("bon22") = "مشتريات بنسبة صفرية" Then

                        ' mb104 is still zero for this row, so mb103 takes only the row's debt.
                        mb103 = mb104 + Val(data_row2.Item("debt"))

                        If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103

                    ElseIf data_row2.Item("bon22") = "مشتريات بنسبة معفاة" Then

                        mb105 = mb105 + Val(data_row2.Item("debt"))

                        If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                    ElseIf data_row2.Item("bon22") = "مرتجع مشتريات بنسبة اساسية" Then

                        ' For return rows, the credit goes to backCredit and to Column6. Their
                        ' debt is not used.
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind") + " " + "مرتجع مشتريات"
                        backCredit = backCredit + Val(data_row2.Item("credit"))

                        If Val(data_row2.Item("credit")) > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = Val(data_row2.Item("credit"))

                    End If

                    ' Return rows feed iiz100007 and are coloured red. All other journal rows feed
                    ' iiz7.
                    If data_row2.Item("bon22") = "مرتجع مشتريات بنسبة اساسية" Then

                        mb107 = mb107 + Val(data_row2.Item("bon23"))

                        hesab4 = mb107 * -1
                        DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("credit")) + Val(data_row2.Item("bon23"))
                        DataGridView1.Rows(kk).DefaultCellStyle.ForeColor = Color.Red

                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                    Else

                        mb106 = mb106 + Val(data_row2.Item("bon23"))

                        DataGridView1.Rows(kk).Cells("Column11").Value = mb106
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("debt")) + Val(data_row2.Item("bon23"))
                        iiz7 += DataGridView1.Rows(kk).Cells("Column15").Value

                    End If

                    DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bon1")

                    ' Each journal row is flushed at once. A return row contributes only to iiz8,
                    ' through mb107.
                    iiz1 = iiz1 + mb101
                    iiz2 = iiz2 + mb102
                    iiz4 = iiz4 + mb104
                    iiz3 = iiz3 + mb103
                    iiz5 = iiz5 + mb105
                    iiz6 = iiz6 + mb106
                    iiz8 = iiz8 + mb107

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next

            ElseIf ComboBox5.Text = "عرض الكل" And ComboBox3.Text <> "عرض الكل" And ComboBox2.Text = "عرض الكل" Then

                If TextBox2.Text.Trim = "" Then
                    strSQL2 = "select * from bill where place = @place and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bill where place = @place and bill7 = @bill7 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@place", ComboBox3.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill7", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Grouping and Column15 follow the ComboBox5 branch: Column15 shows the current
                ' line's amount, not a running sum.
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        DataGridView1.Rows.Add()
                        kk = kk + 1

                        mb101 = 0
                        mb102 = 0
                        mb104 = 0
                        mb103 = 0
                        mb105 = 0
                        mb106 = 0
                        mb107 = 0

                        bbb = data_row2.Item("bnumber")

                        DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                        DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                        DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                        DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                        DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                        DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                        DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                        DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                        If data_row2.Item("bill19") = "" Then

                            mb101 = mb101 + 0
                            mb102 = mb102 + 0
                            mb104 = mb104 + 0
                            mb103 = mb103 + 0
                            mb105 = mb105 + Val(data_row2.Item("msum"))
                            mb106 += data_row2.Item("bill15")

                        Else

                            If data_row2.Item("bill100") = "1" Then
                                mb101 = mb101 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "2" Then
                                mb103 = mb103 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "3" Then
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "4" Then
                                mb104 = mb104 + Val(data_row2.Item("msum"))
                            End If
                            mb106 = mb106 + Val(data_row2.Item("bill15"))

                        End If

                        If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                        If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                        If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                        If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                        If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                        DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                        ' The first line of the first bill sets Column15 to its own msum + bill15.
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))

                        DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                    Else

                        If CStr(data_row2.Item("bnumber")) = bbb Then

                            If data_row2.Item("bill19") = "" Then

                                mb101 = mb101 + 0
                                mb102 = mb102 + 0
                                mb104 = mb104 + 0
                                mb103 = mb103 + 0
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                                mb106 += data_row2.Item("bill15")

                            Else

                                If data_row2.Item("bill100") = "1" Then
                                    mb101 = mb101 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "2" Then
                                    mb103 = mb103 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "3" Then
                                    mb105 = mb105 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "4" Then
                                    mb104 = mb104 + Val(data_row2.Item("msum"))
                                End If
                                mb106 = mb106 + Val(data_row2.Item("bill15"))

                            End If


                            If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                            If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                            If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                            If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                            If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                            DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        Else

                            ' A new bill number opens a grid row, after the previous bill's
                            ' category totals are added to iiz1..iiz6.
                            DataGridView1.Rows.Add()
                            kk = kk + 1

                            iiz1 = iiz1 + mb101
                            iiz2 = iiz2 + mb102
                            iiz4 = iiz4 + mb104
                            iiz3 = iiz3 + mb103
                            iiz5 = iiz5 + mb105
                            iiz6 = iiz6 + mb106

                            mb101 = 0
                            mb102 = 0
                            mb104 = 0
                            mb103 = 0
                            mb105 = 0
                            mb106 = 0
                            mb107 = 0

                            bbb = data_row2.Item("bnumber")

                            DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                            DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                            DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                            DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                            DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                            DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                            DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                            DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                            DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                            If data_row2.Item("bill19") = "" Then

                                mb101 = mb101 + 0
                                mb102 = mb102 + 0
                                mb104 = mb104 + 0
                                mb103 = mb103 + 0
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                                mb106 += data_row2.Item("bill15")

                            Else

                                If data_row2.Item("bill100") = "1" Then
                                    mb101 = mb101 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "2" Then
                                    mb103 = mb103 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "3" Then
                                    mb105 = mb105 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "4" Then
                                    mb104 = mb104 + Val(data_row2.Item("msum"))
                                End If
                                mb106 = mb106 + Val(data_row2.Item("bill15"))

                            End If


                            If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                            If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                            If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                            If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                            If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                            DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        End If

                    End If

                    ' The final open bill is flushed here, because no following row will do it.
                    If i = kk2 Then

                        iiz1 = iiz1 + mb101
                        iiz2 = iiz2 + mb102
                        iiz4 = iiz4 + mb104
                        iiz3 = iiz3 + mb103
                        iiz5 = iiz5 + mb105
                        iiz6 = iiz6 + mb106

                    End If

                    ' As in the ComboBox5 branch, iiz7 gathers each line's own amount from
                    ' Column15.
                    iiz7 += DataGridView1.Rows(kk).Cells("Column15").Value

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next  ' for i = 0 To kk2

                '***********
                If TextBox2.Text.Trim = "" Then
                    ' Return bills are filtered by the same place value and follow the bill40
                    ' branch's sign rules.
                    strSQL2 = "select * from bill4 where place = @place and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bill4 where place = @place and bill7 = @bill7 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@place", ComboBox3.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill7", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        DataGridView1.Rows.Add()
                        kk = kk + 1

                        mb100 = 0
                        mb200 = 0
                        mb400 = 0
                        mb300 = 0
                        mb500 = 0
                        mb600 = 0

                        bbb = data_row2.Item("bnumber")

                        DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                        DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                        DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                        DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                        DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                        DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                        DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                        DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                        mb100 = mb100 + Val(data_row2.Item("msum"))
                        mb600 = mb600 + Val(data_row2.Item("bill15"))


                        If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                        If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                        If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                        If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                        If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                        hesab4 = mb600 * -1

                        DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                        ' Column11 is the negated bill15, so the *-1 inside the sum restores a
                        ' positive Column15.
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                        + Val(DataGridView1.Rows(kk).Cells("Column11").Value * -1)

                        DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                    Else

                        If CStr(data_row2.Item("bnumber")) = bbb Then

                            mb100 = mb100 + Val(data_row2.Item("msum"))

                            mb600 = mb600 + Val(data_row2.Item("bill15"))

                            If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                            If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                            If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                            If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                            If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                            hesab4 = mb600 * -1

                            DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column11").Value * -1)

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        Else

                            mb106 = 0

                            DataGridView1.Rows.Add()
                            kk = kk + 1

                            iiz100001 = iiz100001 + mb100
                            iiz100002 = iiz100002 + mb200
                            iiz100004 = iiz100004 + mb400
                            iiz100003 = iiz100003 + mb300
                            iiz100005 = iiz100005 + mb500
                            iiz100006 = iiz100006 + mb600

                            mb100 = 0
                            mb200 = 0
                            mb400 = 0
                            mb300 = 0
                            mb500 = 0
                            mb600 = 0

                            bbb = data_row2.Item("bnumber")

                            DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                            DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                            DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                            DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                            DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                            DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                            DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                            DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                            DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                            mb100 = mb100 + Val(data_row2.Item("msum"))
                            ' With mb106 just zeroed, mb600 equals this line's bill15.
                            mb600 = mb106 + Val(data_row2.Item("bill15"))

                            If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                            If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                            If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                            If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                            If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                            hesab4 = mb600 * -1

                            DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column6").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column9").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column14").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column10").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column8").Value) _
                            + Val(DataGridView1.Rows(kk).Cells("Column11").Value * -1)

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        End If


                    End If

                    ' Only the last return row's Column15 is added to iiz100007 in this loop.
                    If i = kk2 Then

                        iiz100001 = iiz100001 + mb100
                        iiz100002 = iiz100002 + mb200
                        iiz100004 = iiz100004 + mb400
                        iiz100003 = iiz100003 + mb300
                        iiz100005 = iiz100005 + mb500
                        iiz100006 = iiz100006 + mb600

                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                    End If

                    ' Every return row is shown in red text.
                    DataGridView1.Rows(kk).DefaultCellStyle.ForeColor = Color.Red

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next  ' for i = 0 To kk2

                '*********
                If TextBox2.Text.Trim = "" Then
                    ' This bond1 query has no place condition, so journal rows are listed whatever
                    ' ComboBox3 holds; only the date and TextBox2 filters apply.
                    strSQL2 = "select * from bond1 where bon24 ='1' and dedate >= @xx and dedate <= @yy " & _
                    "order by dedate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bond1 where bon24 ='1' and bon1 = @bon1 and dedate >= @xx and dedate <= @yy " & _
                    "order by dedate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bon1", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    DataGridView1.Rows.Add()
                    kk = kk + 1

                    mb101 = 0
                    mb102 = 0
                    mb104 = 0
                    mb103 = 0
                    mb105 = 0
                    mb106 = 0
                    mb107 = 0

                    DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("dedate")
                    DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bon16")
                    DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                    DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                    DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("bon19")
                    DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("bon21")
                    DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                    DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bon17")

                    ' The category selection is the same as in the other journal loops, with a
                    ' blank bon22 going to Column6.
                    If data_row2.Item("bon22") = "مشتريات بنسبة اساسية" Or _
                    data_row2.Item("bon22") = "" Then

                        mb101 = mb101 + Val(data_row2.Item("debt"))

                        If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101

                    ElseIf data_row2.Item("bon22") = "استيرادات بنسبة اساسية" Then

                        mb102 = mb102 + Val(data_row2.Item("debt"))

                        If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102

                    ElseIf data_row2.Item("bon22") = "استيرادات بحتساب عكسي" Then

                        mb104 = mb104 + Val(data_row2.Item("debt"))

                        If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104

                    ElseIf data_row2.Item("bon22") = "مشتريات بنسبة صفرية" Then

                        ' mb104 is zero for this row at this point, so mb103 receives the debt
                        ' alone.
                        mb103 = mb104 + Val(data_row2.Item("debt"))

                        If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103

                    ElseIf data_row2.Item("bon22") = "مشتريات بنسبة معفاة" Then

                        mb105 = mb105 + Val(data_row2.Item("debt"))

                        If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                    ElseIf data_row2.Item("bon22") = "مرتجع مشتريات بنسبة اساسية" Then

                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind") + " " + "مرتجع مشتريات"
                        backCredit = backCredit + Val(data_row2.Item("credit"))

                        If Val(data_row2.Item("credit")) > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = Val(data_row2.Item("credit"))

                    End If

                    ' A return row's Column15 is credit + bon23 and counts toward the return side.
                    ' Any other row's debt + bon23 counts toward iiz7.
                    If data_row2.Item("bon22") = "مرتجع مشتريات بنسبة اساسية" Then

                        mb107 = mb107 + Val(data_row2.Item("bon23"))

                        hesab4 = mb107 * -1
                        DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("credit")) + Val(data_row2.Item("bon23"))
                        DataGridView1.Rows(kk).DefaultCellStyle.ForeColor = Color.Red

                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                    Else

                        mb106 = mb106 + Val(data_row2.Item("bon23"))

                        DataGridView1.Rows(kk).Cells("Column11").Value = mb106
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("debt")) + Val(data_row2.Item("bon23"))
                        iiz7 += DataGridView1.Rows(kk).Cells("Column15").Value

                    End If

                    DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bon1")

                    ' Per-row flush. iiz8 grows only through return rows.
                    iiz1 = iiz1 + mb101
                    iiz2 = iiz2 + mb102
                    iiz4 = iiz4 + mb104
                    iiz3 = iiz3 + mb103
                    iiz5 = iiz5 + mb105
                    iiz6 = iiz6 + mb106
                    iiz8 = iiz8 + mb107

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next

            ElseIf ComboBox2.Text = "فاتورة مشتريات" Then

                If TextBox2.Text.Trim = "" Then
                    strSQL2 = "select * from bill where bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bill where bill7 = @bill7 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                End If
                ' Only the optional bill7 condition and the dates limit this query.
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill7", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        DataGridView1.Rows.Add()
                        kk = kk + 1

                        ' mb107 is not cleared here, but this branch never reads it.
                        mb101 = 0
                        mb102 = 0
                        mb104 = 0
                        mb103 = 0
                        mb105 = 0
                        mb106 = 0

                        bbb = data_row2.Item("bnumber")

                        DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                        DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                        DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                        DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                        DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                        DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                        DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                        DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                        If data_row2.Item("bill19") = "" Then

                            mb101 = mb101 + 0
                            mb102 = mb102 + 0
                            mb104 = mb104 + 0
                            mb103 = mb103 + 0
                            mb105 = mb105 + Val(data_row2.Item("msum"))
                            mb106 += data_row2.Item("bill15")

                        Else

                            If data_row2.Item("bill100") = "1" Then
                                mb101 = mb101 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "2" Then
                                mb103 = mb103 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "3" Then
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                            ElseIf data_row2.Item("bill100") = "4" Then
                                mb104 = mb104 + Val(data_row2.Item("msum"))
                            End If
                            mb106 = mb106 + Val(data_row2.Item("bill15"))

                        End If

                        If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                        If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                        If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                        If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                        If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                        DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                        ' mb106 was just zeroed and then took this line's bill15, so Column15 is
                        ' the first line's msum + bill15.
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("msum")) + CDbl(mb106)

                        DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                    Else

                        If CStr(data_row2.Item("bnumber")) = bbb Then

                            If data_row2.Item("bill19") = "" Then

                                mb101 = mb101 + 0
                                mb102 = mb102 + 0
                                mb104 = mb104 + 0
                                mb103 = mb103 + 0
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                                mb106 += data_row2.Item("bill15")

                            Else

                                If data_row2.Item("bill100") = "1" Then
                                    mb101 = mb101 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "2" Then
                                    mb103 = mb103 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "3" Then
                                    mb105 = mb105 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "4" Then
                                    mb104 = mb104 + Val(data_row2.Item("msum"))
                                End If
                                mb106 = mb106 + Val(data_row2.Item("bill15"))

                            End If

                            If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                            If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                            If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                            If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                            If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                            DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                            ' Column15 grows by each merged line's msum + bill15. For example, 115
                            ' from the first line plus a second line of 50 + 7.5 gives 172.5.
                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(DataGridView1.Rows(kk).Cells("Column15").Value) + Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        Else

                            ' A new bill flushes the previous one's category totals and clears the
                            ' accumulators.
                            DataGridView1.Rows.Add()
                            kk = kk + 1

                            iiz1 = iiz1 + mb101
                            iiz2 = iiz2 + mb102
                            iiz4 = iiz4 + mb104
                            iiz3 = iiz3 + mb103
                            iiz5 = iiz5 + mb105
                            iiz6 = iiz6 + mb106

                            mb101 = 0
                            mb102 = 0
                            mb104 = 0
                            mb103 = 0
                            mb105 = 0
                            mb106 = 0

                            bbb = data_row2.Item("bnumber")

                            DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                            DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                            DataGridView1.Rows(kk).Cells("Column17").Value = data_row2.Item("place")
                            DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                            DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                            DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                            DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                            DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                            DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                            If data_row2.Item("bill19") = "" Then

                                mb101 = mb101 + 0
                                mb102 = mb102 + 0
                                mb104 = mb104 + 0
                                mb103 = mb103 + 0
                                mb105 = mb105 + Val(data_row2.Item("msum"))
                                mb106 += data_row2.Item("bill15")

                            Else

                                If data_row2.Item("bill100") = "1" Then
                                    mb101 = mb101 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "2" Then
                                    mb103 = mb103 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "3" Then
                                    mb105 = mb105 + Val(data_row2.Item("msum"))
                                ElseIf data_row2.Item("bill100") = "4" Then
                                    mb104 = mb104 + Val(data_row2.Item("msum"))
                                End If
                                mb106 = mb106 + Val(data_row2.Item("bill15"))

                            End If


                            If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101
                            If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102
                            If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104
                            If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103
                            If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                            DataGridView1.Rows(kk).Cells("Column11").Value = mb106

                            ' As on the first row, Column15 starts at this line's msum + bill15,
                            ' since mb106 holds only its bill15.
                            DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("msum")) + CDbl(mb106)

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        End If

                    End If

                    ' The last bill's totals are flushed once the final source row is reached.
                    If i = kk2 Then

                        iiz1 = iiz1 + mb101
                        iiz2 = iiz2 + mb102
                        iiz4 = iiz4 + mb104
                        iiz3 = iiz3 + mb103
                        iiz5 = iiz5 + mb105
                        iiz6 = iiz6 + mb106

                    End If

                    ' iiz7 adds each line's msum + bill15 straight from the source row,
                    ' independent of the grid cells.
                    iiz7 = iiz7 + Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next


            ElseIf ComboBox2.Text = "فاتورة مرتجع مشتريات" Then

                If TextBox2.Text.Trim = "" Then
                    strSQL2 = "select * from bill4 where bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bill4 where bill7 = @bill7 and bdate >= @xx and bdate <= @yy " & _
                    "order by bdate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bill7", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        DataGridView1.Rows.Add()
                        kk = kk + 1

                        mb100 = 0
                        mb200 = 0
                        mb400 = 0
                        mb300 = 0
                        mb500 = 0
                        mb600 = 0
                        ' sppr1 starts the Column15 running sum for this return bill.
                        sppr1 = 0

                        bbb = data_row2.Item("bnumber")

                        DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                        DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                        DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                        DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                        DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                        DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                        DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                        mb100 = mb100 + Val(data_row2.Item("msum"))

                        If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                        If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                        If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                        If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                        If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                        mb600 = mb600 + Val(data_row2.Item("bill15"))
                        ' Unlike the other bill4 loops, Column11 here shows mb600 with its own
                        ' sign, neither made absolute nor negated.
                        DataGridView1.Rows(kk).Cells("Column11").Value = mb600

                        hesab = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))
                        sppr1 = sppr1 + hesab
                        ' Column15 is the running msum + bill15 of the bill's lines so far, built
                        ' the same way as in the show-all purchase loop.
                        DataGridView1.Rows(kk).Cells("Column15").Value = sppr1

                        ' The opening line of each bill adds its Column15 to iiz100007. Because
                        ' that equals the line's own amount, the total ends up as the sum of all
                        ' lines.
                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                        DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                    Else

                        If CStr(data_row2.Item("bnumber")) = bbb Then

                            mb100 = mb100 + Val(data_row2.Item("msum"))

                            If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                            If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                            If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                            If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                            If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                            mb600 = mb600 + Val(data_row2.Item("bill15"))
                            DataGridView1.Rows(kk).Cells("Column11").Value = mb600

                            hesab = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))
                            sppr1 = sppr1 + hesab
                            DataGridView1.Rows(kk).Cells("Column15").Value = sppr1

                            ' Merged lines add only their own msum + bill15, so iiz100007 is not
                            ' double-counted.
                            iiz100007 = iiz100007 + hesab

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        Else

                            ' A new return bill starts a fresh grid row after the previous bill's
                            ' totals are flushed.
                            DataGridView1.Rows.Add()
                            kk = kk + 1

                            iiz100001 = iiz100001 + mb100
                            iiz100002 = iiz100002 + mb200
                            iiz100004 = iiz100004 + mb400
                            iiz100003 = iiz100003 + mb300
                            iiz100005 = iiz100005 + mb500
                            iiz100006 = iiz100006 + mb600

                            mb100 = 0
                            mb200 = 0
                            mb400 = 0
                            mb300 = 0
                            mb500 = 0
                            mb600 = 0
                            ' The running sum is restarted for the new bill.
                            sppr1 = 0

                            bbb = data_row2.Item("bnumber")

                            DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("bdate")
                            DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bill40")
                            DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                            DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                            DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("scubnum")
                            DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("acount")
                            DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                            DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bill19")

                            mb100 = mb100 + Val(data_row2.Item("msum"))

                            If mb100 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb100
                            If mb200 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb200
                            If mb400 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb400
                            If mb300 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb300
                            If mb500 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb500

                            mb600 = mb600 + Val(data_row2.Item("bill15"))
                            DataGridView1.Rows(kk).Cells("Column11").Value = mb600

                            hesab = Val(data_row2.Item("msum")) + Val(data_row2.Item("bill15"))
                            sppr1 = sppr1 + hesab
                            DataGridView1.Rows(kk).Cells("Column15").Value = sppr1

                            ' The first line of the new bill adds its Column15, which equals that
                            ' line's amount because sppr1 was just reset.
                            iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                            DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bill7")

                        End If

                    End If

                    ' No Column15 is added to iiz100007 at the last row here, because every line
                    ' was already counted as it was read. These rows are also not coloured red.
                    If i = kk2 Then

                        iiz100001 = iiz100001 + mb100
                        iiz100002 = iiz100002 + mb200
                        iiz100004 = iiz100004 + mb400
                        iiz100003 = iiz100003 + mb300
                        iiz100005 = iiz100005 + mb500
                        iiz100006 = iiz100006 + mb600

                    End If

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next

            ElseIf ComboBox2.Text = "سند القيد" Then

                If TextBox2.Text.Trim = "" Then
                    strSQL2 = "select * from bond1 where bon24 ='1' and dedate >= @xx and dedate <= @yy " & _
                    "order by dedate,bnumber "
                ElseIf TextBox2.Text.Trim <> "" Then
                    strSQL2 = "select * from bond1 where bon24 ='1' and bon1 = @bon1 and dedate >= @xx and dedate <= @yy " & _
                    "order by dedate,bnumber "
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bon1", TextBox2.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@xx", If(xx, ""))
                data_adapter2.SelectCommand.Parameters.AddWithValue("@yy", If(yy, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)

                    DataGridView1.Rows.Add()
                    kk = kk + 1

                    mb101 = 0
                    mb102 = 0
                    mb104 = 0
                    mb103 = 0
                    mb105 = 0
                    mb106 = 0
                    mb107 = 0


                    DataGridView1.Rows(kk).Cells("Column1").Value = data_row2.Item("dedate")
                    DataGridView1.Rows(kk).Cells("Column12").Value = data_row2.Item("bon16")
                    DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind")
                    DataGridView1.Rows(kk).Cells("Column2").Value = Val(data_row2.Item("bnumber"))
                    DataGridView1.Rows(kk).Cells("Column7").Value = data_row2.Item("bon19")
                    DataGridView1.Rows(kk).Cells("Column4").Value = data_row2.Item("bon21")
                    DataGridView1.Rows(kk).Cells("Column5").Value = data_row2.Item("declaration")

                    DataGridView1.Rows(kk).Cells("Column13").Value = data_row2.Item("bon17")

                    ' The bon22 label chooses the debt column, and a blank label counts as
                    ' basic-rate purchases.
                    If data_row2.Item("bon22") = "مشتريات بنسبة اساسية" Or _
                    data_row2.Item("bon22") = "" Then

                        mb101 = mb101 + Val(data_row2.Item("debt"))

                        If mb101 > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = mb101

                    ElseIf data_row2.Item("bon22") = "استيرادات بنسبة اساسية" Then

                        mb102 = mb102 + Val(data_row2.Item("debt"))

                        If mb102 > 0 Then DataGridView1.Rows(kk).Cells("Column9").Value = mb102

                    ElseIf data_row2.Item("bon22") = "استيرادات بحتساب عكسي" Then

                        mb104 = mb104 + Val(data_row2.Item("debt"))

                        If mb104 > 0 Then DataGridView1.Rows(kk).Cells("Column14").Value = mb104

                    ElseIf data_row2.Item("bon22") = "مشتريات بنسبة صفرية" Then

                        ' mb104 is still zero on this row, so mb103 receives only the debt.
                        mb103 = mb104 + Val(data_row2.Item("debt"))

                        If mb103 > 0 Then DataGridView1.Rows(kk).Cells("Column10").Value = mb103

                    ElseIf data_row2.Item("bon22") = "مشتريات بنسبة معفاة" Then

                        mb105 = mb105 + Val(data_row2.Item("debt"))

                        If mb105 > 0 Then DataGridView1.Rows(kk).Cells("Column8").Value = mb105

                    ElseIf data_row2.Item("bon22") = "مرتجع مشتريات بنسبة اساسية" Then

                        DataGridView1.Rows(kk).Cells("Column3").Value = data_row2.Item("bkind") + " " + "مرتجع مشتريات"
                        backCredit = backCredit + Val(data_row2.Item("credit"))

                        If Val(data_row2.Item("credit")) > 0 Then DataGridView1.Rows(kk).Cells("Column6").Value = Val(data_row2.Item("credit"))

                    End If

                    If data_row2.Item("bon22") = "مرتجع مشتريات بنسبة اساسية" Then

                        mb107 = mb107 + Val(data_row2.Item("bon23"))

                        hesab4 = mb107 * -1
                        DataGridView1.Rows(kk).Cells("Column11").Value = hesab4

                        ' mb107 holds only this row's bon23 after the reset, so Column15 is credit
                        ' + bon23, as in the other journal loops.
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("credit")) + CDbl(mb107)
                        DataGridView1.Rows(kk).DefaultCellStyle.ForeColor = Color.Red

                        iiz100007 += DataGridView1.Rows(kk).Cells("Column15").Value

                    Else

                        mb106 = mb106 + Val(data_row2.Item("bon23"))

                        DataGridView1.Rows(kk).Cells("Column11").Value = mb106
                        ' mb106 holds only this row's bon23, so Column15 is debt + bon23.
                        DataGridView1.Rows(kk).Cells("Column15").Value = Val(data_row2.Item("debt")) + CDbl(mb106)
                        iiz7 += DataGridView1.Rows(kk).Cells("Column15").Value

                    End If

                    DataGridView1.Rows(kk).Cells("Column18").Value = data_row2.Item("bon1")

                    ' Each journal row is flushed at once. Return rows reach iiz8 and the others
                    ' reach iiz1..iiz6.
                    iiz1 = iiz1 + mb101
                    iiz2 = iiz2 + mb102
                    iiz4 = iiz4 + mb104
                    iiz3 = iiz3 + mb103
                    iiz5 = iiz5 + mb105
                    iiz6 = iiz6 + mb106
                    iiz8 = iiz8 + mb107

                    Call Sppr(i, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next

            End If

            ' Sorting runs after all totals and merges are done, so it only reorders the display.
            ' Bills, returns and journal rows end up interleaved by their Column1 value.
            DataGridView1.Sort(Column1, System.ComponentModel.ListSortDirection.Ascending)

            ' Row colouring runs on the sorted grid, and numbering comes after it, so the numbers
            ' follow the sorted order.
            Call coloring_rows_DataGridView(DataGridView1)
            Application.DoEvents()
            Call AutoNumberDataGridRows(DataGridView1)
            Application.DoEvents()

            ' The purchase-side category totals are written to their labels: Column6, Column9 and
            ' Column14 first.
            Label13.Text = iiz1
            Label5.Text = iiz2
            Label19.Text = iiz4
            ' Label25 groups the Column6, Column9 and Column14 totals. For example, 1000 + 200 +
            ' 50 shows 1250.
            Label25.Text = CDbl(iiz1 + iiz2 + iiz4)

            ' Label27 groups the Column10 and Column8 totals.
            Label8.Text = iiz3
            Label15.Text = iiz5
            Label27.Text = iiz3 + iiz5
            ' Label22 is rebuilt from the two label texts through Val, so it depends on those
            ' texts staying plain numbers.
            Label22.Text = Val(Label25.Text) + Val(Label27.Text)

            ' Label16 is the purchase-side Column11 total.
            Label16.Text = iiz6

            ' Label48 is the purchase-side grand total, which includes non-return journal rows.
            Label48.Text = iiz7

            ' Label43 is the return Column6 total. It adds backCredit, the credit of journal
            ' return rows, which never passed through iiz100001.
            Label43.Text = iiz100001 + backCredit
            Label41.Text = iiz100002
            Label35.Text = iiz100004
            ' Label31 is the return-side counterpart of Label25, with backCredit included.
            Label31.Text = CDbl(backCredit + iiz100001 + iiz100002 + iiz100004)
            Label39.Text = iiz100003
            Label37.Text = iiz100005
            Label29.Text = iiz100003 + iiz100005
            ' Label33 adds the two return groups, again through Val on label text.
            Label33.Text = Val(Label31.Text) + Val(Label29.Text)

            ' Label45 combines the bill15 total of return bills with the bon23 of journal returns.
            Label45.Text = iiz100006 + iiz8
            ' Label54 is the return-side grand total.
            Label54.Text = Val(Label33.Text) + Val(Label45.Text)

            ' Label52 is the purchase group minus the return group. For example, 1250 - 300 = 950.
            Label52.Text = Val(Label25.Text) - Val(Label31.Text)

            ' Label51 nets the Column11 totals: purchase side minus return side.
            Label51.Text = Val(Label16.Text) - Val(Label45.Text)
            ' Label56 is the overall purchase total minus the overall return total.
            Label56.Text = Val(Label48.Text) - Val(Label54.Text)

            ' When CheckBox1 is ticked, a per-row comparison fills the otherwise hidden Column16.
            If CheckBox1.Checked = True Then

                ' lap_datagridveiw1 is called before the loop, and cr11 is then used as the loop's
                ' last row index.
                Call lap_datagridveiw1()

                Dim sppr_tot3 As Decimal = 0
                Dim z1 As Decimal

                For m As Integer = 0 To cr11

                    ' An empty Column6 cell converts to zero, which the not-posted test below
                    ' relies on.
                    Dim y1 As Decimal = DataGridView1.Rows(m).Cells("Column6").Value

                    Dim iz0 As Decimal = DataGridView1.Rows(m).Cells("Column11").Value

                    ' The date is compared as text, so the threshold tests follow character order.
                    ' This matches date order only when both sides use the same zero-padded
                    ' year-first layout.
                    Dim its_date As String = DataGridView1.Rows(m).Cells("Column1").Value

                    ' The first threshold that the date does not exceed picks the rate: bas654,
                    ' then bas720, then bas723. Every later date falls through to bas726.
                    If its_date <= bas719 Then
                        z1 = bas654
                    ElseIf its_date <= bas722 Then
                        z1 = bas720
                    ElseIf its_date <= bas725 Then
                        z1 = bas723
                    ElseIf its_date <> bas728 Or its_date = bas728 Then
                        z1 = bas726
                    End If

                    ' The expected amount is Column6 times the rate percent. For example, a
                    ' Column6 of 200 at a rate of 15 gives 30.
                    Dim its_plus1 As Decimal = (y1 * z1) / 100
                    ' The product is rounded through the countn format string before it is
                    ' compared, so tiny fractions do not produce false mismatches.
                    its_plus1 = CDbl(Format(its_plus1, countn))
                    ' The difference is Column11 minus the expected amount. For example, a
                    ' Column11 of 30 against an expected 30 gives 0.
                    Dim its_minus As Decimal = iz0 - its_plus1
                    sppr_tot3 = sppr_tot3 + its_minus

                    ' A row with a zero Column6 and a zero Column15 is marked as not posted and
                    ' given a red background. This test comes before the match check.
                    If y1 = 0 And DataGridView1.Rows(m).Cells("Column15").Value = 0 Then

                        DataGridView1.Rows(m).Cells("Column16").Value = "غير مرحل"
                        DataGridView1.Rows(m).DefaultCellStyle.BackColor = Color.Red

                    ElseIf its_minus = 0 Then

                        ' A zero difference marks the row as matching, and its background is left
                        ' unchanged.
                        DataGridView1.Rows(m).Cells("Column16").Value = "مطابق"

                    Else

                        ' Any other difference is written into Column16 and the row background
                        ' turns gold.
                        DataGridView1.Rows(m).Cells("Column16").Value = its_minus
                        DataGridView1.Rows(m).DefaultCellStyle.BackColor = Color.Gold

                    End If

                Next

                ' Label57 shows the sum of all row differences, including those of rows marked
                ' matching or not posted.
                Label57.Text = sppr_tot3

                ' Column16 is shown only when the check has run, and it is hidden again otherwise.
                Column16.Visible = True
            Else
                Column16.Visible = False
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Any failure, from a query to a conversion to a label, shows its message. The grid
            ' keeps the rows added so far, and the labels keep their old values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4856")
        Finally
            ' Finally clears the progress bar and restores the cursor whether or not the report
            ' finished.
            ProgressBar1.Value = 0
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
