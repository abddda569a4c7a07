' Turns the ticked rows of the lookup grid DataGridView2 into invoice lines in DataGridView1. For
' each ticked row, the item number in Column54 is looked up in treetable1. A single match becomes
' one line priced through Get_price. A match with mchek "4", while bas760 is "1", is expanded
' through drarador009 into part lines, each part found in treetable1 by name and priced from the
' bundle record. The write position mow_data1_row lives outside this method and is not reset here:
' it moves down one row for each later ticked item and each extra part, and it is where the cursor
' is placed when CheckBox1 is ticked. Rows are added before the loop so that every index it writes
' exists, and the price, VAT and commission fields set by one step are read by the next.
Imports System.Data.SqlClient
Partial Public Class Form103
    Inherits Form

    ''' <summary>
    ''' Adds every ticked lookup row as invoice lines, starting at mow_data1_row. Bundled items with
    ''' mchek "4" become one line per part. dr12 must be the last lookup row index.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Every database read, cell cast and grid write below sits inside this Try. The first
        ' exception stops the whole pick at that point, and the loop does not go on to the
        ' remaining ticked rows.
        Try

            ' ad stays 0 unless the loop meets a ticked row. A ticked row with an empty or
            ' unmatched number still sets it, so the warning after the loop appears only when no
            ' box at all was ticked.
            Dim ad As Integer = 0
            Me.Cursor = Cursors.WaitCursor
            ' Commits the last tick in the lookup grid so that column 0 reads its current state.
            DataGridView2.EndEdit()
            ' Runs after EndEdit and before the loop, so whatever it does to the lookup grid is
            ' already in place when the loop reads the ticks in column 0 and the numbers in
            ' Column54.
            Call Lap_datagridveiw2()
            ' halh is reset on every click, but mow_data1_row is not, so the first item of this
            ' pick is written wherever the previous pick or other code left that position.
            halh = "0"

            ' Rows are added before the loop, one per lookup row (indexes 0 to dr12), so every
            ' index the loop writes to exists. dooo_103 is 2 only while they are added and 1
            ' afterwards.
            dooo_103 = 2 : DataGridView1.Rows.Add(dr12 + 1) : dooo_103 = 1

            ' This call and the next run once, after the pre-added rows exist. The rows that
            ' Rows.Add(kk3) appends later for bundle parts are added after both calls have run.
            Call Coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
            ' Lets the grid repaint under the wait cursor before the lookups start.
            Application.DoEvents()

            ' The "0" start value is converted to Integer 0.
            For ii As Integer = "0" To dr12
                ' vr takes the Column54 cell value as text. A cell holding Nothing leaves vr as
                ' Nothing, which VB string comparison treats as equal to "", so that row is
                ' skipped in the same way as an empty number.
                Dim vr As String
                ' Only ticked rows are placed; ad records that at least one was.
                If DataGridView2.Item(0, ii).Value = True Then
                    ad = 1

                    ' halh is "0" until the first ticked item with a number is placed. That item
                    ' fills mow_data1_row itself, and every later one first moves mow_data1_row
                    ' down one. An item with an empty number leaves halh at "0", so the next item
                    ' reuses the same row.
                    If halh = "0" Then '8
                        ' The four combo cells are fetched from mow_data1_row before the number is
                        ' checked. Each assignment needs that cell to be a
                        ' DataGridViewComboBoxCell, and any other cell type raises an exception
                        ' that the Catch reports. Only the single-item branch uses cbo and cbo3;
                        ' part lines fetch their own cells on each part row.
                        Dim cbo As DataGridViewComboBoxCell
                        Dim cbo3 As DataGridViewComboBoxCell
                        Dim cbo4 As DataGridViewComboBoxCell
                        Dim cbo5 As DataGridViewComboBoxCell
                        cbo = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        cbo3 = DataGridView1.Rows(mow_data1_row).Cells("Column19")
                        cbo4 = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        cbo5 = DataGridView1.Rows(mow_data1_row).Cells("Column18")

                        vr = DataGridView2.Rows(ii).Cells("Column54").Value 'mnumber

                        If vr <> "" Then '3

                            ' The item number is sent as the @mnumber parameter instead of being
                            ' joined into the SQL text. AddWithValue takes the parameter type from
                            ' vr, a String, so the column is compared with text.
                            strsql11 = "select * from treetable1 where mnumber = @mnumber"
                            ' A fresh adapter is built for each item. Fill opens a closed
                            ' connection for the query and closes it again afterwards.
                            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", vr)
                            ' A new DataSet is created each time, so Tables(0) holds only this
                            ' query's rows and the count below cannot include an earlier item's
                            ' match.
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            ' kk11 is the row count minus one, so the test passes only when
                            ' exactly one item has this number. No match, or a duplicate number,
                            ' skips the item.
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 = "0" Then '1

                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                ' An item with mchek "4" is expanded into its parts only while
                                ' bas760 is "1"; otherwise it is added as a single line.
                                If data_row11("mchek") = "4" And bas760 = "1" Then '2
                                    ' The parts are fetched where taa03 equals the bundle's own
                                    ' number vr, again passed as a parameter.
                                    query3 = "select * from drarador009 where taa03 = @taa03"
                                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", vr)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    ' Each drarador009 row is one part: taa05 is the part name
                                    ' looked up below, taa06 its quantity, taa07 its unit and
                                    ' taa08 its price. No rows means the loop does not run and
                                    ' nothing is written.
                                    kk3 = data_set3.Tables(0).Rows.Count - 1
                                    ' Each pass handles one part record in the order Fill returned
                                    ' them. The query has no ORDER BY, so the part order follows
                                    ' whatever order the server returns.
                                    For dip As Integer = 0 To kk3
                                        data_row3 = data_set3.Tables(0).Rows(dip)
                                        ' Each of these five fields is converted as it is read. A
                                        ' DBNull in any of them raises a conversion exception, and
                                        ' the Catch then ends the pick at this part.
                                        Dim disc_2 As String = data_row3("taa04")
                                        Dim disc1 As String = data_row3("taa05")
                                        Dim amo1 As Decimal = data_row3("taa06")
                                        Dim unit1 As String = data_row3("taa07")
                                        Dim prc1 As Decimal = data_row3("taa08")

                                        ' The first part goes on mow_data1_row itself and each
                                        ' further part on the next row. Rows.Add(kk3) adds one row
                                        ' per part beyond the first. mow_data1_row1 tracks the
                                        ' part lines, and mow_data1_row follows it to the last one.
                                        If dip = 0 Then
                                            ' Example: with mow_data1_row 4 and three parts (kk3
                                            ' 2), the parts land on rows 4, 5 and 6, and
                                            ' mow_data1_row ends at 6. Rows.Add appends its two
                                            ' rows at the end of the grid, not after row 4. Parts
                                            ' two and three are therefore written to whatever rows
                                            ' already sit at indexes 5 and 6.
                                            mow_data1_row1 = mow_data1_row + dip
                                            ' A bundle with one part has kk3 0, so no row is added
                                            ' and that part uses mow_data1_row alone.
                                            If kk3 > 0 Then DataGridView1.Rows.Add(kk3)
                                        Else
                                            mow_data1_row1 = mow_data1_row1 + 1
                                        End If
                                        mow_data1_row = mow_data1_row1
                                        ' Parts are looked up by the name in taa05, not by number,
                                        ' through the @mname parameter.
                                        strsql14 = "select * from treetable1 where mname = @mname"
                                        data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                                        data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", disc1)
                                        data_set14 = New DataSet
                                        data_adapter14.Fill(data_set14)
                                        kk14 = data_set14.Tables(0).Rows.Count - 1
                                        ' Parts are matched by name, and only a single exact match
                                        ' is written. A part whose name matches zero or several
                                        ' items leaves its row as it is, while the next part still
                                        ' moves to the following row.
                                        If kk14 = "0" Then
                                            ' The unit lists, VAT columns, pack count and cost
                                            ' come from this treetable1 row. Quantity, selected
                                            ' unit and price come from the bundle record read
                                            ' above.
                                            data_row14 = data_set14.Tables(0).Rows(kk14)
                                            unt_us = "1"
                                            ' Part lines never write Column9, Column28 or the
                                            ' commission columns Column62 to Column69. Only
                                            ' single-item lines fill those.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column1").Value = data_row14("mnumber")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column2").Value = data_row14("mname")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column15").Value = data_row14("trem1")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column25").Value = data_row14("trem33")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)
                                            ' A part's quantity comes from the bundle record, not
                                            ' from the grid defaults below.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value = amo1

                                            ' Cells that are empty or not above zero get a floor
                                            ' value: Column22, Column23, Column61 and Column57
                                            ' become 1, and Column14 becomes 0. Column5 at or
                                            ' below 1 becomes 1.
                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value = "1"
                                            End If

                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value = "1"
                                            End If

                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value = "1"
                                            End If
                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value = "1"
                                            End If
                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value = "0"
                                            End If
                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value) <= 1 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = "1"
                                            End If
                                            ' Part lines start with no discount.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column8").Value = 0

                                            ' These cells are taken from the part row
                                            ' mow_data1_row1, not from the cbo and cbo3 fetched
                                            ' before the bundle lookup, so each part row gets its
                                            ' own lists.
                                            Dim cbo1 As DataGridViewComboBoxCell
                                            Dim cbo2 As DataGridViewComboBoxCell
                                            cbo1 = DataGridView1.Rows(mow_data1_row1).Cells("Column4")
                                            cbo2 = DataGridView1.Rows(mow_data1_row1).Cells("Column19")

                                            ' The list is cleared first, so it holds only this
                                            ' item's three units. Entries left from an earlier
                                            ' fill of this cell do not remain.
                                            cbo1.Items.Clear()
                                            cbo1.Items.Add(data_row14("unite1"))
                                            cbo1.Items.Add(data_row14("unite2"))
                                            cbo1.Items.Add(data_row14("unite3"))
                                            ' The selected unit is the one stored on the bundle
                                            ' row, which need not be unite1.
                                            cbo1.Value = unit1

                                            cbo2.Items.Clear()
                                            ' Column19 offers trem25, trem28 and trem29, and
                                            ' trem25 is selected.
                                            cbo2.Items.Add(data_row14("trem25"))
                                            cbo2.Items.Add(data_row14("trem28"))
                                            cbo2.Items.Add(data_row14("trem29"))
                                            cbo2.Value = data_row14("trem25")

                                            ' The part's price is the bundle's taa08, not the
                                            ' item's own price.
                                            d_price_i1 = prc1
                                            ' Val reads only the leading number of the text.
                                            ' "12abc" gives 12, and text that does not start with
                                            ' a number gives 0. The same holds for every Val call
                                            ' below.
                                            cost = Val(data_row14("trem35"))
                                            ' The date becomes a zero-padded, year-first string,
                                            ' so a plain string comparison with bas719, bas722 and
                                            ' bas725 follows calendar order. Those settings must
                                            ' use the same yyyy/MM/dd layout. The first bound the
                                            ' date does not pass picks the rate column: up to
                                            ' bas719 trem61, up to bas722 trem68, up to bas725
                                            ' trem69.
                                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                            If datese_vat <= bas719 Then
                                                ' Val's result is stored in Pvat, which the code
                                                ' below reads as text through Pvat = "0" and
                                                ' Pvat.Length, so a rate of 15 becomes "15" and 0
                                                ' becomes "0".
                                                Pvat = Val(data_row14("trem61"))
                                            ElseIf datese_vat <= bas722 Then
                                                Pvat = Val(data_row14("trem68"))
                                            ElseIf datese_vat <= bas725 Then
                                                Pvat = Val(data_row14("trem69"))
                                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                                ' This last test holds for any value of bas728, so
                                                ' every date after bas725 takes trem70.
                                                Pvat = Val(data_row14("trem70"))
                                            End If

                                            ' trem62 goes to Column55 unchanged. Unlike the rate,
                                            ' it does not depend on the invoice date.
                                            vat_k = Val(data_row14("trem62"))

                                            ' d_price is the bundle's price for this part. It is
                                            ' the gross value that the VAT split below divides,
                                            ' and the base for Column10 and Column24.
                                            d_price = prc1
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                            ' The price is treated as VAT-inclusive and split only
                                            ' when bas653 and bas191 are both "1". In every other
                                            ' case Column7 gets the price unchanged.
                                            If bas653 = "1" Then
                                                If bas191 = "1" Then
                                                    ' The rate digits become a divisor: "5" gives "1.05"
                                                    ' and "15" gives "1.15". A price of 115 at 15 then
                                                    ' becomes 115 / 1.15 = 100 in Column7. A rate of
                                                    ' three or more characters, such as "2.5", gives
                                                    ' 1 + 2.5 / 100 = 1.025.
                                                    If Pvat = "0" Then
                                                        v1per1 = 1
                                                    ElseIf Pvat.Length = 1 Then
                                                        v1per1 = "1.0" & Pvat
                                                    ElseIf Pvat.Length = 2 Then
                                                        v1per1 = "1." & Pvat
                                                    Else
                                                        v1per1 = 1 + CDec(Pvat) / 100
                                                    End If
                                                    ' Example: a part priced 105 at rate "5" gives 105 /
                                                    ' 1.05 = 100. A zero rate divides by 1, so Column7
                                                    ' then equals the price.
                                                    d_price_i1 = (d_price / v1per1)
                                                    ' Format with countn, followed by CDbl, rounds the
                                                    ' net price to the pattern held in countn. With a
                                                    ' pattern such as "0.00", 86.9565 becomes 86.96.
                                                    d_price_i1 = CDbl(Format(d_price_i1, countn))
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price_i1
                                                    ' Column44 keeps the gross price. It is written only
                                                    ' when the cell is empty or "0", so a value already
                                                    ' in the row stays.
                                                    If (DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = "0") Then
                                                        DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = d_price
                                                    End If
                                                Else
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                                End If
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                            End If

                                            ' d_price_A is not assigned anywhere in this method,
                                            ' so part lines receive whatever value it already
                                            ' holds, such as one left by an earlier Get_price
                                            ' call.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column60").Value = d_price_A
                                            ' Column29 holds the rate from the date tiers, except
                                            ' for the two sale types, citizen sales and exports,
                                            ' which get 0. This write is replaced by that choice.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat

                                            ' The test compares the exact text shown in
                                            ' ComboBox21. Any other wording or spacing goes to the
                                            ' Else and keeps Pvat.
                                            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = 0
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                            End If
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column55").Value = vat_k
                                            ' Column10 multiplies d_price, not the net Column7
                                            ' value, by the quantity: 115 at quantity 2 gives 230
                                            ' even when Column7 shows 100.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                            ' Every line takes its store from ComboBox2 and
                                            ' Column18 from ComboBox13, whatever the item.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column11").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column18").Value = ComboBox13.Text
                                            ' Column5 becomes the pack count times the quantity:
                                            ' trem27 12 with quantity 3 gives 36. This replaces
                                            ' the floor of 1 set above, so a trem27 of 0 leaves
                                            ' Column5 at 0.
                                            unit_2 = Val(data_row14("trem27"))
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column20").Value = data_row14("trem26")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)
                                            ' The per-unit price divides by the pack count in
                                            ' trem27, e.g. 120 / 12 = 10. A count of 0 falls back
                                            ' to the full price, and a zero price writes "0"
                                            ' without dividing.
                                            If d_price <> 0 Then
                                                If unit_2 <> 0 Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If
                                                ' CDbl(Format(...)) rounds the per-unit price with
                                                ' the same countn pattern used for the net price.
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = "0"
                                            End If
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column27").Value = data_row14("trem40")
                                        End If
                                    Next

                                Else

                                    unt_us = "1"
                                    data_row11 = data_set11.Tables(0).Rows(kk11)

                                    ' Single-item line: item columns come straight from the
                                    ' matched treetable1 row.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)

                                    ' Column3 is floored here too: any quantity at or below 1,
                                    ' fractions included, becomes 1.
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                                    ' These are the same floors as on part lines. Because Val
                                    ' turns non-numeric text into 0, such text is replaced too,
                                    ' while a value already above the limit stays as it is.
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column22").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column22").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column23").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column23").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column61").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column61").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column57").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column57").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"

                                    ' Discount precedence: a nonzero coos2 wins. Otherwise Label82
                                    ' is used when its value is above 0 and at most 100. Otherwise
                                    ' the item's stored discount applies.
                                    If coos2 = 0 Then
                                        ' Example: Label82 showing "12" gives Column8 the value
                                        ' 12. A Label82 of "0" or "150", or text that is not a
                                        ' number, falls through to the item's stored discount.
                                        If Val(Label82.Text.Trim) > 0 And Val(Label82.Text.Trim) <= 100 Then
                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(Label82.Text.Trim)
                                        Else
                                            ' The stored discount is copied as it is, without Val.
                                            ' Column9 below reads it through CDbl, so a
                                            ' non-numeric or null discount raises an exception
                                            ' there, and that ends the pick.
                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11("discount")
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2
                                    End If

                                    ' Single lines select unite1 by default, whereas part lines
                                    ' select the unit stored on the bundle record.
                                    cbo.Items.Clear()
                                    cbo.Items.Add(data_row11("unite1"))
                                    cbo.Items.Add(data_row11("unite2"))
                                    cbo.Items.Add(data_row11("unite3"))
                                    cbo.Value = data_row11("unite1")

                                    cbo3.Items.Clear()
                                    cbo3.Items.Add(data_row11("trem25"))
                                    cbo3.Items.Add(data_row11("trem28"))
                                    cbo3.Items.Add(data_row11("trem29"))
                                    cbo3.Value = data_row11("trem25")


                                    ' The lines below read d_price, Pvat, vat_k, cost and
                                    ' d_price_A without setting them in this branch, so they must
                                    ' hold this item's values when Get_price returns.
                                    Call Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                    If bas653 = "1" Then
                                        If bas191 = "1" Then
                                            If Pvat = "0" Then
                                                v1per1 = 1
                                            ElseIf Pvat.Length = 1 Then
                                                v1per1 = "1.0" & Pvat
                                            ElseIf Pvat.Length = 2 Then
                                                v1per1 = "1." & Pvat
                                            Else
                                                v1per1 = 1 + CDec(Pvat) / 100
                                            End If
                                            d_price_i1 = (d_price / v1per1)
                                            d_price_i1 = CDbl(Format(d_price_i1, countn))
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1
                                            If (DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0") Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                            End If
                                        Else
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    End If

                                    ' Column9 adds the Column8 discount value to the Column7
                                    ' price, e.g. 100 + 5 = 105. It is the base for the commission
                                    ' below.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value)) + Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value))


                                    DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A
                                    DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat

                                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                    End If

                                    DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                                    ' Column3 is at least 1 after the floor above. With d_price 50
                                    ' and Column3 "3", VB converts the text and Column10 gets 150.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                    unit_2 = Val(data_row11("trem27"))
                                    ' As on part lines, the pack count replaces the floor on
                                    ' Column5. A Column3 of 2 with trem27 6 gives 12.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)
                                    If d_price <> 0 Then
                                        If unit_2 <> 0 Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                                    End If
                                    ' unt_us is set to "1" at the start of this branch, so with
                                    ' bas28 "0" Column28 is always "1". Otherwise it takes the
                                    ' pack count in trem27.
                                    If bas28 = "0" Then

                                        If unt_us = "1" Then
                                            DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                                        ElseIf unt_us = 2 Then
                                            DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub1")
                                        ElseIf unt_us = 3 Then
                                            DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub2")
                                        End If
                                    Else
                                        ' With bas28 not "0", Column28 takes trem27 as stored,
                                        ' without Val, so an empty or non-numeric value is copied
                                        ' unchanged.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                                    End If

                                    ' cost is kept per unit; Column67 multiplies it by the
                                    ' quantity.
                                    Dim cost_item1 As Decimal = cost * 1
                                    ' cost_item and v1per2 have no initializer. VB gives such a
                                    ' local 0 on first use but does not reset it on later passes
                                    ' of the For loop. A path that does not assign cost_item
                                    ' therefore writes the value it held from an earlier item of
                                    ' this pick, or 0 if there was none.
                                    Dim cost_item As Decimal
                                    Dim v1per2 As Decimal
                                    ' Commission is computed only when ToolStripComboBox3 has
                                    ' text. Without it, cost_item is not computed and whatever
                                    ' value it holds is written below.
                                    If ToolStripComboBox3.Text.Trim <> "" Then


                                        ' per_kind1 0 or 1 takes a percentage, 2 takes the fixed
                                        ' amount in trem91, and 3 takes the fixed amount unless
                                        ' trem91 is 0, then the percentage. Within a percentage,
                                        ' per_kind 1 or 3 applies per_amou to Column9, and
                                        ' per_kind 2 or 0 applies it to Column9 minus cost. With
                                        ' Column9 120, cost 80 and per_amou 5, that gives 6.000 or
                                        ' 2.000.
                                        If per_kind1 = 0 Or per_kind1 = 1 Then


                                            ' When per_kind1 is 0 or 1 but per_kind is outside 0
                                            ' to 3, neither branch assigns cost_item, and its
                                            ' previous value is used.
                                            If per_kind = 1 Or per_kind = 3 Then

                                                ' Column9 is read back from the grid as a number. It
                                                ' was written above as Column7 plus Column8, so the
                                                ' percentage applies to that sum.
                                                cost_item = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                cost_item = (cost_item * per_amou) / 100

                                                ' N3 rounds to three decimals before CDbl reads the
                                                ' text back, e.g. 1234.5678 becomes 1234.568.
                                                cost_item = CDbl(cost_item.ToString("N3"))


                                            ElseIf per_kind = 2 Or per_kind = 0 Then

                                                ' cost_item1 is the unit cost left by Get_price.
                                                ' When Column9 is below that cost the commission is
                                                ' negative: (90 - 100) x 5 / 100 gives -0.500.
                                                cost_item = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost_item1

                                                cost_item = (cost_item * per_amou) / 100

                                                cost_item = CDbl(cost_item.ToString("N3"))

                                            End If

                                        ElseIf per_kind1 = 2 Then

                                            ' The fixed amount is taken per unit from trem91, so
                                            ' "7.5" gives 7.500. It is multiplied by the quantity
                                            ' below in the same way as the percentage.
                                            cost_item = Val(data_row11("trem91"))
                                            cost_item = CDbl(cost_item.ToString("N3"))


                                        ElseIf per_kind1 = 3 Then

                                            ' per_kind1 3 uses trem91 whenever it is nonzero. It
                                            ' falls back to the percentage rules of per_kind only
                                            ' when Val(trem91) is 0.
                                            If Val(data_row11("trem91")) = 0 Then

                                                If per_kind = 1 Or per_kind = 3 Then

                                                    cost_item = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                    cost_item = (cost_item * per_amou) / 100

                                                    cost_item = CDbl(cost_item.ToString("N3"))
                                                    v1per2 = cost_item * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))


                                                ElseIf per_kind = 2 Or per_kind = 0 Then

                                                    cost_item = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost_item1

                                                    cost_item = (cost_item * per_amou) / 100

                                                    cost_item = CDbl(cost_item.ToString("N3"))

                                                End If

                                            Else
                                                cost_item = Val(data_row11("trem91"))
                                                cost_item = CDbl(cost_item.ToString("N3"))

                                            End If

                                        End If
                                        ' v1per2 is the commission for the whole line: cost_item
                                        ' times the quantity in Column3, e.g. 2.000 x 3 = 6.000.
                                        v1per2 = cost_item * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))


                                        ' dg_doo is set to 2 before each write to these cells and
                                        ' is not reset in this method.
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        ' Column69 stores Val(trem91) even when per_kind1 does not
                                        ' use it.
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = cost_item
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = v1per2
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost_item1
                                        ' Column67 is the cost for the whole line: a unit cost of
                                        ' 80 at quantity 3 gives 240. Column66 keeps the unit cost
                                        ' itself.
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost_item1 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                    Else
                                        ' Both branches write the same eight columns. A single
                                        ' line therefore always gets per_kind, per_kind1, trem91,
                                        ' per_amou and both cost columns, with or without a
                                        ' commission.
                                        v1per2 = cost_item * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = cost_item
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = v1per2
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost_item1
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost_item1 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    End If

                                End If
                            End If '1
                            ' Set whenever the number is non-empty, whether or not treetable1 had
                            ' exactly one match. An unmatched first item still makes the next
                            ' ticked item move down a row, and the unmatched row stays unfilled.
                            halh = "1"
                        End If '3
                    Else
                        ' Every ticked item after the first starts one row lower.
                        mow_data1_row = mow_data1_row + 1 '88

                        ' This second copy of the per-item work starts on the row moved down to
                        ' just above. The combo cells are taken from that new row.
                        Dim cbo As DataGridViewComboBoxCell
                        Dim cbo3 As DataGridViewComboBoxCell
                        Dim cbo4 As DataGridViewComboBoxCell
                        Dim cbo5 As DataGridViewComboBoxCell
                        cbo = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        cbo3 = DataGridView1.Rows(mow_data1_row).Cells("Column19")
                        cbo4 = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        cbo5 = DataGridView1.Rows(mow_data1_row).Cells("Column18")

                        vr = DataGridView2.Rows(ii).Cells("Column54").Value

                        If vr <> "" Then '3
                            ' This is the same parameterised lookup as for the first item, and
                            ' only a single match in treetable1 is used.
                            strsql11 = "select * from treetable1 where mnumber = @mnumber"
                            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", vr)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            ' Same single-match rule, but mow_data1_row has already moved down, so
                            ' a skipped item leaves that row unfilled.
                            If kk11 = "0" Then '1

                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                ' With bas760 not "1", an mchek "4" item is written as a single
                                ' line here too.
                                If data_row11("mchek") = "4" And bas760 = "1" Then '2
                                    query3 = "select * from drarador009 where taa03 = @taa03"
                                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", vr)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    kk3 = data_set3.Tables(0).Rows.Count - 1
                                    ' Parts of a later bundle follow the same row rules. After a
                                    ' single line on row 4, a two-part bundle moves mow_data1_row
                                    ' to 5 and fills rows 5 and 6, ending on 6.
                                    For dip As Integer = 0 To kk3
                                        data_row3 = data_set3.Tables(0).Rows(dip)
                                        Dim disc_2 As String = data_row3("taa04")
                                        Dim disc1 As String = data_row3("taa05")
                                        Dim amo1 As Decimal = data_row3("taa06")
                                        Dim unit1 As String = data_row3("taa07")
                                        Dim prc1 As Decimal = data_row3("taa08")

                                        If dip = 0 Then
                                            ' Here too the first part goes on mow_data1_row itself
                                            ' and each further part on the next row. Rows.Add(kk3)
                                            ' adds one row per part beyond the first.
                                            mow_data1_row1 = mow_data1_row + dip
                                            If kk3 > 0 Then DataGridView1.Rows.Add(kk3)
                                        Else
                                            mow_data1_row1 = mow_data1_row1 + 1
                                        End If
                                        mow_data1_row = mow_data1_row1
                                        strsql14 = "select * from treetable1 where mname = @mname"
                                        data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                                        data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", disc1)
                                        data_set14 = New DataSet
                                        data_adapter14.Fill(data_set14)
                                        kk14 = data_set14.Tables(0).Rows.Count - 1
                                        If kk14 = "0" Then
                                            data_row14 = data_set14.Tables(0).Rows(kk14)
                                            unt_us = "1"
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column1").Value = data_row14("mnumber")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column2").Value = data_row14("mname")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column15").Value = data_row14("trem1")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column25").Value = data_row14("trem33")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)
                                            ' The quantity is written before the floors below, and
                                            ' part lines have no Column3 floor, so taa06 is kept
                                            ' as it is. A taa06 of 0 stays 0 and gives Column10
                                            ' and Column5 of 0.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value = amo1


                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value = "1"
                                            End If

                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value = "1"
                                            End If

                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value = "1"
                                            End If
                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value = "1"
                                            End If
                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value) <= 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value = "0"
                                            End If
                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value) <= 1 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = "1"
                                            End If
                                            ' Part lines always start with Column8 at 0. coos2 and
                                            ' Label82 apply only to single lines.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column8").Value = 0

                                            Dim cbo1 As DataGridViewComboBoxCell
                                            Dim cbo2 As DataGridViewComboBoxCell
                                            cbo1 = DataGridView1.Rows(mow_data1_row1).Cells("Column4")
                                            cbo2 = DataGridView1.Rows(mow_data1_row1).Cells("Column19")

                                            cbo1.Items.Clear()
                                            cbo1.Items.Add(data_row14("unite1"))
                                            cbo1.Items.Add(data_row14("unite2"))
                                            cbo1.Items.Add(data_row14("unite3"))
                                            cbo1.Value = unit1

                                            cbo2.Items.Clear()
                                            cbo2.Items.Add(data_row14("trem25"))
                                            cbo2.Items.Add(data_row14("trem28"))
                                            cbo2.Items.Add(data_row14("trem29"))
                                            cbo2.Value = data_row14("trem25")

                                            ' d_price_i1 takes the bundle price first. It is
                                            ' replaced by the net price only when bas653 and
                                            ' bas191 are both "1".
                                            d_price_i1 = prc1
                                            cost = Val(data_row14("trem35"))
                                            ' The date is formatted again for every part, so each
                                            ' part picks its rate column from the same
                                            ' DateTimePicker1 value.
                                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                            If datese_vat <= bas719 Then
                                                Pvat = Val(data_row14("trem61"))
                                            ElseIf datese_vat <= bas722 Then
                                                Pvat = Val(data_row14("trem68"))
                                            ElseIf datese_vat <= bas725 Then
                                                Pvat = Val(data_row14("trem69"))
                                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                                Pvat = Val(data_row14("trem70"))
                                            End If

                                            vat_k = Val(data_row14("trem62"))

                                            d_price = prc1
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")

                                            If bas653 = "1" Then
                                                If bas191 = "1" Then
                                                    If Pvat = "0" Then
                                                        v1per1 = 1
                                                    ElseIf Pvat.Length = 1 Then
                                                        v1per1 = "1.0" & Pvat
                                                    ElseIf Pvat.Length = 2 Then
                                                        v1per1 = "1." & Pvat
                                                    Else
                                                        v1per1 = 1 + CDec(Pvat) / 100
                                                    End If
                                                    ' Example with a three-character rate: a Pvat of
                                                    ' "2.5" gives 1.025, so a price of 102.5 becomes 100
                                                    ' before rounding with countn.
                                                    d_price_i1 = (d_price / v1per1)
                                                    d_price_i1 = CDbl(Format(d_price_i1, countn))
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price_i1
                                                    If (DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = "0") Then
                                                        DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = d_price
                                                    End If
                                                Else
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                                End If
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                            End If

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column60").Value = d_price_A
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = 0
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                            End If
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column55").Value = vat_k
                                            ' Column10 is the bundle price times the part
                                            ' quantity: a part priced 20 with taa06 3 gives 60.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column11").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column18").Value = ComboBox13.Text
                                            unit_2 = Val(data_row14("trem27"))
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column20").Value = data_row14("trem26")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)
                                            If d_price <> 0 Then
                                                If unit_2 <> 0 Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = "0"
                                            End If
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column27").Value = data_row14("trem40")
                                        End If
                                    Next

                                Else

                                    ' Same as the first-item branch, except that Column28 always
                                    ' takes trem27 and Column25 is written after the price.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")

                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column22").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column22").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column23").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column23").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column61").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column61").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column57").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column57").Value = "1"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"

                                    If coos2 = 0 Then
                                        If Val(Label82.Text.Trim) > 0 And Val(Label82.Text.Trim) <= 100 Then
                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(Label82.Text.Trim)
                                        Else
                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11("discount")
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2
                                    End If

                                    cbo.Items.Clear()
                                    cbo.Items.Add(data_row11("unite1"))
                                    cbo.Items.Add(data_row11("unite2"))
                                    cbo.Items.Add(data_row11("unite3"))
                                    cbo.Value = data_row11("unite1")
                                    cbo3.Items.Clear()
                                    cbo3.Items.Add(data_row11("trem25"))
                                    cbo3.Items.Add(data_row11("trem28"))
                                    cbo3.Items.Add(data_row11("trem29"))
                                    cbo3.Value = data_row11("trem25")


                                    Call Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")


                                    If bas653 = "1" Then
                                        If bas191 = "1" Then
                                            If Pvat = "0" Then
                                                v1per1 = 1
                                            ElseIf Pvat.Length = 1 Then
                                                v1per1 = "1.0" & Pvat
                                            ElseIf Pvat.Length = 2 Then
                                                v1per1 = "1." & Pvat
                                            Else
                                                v1per1 = 1 + CDec(Pvat) / 100
                                            End If
                                            d_price_i1 = (d_price / v1per1)
                                            d_price_i1 = CDbl(Format(d_price_i1, countn))
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1
                                            If (DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0") Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                            End If
                                        Else
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    End If

                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value)) + Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value))

                                    DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A
                                    ' Unlike the first-item branch, Column29 is written only once
                                    ' here, by this choice.
                                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                    End If
                                    DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                    unit_2 = Val(data_row11("trem27"))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)
                                    If d_price <> 0 Then
                                        If unit_2 <> 0 Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                                    End If
                                    If bas28 = "0" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                                    End If

                                    Dim cost_item1 As Decimal = cost * 1
                                    Dim cost_item As Decimal
                                    Dim v1per2 As Decimal
                                    If ToolStripComboBox3.Text.Trim <> "" Then
                                        If per_kind1 = 0 Or per_kind1 = 1 Then

                                            If per_kind = 1 Or per_kind = 3 Then

                                                ' Example with per_kind1 0 or 1 and per_kind 1:
                                                ' Column9 150 and per_amou 10 give 15.000 per unit.
                                                ' With Column3 at 2, Column64 then gets 30.000.
                                                cost_item = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                cost_item = (cost_item * per_amou) / 100

                                                cost_item = CDbl(cost_item.ToString("N3"))


                                            ElseIf per_kind = 2 Or per_kind = 0 Then

                                                ' With per_kind 2 or 0 the cost is subtracted first:
                                                ' Column9 150, cost 100 and per_amou 10 give 5.000.
                                                cost_item = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost_item1

                                                cost_item = (cost_item * per_amou) / 100

                                                cost_item = CDbl(cost_item.ToString("N3"))

                                            End If
                                        ElseIf per_kind1 = 2 Then
                                            ' per_kind1 2 uses trem91 even when it is 0, which
                                            ' gives a commission of 0.
                                            cost_item = Val(data_row11("trem91"))
                                            cost_item = CDbl(cost_item.ToString("N3"))

                                        ElseIf per_kind1 = 3 Then

                                            If Val(data_row11("trem91")) = 0 Then
                                                If per_kind = 1 Or per_kind = 3 Then

                                                    cost_item = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                    cost_item = (cost_item * per_amou) / 100

                                                    cost_item = CDbl(cost_item.ToString("N3"))
                                                    v1per2 = cost_item * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))


                                                ElseIf per_kind = 2 Or per_kind = 0 Then

                                                    cost_item = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost_item1

                                                    cost_item = (cost_item * per_amou) / 100

                                                    cost_item = CDbl(cost_item.ToString("N3"))

                                                End If
                                            Else
                                                cost_item = Val(data_row11("trem91"))
                                                cost_item = CDbl(cost_item.ToString("N3"))
                                            End If
                                        End If
                                        v1per2 = cost_item * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = cost_item
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = v1per2
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost_item1
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost_item1 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    Else
                                        v1per2 = cost_item * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = cost_item
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = v1per2
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost_item1
                                        dg_doo = 2 : DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost_item1 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    End If
                                End If
                            End If '1
                        End If

                    End If '8
878:
                End If
            Next ii

            ' When nothing was ticked, the box offers only OK, which ends the method here. The
            ' rows added before the loop stay in the grid.
            If ad = 0 Then
                If MessageBox.Show("لم تقم بتحديد أي شيء هل تريد العودة للاختيار؟", "تنبيه", MessageBoxButtons.OK) = System.Windows.Forms.DialogResult.OK Then
                    ' Leaving here also skips the advance of mow_data1_row at the end, so the next
                    ' pick starts on the same row. DataGridView2 keeps its rows for another try.
                    Exit Sub
                End If
            End If

            ' With CheckBox1 ticked, the lookup panel closes, the lookup list is cleared, and the
            ' cursor goes to Column12, Column13 or Column3 on mow_data1_row, whichever is the
            ' first visible.
            If CheckBox1.Checked = True Then
                ' Hiding Panel3 and clearing TextBox10 and the lookup rows closes the lookup, so
                ' the ticks of this pick are gone.
                Panel3.Visible = False
                CheckBox2.Checked = False
                TextBox10.Text = ""
                DataGridView2.Rows.Clear()
                ' The invoice grid is enabled, selected and focused before a cell is made current,
                ' so the cursor is placed in a grid that can take input.
                DataGridView1.Enabled = True
                DataGridView1.Select()
                DataGridView1.Focus()
                ' Only a cell in a visible column can become CurrentCell, and the DataGridView
                ' raises an exception otherwise. That is why each branch tests visibility first.
                ' The last branch assumes that Column3 is shown.
                If Column12.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                ElseIf Column12.Visible = False And Column13.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")
                ElseIf Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                End If
                ' Refdata runs with the cursor already placed on mow_data1_row. The block below
                ' then places it a second time for some column layouts.
                Call Refdata()

15:
                ' After Refdata the cursor is set again: when Column12 and Column13 are both
                ' hidden, Column3 on mow_data1_row is made current and selected.
                If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                    ' In any other layout, such as when Column12 or Column13 is shown or when
                    ' Column1 and Column2 are both hidden, none of these branches matches and the
                    ' current cell is left as Refdata left it.
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                End If
            Else
                ' Without CheckBox1 the panel stays open and mow_data1_row moves down, so the next
                ' pick starts on a fresh row.
                mow_data1_row = mow_data1_row + 1
            End If

        Catch xa As Exception
            ' Any failure ends the whole pick with a message; lines written before the failure
            ' stay in the grid.
            MsgBox(xa.Message, MsgBoxStyle.Exclamation, "DorroRio - A2190")
        Finally
            ' Runs on every exit path, including Exit Sub and an error, so the wait cursor is
            ' always cleared.
            Me.Cursor = Cursors.Default
        End Try

    End Sub


End Class
