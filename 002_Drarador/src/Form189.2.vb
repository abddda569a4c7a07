' Fills DataGridView1 with bill2 lines whose bdate falls between DateTimePicker1 and
' DateTimePicker2. The lines can be narrowed by the Label26 amo1 value, the ComboBox1 place, the
' ComboBox2 bill40 value and a bill16 code picked by the radio buttons. When CheckBox1 is ticked,
' the matching bill3 lines are added in red. While reading each result set, the click handler adds
' up line totals, per-bill amounts counted once per bill, and VAT in fields declared outside this
' handler. It then sorts the grid by date, numbers it, and writes the totals, the return totals
' and their differences to labels. With CheckBox13 ticked, each bill2 line is also looked up in a
' table named from its material value, to mark whether matching rows exist there.
Imports System.Data.SqlClient

Partial Public Class Form189
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report in one pass: pick and run the bill2 query, read and total its rows,
    ''' optionally check each line against its material table, optionally add bill3 rows, then sort,
    ''' number and summarise. The grid is cleared first, so each click replaces the previous report
    ''' rather than adding to it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Disabling the button stops a second click, delivered through the DoEvents calls in
            ' the loop, from starting this handler again while it is still filling the grid; the
            ' Finally block enables it again.
            ToolStripButton1.Enabled = False
            Dim j As Decimal
            ' n is the index of the grid row being filled. It starts at -1 and goes up after each
            ' Rows.Add, so on the cleared grid it equals the index of the row just added. It keeps
            ' counting through the bill2 loop and then the bill3 loop.
            Dim n As Integer = -1
            ' rec counts bill2 lines for which the CheckBox13 lookup finds no rows.
            Dim rec As Integer = 0
            Dim m, tab1, kind1, bnum1 As String
            ' tab2 and kind2 hold the bnumber and bill40 of the last bill whose per-bill amounts
            ' were counted; they are compared with each new row to find where a new bill starts.
            Dim tab2, kind2, bnum2 As String
            Dim PL As String
            ' h adds up fdiscount and j adds up price, each taken once per bill rather than once
            ' per line.
            Dim h As Decimal
            ' With no amo1 filter, Column5 is shown and Column4 is shown only when CheckBox11 is
            ' ticked; an amo1 filter hides both. When Label26 is blank and CheckBox11 is unticked,
            ' Column4 keeps whatever visibility it already had.
            If Label26.Text.Trim = "" Then
                If CheckBox11.Checked Then
                    Column4.Visible = True
                End If
                Column5.Visible = True
            Else
                Column4.Visible = False
                Column5.Visible = False
            End If
            ' PL is read once and used both to choose the query and as the @place value.
            PL = ComboBox1.Text
            DataGridView1.Rows.Clear()
            ' The dates become yyyy/MM/dd text and are placed in most queries as quoted literals,
            ' so the bdate range test works on that text form and the time of day from the pickers
            ' is dropped.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' The query comes from four separate choices. A blank ComboBox2 or its show-all text
            ' drops the bill40 filter. ComboBox1's all-places text drops the place filter. The
            ' radio button picks the bill16 code: RadioButton1 'i2', RadioButton4 'i18',
            ' RadioButton2 'i1', RadioButton3 none. A non-blank Label26 adds amo1 = @amo1. Every
            ' variant orders by bdate, bnumber, orderz, which keeps a bill's lines next to each
            ' other for the bill check in the loop.
            If ComboBox2.Text = "" Or ComboBox2.Text = "عرض الكل" Then
                If PL = "كل المستودعات" Then
                    ' If none of the four radio buttons is checked, no assignment here runs and
                    ' strSQL1 keeps the text it held before.
                    If RadioButton1.Checked = True Then
                        ' This test uses Label26.Text without Trim, while the column logic above
                        ' trims it. So a value made only of spaces hides Column4 and Column5 but
                        ' is still passed as an amo1 filter.
                        If Label26.Text <> "" Then
                            strSQL1 = "Select * from bill2 where amo1 = @amo1 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i2' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i2' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i18' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i18' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton2.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i1' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i1' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton3.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                        End If
                    End If
                Else
                    If RadioButton1.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i2' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i2' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i18' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i18' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton2.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i1' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i1' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton3.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                        End If
                    End If
                End If
            Else
                If PL = "كل المستودعات" Then
                    If RadioButton1.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i2' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i2' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i18' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i18' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton2.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i1' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i1' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton3.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                        End If
                    End If
                Else
                    If RadioButton1.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i2' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i2' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i18' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i18' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton2.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i1' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i1' order by bdate,bnumber ,orderz"
                        End If
                    ElseIf RadioButton3.Checked = True Then
                        If Label26.Text <> "" Then
                            strSQL1 = "select * from bill2 where amo1 = @amo1 and bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                        Else
                            strSQL1 = "select * from bill2 where bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                        End If
                    End If
                End If
            End If
            ' All three parameters are added whichever query was chosen; a query that does not
            ' name one simply leaves it unused. The label and combo texts are passed as strings.
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@amo1", Label26.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@place", PL)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, -1 for an empty result, and in that case the loop body
            ' does not run.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' Every running total is reset here so that a second click does not carry over amounts
            ' from the previous report.
            tot_b = 0 : j = 0
            h = 0 : tot_h = 0 : tot_t = 0 : VAT1 = 0
            For i = 0 To kk1
                ' data_row1 is a shared field and is overwritten on every pass.
                data_row1 = data_set1.Tables(0).Rows(i)
                DataGridView1.Rows.Add()
                n = n + 1
                DataGridView1.Rows(n).Cells("Column1").Value = data_row1("bdate")
                DataGridView1.Rows(n).Cells("Column13").Value = data_row1("bill4")
                DataGridView1.Rows(n).Cells("Column2").Value = data_row1("bkind")
                DataGridView1.Rows(n).Cells("Column3").Value = Val(data_row1("bnumber"))
                DataGridView1.Rows(n).Cells("Column4").Value = data_row1("amo1")
                DataGridView1.Rows(n).Cells("Column5").Value = data_row1("ppu1")
                DataGridView1.Rows(n).Cells("Column19").Value = data_row1("declaration")
                DataGridView1.Rows(n).Cells("Column20").Value = data_row1("sum2")

                DataGridView1.Rows(n).Cells("Column6").Value = data_row1("amo")
                DataGridView1.Rows(n).Cells("Column14").Value = data_row1("unite")
                DataGridView1.Rows(n).Cells("Column7").Value = data_row1("ppu")
                DataGridView1.Rows(n).Cells("Column8").Value = data_row1("discount")
                ' tot_h adds up the per-line discount over every line, unlike the per-bill
                ' fdiscount below.
                tot_h = tot_h + Val(data_row1("discount"))
                DataGridView1.Rows(n).Cells("Column9").Value = data_row1("sum3")
                ' tot_b is the gross amount, quantity times unit price for each line. For example,
                ' amo 3 and ppu 2.5 add 7.5. Val reads the number from each value's text.
                tot_b = tot_b + (Val(data_row1("amo")) * Val(data_row1("ppu")))
                DataGridView1.Rows(n).Cells("Column10").Value = data_row1("msum")
                tot_t = tot_t + Val(data_row1("msum"))
                ' fdiscount and price are shown and added once per bill rather than once per line.
                ' The first row always counts; later rows count only when they start a different
                ' bill.
                If i = 0 Then
                    DataGridView1.Rows(n).Cells("Column21").Value = data_row1("fdiscount")
                    h = h + Val(data_row1("fdiscount"))
                    DataGridView1.Rows(n).Cells("Column22").Value = data_row1("price")
                    j = j + Val(data_row1("price"))
                    ' The Val result is stored in a String variable, so bills are compared by the
                    ' number's text, for example "5" against "5".
                    tab1 = Val(data_row1("bnumber"))
                    ' bill40 is part of the bill identity, so two bills with the same number but
                    ' different bill40 are counted separately.
                    kind1 = CStr(data_row1("bill40"))
                    tab2 = tab1
                    kind2 = kind1
                Else
                    bnum1 = Val(data_row1("bnumber"))
                    kind1 = CStr(data_row1("bill40"))
                    ' Only consecutive rows are compared. For example, rows with (bnumber, bill40)
                    ' of (5,A), (5,A), (6,A), (5,B) take fdiscount and price from rows 1, 3 and 4,
                    ' giving h and j three additions each. A bill whose lines were split by other
                    ' rows would be counted again.
                    If bnum1 = tab2 And kind1 = kind2 Then
                    Else
                        ' A new bill starts here: its amounts are shown and added, and tab2 and
                        ' kind2 move to it so that its further lines are skipped.
                        bnum2 = Val(data_row1("bnumber"))
                        kind1 = CStr(data_row1("bill40"))
                        DataGridView1.Rows(n).Cells("Column21").Value = data_row1("fdiscount")
                        h = h + Val(data_row1("fdiscount"))
                        DataGridView1.Rows(n).Cells("Column22").Value = data_row1("price")
                        j = j + Val(data_row1("price"))
                        tab2 = bnum2
                        kind2 = kind1
                    End If
                End If

                ' VAT (bill55) is shown and added on every line, not once per bill.
                DataGridView1.Rows(n).Cells("Column18").Value = data_row1("bill55")
                VAT1 = VAT1 + Val(data_row1("bill55"))
                DataGridView1.Rows(n).Cells("Column15").Value = data_row1("bname")
                DataGridView1.Rows(n).Cells("Column16").Value = data_row1("agent")
                DataGridView1.Rows(n).Cells("Column11").Value = data_row1("s_house")
                DataGridView1.Rows(n).Cells("Column12").Value = data_row1("bill40")
                DataGridView1.Rows(n).Cells("Column17").Value = data_row1("bill7")
                DataGridView1.Rows(n).Cells("Column23").Value = data_row1("bill31")
                ' This lookup runs one extra query per grid line, so with CheckBox13 ticked a long
                ' report makes one more database round trip for each line.
                If CheckBox13.Checked = True Then
                    ' Modify_table is applied three times in a row to the material value, and the
                    ' result is placed directly into the SQL text as the table name.
                    m = Modify_table(data_row1("material"))
                    m = Modify_table(m)
                    m = Modify_table(m)
                    ' Rows match on this line's bnumber, given as its Val text, and on mat19 equal
                    ' to the line's bill40.
                    strSQL7 = "select * from " & m & " where bnumber = '" & Val(data_row1("bnumber")) &
                        "' and mat19 = @mat19 order by bdate,bkind,orderz "
                    data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
                    data_adapter7.SelectCommand.Parameters.AddWithValue("@mat19", data_row1("bill40").ToString())
                    data_set7 = New DataSet
                    data_adapter7.Fill(data_set7)
                    kk7 = data_set7.Tables(0).Rows.Count - 1
                    ' Any matching row gives the first status text. No match gives the second,
                    ' turns the row orange and adds one to rec, which Label39 shows as the loop
                    ' goes on.
                    If kk7 >= 0 Then
                        DataGridView1.Rows(n).Cells("Column24").Value = "مرحل"
                    Else
                        rec = rec + 1
                        Label39.Text = rec
                        DataGridView1.Rows(n).Cells("Column24").Value = "غير مرحل"
                        DataGridView1.Rows(n).DefaultCellStyle.ForeColor = Color.Orange
                    End If
                End If
                ' Sppr is given the current index and the last index, and ProgressBar1 is set from
                ' ppr straight after.
                Call Sppr(i, kk1)
                ProgressBar1.Value = ppr
                ' DoEvents lets the grid and progress bar repaint during a long load; it also
                ' processes other queued input, which is why the button is disabled above.
                System.Windows.Forms.Application.DoEvents()
            Next i
            ' Shows the final count, which stays 0 when CheckBox13 is unticked.
            Label39.Text = rec
            ' Returns come from bill3 with their own bill16 codes: 'i4' for RadioButton1, 'i19' for
            ' RadioButton4, 'i3' for RadioButton2, and no bill16 filter for RadioButton3. They are
            ' totalled separately into the rtot_ values and rVAT1.
            rtot_b = 0
            ' These totals are reset even when CheckBox1 is unticked. The return labels then show
            ' 0 and the net labels equal the bill2 totals.
            rtot_h = 0 : rtot_t = 0 : rtot_d = 0 : rtot_p = 0 : rVAT1 = 0
            ' The bill3 query is chosen by the same four choices as the bill2 query; only the
            ' table and the bill16 codes change.
            If CheckBox1.Checked = True Then
                If ComboBox2.Text = "" Or ComboBox2.Text = "عرض الكل" Then
                    If PL = "كل المستودعات" Then
                        If RadioButton1.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i4' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i4' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton4.Checked = True Then
                            If Label26.Text <> "" Then
                                ' The RadioButton4 queries pass the dates as @strtdate and
                                ' @enddate parameters instead of inline literals; both forms carry
                                ' the same yyyy/MM/dd text.
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bdate >= @strtdate and bdate <= @enddate and bill16 = 'i19' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bdate >= @strtdate and bdate <= @enddate and bill16 = 'i19' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton2.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i3' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i3' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton3.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                            End If
                        End If
                    Else
                        If RadioButton1.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i4' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i4' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton4.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and place = @place and bdate >= @strtdate and bdate <= @enddate and bill16 = 'i19' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where place = @place and bdate >= @strtdate and bdate <= @enddate and bill16 = 'i19' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton2.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i3' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i3' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton3.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                            End If
                        End If
                    End If
                Else
                    If PL = "كل المستودعات" Then
                        If RadioButton1.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i4' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i4' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton4.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bill40 = @bill40 and bdate >= @strtdate and bdate <= @enddate and bill16 = 'i19' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bill40 = @bill40 and bdate >= @strtdate and bdate <= @enddate and bill16 = 'i19' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton2.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i3' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i3' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton3.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bill40 = @bill40 and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                            End If
                        End If
                    Else
                        If RadioButton1.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i4' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i4' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton4.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bill40 = @bill40 and place = @place and bdate >= @strtdate and bdate <= @enddate and bill16 = 'i19' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bill40 = @bill40 and place = @place and bdate >= @strtdate and bdate <= @enddate and bill16 = 'i19' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton2.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i3' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' and bill16 = 'i3' order by bdate,bnumber ,orderz"
                            End If
                        ElseIf RadioButton3.Checked = True Then
                            If Label26.Text <> "" Then
                                strSQL1 = "select * from bill3 where amo1 = @amo1 and bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                            Else
                                strSQL1 = "select * from bill3 where bill40 = @bill40 and place = @place and bdate >= '" & strtdate & "' and bdate <= '" & enddate & "' order by bdate,bnumber ,orderz"
                            End If
                        End If
                    End If
                End If
                ' The shared data_adapter1 and data_set1 are replaced here, so the bill2 results
                ' are no longer held once the return rows are read.
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@amo1", Label26.Text)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@place", PL)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox2.Text)
                ' @strtdate and @enddate are added for every query but used only by the
                ' RadioButton4 ones.
                data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' Return rows are added after the bill2 rows using the same n counter. On the
                ' first return row, tab2 and kind2 are set again, so the bill check does not
                ' compare against the last bill2 row.
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    DataGridView1.Rows.Add()
                    n = n + 1
                    DataGridView1.Rows(n).Cells("Column1").Value = data_row1("bdate")
                    DataGridView1.Rows(n).Cells("Column13").Value = data_row1("bill4")
                    DataGridView1.Rows(n).Cells("Column2").Value = data_row1("bkind")
                    DataGridView1.Rows(n).Cells("Column3").Value = Val(data_row1("bnumber"))
                    DataGridView1.Rows(n).Cells("Column4").Value = data_row1("amo1")
                    DataGridView1.Rows(n).Cells("Column5").Value = data_row1("ppu1")
                    DataGridView1.Rows(n).Cells("Column19").Value = data_row1("declaration")
                    DataGridView1.Rows(n).Cells("Column20").Value = data_row1("sum2")

                    DataGridView1.Rows(n).Cells("Column6").Value = data_row1("amo")
                    DataGridView1.Rows(n).Cells("Column14").Value = data_row1("unite")
                    DataGridView1.Rows(n).Cells("Column7").Value = data_row1("ppu")

                    DataGridView1.Rows(n).Cells("Column8").Value = data_row1("discount")
                    rtot_h = rtot_h + Val(data_row1("discount"))
                    DataGridView1.Rows(n).Cells("Column9").Value = data_row1("sum3")
                    ' rtot_b works like tot_b: quantity times unit price added up for each return
                    ' line.
                    rtot_b = rtot_b + (Val(data_row1("amo")) * Val(data_row1("ppu")))
                    DataGridView1.Rows(n).Cells("Column10").Value = data_row1("msum")
                    rtot_t = rtot_t + Val(data_row1("msum"))
                    If i = 0 Then
                        DataGridView1.Rows(n).Cells("Column21").Value = data_row1("fdiscount")
                        ' rtot_d and rtot_p follow the same once-per-bill rule as h and j.
                        rtot_d = rtot_d + Val(data_row1("fdiscount"))
                        DataGridView1.Rows(n).Cells("Column22").Value = data_row1("price")
                        rtot_p = rtot_p + Val(data_row1("price"))
                        tab1 = Val(data_row1("bnumber"))
                        kind1 = CStr(data_row1("bill40"))
                        tab2 = tab1
                        kind2 = kind1
                    Else
                        bnum1 = Val(data_row1("bnumber"))
                        kind1 = CStr(data_row1("bill40"))
                        If bnum1 = tab2 And kind1 = kind2 Then
                        Else
                            bnum2 = Val(data_row1("bnumber"))
                            kind1 = CStr(data_row1("bill40"))
                            DataGridView1.Rows(n).Cells("Column21").Value = data_row1("fdiscount")
                            rtot_d = rtot_d + Val(data_row1("fdiscount"))
                            DataGridView1.Rows(n).Cells("Column22").Value = data_row1("price")
                            rtot_p = rtot_p + Val(data_row1("price"))
                            tab2 = bnum2
                            kind2 = kind1
                        End If
                    End If
                    ' Return VAT goes into rVAT1, separate from VAT1, so the net VAT can be taken
                    ' as the difference.
                    DataGridView1.Rows(n).Cells("Column18").Value = data_row1("bill55")
                    rVAT1 = rVAT1 + Val(data_row1("bill55"))
                    DataGridView1.Rows(n).Cells("Column15").Value = data_row1("bname")
                    DataGridView1.Rows(n).Cells("Column16").Value = data_row1("agent")
                    DataGridView1.Rows(n).Cells("Column11").Value = data_row1("s_house")
                    DataGridView1.Rows(n).Cells("Column12").Value = data_row1("bill40")
                    DataGridView1.Rows(n).Cells("Column17").Value = data_row1("bill7")
                    ' Return rows leave Column23 blank, get no CheckBox13 lookup and are drawn in
                    ' red through their own row style, which stays with the row when the grid is
                    ' sorted.
                    DataGridView1.Rows(n).Cells("Column23").Value = ""
                    DataGridView1.Rows(n).DefaultCellStyle.ForeColor = Color.Red
                Next i
            End If
            ' Sorting on Column1 mixes return rows in among bill2 rows by date, comparing the cell
            ' values as they were stored from bdate.
            DataGridView1.Sort(Column1, System.ComponentModel.ListSortDirection.Ascending)
            ' Colouring and numbering run after the sort, so the row numbers follow the final date
            ' order.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ' Each total is formatted with the countn format string and turned back into a number
            ' with CDbl before it goes into its label, so the label shows the rounded value.
            Label19.Text = CDbl(Format(tot_b, countn))
            Label13.Text = CDbl(Format(tot_h, countn))
            Label30.Text = CDbl(Format(h, countn))
            Label15.Text = CDbl(Format(VAT1, countn))
            Label10.Text = CDbl(Format(tot_t, countn))
            Label38.Text = CDbl(Format(j, countn))
            Label5.Text = CDbl(Format(rtot_b, countn))
            Label8.Text = CDbl(Format(rtot_h, countn))
            Label24.Text = ""
            Label12.Text = CDbl(Format(rVAT1, countn))
            Label17.Text = CDbl(Format(rtot_t, countn))
            ' Each net label is the bill2 label minus the matching return label, read back from
            ' the formatted text with Val. For example, Label19 showing 1000 and Label5 showing
            ' 150 give Label27 850.
            Label27.Text = Val(Label19.Text) - Val(Label5.Text)
            Label29.Text = Val(Label13.Text) - Val(Label8.Text)
            Label23.Text = ""
            Label11.Text = Val(Label15.Text) - Val(Label12.Text)
            Label32.Text = Val(Label10.Text) - Val(Label17.Text)
            ' Label24 and Label36 must be filled before Label23 and Label31 are worked out from
            ' them. Label24 is blanked above, and Val would read it as 0 if this order were
            ' reversed.
            Label24.Text = CDbl(Format(rtot_d, countn))
            Label36.Text = CDbl(Format(rtot_p, countn))
            Label23.Text = Val(Label30.Text) - Val(Label24.Text)
            Label31.Text = Val(Label38.Text) - Val(Label36.Text)
        Catch ex As Exception
            ' Any failure shows its message. Rows already added stay in the grid, and if the
            ' failure comes before the totals are written, the labels keep the values from the
            ' previous run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Orion Ware - A1458")
        Finally
            ' Runs on success and on failure, restoring the cursor, the button and the progress
            ' bar.
            Cursor = System.Windows.Forms.Cursors.Default
            ToolStripButton1.Enabled = True
            ProgressBar1.Value = 0
        End Try
    End Sub

End Class
