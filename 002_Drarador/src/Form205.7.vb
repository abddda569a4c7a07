' Builds a per-material profit report in DataGridView1 from sales lines in bill2 and return lines
' in bill3 for one material between strtdate and enddate. Each line is priced against the latest
' mmed value at or before its date and order. That value is read from the table whose name Get_t
' returns, scaled to the line's unit, and turned into per-unit profit, line profit and a margin
' percentage. Form fields hold the shared state: row_r tracks the last grid row written, and the
' tot*_205p and tot*_205r fields accumulate totals, so the caller resets them before a report and
' may call this once per material.
Partial Public Class Form205
    Inherits Form

    Private Sub material_profit1(t1 As String, t2 As String, t3 As String, u1 As String, u2 As String, u3 As String, du1 As Decimal, du2 As Decimal, du3 As Decimal, invoo_01 As String)
        Try
            ' update_mat(t1) runs before any rows are read, and only when CheckBox1 is ticked.
            If CheckBox1.Checked = True Then
                Call update_mat(t1)
            End If

            ' A Decimal compared with Nothing tests for zero, so a zero factor for the second or
            ' third unit becomes 1; for example, du2 = 0 leaves mmed unscaled for lines in unit
            ' u2. du1 gets no such default, so a zero du1 gives zero cost for u1 lines.
            If du2 = Nothing Then
                du2 = 1
            End If
            If du3 = Nothing Then
                du3 = 1
            End If
            Dim d_mmed As Decimal
            Dim d_prof As Decimal
            Dim d_prof1 As String
            Dim tbraz As String
            ' qbrow = 1 runs both the sales and the returns sections; otherwise qbrow1 = 1 runs
            ' only sales and qbrow1 = 2 runs only returns, and any other combination adds no rows.
            If qbrow = 1 Or qbrow1 = 1 Then
                'sales
                If CheckBox8.Checked = True Then
                    If RadioButton1.Checked = True Then
                        If RadioButton8.Checked = True Then
                            ' SQL AND binds tighter than OR, so each side of the OR repeats the
                            ' material, date range and serial tests, and the two sides differ only
                            ' in the bill16 value. If no filter radio is checked, strSQL5 keeps
                            ' whatever text it held before.
                            strSQL5 = "select * from bill2 where material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton5.Checked = True Then
                            strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or bill40 = @bill40 and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton4.Checked = True Then
                            strSQL5 = "select * from bill2 where s_house = @s_house and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or s_house = @s_house and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton6.Checked = True Then
                            strSQL5 = "select * from bill2 where acount = @acount and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or acount = @acount and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton9.Checked = True Then
                            strSQL5 = "select * from bill2 where bname = @bname and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or bname = @bname and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton7.Checked = True Then
                            strSQL5 = "select * from bill2 where agent = @agent and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or agent = @agent and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        End If
                    ElseIf RadioButton2.Checked = True Then
                        If RadioButton8.Checked = True Then
                            strSQL5 = "select * from bill2 where material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton5.Checked = True Then
                            strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton4.Checked = True Then
                            strSQL5 = "select * from bill2 where s_house = @s_house and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton6.Checked = True Then
                            strSQL5 = "select * from bill2 where acount = @acount and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton9.Checked = True Then
                            strSQL5 = "select * from bill2 where bname = @bname and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton7.Checked = True Then
                            strSQL5 = "select * from bill2 where agent = @agent and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        End If
                    ElseIf RadioButton3.Checked = True Then
                        If RadioButton8.Checked = True Then
                            strSQL5 = "select * from bill2 where material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton5.Checked = True Then
                            strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton4.Checked = True Then
                            strSQL5 = "select * from bill2 where s_house = @s_house and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton6.Checked = True Then
                            strSQL5 = "select * from bill2 where acount = @acount and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton9.Checked = True Then
                            strSQL5 = "select * from bill2 where bname = @bname and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton7.Checked = True Then
                            strSQL5 = "select * from bill2 where agent = @agent and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        End If
                    End If
                Else
                    If RadioButton1.Checked = True Then
                        If RadioButton8.Checked = True Then
                            strSQL5 = "select * from bill2 where material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton5.Checked = True Then
                            strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or bill40 = @bill40 and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton4.Checked = True Then
                            strSQL5 = "select * from bill2 where s_house = @s_house and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or s_house = @s_house and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton6.Checked = True Then
                            strSQL5 = "select * from bill2 where acount = @acount and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or acount = @acount and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton9.Checked = True Then
                            strSQL5 = "select * from bill2 where bname = @bname and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or bname = @bname and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton7.Checked = True Then
                            strSQL5 = "select * from bill2 where agent = @agent and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate and serial = @serial or agent = @agent and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        End If
                    ElseIf RadioButton2.Checked = True Then
                        If RadioButton8.Checked = True Then
                            strSQL5 = "select * from bill2 where material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton5.Checked = True Then
                            strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton4.Checked = True Then
                            strSQL5 = "select * from bill2 where s_house = @s_house and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton6.Checked = True Then
                            strSQL5 = "select * from bill2 where acount = @acount and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton9.Checked = True Then
                            strSQL5 = "select * from bill2 where bname = @bname and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton7.Checked = True Then
                            strSQL5 = "select * from bill2 where agent = @agent and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        End If
                    ElseIf RadioButton3.Checked = True Then
                        If RadioButton8.Checked = True Then
                            strSQL5 = "select * from bill2 where material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton5.Checked = True Then
                            strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton4.Checked = True Then
                            strSQL5 = "select * from bill2 where s_house = @s_house and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton6.Checked = True Then
                            strSQL5 = "select * from bill2 where acount = @acount and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton9.Checked = True Then
                            strSQL5 = "select * from bill2 where bname = @bname and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        ElseIf RadioButton7.Checked = True Then
                            strSQL5 = "select * from bill2 where agent = @agent and material = @t1 and bdate >= @strtdate and bdate <= @enddate and serial = @serial order by bdate,orderz"
                        End If
                    End If
                End If
                ' Every parameter is bound whichever query text was chosen, and SQL Server accepts
                ' declared parameters that the text does not use. If(x, "") substitutes an empty
                ' string for Nothing, so AddWithValue always receives a value.
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                With data_adapter5.SelectCommand.Parameters
                    .AddWithValue("@t1", If(t1, ""))
                    ' strtdate and enddate are form fields; the queries compare bdate with >= and
                    ' <=, so both ends of the range are inclusive.
                    .AddWithValue("@strtdate", If(strtdate, ""))
                    .AddWithValue("@enddate", If(enddate, ""))
                    .AddWithValue("@serial", If(invoo_01, ""))
                    ' Filter values are read from the form controls at call time; acount is
                    ' trimmed, and the other values are used exactly as typed.
                    .AddWithValue("@bill40", ComboBox3.Text)
                    .AddWithValue("@s_house", ComboBox1.Text)
                    .AddWithValue("@acount", TextBox4.Text.Trim)
                    .AddWithValue("@bname", ComboBox2.Text)
                    .AddWithValue("@agent", ComboBox4.Text)
                End With
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                ' kk5 is the last row index, so an empty result gives -1 and the loop body never
                ' runs.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(i)
                    DataGridView1.Rows.Add()
                    ' row_r is incremented after Rows.Add, so it must already hold the index of
                    ' the grid's last row; starting from an empty grid with row_r = -1, the first
                    ' sales line lands at index 0.
                    row_r = row_r + 1
                    DataGridView1.Rows(row_r).Cells("Column1").Value = data_row5("bdate")
                    DataGridView1.Rows(row_r).Cells("Column21").Value = data_row5("bill4")
                    DataGridView1.Rows(row_r).Cells("Column2").Value = t2
                    DataGridView1.Rows(row_r).Cells("Column3").Value = t3
                    DataGridView1.Rows(row_r).Cells("Column4").Value = data_row5("bkind")
                    ' Val reads a leading number from the value's text and gives 0 when the text
                    ' has none.
                    DataGridView1.Rows(row_r).Cells("Column5").Value = Val(data_row5("bnumber"))
                    DataGridView1.Rows(row_r).Cells("Column7").Value = Val(data_row5("amo"))
                    ' tot1_205p sums quantities (Column7) over the sales lines of every call until
                    ' the caller resets it.
                    tot1_205p = tot1_205p + Val(DataGridView1.Rows(row_r).Cells("Column7").Value)
                    DataGridView1.Rows(row_r).Cells("Column8").Value = data_row5("unite")
                    ' The cost table name comes from Get_t(t2, 1) and is placed into the SQL text
                    ' directly, because a table name cannot be passed as a parameter.
                    tbraz = Get_t(t2, 1)
                    ' Picks the single cost row just before this sale: any earlier date, or the
                    ' same date with a smaller orderz. Rows are ordered newest first, so TOP 1 is
                    ' the immediate predecessor, and a row at the same bdate and orderz is
                    ' excluded.
                    strSQL2 = "select top 1 * from " & tbraz & " where bdate < @bdate or bdate = @bdate and orderz < @orderz order by bdate DESC,orderz DESC"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@bdate", data_row5("bdate"))
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@orderz", data_row5("orderz"))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' No earlier row means a cost of 0, which later colours the line dark orange.
                    If kk2 < 0 Then
                        d_mmed = 0
                    Else
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        d_mmed = CDec(data_row2("mmed"))
                    End If
                    ' mmed is treated as a per-base-unit cost and multiplied by the factor of the
                    ' line's unit; for example, mmed 2.5 with unite equal to u2 and du2 = 12 gives
                    ' 30. The first matching unit wins, and an unmatched unit leaves mmed
                    ' unscaled.
                    If data_row5("unite") = u1 Then
                        d_mmed = d_mmed * du1
                    ElseIf data_row5("unite") = u2 Then
                        d_mmed = d_mmed * du2
                    ElseIf data_row5("unite") = u3 Then
                        d_mmed = d_mmed * du3
                    End If
                    ' Formatting with countn and parsing the text back rounds the cost to that
                    ' format's precision before it is stored and used in the profit maths.
                    d_mmed = CDbl(d_mmed.ToString(countn))
                    DataGridView1.Rows(row_r).Cells("Column9").Value = d_mmed
                    ' Column20 is quantity times unit cost, and tot5_205p sums it as the cost of
                    ' the goods sold.
                    DataGridView1.Rows(row_r).Cells("Column20").Value = Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * d_mmed
                    tot5_205p = tot5_205p + Val(DataGridView1.Rows(row_r).Cells("Column20").Value)
                    DataGridView1.Rows(row_r).Cells("Column10").Value = Val(data_row5("ppu"))
                    ' tot9_205p accumulates quantity times ppu, and the next total, tot2_205p,
                    ' accumulates quantity times ppu6.
                    tot9_205p = tot9_205p + Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column10").Value)
                    DataGridView1.Rows(row_r).Cells("Column11").Value = Val(data_row5("ppu6"))
                    tot2_205p = tot2_205p + Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column11").Value)
                    DataGridView1.Rows(row_r).Cells("Column12").Value = Val(data_row5("sum3"))
                    DataGridView1.Rows(row_r).Cells("Column14").Value = Val(data_row5("msum"))
                    ' tot3_205p sums the msum value of each line as read from bill2.
                    tot3_205p = tot3_205p + Val(DataGridView1.Rows(row_r).Cells("Column14").Value)
                    ' Per-unit profit is sum3 minus the scaled cost; for example, sum3 15 and cost
                    ' 12 give 3, and with quantity 4 Column15 becomes 12.
                    i_prof = Val(DataGridView1.Rows(row_r).Cells("Column12").Value) - Val(DataGridView1.Rows(row_r).Cells("Column9").Value)
                    i_prof = CDbl(i_prof.ToString(countn))
                    DataGridView1.Rows(row_r).Cells("Column13").Value = i_prof
                    ' Red marks a zero or negative per-unit profit and black a positive one; the
                    ' cost check further down can override either colour.
                    If Val(DataGridView1.Rows(row_r).Cells("Column13").Value) <= 0 Then
                        DataGridView1.Rows(row_r).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        DataGridView1.Rows(row_r).DefaultCellStyle.ForeColor = Color.Black
                    End If
                    ' Column15 is line profit, meaning per-unit profit times quantity, and
                    ' tot4_205p sums it.
                    DataGridView1.Rows(row_r).Cells("Column15").Value = Val(DataGridView1.Rows(row_r).Cells("Column13").Value) * Val(DataGridView1.Rows(row_r).Cells("Column7").Value)
                    tot4_205p = tot4_205p + Val(DataGridView1.Rows(row_r).Cells("Column15").Value)
                    ' The zero test on Column9 avoids dividing by a zero cost, and a zero profit
                    ' also shows 0%. With profit 3 on cost 12, the margin is 3 * 100 / 12 = 25,
                    ' shown in countn's format followed by %.
                    If Val(DataGridView1.Rows(row_r).Cells("Column13").Value) = 0 Or Val(DataGridView1.Rows(row_r).Cells("Column9").Value) = 0 Then
                        d_prof = 0
                    Else
                        d_prof = (Val(Val(DataGridView1.Rows(row_r).Cells("Column13").Value)) * 100) / Val(DataGridView1.Rows(row_r).Cells("Column9").Value)
                    End If
                    ' d_prof is a Decimal, so the formatted text converts back to a rounded number
                    ' before "%" is appended; the cell therefore holds text, not a number.
                    d_prof = d_prof.ToString(countn)
                    d_prof1 = d_prof & "%"
                    DataGridView1.Rows(row_r).Cells("Column17").Value = d_prof1
                    ' Account, bill40, s_house and bill31 are copied straight from the bill row
                    ' for display and take no part in the totals.
                    DataGridView1.Rows(row_r).Cells("Column6").Value = data_row5("acount")
                    DataGridView1.Rows(row_r).Cells("Column16").Value = data_row5("bill40")
                    DataGridView1.Rows(row_r).Cells("Column18").Value = data_row5("s_house")
                    DataGridView1.Rows(row_r).Cells("Column22").Value = data_row5("bill31")
                    ' A zero or negative cost overrides the profit colour with dark orange,
                    ' marking lines priced with no positive cost value.
                    If d_mmed <= 0 Then
                        DataGridView1.Rows(row_r).DefaultCellStyle.ForeColor = Color.DarkOrange
                    End If
                Next
            End If
            ' Returns come from bill3, and unlike the sales queries these test no serial, so
            ' returns from every serial for the material and date range appear.
            If qbrow = 1 Or qbrow1 = 2 Then
                'returns
                If RadioButton1.Checked = True Then
                    If RadioButton8.Checked = True Then
                        strSQL5 = "select * from bill3 where material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate or material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill3 where bill40 = @bill40 and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate or bill40 = @bill40 and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill3 where s_house = @s_house and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate or s_house = @s_house and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill3 where acount = @acount and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate or acount = @acount and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill3 where bname = @bname and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate or bname = @bname and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill3 where agent = @agent and material = @t1 and bill16 = 'i2' and bdate >= @strtdate and bdate <= @enddate or agent = @agent and material = @t1 and bill16 = 'i18' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    End If
                ElseIf RadioButton2.Checked = True Then
                    If RadioButton8.Checked = True Then
                        strSQL5 = "select * from bill3 where material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill3 where bill40 = @bill40 and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill3 where s_house = @s_house and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill3 where acount = @acount and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill3 where bname = @bname and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill3 where agent = @agent and material = @t1 and bill16 = 'i1' and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    End If
                ElseIf RadioButton3.Checked = True Then
                    If RadioButton8.Checked = True Then
                        strSQL5 = "select * from bill3 where material = @t1 and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill3 where bill40 = @bill40 and material = @t1 and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill3 where s_house = @s_house and material = @t1 and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill3 where acount = @acount and material = @t1 and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill3 where bname = @bname and material = @t1 and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill3 where agent = @agent and material = @t1 and bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                    End If
                End If
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                With data_adapter5.SelectCommand.Parameters
                    .AddWithValue("@t1", If(t1, ""))
                    .AddWithValue("@strtdate", If(strtdate, ""))
                    .AddWithValue("@enddate", If(enddate, ""))
                    .AddWithValue("@serial", If(invoo_01, ""))
                    .AddWithValue("@bill40", ComboBox3.Text)
                    .AddWithValue("@s_house", ComboBox1.Text)
                    .AddWithValue("@acount", TextBox4.Text.Trim)
                    .AddWithValue("@bname", ComboBox2.Text)
                    .AddWithValue("@agent", ComboBox4.Text)
                End With
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                For j As Integer = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(j)
                    DataGridView1.Rows.Add()
                    ' Returns share row_r with sales, so their rows follow directly after the
                    ' sales rows added in the same call.
                    row_r = row_r + 1
                    DataGridView1.Rows(row_r).Cells("Column1").Value = data_row5("bdate")
                    DataGridView1.Rows(row_r).Cells("Column2").Value = t2
                    DataGridView1.Rows(row_r).Cells("Column3").Value = t3
                    DataGridView1.Rows(row_r).Cells("Column4").Value = data_row5("bkind")
                    DataGridView1.Rows(row_r).Cells("Column5").Value = Val(data_row5("bnumber"))
                    DataGridView1.Rows(row_r).Cells("Column7").Value = Val(data_row5("amo"))
                    ' Returns keep their own totals, tot*_205r, which mirror the sales totals;
                    ' Column21 (bill4) is not filled for return rows.
                    tot1_205r = tot1_205r + Val(DataGridView1.Rows(row_r).Cells("Column7").Value)
                    DataGridView1.Rows(row_r).Cells("Column8").Value = data_row5("unite")
                    tbraz = Get_t(t2, 1)
                    ' Unlike the sales lookup, this reads every row up to and including the same
                    ' bdate and orderz in ascending order, so a cost row at the return's own
                    ' position counts.
                    strSQL2 = "select * from " & tbraz & " where bdate < @bdate or bdate = @bdate and orderz <= @orderz order by bdate,orderz"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@bdate", data_row5("bdate"))
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@orderz", data_row5("orderz"))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        d_mmed = 0
                    Else
                        ' kk2 is the last index, which under ascending order is the most recent
                        ' qualifying row.
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        d_mmed = CDec(data_row2("mmed"))
                    End If
                    If data_row5("unite") = u1 Then
                        d_mmed = d_mmed * du1
                    ElseIf data_row5("unite") = u2 Then
                        d_mmed = d_mmed * du2
                    ElseIf data_row5("unite") = u3 Then
                        d_mmed = d_mmed * du3
                    End If
                    ' The cost is rounded through the countn format the same way as for sales.
                    d_mmed = CDbl(d_mmed.ToString(countn))
                    d_mmed = CDbl(d_mmed.ToString(countn))
                    DataGridView1.Rows(row_r).Cells("Column9").Value = d_mmed
                    ' The returns cost total is computed directly as quantity times Column9, the
                    ' same product sales stores in Column20; return rows leave Column20 empty.
                    tot5_205r = tot5_205r + Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column9").Value)
                    DataGridView1.Rows(row_r).Cells("Column10").Value = Val(data_row5("ppu"))
                    tot9_205r = tot9_205r + Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column10").Value)
                    DataGridView1.Rows(row_r).Cells("Column11").Value = Val(data_row5("ppu6"))
                    tot2_205r = tot2_205r + Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column11").Value)
                    DataGridView1.Rows(row_r).Cells("Column12").Value = Val(data_row5("sum3"))
                    DataGridView1.Rows(row_r).Cells("Column14").Value = Val(data_row5("msum"))
                    tot3_205r = tot3_205r + Val(DataGridView1.Rows(row_r).Cells("Column14").Value)
                    i_prof = Val(DataGridView1.Rows(row_r).Cells("Column12").Value) - Val(DataGridView1.Rows(row_r).Cells("Column9").Value)
                    ' i_prof is rounded through the countn format, then multiplied by quantity
                    ' into Column15 for the returns profit total.
                    i_prof = i_prof.ToString(countn)
                    DataGridView1.Rows(row_r).Cells("Column13").Value = i_prof
                    DataGridView1.Rows(row_r).Cells("Column15").Value = Val(DataGridView1.Rows(row_r).Cells("Column13").Value) * Val(DataGridView1.Rows(row_r).Cells("Column7").Value)
                    tot4_205r = tot4_205r + Val(DataGridView1.Rows(row_r).Cells("Column15").Value)
                    If Val(DataGridView1.Rows(row_r).Cells("Column13").Value) = 0 Or Val(DataGridView1.Rows(row_r).Cells("Column9").Value) = 0 Then
                        d_prof = 0
                    Else
                        d_prof = (Val(Val(DataGridView1.Rows(row_r).Cells("Column13").Value)) * 100) / Val(DataGridView1.Rows(row_r).Cells("Column9").Value)
                    End If
                    d_prof = d_prof.ToString(countn)
                    d_prof1 = d_prof & "%"
                    DataGridView1.Rows(row_r).Cells("Column17").Value = d_prof1
                    DataGridView1.Rows(row_r).Cells("Column6").Value = data_row5("acount")
                    DataGridView1.Rows(row_r).Cells("Column16").Value = data_row5("bill40")
                    DataGridView1.Rows(row_r).Cells("Column18").Value = data_row5("s_house")
                    DataGridView1.Rows(row_r).Cells("Column22").Value = data_row5("bill31")
                    ' Every return row is coloured blue-violet, with no red or orange marking
                    ' based on profit or cost.
                    DataGridView1.Rows(row_r).DefaultCellStyle.ForeColor = Color.BlueViolet
                Next

            End If

        Catch ex As Exception
            ' Any exception stops the rest of the call and shows a message box; rows already added
            ' and totals already summed stay in place, so a failed call leaves a partial report.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4517")
        End Try
    End Sub
End Class
