' Lists bills for one material in DataGridView1, with cost, profit and margin on each row. Rows
' come from bill2, bill3 or both, limited to the form's date range and to whichever filter the
' radio buttons select. For each bill row the method runs a second query against the table named
' by Get_t(t2, 1). It takes the last mmed value at or before that bill's (bdate, orderz) position
' and scales it by the factor for the bill's unit. Rows are appended through the form-level
' counter row_r, and amounts are added to form-level running totals (the _205p set for bill2, the
' _205r set for bill3). Neither is reset here, so repeated calls keep adding to the same grid and
' totals.
Imports System.Data.SqlClient

Partial Public Class Form205
    Inherits Form

    ''' <summary>
    ''' t1 is matched against the material column, and t2/t3 are copied into Column2/Column3 of
    ''' every row. u1..u3 are unit names with du1..du3 as their multipliers: a bill whose unit
    ''' equals u2 gets its cost multiplied by du2, for example.
    ''' </summary>
    Private Sub material_profit(ByVal t1 As String,  _
                               ByVal t2 As String, _
                               ByVal t3 As String, _
                               ByVal u1 As String, _
                               ByVal u2 As String, _
                               ByVal u3 As String, _
                               ByVal du1 As Decimal, _
                               ByVal du2 As Decimal, _
                               ByVal du3 As Decimal)
        Try


            Dim a1 As String
            Dim n4 As Decimal
            Dim n1 As Decimal

            ' When CheckBox1 is ticked, update_mat runs for this material before any bill is read.
            If CheckBox1.Checked = True Then
                update_mat(t1)
            End If
            ' A zero factor for the second or third unit is replaced by 1, so a missing factor
            ' leaves the cost unscaled instead of zeroing it.
            If du2 = 0 Then
                du2 = 1
            End If
            If du3 = 0 Then
                du3 = 1
            End If
            ' The bill2 block runs when qbrow is 1 or qbrow1 is 1. With qbrow = 1 both this block
            ' and the bill3 block below run, and bill2 rows come first in the grid.
            If qbrow = 1 Or qbrow1 = 1 Then
                ' RadioButton1/2/3 choose the bill16 kind: 'i2' or 'i18', only 'i1', or any kind.
                ' RadioButton8/5/4/6/9/7 choose an extra match: none, bill40, s_house, acount,
                ' bname or agent.
                If RadioButton1.Checked = True Then
                    If RadioButton8.Checked = True Then
                        ' SQL evaluates AND before OR, so each OR branch repeats the material and
                        ' date conditions in full. Without that repetition, the 'i18' rows would
                        ' escape the material and date filters.
                        strSQL5 = "select * from bill2 where material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or bill40 = @bill40 and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill2 where s_house = @s_house and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or s_house = @s_house and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill2 where acount = @acount and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or acount = @acount and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill2 where bname = @bname and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or bname = @bname and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill2 where agent = @agent and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or agent = @agent and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    End If
                ElseIf RadioButton2.Checked = True Then
                    If RadioButton8.Checked = True Then
                        strSQL5 = "select * from bill2 where material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill2 where s_house = @s_house and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill2 where acount = @acount and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill2 where bname = @bname and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill2 where agent = @agent and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    End If
                ElseIf RadioButton3.Checked = True Then
                    If RadioButton8.Checked = True Then
                        strSQL5 = "select * from bill2 where material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill2 where bill40 = @bill40 and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill2 where s_house = @s_house and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill2 where acount = @acount and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill2 where bname = @bname and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill2 where agent = @agent and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    End If
                End If
                ' Every filter parameter is bound whichever query text was chosen, so switching
                ' the text needs no change to the bindings. Null material or dates are sent as
                ' empty strings.
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@mat", If(t1, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@sdate", If(strtdate, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@edate", If(enddate, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox3.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@s_house", ComboBox1.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@acount", TextBox4.Text.Trim)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bname", ComboBox2.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@agent", ComboBox4.Text)
                data_set5 = New DataSet
                ' The rows arrive sorted by bdate then orderz, and the loop keeps that order in
                ' the grid. An empty result gives kk5 = -1, so the loop body never runs.
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk5

                    data_row5 = data_set5.Tables(0).Rows(i)

                    ' row_r is advanced once per Rows.Add, so it must already hold the index of
                    ' the grid's last row. The cells are then written into the row just added.
                    DataGridView1.Rows.Add()
                    row_r = row_r + 1

                    DataGridView1.Rows(row_r).Cells("Column1").Value = data_row5("bdate")
                    DataGridView1.Rows(row_r).Cells("Column21").Value = data_row5("bill4")
                    DataGridView1.Rows(row_r).Cells("Column2").Value = t2
                    DataGridView1.Rows(row_r).Cells("Column3").Value = t3
                    DataGridView1.Rows(row_r).Cells("Column4").Value = data_row5("bkind")

                    DataGridView1.Rows(row_r).Cells("Column5").Value = Val(data_row5("bnumber"))
                    DataGridView1.Rows(row_r).Cells("Column7").Value = Val(data_row5("amo"))
                    ' tot1_205p sums the bill amounts (amo).
                    tot1_205p = tot1_205p + Val(DataGridView1.Rows(row_r).Cells("Column7").Value)
                    DataGridView1.Rows(row_r).Cells("Column8").Value = data_row5("unite")

                    a1 = Get_t(t2, 1)

                    ' The condition picks rows strictly before the bill's date, or on the same
                    ' date with orderz up to the bill's own. Sorting descending and taking top 1
                    ' yields the latest entry at or before this bill.
                    strSQL2 = "select top 1 * from " & a1 & " where bdate < @bdate or bdate = @bdate and orderz <= @orderz order by bdate DESC,orderz DESC"

                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@bdate", data_row5("bdate"))
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@orderz", data_row5("orderz"))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    ' When there is no earlier entry the cost is 0, and the row is later shown in
                    ' DarkOrange.
                    If kk2 < 0 Then
                        n4 = 0
                    Else
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        n4 = data_row2("mmed")
                    End If

                    ' The unit factor is chosen by comparing the bill's unit with u1, u2, then u3,
                    ' and the first match wins. A unit matching none leaves mmed unscaled.
                    ' Example: mmed 2 with unit u2 and du2 4 gives a cost of 8.
                    If data_row5("unite") = u1 Then
                        n4 = n4 * du1
                    ElseIf data_row5("unite") = u2 Then
                        n4 = n4 * du2
                    ElseIf data_row5("unite") = u3 Then
                        n4 = n4 * du3
                    End If
                    ' Formatting with countn and converting back rounds the cost to the precision
                    ' that countn specifies before it is shown or used.
                    n4 = CDbl(n4.ToString(countn))
                    DataGridView1.Rows(row_r).Cells("Column9").Value = n4

                    DataGridView1.Rows(row_r).Cells("Column20").Value = Val(data_row5("bill141"))
                    ' In this block tot5_205p sums bill141, whereas the bill3 block uses tot5 for
                    ' amount times cost.
                    tot5_205p = tot5_205p + Val(DataGridView1.Rows(row_r).Cells("Column20").Value)

                    DataGridView1.Rows(row_r).Cells("Column10").Value = Val(data_row5("ppu"))
                    DataGridView1.Rows(row_r).Cells("Column11").Value = Val(data_row5("ppu6"))

                    ' tot2_205p accumulates amount times ppu6 for each row.
                    tot2_205p = tot2_205p + (Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column11").Value))

                    DataGridView1.Rows(row_r).Cells("Column12").Value = Val(data_row5("sum3"))
                    DataGridView1.Rows(row_r).Cells("Column14").Value = Val(data_row5("msum"))
                    tot3_205p = tot3_205p + Val(DataGridView1.Rows(row_r).Cells("Column14").Value)

                    ' Per-unit profit is sum3 minus the scaled cost, rounded by countn. With sum3
                    ' 12.5 and cost 8 this gives 4.5.
                    i_prof = (Val(DataGridView1.Rows(row_r).Cells("Column12").Value) - Val(DataGridView1.Rows(row_r).Cells("Column9").Value))
                    i_prof = CDbl(i_prof.ToString(countn))
                    DataGridView1.Rows(row_r).Cells("Column13").Value = i_prof

                    ' Rows with zero or negative profit are red and the others black. The
                    ' DarkOrange check further down runs after this and overrides both colours
                    ' when the cost is not positive.
                    If Val(DataGridView1.Rows(row_r).Cells("Column13").Value) <= 0 Then
                        DataGridView1.Rows(row_r).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        DataGridView1.Rows(row_r).DefaultCellStyle.ForeColor = Color.Black
                    End If

                    ' Line profit is per-unit profit times amount. With profit 4.5 and amount 3,
                    ' Column15 is 13.5, and that value is added to tot4_205p.
                    DataGridView1.Rows(row_r).Cells("Column15").Value = Val(DataGridView1.Rows(row_r).Cells("Column13").Value) * Val(DataGridView1.Rows(row_r).Cells("Column7").Value)
                    tot4_205p = tot4_205p + Val(DataGridView1.Rows(row_r).Cells("Column15").Value)

                    ' The margin is profit as a percentage of cost, and it is forced to 0 when
                    ' either is zero so the division never divides by zero. With 4.5 and 8 it is
                    ' 56.25, formatted by countn.
                    If Val(DataGridView1.Rows(row_r).Cells("Column13").Value) = 0 Or Val(DataGridView1.Rows(row_r).Cells("Column9").Value) = 0 Then
                        n1 = 0
                    Else
                        n1 = Val(Val(DataGridView1.Rows(row_r).Cells("Column13").Value)) * 100 / Val(DataGridView1.Rows(row_r).Cells("Column9").Value)
                    End If

                    ' The Decimal takes the formatted string back through an implicit conversion,
                    ' and then "%" is appended for display in Column17.
                    n1 = n1.ToString(countn)
                    a1 = n1 & "%"

                    DataGridView1.Rows(row_r).Cells("Column17").Value = a1

                    DataGridView1.Rows(row_r).Cells("Column6").Value = data_row5("acount")
                    DataGridView1.Rows(row_r).Cells("Column19").Value = data_row5("declaration")
                    DataGridView1.Rows(row_r).Cells("Column16").Value = data_row5("bill40")
                    DataGridView1.Rows(row_r).Cells("Column18").Value = data_row5("s_house")
                    DataGridView1.Rows(row_r).Cells("Column22").Value = data_row5("bill31")

                    ' Checked after the profit colour, so a bill with no positive cost is always
                    ' shown DarkOrange.
                    If n4 <= 0 Then
                        DataGridView1.Rows(row_r).DefaultCellStyle.ForeColor = Color.DarkOrange
                    End If

                Next
            End If
            ' The bill3 block mirrors the bill2 one, with the same filter choices and the same
            ' cost lookup. It differs in three places: its totals go to the _205r set, two of
            ' those totals are computed differently, and its rows have a fixed colour.
            If qbrow = 1 Or qbrow1 = 2 Then
                If RadioButton1.Checked = True Then
                    If RadioButton8.Checked = True Then
                        ' As in the bill2 block, the conditions are repeated on both sides of OR
                        ' because AND binds tighter.
                        strSQL5 = "select * from bill3 where material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill3 where bill40 = @bill40 and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or bill40 = @bill40 and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill3 where s_house = @s_house and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or s_house = @s_house and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill3 where acount = @acount and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or acount = @acount and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill3 where bname = @bname and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or bname = @bname and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill3 where agent = @agent and material = @mat and bill16 = 'i2' and bdate >= @sdate and bdate <= @edate or agent = @agent and material = @mat and bill16 = 'i18' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    End If

                ElseIf RadioButton2.Checked = True Then
                    If RadioButton8.Checked = True Then
                        strSQL5 = "select * from bill3 where material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill3 where bill40 = @bill40 and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill3 where s_house = @s_house and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill3 where acount = @acount and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill3 where bname = @bname and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill3 where agent = @agent and material = @mat and bill16 = 'i1' and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    End If
                ElseIf RadioButton3.Checked = True Then
                    If RadioButton8.Checked = True Then
                        strSQL5 = "select * from bill3 where material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton5.Checked = True Then
                        strSQL5 = "select * from bill3 where bill40 = @bill40 and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton4.Checked = True Then
                        strSQL5 = "select * from bill3 where s_house = @s_house and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton6.Checked = True Then
                        strSQL5 = "select * from bill3 where acount = @acount and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton9.Checked = True Then
                        strSQL5 = "select * from bill3 where bname = @bname and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    ElseIf RadioButton7.Checked = True Then
                        strSQL5 = "select * from bill3 where agent = @agent and material = @mat and bdate >= @sdate and bdate <= @edate order by bdate,orderz"
                    End If
                End If
                ' The same parameter set as the bill2 query is bound, so the chosen text may use
                ' any of them.
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@mat", If(t1, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@sdate", If(strtdate, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@edate", If(enddate, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox3.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@s_house", ComboBox1.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@acount", TextBox4.Text.Trim)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bname", ComboBox2.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@agent", ComboBox4.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk5

                    data_row5 = data_set5.Tables(0).Rows(i)

                    DataGridView1.Rows.Add()

                    ' The counter continues from wherever the bill2 block left it, so bill3 rows
                    ' follow straight after the bill2 rows.
                    row_r = row_r + 1
                    DataGridView1.Rows(row_r).Cells("Column1").Value = data_row5("bdate")
                    DataGridView1.Rows(row_r).Cells("Column21").Value = data_row5("bill4")
                    DataGridView1.Rows(row_r).Cells("Column2").Value = t2
                    DataGridView1.Rows(row_r).Cells("Column3").Value = t3
                    DataGridView1.Rows(row_r).Cells("Column4").Value = data_row5("bkind")
                    DataGridView1.Rows(row_r).Cells("Column5").Value = Val(data_row5("bnumber"))

                    DataGridView1.Rows(row_r).Cells("Column7").Value = Val(data_row5("amo"))
                    tot1_205r = tot1_205r + Val(DataGridView1.Rows(row_r).Cells("Column7").Value)

                    DataGridView1.Rows(row_r).Cells("Column8").Value = data_row5("unite")


                    a1 = Get_t(t2, 1)

                    ' The same "latest at or before this bill" lookup is used to give bill3 rows
                    ' their cost.
                    strSQL2 = "select top 1 * from " & a1 & " where bdate < @bdate or bdate = @bdate and orderz <= @orderz order by bdate DESC,orderz DESC"

                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@bdate", data_row5("bdate"))
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@orderz", data_row5("orderz"))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    ' An empty lookup result means a cost of 0. That zero then blanks the margin
                    ' through the zero check below.
                    If kk2 < 0 Then
                        n4 = 0
                    Else
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        n4 = data_row2("mmed")
                    End If
                    ' The unit factor is chosen in the same u1, u2, u3 order, with the zero-to-one
                    ' substitution already applied to du2 and du3.
                    If data_row5("unite") = u1 Then
                        n4 = n4 * du1
                    ElseIf data_row5("unite") = u2 Then
                        n4 = n4 * du2
                    ElseIf data_row5("unite") = u3 Then
                        n4 = n4 * du3
                    End If
                    n4 = CDbl(n4.ToString(countn))
                    DataGridView1.Rows(row_r).Cells("Column9").Value = n4
                    ' For bill3, tot5_205r holds amount times cost. With amount 3 and cost 8 it
                    ' gains 24.
                    tot5_205r = tot5_205r + (Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column9").Value))
                    DataGridView1.Rows(row_r).Cells("Column10").Value = Val(data_row5("ppu"))
                    ' tot9_205r accumulates amount times ppu and exists only for bill3 rows.
                    tot9_205r = tot9_205r + (Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column10").Value))

                    DataGridView1.Rows(row_r).Cells("Column11").Value = Val(data_row5("ppu6"))
                    tot2_205r = tot2_205r + (Val(DataGridView1.Rows(row_r).Cells("Column7").Value) * Val(DataGridView1.Rows(row_r).Cells("Column11").Value))

                    DataGridView1.Rows(row_r).Cells("Column12").Value = Val(data_row5("sum3"))
                    DataGridView1.Rows(row_r).Cells("Column14").Value = Val(data_row5("msum"))
                    tot3_205r = tot3_205r + Val(DataGridView1.Rows(row_r).Cells("Column14").Value)

                    i_prof = (Val(DataGridView1.Rows(row_r).Cells("Column12").Value) - Val(DataGridView1.Rows(row_r).Cells("Column9").Value))
                    ' The rounded string is converted back into i_prof implicitly here, without
                    ' the CDbl used in the bill2 block.
                    i_prof = i_prof.ToString(countn)
                    DataGridView1.Rows(row_r).Cells("Column13").Value = i_prof
                    ' Line profit is computed and added to tot4_205r before the margin is worked
                    ' out. The order only matters for the totals, since both values come from
                    ' Column13.
                    DataGridView1.Rows(row_r).Cells("Column15").Value = Val(DataGridView1.Rows(row_r).Cells("Column13").Value) * Val(DataGridView1.Rows(row_r).Cells("Column7").Value)
                    tot4_205r = tot4_205r + Val(DataGridView1.Rows(row_r).Cells("Column15").Value)

                    ' The margin follows the same rule as for bill2: it is zero when either profit
                    ' or cost is zero, and otherwise profit times 100 divided by cost.
                    If Val(DataGridView1.Rows(row_r).Cells("Column13").Value) = 0 Or Val(DataGridView1.Rows(row_r).Cells("Column9").Value) = 0 Then
                        n1 = 0
                    Else
                        n1 = Val(Val(DataGridView1.Rows(row_r).Cells("Column13").Value)) * 100 / Val(DataGridView1.Rows(row_r).Cells("Column9").Value)
                    End If

                    n1 = n1.ToString(countn)
                    a1 = n1 & "%"

                    DataGridView1.Rows(row_r).Cells("Column17").Value = a1

                    DataGridView1.Rows(row_r).Cells("Column6").Value = data_row5("acount")
                    DataGridView1.Rows(row_r).Cells("Column19").Value = data_row5("declaration")
                    DataGridView1.Rows(row_r).Cells("Column16").Value = data_row5("bill40")
                    DataGridView1.Rows(row_r).Cells("Column18").Value = data_row5("s_house")
                    DataGridView1.Rows(row_r).Cells("Column22").Value = data_row5("bill31")

                    ' Every bill3 row gets BlueViolet whatever its profit or cost, which sets
                    ' these rows apart from the bill2 rows.
                    DataGridView1.Rows(row_r).DefaultCellStyle.ForeColor = Color.BlueViolet

                Next
            End If
        Catch ex As Exception
            ' Any failure, in a query, a conversion or a grid access, ends the whole method with a
            ' message box. Grid rows and totals added before the failure stay as they are.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4257")
        End Try
    End Sub
End Class
