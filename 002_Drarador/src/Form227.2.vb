' When Process1 exits, this handler rebuilds DataGridView1 as a date-range report and then fills
' the summary labels. It reads up to four sources in turn: sales invoices, point-of-sale invoices,
' sales returns when CheckBox3 is ticked, and basic-commission vouchers. Each source has its own
' SQL query over the date strings tst1 and tst2, and every pass appends rows through the shared
' index ll. The three bill passes collapse each invoice's lines into one grid row keyed on bnumber
' and split its amounts by payment code into separate columns. After the passes, blank rows are
' removed and the grid is sorted by date and numbered. A final loop re-reads the cells to total
' sales and returns and, when CheckBox1 or CheckBox2 is ticked, to check each row's commission
' against a percentage or against a matching row in another table.
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class Form227
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The handler reads only form controls and shared fields and clears the grid before it starts,
    ''' so each run rebuilds the report from scratch and discards any earlier result.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try

            ' tst is reused. It first holds the day part while the dates are rebuilt, and later
            ' the bnumber of the current data row. tst3 and tst4 hold the month and year parts
            ' only during the date rebuild.
            Dim tst As String
            Dim tst1, tst2 As String
            Dim tst3, tst4 As String
            Dim ll As Integer
            ' bpry holds the bnumber of the previous data row in the current pass, and each new
            ' row is compared against it to detect an invoice change. ctr_val receives the first
            ' sales row's bill40.
            Dim bpry, ctr_val As String
            ' These sales-side accumulators collect amounts per payment code across the sales and
            ' point-of-sale passes: asdif for code 1, empty and unlisted codes, red7 for 2, sem
            ' for 3, kay for 5 and tag for 6. They mirror Column6, Column14, Column8, Column9 and
            ' Column10, and as Decimal locals they start at 0.
            Dim bon7asdif, bon7red7, bon7sem, bon7kay, bon7tag As Decimal
            ' The returns pass uses this second set with the same code-to-suffix mapping, keyed on
            ' bill64 instead of bill100, so return amounts never mix into the bon7 totals.
            Dim bon3asdif, bon3red7, bon3sem, bon3kay, bon3tag As Decimal
            ' The wait cursor is restored in Finally, so it also resets after an error.
            Me.Cursor = Cursors.WaitCursor
            ' Clearing first makes row indexes start again at 0, which ll relies on. If the grid
            ' shows a new-row placeholder, Rows.Add inserts above it, so each added row's index
            ' still equals ll.
            DataGridView1.Rows.Clear()
            ' ll holds the index of the last grid row written. Starting at -1 makes the first
            ' Rows.Add land on index 0.
            ll = -1
            ' Only these bas84 values produce yyyy/MM/dd strings for the date filters. For "10",
            ' "1", "12" and "2" the picker values are formatted directly. For "6" and "0" the
            ' picker text is rebuilt by hand. Any other value leaves tst1 and tst2 unassigned
            ' before they are concatenated into every query below.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                ' In a .NET custom date format the slash stands for the current culture's date
                ' separator, so these strings use that separator. With a slash separator, day 5 of
                ' month 3 comes out as the year followed by /03/05.
                tst1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                tst2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                ' Text is what the picker displays, so its shape depends on the picker's format
                ' settings rather than on a fixed pattern.
                tst1 = DateTimePicker1.Text.ToString
                tst2 = DateTimePicker2.Text.ToString
                ' This assumes the picker text reads dd/MM/yyyy whenever its third character is a
                ' slash. Characters 0-1 are the day, 3-4 the month and 6-9 the year, so
                ' "05/03/yyyy" becomes "yyyy/03/05". Text in any other shape is passed to SQL
                ' unchanged.
                If tst1.Substring(2, 1).ToString = "/" Then
                    tst = tst1.Substring(0, 2).ToString
                    tst3 = tst1.Substring(3, 2).ToString
                    tst4 = tst1.Substring(6, 4).ToString
                    tst1 = tst4 & "/" & tst3 & "/" & tst
                    tst = tst2.Substring(0, 2).ToString
                    tst3 = tst2.Substring(3, 2).ToString
                    tst4 = tst2.Substring(6, 4).ToString
                    tst2 = tst4 & "/" & tst3 & "/" & tst
                End If
            End If
            ' When bas788 is "1", the sales query also drops rows whose bill16 is 'i1'. Otherwise
            ' the marg55 queries run without that filter.
            If bas788 <> "1" Then
                ' The jump skips the bill16-filtered builders and lands on the unfiltered ones at
                ' marg55. When bas788 is "1", control falls through instead and later jumps past
                ' marg55 to marg00.
                GoTo marg55
            End If
            ' All four TextBox1/TextBox2 combinations build the same statement. Only the ComboBox5
            ' choice changes the query, by adding the @branch filter.
            If TextBox1.Text.Trim = "" And TextBox2.Text.Trim = "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    ' The dates are spliced in as quoted literals, while the branch travels as a
                    ' parameter. bill31 = '' keeps only rows with an empty bill31, which are the
                    ' ones labelled as plain sales. Sorting bill45 descending puts the largest
                    ' bill45 first within each invoice.
                    strSQL2 = "select * from bill2 where bill16 <> " & "'" & "i1" & "'" & " and bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bill16 <> " & "'" & "i1" & "'" & " and bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim <> "" And TextBox2.Text.Trim = "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bill16 <> " & "'" & "i1" & "'" & " and bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bill16 <> " & "'" & "i1" & "'" & " and bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim = "" And TextBox2.Text.Trim <> "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bill16 <> " & "'" & "i1" & "'" & " and bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bill16 <> " & "'" & "i1" & "'" & " and bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim <> "" And TextBox2.Text.Trim <> "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bill16 <> " & "'" & "i1" & "'" & " and bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bill16 <> " & "'" & "i1" & "'" & " and bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            End If
            ' All eight sales builders meet at marg00. Without this jump, the marg55 block would
            ' overwrite strSQL2 with the statement that has no bill16 condition.
            GoTo marg00
marg55:
            If TextBox1.Text.Trim = "" And TextBox2.Text.Trim = "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    ' This statement matches the bill16-filtered ones except for the bill16 <>
                    ' 'i1' condition, so rows whose bill16 is 'i1' are included.
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim <> "" And TextBox2.Text.Trim = "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim = "" And TextBox2.Text.Trim <> "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim <> "" And TextBox2.Text.Trim <> "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            End If
marg00:
            ' The adapter is built from the statement text and CSUD, which is passed as the
            ' connection string. Fill opens and closes that connection itself.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' @branch is added in both cases. When "show all" is selected the statement has no
            ' @branch, and the value goes unused.
            DirectCast(data_adapter2.SelectCommand, SqlClient.SqlCommand).Parameters.AddWithValue("@branch", ComboBox5.Text)
            ' A fresh DataSet for each query matters. Filling an existing set would add rows to
            ' its old table, so Tables(0) would mix this query's rows with the previous pass's.
            data_set2 = New DataSet
            ' Fill creates Tables(0) even when no rows match, so the table exists and Rows.Count
            ' is simply 0.
            data_adapter2.Fill(data_set2)
            ' An empty result gives -1, so the loop body never runs and no grid row is added.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' icp, icn, icd, icm and ict are the running per-invoice amounts for codes 1, 2, 3, 5
            ' and 6, and they are reset whenever a new grid row opens. i18 collects commission
            ' across every pass. ico and iarjad are only added to in the voucher loop.
            Dim icp, icm, icn, icd, i18, ict, ico, iarjad As Decimal
            ' Rows arrive ordered by bill40, then bnumber, then bill45 descending. A new grid row
            ' opens only when bnumber changes and that row has bill45 = "1". Every later row with
            ' the same bnumber is added into the running per-invoice totals of grid row ll. The
            ' ordering is what keeps each invoice's lines together.
            For x2 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(x2)
                ' The first row always adds a grid row, even when its bill45 is not "1". In that
                ' case the row stays blank and is removed by the cleanup loop after the voucher
                ' pass.
                If x2 = 0 Then
                    icp = 0
                    icn = 0
                    icd = 0
                    icm = 0
                    ict = 0
                    ' tst and bpry both take the first row's bnumber, so the next row with the
                    ' same bnumber is treated as a continuation line.
                    tst = data_row2("bnumber")
                    ctr_val = data_row2("bill40")
                    bpry = tst
                    DataGridView1.Rows.Add()
                    ll += 1
                    If data_row2("bill45") = "1" Then
                        DataGridView1.Rows(ll).Cells("Column1").Value = data_row2("bdate")
                        DataGridView1.Rows(ll).Cells("Column12").Value = data_row2("bill40")
                        ' A bill31 of "1" or "2" marks point-of-sale and turns the row dark red,
                        ' and an empty bill31 marks plain sales in black. Any other bill31 leaves
                        ' Column3 empty and the colour unchanged, so the totals loop counts that
                        ' row on the sales side.
                        If data_row2("bill31") = "1" Or data_row2("bill31") = "2" Then
                            DataGridView1.Rows(ll).Cells("Column3").Value = "نقطة بيع"
                            DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.DarkRed
                        ElseIf data_row2("bill31") = "" Then
                            DataGridView1.Rows(ll).Cells("Column3").Value = "مبيعات"
                            DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.Black
                        End If
                        ' Val keeps the leading number, so "0042" is stored as 42 and the column
                        ' displays and sorts as a number rather than as text.
                        DataGridView1.Rows(ll).Cells("Column2").Value = Val(data_row2("bnumber"))
                        DataGridView1.Rows(ll).Cells("Column7").Value = data_row2("scubnum")
                        DataGridView1.Rows(ll).Cells("Column4").Value = data_row2("acount")
                        DataGridView1.Rows(ll).Cells("Column5").Value = data_row2("declaration")
                        ' A bill101 of "0" is shown as an empty cell rather than a zero.
                        If data_row2("bill101") = "0" Then
                            DataGridView1.Rows(ll).Cells("Column13").Value = ""
                        Else
                            DataGridView1.Rows(ll).Cells("Column13").Value = data_row2("bill101")
                        End If

                        ' On the first invoice, an empty bill100 counts as cash, the same as "1".
                        ' When bas738 = "2" the cash amount is msum minus bill3: msum 500 with
                        ' bill3 50 records 450.
                        If data_row2("bill100") = "1" Or data_row2("bill100") = "" Then
                            If bas738 = "2" Then
                                icp += Val(data_row2("msum")) - Val(data_row2("bill3"))
                                ' The cell holds the running total for the invoice, so after the
                                ' last line it shows the invoice's full cash amount. The same
                                ' applies to Column14, Column8, Column9 and Column10.
                                DataGridView1.Rows(ll).Cells("Column6").Value = icp
                                bon7asdif = bon7asdif + (Val(data_row2("msum")) - Val(data_row2("bill3")))
                            Else
                                icp += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column6").Value = icp
                                bon7asdif = bon7asdif + Val((data_row2("msum")))
                            End If
                        ElseIf data_row2("bill100") = "2" Then
                            icn += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column14").Value = icn
                            bon7red7 += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "3" Then
                            icd += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column8").Value = icd
                            bon7sem += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "5" Then
                            icm += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column9").Value = icm
                            bon7kay += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "6" Then
                            ict += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column10").Value = ict
                            bon7tag += Val(data_row2("msum"))
                        Else
                            icp += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column6").Value = icp
                            bon7asdif = bon7asdif + Val((data_row2("msum")))
                        End If
                        ' Column11 takes amo5 as stored, while i18 adds its numeric value. Both
                        ' happen only on the row that opens an invoice.
                        DataGridView1.Rows(ll).Cells("Column11").Value = data_row2("amo5")
                        i18 += Val(data_row2("amo5"))
                        DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                    End If
                Else
                    ' tst is a String, so bnumber is compared as text. "7" and "07" count as
                    ' different invoices even though Val shows both as 7 in Column2.
                    tst = data_row2("bnumber")
                    ' If the bnumber changes but the new invoice's first row has a bill45 other
                    ' than "1", bpry still moves on and no row opens. That invoice's later lines
                    ' then go through the continuation branch and add to row ll, the last row
                    ' opened.
                    If tst <> bpry Then
                        bpry = tst
                        If data_row2("bill45") = "1" Then
                            icp = 0
                            icn = 0
                            icd = 0
                            icm = 0
                            ict = 0
                            ' The new row's index is the old ll plus one, so every write below
                            ' targets the row just added.
                            DataGridView1.Rows.Add()
                            ll += 1
                            DataGridView1.Rows(ll).Cells("Column1").Value = data_row2("bdate")
                            DataGridView1.Rows(ll).Cells("Column12").Value = data_row2("bill40")
                            If data_row2("bill31") = "1" Or data_row2("bill31") = "2" Then
                                DataGridView1.Rows(ll).Cells("Column3").Value = "نقطة بيع"
                                DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.DarkRed
                            ElseIf data_row2("bill31") = "" Then
                                DataGridView1.Rows(ll).Cells("Column3").Value = "مبيعات"
                                DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.Black
                            End If
                            DataGridView1.Rows(ll).Cells("Column2").Value = Val(data_row2("bnumber"))
                            DataGridView1.Rows(ll).Cells("Column7").Value = data_row2("scubnum")
                            DataGridView1.Rows(ll).Cells("Column4").Value = data_row2("acount")
                            DataGridView1.Rows(ll).Cells("Column5").Value = data_row2("declaration")
                            If data_row2("bill101") = "0" Then
                                DataGridView1.Rows(ll).Cells("Column13").Value = ""
                            Else
                                DataGridView1.Rows(ll).Cells("Column13").Value = data_row2("bill101")
                            End If
                            ' As in the first-row branch, an empty bill100 counts as cash, the
                            ' same as "1".
                            If data_row2("bill100") = "1" Or data_row2("bill100") = "" Then
                                If bas738 = "2" Then
                                    icp += Val(data_row2("msum")) - Val(data_row2("bill3"))
                                    DataGridView1.Rows(ll).Cells("Column6").Value = icp
                                    ' icp was just reset to 0 and received only this row's amount,
                                    ' so adding icp equals adding this row's amount.
                                    bon7asdif = bon7asdif + icp
                                Else
                                    icp += Val(data_row2("msum"))
                                    DataGridView1.Rows(ll).Cells("Column6").Value = icp
                                    bon7asdif = bon7asdif + icp
                                End If
                            ElseIf data_row2("bill100") = "2" Then
                                icn += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column14").Value = icn
                                bon7red7 += Val(data_row2("msum"))
                            ElseIf data_row2("bill100") = "3" Then
                                icd += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column8").Value = icd
                                bon7sem += Val(data_row2("msum"))
                            ElseIf data_row2("bill100") = "5" Then
                                icm += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column9").Value = icm
                                bon7kay += Val(data_row2("msum"))
                            ElseIf data_row2("bill100") = "6" Then
                                ict += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column10").Value = ict
                                bon7tag += Val(data_row2("msum"))
                            Else
                                icp += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column6").Value = icp
                                bon7asdif = bon7asdif + Val(data_row2("msum"))
                            End If
                            DataGridView1.Rows(ll).Cells("Column11").Value = data_row2("amo5")
                            i18 += Val(data_row2("amo5"))
                            DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                        End If
                    Else
                        ' Continuation lines of the same invoice add the full msum whatever bas738
                        ' is. They also never touch Column11 or i18, so commission is counted once
                        ' per invoice, from its leading row.
                        If data_row2("bill100") = "1" Then
                            icp += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column6").Value = icp
                            bon7asdif = bon7asdif + Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "2" Then
                            icn += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column14").Value = icn
                            bon7red7 += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "3" Then
                            icd += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column8").Value = icd
                            bon7sem += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "5" Then
                            icm += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column9").Value = icm
                            bon7kay += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "6" Then
                            ict += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column10").Value = ict
                            bon7tag += Val(data_row2("msum"))
                        Else
                            icp += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column6").Value = icp
                            bon7asdif = bon7asdif + Val(data_row2("msum"))
                        End If
                        ' Column15 is rewritten by every line, so it ends with the bill31 of the
                        ' invoice's last line.
                        DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                    End If
                End If
            Next
            ' This second pass reads point-of-sale invoices (bill31 not empty). It has no bill16
            ' filter and never deducts bill3 from cash, whatever bas788 or bas738 say.
            If TextBox1.Text.Trim = "" And TextBox2.Text.Trim = "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    ' bill31 <> '' selects the rows the sales pass leaves out, so within the same
                    ' dates each bill2 row is read by at most one of the two passes.
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 <> " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 <> " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim <> "" And TextBox2.Text.Trim = "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 <> " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 <> " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim = "" And TextBox2.Text.Trim <> "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 <> " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 <> " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            ElseIf TextBox1.Text.Trim <> "" And TextBox2.Text.Trim <> "" Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 <> " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                Else
                    strSQL2 = "select * from bill2 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 <> " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                End If
            End If
            ' The adapter, data set and kk2 from the sales pass are replaced here, so the sales
            ' rows can no longer be reached through data_set2.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            DirectCast(data_adapter2.SelectCommand, SqlClient.SqlCommand).Parameters.AddWithValue("@branch", ComboBox5.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' This uses the same grouping rules as the sales pass. ll continues from where that
            ' pass stopped, so these rows are appended after the sales rows.
            For x2 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(x2)
                ' As in the sales pass, x2 = 0 opens a grid row unconditionally. A blank row
                ' therefore appears when the first point-of-sale line is not marked bill45 "1",
                ' and cleanup removes it later.
                If x2 = 0 Then
                    icp = 0
                    icn = 0
                    icd = 0
                    icm = 0
                    ict = 0
                    tst = data_row2("bnumber")
                    bpry = tst
                    DataGridView1.Rows.Add()
                    ll += 1
                    If data_row2("bill45") = "1" Then
                        DataGridView1.Rows(ll).Cells("Column1").Value = data_row2("bdate")
                        DataGridView1.Rows(ll).Cells("Column12").Value = data_row2("bill40")
                        If data_row2("bill31") = "1" Or data_row2("bill31") = "2" Then
                            DataGridView1.Rows(ll).Cells("Column3").Value = "نقطة بيع"
                            DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.DarkRed
                        ElseIf data_row2("bill31") = "" Then
                            DataGridView1.Rows(ll).Cells("Column3").Value = "مبيعات"
                            DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.Black
                        End If
                        DataGridView1.Rows(ll).Cells("Column2").Value = Val(data_row2("bnumber"))
                        DataGridView1.Rows(ll).Cells("Column7").Value = data_row2("scubnum")
                        DataGridView1.Rows(ll).Cells("Column4").Value = data_row2("acount")
                        DataGridView1.Rows(ll).Cells("Column5").Value = data_row2("declaration")
                        If data_row2("bill101") = "0" Then
                            DataGridView1.Rows(ll).Cells("Column13").Value = ""
                        Else
                            DataGridView1.Rows(ll).Cells("Column13").Value = data_row2("bill101")
                        End If
                        ' Unlike the sales pass, this branch has no bas738 test, so cash is always
                        ' the full msum. For msum 500 and bill3 50, this pass records 500.
                        If data_row2("bill100") = "1" Or data_row2("bill100") = "" Then

                            icp += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column6").Value = icp
                            bon7asdif = bon7asdif + Val(data_row2("msum"))

                        ElseIf data_row2("bill100") = "2" Then

                            icn += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column14").Value = icn
                            bon7red7 += Val(data_row2("msum"))

                        ElseIf data_row2("bill100") = "3" Then

                            icd += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column8").Value = icd
                            bon7sem += Val(data_row2("msum"))

                        ElseIf data_row2("bill100") = "5" Then

                            icm += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column9").Value = icm
                            bon7kay += Val(data_row2("msum"))

                        ElseIf data_row2("bill100") = "6" Then
                            ict += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column10").Value = ict
                            bon7tag += Val(data_row2("msum"))
                        Else
                            icp += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column6").Value = icp
                            bon7asdif = bon7asdif + Val(data_row2("msum"))
                        End If
                        DataGridView1.Rows(ll).Cells("Column11").Value = data_row2("amo5")
                        i18 += Val(data_row2("amo5"))
                        DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                    End If
                Else
                    tst = data_row2("bnumber")
                    If tst <> bpry Then
                        bpry = tst
                        If data_row2("bill45") = "1" Then
                            icp = 0
                            icn = 0
                            icd = 0
                            icm = 0
                            ict = 0
                            DataGridView1.Rows.Add()
                            ll += 1
                            DataGridView1.Rows(ll).Cells("Column1").Value = data_row2("bdate")
                            DataGridView1.Rows(ll).Cells("Column12").Value = data_row2("bill40")
                            If data_row2("bill31") = "1" Or data_row2("bill31") = "2" Then
                                DataGridView1.Rows(ll).Cells("Column3").Value = "نقطة بيع"
                                DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.DarkRed
                            ElseIf data_row2("bill31") = "" Then
                                DataGridView1.Rows(ll).Cells("Column3").Value = "مبيعات"
                                DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.Black
                            End If
                            DataGridView1.Rows(ll).Cells("Column2").Value = Val(data_row2("bnumber"))
                            DataGridView1.Rows(ll).Cells("Column7").Value = data_row2("scubnum")
                            DataGridView1.Rows(ll).Cells("Column4").Value = data_row2("acount")
                            DataGridView1.Rows(ll).Cells("Column5").Value = data_row2("declaration")
                            If data_row2("bill101") = "0" Then
                                DataGridView1.Rows(ll).Cells("Column13").Value = ""
                            Else
                                DataGridView1.Rows(ll).Cells("Column13").Value = data_row2("bill101")
                            End If
                            ' Only "1" is tested here. An empty bill100 reaches the Else branch
                            ' and is added to cash in the same way.
                            If data_row2("bill100") = "1" Then

                                icp += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column6").Value = icp
                                ' icp was reset a few lines up, so adding it equals adding this
                                ' row's msum.
                                bon7asdif = bon7asdif + icp

                            ElseIf data_row2("bill100") = "2" Then

                                icn += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column14").Value = icn
                                bon7red7 += Val(data_row2("msum"))

                            ElseIf data_row2("bill100") = "3" Then

                                icd += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column8").Value = icd
                                bon7sem += Val(data_row2("msum"))

                            ElseIf data_row2("bill100") = "5" Then

                                icm += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column9").Value = icm
                                bon7kay += Val(data_row2("msum"))

                            ElseIf data_row2("bill100") = "6" Then
                                ict += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column10").Value = ict
                                bon7tag += Val(data_row2("msum"))
                            Else
                                icp += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column6").Value = icp
                                bon7asdif = bon7asdif + Val(data_row2("msum"))
                            End If
                            DataGridView1.Rows(ll).Cells("Column11").Value = data_row2("amo5")
                            i18 += Val(data_row2("amo5"))
                            DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                        End If
                    Else
                        If data_row2("bill100") = "1" Then
                            icp += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column6").Value = icp
                            bon7asdif = bon7asdif + Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "2" Then
                            icn += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column14").Value = icn
                            bon7red7 += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "3" Then
                            icd += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column8").Value = icd
                            bon7sem += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "5" Then
                            icm += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column9").Value = icm
                            bon7kay += Val(data_row2("msum"))
                        ElseIf data_row2("bill100") = "6" Then
                            ict += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column10").Value = ict
                            bon7tag += Val(data_row2("msum"))
                        Else
                            icp += Val(data_row2("msum"))
                            DataGridView1.Rows(ll).Cells("Column6").Value = icp
                            bon7asdif = bon7asdif + Val(data_row2("msum"))
                        End If
                        DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                    End If
                End If
            Next
            ' Sales returns are read from bill3 only when CheckBox3 is ticked. Their payment type
            ' comes from bill64, not bill100, and rows are labelled so the totals loop can
            ' separate them by Column3.
            If CheckBox3.Checked Then
                If TextBox1.Text.Trim = "" And TextBox2.Text.Trim = "" Then
                    If ComboBox5.Text = "عرض الكل" Then
                        ' Returns are read from bill3 with the same date and branch filters as the
                        ' sales pass, and only rows with an empty bill31 are kept.
                        strSQL2 = "select * from bill3 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                    Else
                        strSQL2 = "select * from bill3 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                    End If
                ElseIf TextBox1.Text.Trim <> "" And TextBox2.Text.Trim = "" Then
                    If ComboBox5.Text = "عرض الكل" Then
                        strSQL2 = "select * from bill3 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                    Else
                        strSQL2 = "select * from bill3 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                    End If
                ElseIf TextBox1.Text.Trim = "" And TextBox2.Text.Trim <> "" Then
                    If ComboBox5.Text = "عرض الكل" Then
                        strSQL2 = "select * from bill3 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                    Else
                        strSQL2 = "select * from bill3 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                    End If
                ElseIf TextBox1.Text.Trim <> "" And TextBox2.Text.Trim <> "" Then
                    If ComboBox5.Text = "عرض الكل" Then
                        strSQL2 = "select * from bill3 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                    Else
                        strSQL2 = "select * from bill3 where bdate >= " & "'" & tst1 & "'" & " and " & "bdate <= " & "'" & tst2 & "'" & " and bill40= " & "@branch" & " and bill31 = " & "'" & "" & "'" & " order by bill40,bnumber,bill45 DESC"
                    End If
                End If
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                DirectCast(data_adapter2.SelectCommand, SqlClient.SqlCommand).Parameters.AddWithValue("@branch", ComboBox5.Text)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' rp, rn, rd, rm and rt mirror icp and its siblings for returns, so a return's
                ' per-invoice totals start from zero and never carry sales amounts.
                Dim rp, rm, rn, rd, rt As Decimal
                ' Return rows are appended after the point-of-sale rows, with ll continuing from
                ' where that pass stopped.
                For x2 As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(x2)
                    If x2 = 0 Then
                        rp = 0
                        rn = 0
                        rd = 0
                        rm = 0
                        rt = 0
                        tst = data_row2("bnumber")
                        bpry = tst
                        DataGridView1.Rows.Add()
                        ll += 1
                        If data_row2("bill45") = "1" Then
                            DataGridView1.Rows(ll).Cells("Column1").Value = data_row2("bdate")
                            DataGridView1.Rows(ll).Cells("Column12").Value = data_row2("bill40")
                            ' Only returns with an empty bill31 get the returns label and colour.
                            ' Any other row stays unlabelled and is later totalled on the sales
                            ' side.
                            If data_row2("bill31") = "" Then
                                DataGridView1.Rows(ll).Cells("Column3").Value = "مرتجع مبيعات"
                                ' Labelled returns are shown in dark blue, apart from the dark red
                                ' and black used for sales rows.
                                DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.DarkBlue
                            End If
                            DataGridView1.Rows(ll).Cells("Column2").Value = Val(data_row2("bnumber"))
                            DataGridView1.Rows(ll).Cells("Column7").Value = data_row2("scubnum")
                            DataGridView1.Rows(ll).Cells("Column4").Value = data_row2("acount")
                            DataGridView1.Rows(ll).Cells("Column5").Value = data_row2("declaration")
                            ' Returns never show a bill101 value, so Column13 is always blank for
                            ' them.
                            DataGridView1.Rows(ll).Cells("Column13").Value = ""
                            ' Returns pick their column from bill64. "1", empty or any unlisted
                            ' code counts as cash, and bas738 = "2" subtracts bill3 as in the
                            ' sales pass: msum 300 with bill3 20 records 280.
                            If data_row2("bill64") = "1" Or data_row2("bill64") = "" Then
                                If bas738 = "2" Then
                                    rp += Val(data_row2("msum")) - Val(data_row2("bill3"))
                                    DataGridView1.Rows(ll).Cells("Column6").Value = rp
                                    bon3asdif = bon3asdif + (Val(data_row2("msum")) - Val(data_row2("bill3")))
                                Else
                                    rp += Val(data_row2("msum"))
                                    DataGridView1.Rows(ll).Cells("Column6").Value = rp
                                    bon3asdif = bon3asdif + Val((data_row2("msum")))
                                End If
                            ElseIf data_row2("bill64") = "2" Then
                                rn += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column14").Value = rn
                                bon3red7 += Val(data_row2("msum"))
                            ElseIf data_row2("bill64") = "3" Then
                                rd += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column8").Value = rd
                                bon3sem += Val(data_row2("msum"))
                            ElseIf data_row2("bill64") = "5" Then
                                rm += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column9").Value = rm
                                bon3kay += Val(data_row2("msum"))
                            ElseIf data_row2("bill64") = "6" Then
                                rt += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column10").Value = rt
                                bon3tag += Val(data_row2("msum"))
                            Else
                                rp += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column6").Value = rp
                                bon3asdif = bon3asdif + Val((data_row2("msum")))
                            End If
                            DataGridView1.Rows(ll).Cells("Column11").Value = data_row2("amo5")
                            i18 += Val(data_row2("amo5"))
                            DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                        End If
                    Else
                        tst = data_row2("bnumber")
                        If tst <> bpry Then
                            bpry = tst
                            If data_row2("bill45") = "1" Then
                                rp = 0
                                rn = 0
                                rd = 0
                                rm = 0
                                rt = 0
                                DataGridView1.Rows.Add()
                                ll += 1
                                DataGridView1.Rows(ll).Cells("Column1").Value = data_row2("bdate")
                                DataGridView1.Rows(ll).Cells("Column12").Value = data_row2("bill40")
                                If data_row2("bill31") = "" Then
                                    DataGridView1.Rows(ll).Cells("Column3").Value = "مرتجع مبيعات"
                                    DataGridView1.Rows(ll).DefaultCellStyle.ForeColor = Color.DarkBlue
                                End If
                                DataGridView1.Rows(ll).Cells("Column2").Value = Val(data_row2("bnumber"))
                                DataGridView1.Rows(ll).Cells("Column7").Value = data_row2("scubnum")
                                DataGridView1.Rows(ll).Cells("Column4").Value = data_row2("acount")
                                DataGridView1.Rows(ll).Cells("Column5").Value = data_row2("declaration")
                                DataGridView1.Rows(ll).Cells("Column13").Value = ""
                                ' The cash cell and bon3asdif are updated once, after either
                                ' branch. rp was reset above, so adding rp adds only this row's
                                ' amount.
                                If data_row2("bill64") = "1" Or data_row2("bill64") = "" Then
                                    If bas738 = "2" Then
                                        rp += Val(data_row2("msum")) - Val(data_row2("bill3"))
                                    Else
                                        rp += Val(data_row2("msum"))
                                    End If
                                    DataGridView1.Rows(ll).Cells("Column6").Value = rp
                                    bon3asdif += rp
                                ElseIf data_row2("bill64") = "2" Then
                                    rn += Val(data_row2("msum"))
                                    DataGridView1.Rows(ll).Cells("Column14").Value = rn
                                    bon3red7 += Val(data_row2("msum"))
                                ElseIf data_row2("bill64") = "3" Then
                                    rd += Val(data_row2("msum"))
                                    DataGridView1.Rows(ll).Cells("Column8").Value = rd
                                    bon3sem += Val(data_row2("msum"))
                                ElseIf data_row2("bill64") = "5" Then
                                    rm += Val(data_row2("msum"))
                                    DataGridView1.Rows(ll).Cells("Column9").Value = rm
                                    bon3kay += Val(data_row2("msum"))
                                ElseIf data_row2("bill64") = "6" Then
                                    rt += Val(data_row2("msum"))
                                    DataGridView1.Rows(ll).Cells("Column10").Value = rt
                                    bon3tag += Val(data_row2("msum"))
                                Else
                                    rp += Val(data_row2("msum"))
                                    DataGridView1.Rows(ll).Cells("Column6").Value = rp
                                    bon3asdif += Val(data_row2("msum"))
                                End If
                                DataGridView1.Rows(ll).Cells("Column11").Value = data_row2("amo5")
                                i18 += Val(data_row2("amo5"))
                                DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                            End If
                        Else
                            ' Continuation lines of a return, like those of a sale, add the full
                            ' msum and leave Column11 and i18 alone.
                            If data_row2("bill64") = "1" Then
                                rp += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column6").Value = rp
                                bon3asdif += Val(data_row2("msum"))
                            ElseIf data_row2("bill64") = "2" Then
                                rn += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column14").Value = rn
                                bon3red7 += Val(data_row2("msum"))
                            ElseIf data_row2("bill64") = "3" Then
                                rd += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column8").Value = rd
                                bon3sem += Val(data_row2("msum"))
                            ElseIf data_row2("bill64") = "5" Then
                                rm += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column9").Value = rm
                                bon3kay += Val(data_row2("msum"))
                            ElseIf data_row2("bill64") = "6" Then
                                rt += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column10").Value = rt
                                bon3tag += Val(data_row2("msum"))
                            Else
                                rp += Val(data_row2("msum"))
                                DataGridView1.Rows(ll).Cells("Column6").Value = rp
                                bon3asdif += Val(data_row2("msum"))
                            End If
                            DataGridView1.Rows(ll).Cells("Column15").Value = data_row2("bill31")
                        End If
                    End If
                Next
            End If

            ' Basic-commission vouchers come from bond1 by their kind text. With TextBox2 filled
            ' they are limited to that bon1 value, and each voucher becomes its own grid row with
            ' no grouping.
            If TextBox2.Text.Trim = "" Then
                ' The voucher query filters on dedate rather than bdate and is not limited to the
                ' ComboBox5 branch. Its dedate, bnumber order only sets the insertion order,
                ' because the grid is sorted later.
                strSQL2 = "select * from bond1 where bon22 = " & "'" & "مبيعات نسبة اساسية" & "'" & " and dedate >= " & "'" & tst1 & "'" & " and " & "dedate <= " & "'" & tst2 & "'" & " order by dedate,bnumber "
            ElseIf TextBox2.Text.Trim <> "" Then
                strSQL2 = "select * from bond1 where bon22 = " & "'" & "مبيعات نسبة اساسية" & "'" & " and bon1 = " & "@bon1" & " and dedate >= " & "'" & tst1 & "'" & " and " & "dedate <= " & "'" & tst2 & "'" & " order by dedate,bnumber "
            End If
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' @bon1 is added in both cases. The statement without a bon1 filter ignores it.
            DirectCast(data_adapter2.SelectCommand, SqlClient.SqlCommand).Parameters.AddWithValue("@bon1", TextBox2.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For x2 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(x2)

                ' Each voucher adds exactly one grid row, so ll grows by one for every fetched
                ' row.
                DataGridView1.Rows.Add()
                ll += 1
                ' In Visual Basic, a Dim without an initializer inside a loop keeps its value from
                ' the previous iteration. These explicit resets are what start each voucher from
                ' 0.
                Dim dm1, dn1, dd1, dm1y, dm1k, dm1r, dm1t As Decimal
                dm1 = 0
                dn1 = 0
                dd1 = 0
                dm1y = 0
                dm1k = 0
                dm1r = 0
                dm1t = 0
                ' Voucher fields are placed in the invoice layout: bon16 fills Column12 where
                ' invoices put bill40, bon19 fills Column7, bon21 fills Column4 and bon17 fills
                ' Column13. This lines vouchers up with the invoice rows.
                DataGridView1.Rows(ll).Cells("Column1").Value = data_row2("dedate")
                DataGridView1.Rows(ll).Cells("Column12").Value = data_row2("bon16")
                ' Column3 takes bkind as stored, and the totals loop classifies rows by Column3. A
                ' voucher therefore counts on the returns side only if its bkind equals the
                ' returns label text.
                DataGridView1.Rows(ll).Cells("Column3").Value = data_row2("bkind")
                DataGridView1.Rows(ll).Cells("Column2").Value = Val(data_row2("bnumber"))
                DataGridView1.Rows(ll).Cells("Column7").Value = data_row2("bon19")
                DataGridView1.Rows(ll).Cells("Column4").Value = data_row2("bon21")
                DataGridView1.Rows(ll).Cells("Column5").Value = data_row2("declaration")
                DataGridView1.Rows(ll).Cells("Column13").Value = data_row2("bon17")
                ' The query already limits bon22 to this text, so every fetched voucher passes
                ' this test and dm1 becomes its credit.
                If data_row2("bon22") = "مبيعات نسبة اساسية" Or data_row2("bon22") = "" Then
                    dm1 += Val(data_row2("credit"))
                    ' A credit of zero or less leaves the cash cell empty. It is still added to
                    ' Column18 and to icp.
                    If dm1 > 0 Then
                        DataGridView1.Rows(ll).Cells("Column6").Value = dm1
                    End If
                End If

                DataGridView1.Rows(ll).Cells("Column11").Value = data_row2("bon23")
                ' Column18 is the voucher's bon23 plus its credit: bon23 40 with credit 1000 shows
                ' 1040.
                DataGridView1.Rows(ll).Cells("Column18").Value = data_row2("bon23") + dm1
                ' Only dm1 can be non-zero here. dn1, dd1, dm1y, dm1k, dm1r and dm1t keep their
                ' reset value of 0, so icp is the only accumulator that changes.
                icp += dm1
                icm += dn1
                icn += dd1
                ict += dm1y
                icd += dm1k
                i18 += dm1r
                ico += dm1t
                iarjad += DataGridView1.Rows(ll).Cells("Column15").Value
                ' Only the voucher loop moves the progress bar. Sppr sets ppr from the current and
                ' last index, and DoEvents keeps the form painting during the loop.
                Sppr(x2, kk2)
                ProgressBar1.Value = ppr
                Application.DoEvents()
            Next
            ' Resetting the bar after the loop leaves it empty once the vouchers are done. When
            ' there were no vouchers, it stays at 0.
            ProgressBar1.Value = 0
            ' Any exception inside this cleanup is swallowed, so the sort, colouring and totals
            ' still run.
            Try
                ' This count includes any new-row placeholder, which the IsNewRow test skips.
                cr11 = (DataGridView1.Rows.Count)
                ' Walking from the last index down means RemoveAt never shifts a row that has not
                ' been checked yet.
                For i11 As Integer = cr11 - 1 To 0 Step -1
                    If DataGridView1.Rows(i11).IsNewRow Then Continue For
                    ' Rows without a date in Column1 are the blank rows left by a first row whose
                    ' bill45 was not "1". They are removed before sorting and totalling.
                    If DataGridView1.Rows(i11).Cells("Column1").Value = Nothing Or DataGridView1.Rows(i11).Cells("Column1").Value = "" Then
                        DataGridView1.Rows.RemoveAt(i11)
                    End If
                Next
            Catch ex As Exception

            End Try

            ' Sorting by date interleaves sales, point-of-sale, returns and vouchers. It must come
            ' after all rows are added, because ll indexes rows by insertion order.
            DataGridView1.Sort(DataGridView1.Columns("Column1"), ListSortDirection.Ascending)
            ' The Gold highlights are set in the totals loop further down, after this call, so
            ' they are applied on top of whatever this call sets.
            coloring_rows_DataGridView(DataGridView1)
            ' Numbering runs after the sort, so the numbers follow date order, not insertion
            ' order.
            AutoNumberDataGridRows(DataGridView1)
            lap_datagridveiw1()
            ' ia4 sums the signed commission differences, and ia3t counts how many rows differed.
            ' The ia4 names with suffixes hold the returns totals per column, and ill11 holds the
            ' returns commission.
            Dim iact, iaom, iaon, iaot, iaok, iamt As Decimal
            Dim ia4y, ia4c, ia4c1, ia41, ia4m1, ill11 As Decimal
            Dim dpct, dm3, ia4, dcredit As Decimal
            Dim ia3t As Integer
            Dim dd5 As String
            iact = 0
            iaom = 0
            iaon = 0
            iaot = 0
            iaok = 0
            iamt = 0
            ia4 = 0
            ia3t = 0
            ia4m1 = 0
            ia4y = 0
            ia4c = 0
            ia4c1 = 0
            ia41 = 0
            ill11 = 0
            ' Totals are rebuilt from the grid cells, not from the accumulators, so they reflect
            ' exactly the rows that survived cleanup. Rows labelled as returns go to the ia4
            ' totals. Everything else goes to the sales totals, including vouchers and unlabelled
            ' returns.
            For i11 As Integer = 0 To DataGridView1.Rows.Count - 1
                ' The user's add row has no data and would otherwise be counted and checked.
                If DataGridView1.Rows(i11).IsNewRow Then Continue For
                ' Only the exact returns label routes a row here. Point-of-sale, sales, voucher
                ' and unlabelled rows all go to the Else side.
                If DataGridView1.Rows(i11).Cells("Column3").Value = "مرتجع مبيعات" Then

                    ' Val of an empty cell gives 0, so a row without an amount in a column adds
                    ' nothing to that total.
                    ia4m1 += Val(DataGridView1.Rows(i11).Cells("Column9").Value)
                    ia4y += Val(DataGridView1.Rows(i11).Cells("Column6").Value)
                    ia4c += Val(DataGridView1.Rows(i11).Cells("Column14").Value)
                    ia4c1 += Val(DataGridView1.Rows(i11).Cells("Column10").Value)
                    ia41 += Val(DataGridView1.Rows(i11).Cells("Column8").Value)
                    ill11 += Val(DataGridView1.Rows(i11).Cells("Column11").Value)
                Else
                    ' Column9 feeds iact, Column6 iaom, Column14 iaon, Column10 iaot, Column8 iaok
                    ' and Column11 iamt. These are the figures shown in the sales labels below.
                    iact += Val(DataGridView1.Rows(i11).Cells("Column9").Value)
                    iaom += Val(DataGridView1.Rows(i11).Cells("Column6").Value)
                    iaon += Val(DataGridView1.Rows(i11).Cells("Column14").Value)
                    iaot += Val(DataGridView1.Rows(i11).Cells("Column10").Value)
                    iaok += Val(DataGridView1.Rows(i11).Cells("Column8").Value)
                    iamt += Val(DataGridView1.Rows(i11).Cells("Column11").Value)
                    ' Commission checks run only for sales-side rows, so returns are never
                    ' compared.
                    If CheckBox1.Checked Then
                        ' The expected commission is the cash amount times the percentage in
                        ' Label29. For example, cash 1250 at 2.5 gives 31.25. The result is
                        ' rounded through the countn format so it compares at the same precision
                        ' as the stored commission.
                        dpct = (Val(DataGridView1.Rows(i11).Cells("Column6").Value) * Val(Label29.Text)) / 100
                        dpct = CDbl(dpct.ToString(countn))
                        ' A match writes the matched text to Column16 and leaves the row's colour
                        ' alone.
                        If dpct = Val(DataGridView1.Rows(i11).Cells("Column11").Value) Then
                            DataGridView1.Rows(i11).Cells("Column16").Value = "مطابق"
                        Else
                            ' The difference is actual minus expected. A positive value means the
                            ' commission exceeds the percentage, a negative one that it falls
                            ' short. Each mismatch adds to ia4, increases the count ia3t and
                            ' highlights the row.
                            dm3 = Val(DataGridView1.Rows(i11).Cells("Column11").Value) - dpct
                            dm3 = CDbl(dm3.ToString(countn))
                            DataGridView1.Rows(i11).Cells("Column16").Value = dm3
                            ia4 += dm3
                            ia3t += 1
                            DataGridView1.Rows(i11).DefaultCellStyle.BackColor = Color.Gold
                        End If
                    End If
                    ' This check sends one query per sales-side row, so a report with n such rows
                    ' runs n extra queries.
                    If CheckBox2.Checked Then
                        ' The table name typed in TextBox3 goes through Modify_table three times
                        ' before use.
                        dd5 = Modify_table(TextBox3.Text.Trim)
                        dd5 = Modify_table(dd5)
                        dd5 = Modify_table(dd5)
                        ' Doubling "]" keeps the name inside one bracketed identifier, because a
                        ' name containing "]" cannot end the brackets early.
                        strSQL2 = "select * from [" & dd5.Replace("]", "]]") & "] where bnumber = " & "@bnumber" & " and dedate = " & "@dedate" & " "
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        ' Concatenating with String.Empty turns an empty cell into "" instead of
                        ' Nothing. Both values are sent as strings.
                        DirectCast(data_adapter2.SelectCommand, SqlClient.SqlCommand).Parameters.AddWithValue("@bnumber", String.Empty & DataGridView1.Rows(i11).Cells("Column2").Value)
                        DirectCast(data_adapter2.SelectCommand, SqlClient.SqlCommand).Parameters.AddWithValue("@dedate", String.Empty & DataGridView1.Rows(i11).Cells("Column1").Value)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        ' kk2, data_set2 and data_row2 are reused here. All the fill passes have
                        ' finished by now, so nothing else still reads them.
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        ' kk2 = 0 means exactly one matching voucher. With none or several,
                        ' Column17 stays empty and the row is neither confirmed nor highlighted.
                        If kk2 = 0 Then
                            ' Rows(kk2) here is Rows(0), the single matching row.
                            data_row2 = data_set2.Tables(0).Rows(kk2)
                            dcredit = Val(data_row2("credit"))
                            ' The second table's credit must equal this row's commission exactly;
                            ' no rounding is applied here.
                            If dcredit = Val(DataGridView1.Rows(i11).Cells("Column11").Value) Then
                                DataGridView1.Rows(i11).Cells("Column17").Value = "مطابق"
                            Else
                                ' A mismatch writes the mismatch text to Column17 and applies the
                                ' same Gold background as a percentage mismatch, so one colour
                                ' marks both checks.
                                DataGridView1.Rows(i11).Cells("Column17").Value = "غير مطابق"
                                DataGridView1.Rows(i11).DefaultCellStyle.BackColor = Color.Gold
                            End If
                        End If
                    End If

                End If
            Next
            ' The label shows "count / net difference". Mismatches that cancel out blank it: +5
            ' and -5 give ia4 = 0 even though ia3t is 2.
            If ia4 = 0 Then
                Label30.Text = ""
            Else
                ' For example, three mismatches of +2, +1 and -0.5 show as 3 / 2.5.
                Label30.Text = ia3t & "  /  " & ia4
            End If

            ' The Decimal totals are converted to text on assignment.
            Label5.Text = iact
            Label13.Text = iaom
            Label19.Text = iaon
            Label8.Text = iaot
            Label15.Text = iaok
            ' This is the non-cash sales total: Column9 + Column14 + Column10 + Column8.
            Label24.Text = iact + iaon + iaot + iaok
            ' Label22 repeats the cash total from Label13, and Val reads it back below for the
            ' total and for net cash.
            Label22.Text = iaom
            Label16.Text = iamt
            ' Total sales is cash plus non-cash. For example, cash 10000 and non-cash 4000 give
            ' 14000.
            Label26.Text = Val(Label22.Text) + Val(Label24.Text)


            Label44.Text = ia4m1
            Label38.Text = ia4c
            Label42.Text = ia4c1
            Label40.Text = ia41
            ' This is the non-cash returns total, built from the same four columns as the sales
            ' side.
            Label34.Text = ia4m1 + ia4c + ia4c1 + ia41
            ' Label46 and Label36 show the same returns cash. Label36 is the one read back below.
            Label46.Text = ia4y
            Label36.Text = ia4y

            ' Total returns is non-cash plus cash returns.
            Label32.Text = Val(Label34.Text) + Val(Label36.Text)
            ' Label48 holds the returns commission total, which is read back for the net
            ' commission.
            Label48.Text = ill11
            ' Net cash is sales cash minus returns cash. For example, 10000 minus 1500 gives 8500.
            Label52.Text = Val(Label22.Text) - Val(Label36.Text)
            ' Net commission is the sales-side commission total minus the returns commission
            ' total.
            Label51.Text = Val(Label16.Text) - Val(Label48.Text)

        Catch ex As Exception
            ' Any failure ends the whole run here. Rows already added stay in the grid and the
            ' totals labels keep their previous values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4856")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
