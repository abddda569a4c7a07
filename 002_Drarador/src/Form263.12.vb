' Copies the ticked rows of the search grid DataGridView2 into the line grid DataGridView1,
' pricing each line from treetable1 and, when bas760 is "1", expanding mchek "4" items through
' drarador009. The click handler commits the pending grid edit, appends blank rows, then walks the
' search rows. It uses the form field mow_data1_row as the write cursor and halh to tell the first
' placed item from later ones. Prices, rates and amounts pass through form-level fields such as
' d_price, Pvat, vat_k, cost and v1per1: component lines set them from drarador009 and treetable1,
' while plain items read them after Get_price has run. After the loop it either closes the search
' panel and focuses the last written row, or moves the cursor one row on.
Imports System.Data.SqlClient

Partial Public Class Form263
    Inherits Form

    ''' <summary>
    ''' Adds every ticked item from the search list to the invoice grid. The first ticked item fills
    ''' the current row, mow_data1_row. Each later ticked item moves down one row first. A bundle
    ''' (mchek "4" while bas760 is "1") is written as one line per component from drarador009, not as
    ''' one line for the bundle.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Everything runs inside one Try, so any failure stops the loop at that item and only
        ' shows the message in the Catch. Examples are a failed query, a cell cast, or a
        ' conversion of a DBNull field to String or Decimal. Rows already written stay in the
        ' grid, and the Finally block still restores the cursor.
        Try
            Dim i1 As Integer
            Dim mnumber As String
            Dim taa04, taa05, taa07 As String
            Dim taa06, taa08 As Decimal

            ' vbEmpty converts to 0 here. ad becomes 1 at the first ticked row and stays 0 when
            ' nothing is ticked, which is what the check after the loop tests.
            Dim ad As Integer = vbEmpty

            ' The wait cursor stays on for the whole database loop and is put back only in the
            ' Finally block, so every exit path, including Exit Sub and exceptions, restores it.
            Cursor = Cursors.WaitCursor
            ' EndEdit commits a checkbox cell that is still being edited, so a tick the user has
            ' just clicked is already in the cell's Value when the loop tests it for True.
            DataGridView2.EndEdit()

            ' Lap_datagridveiw2 runs after the edit is committed and before any line row is added,
            ' so whatever it does sees the final ticks in DataGridView2.
            Call Lap_datagridveiw2()

            ' halh "0" means no ticked item has been placed yet in this click. The first one
            ' writes into mow_data1_row itself. Once halh is "1", each later item first moves the
            ' cursor down one row.
            halh = "0"
            ' dooo_103 is held at 2 only while Rows.Add runs and is set back to 1 straight after.
            ' Code that reads it during the add sees the different value.
            dooo_103 = 2
            ' One blank row is appended for each search row, whose indices run from 0 to dr12. For
            ' example, dr12 = 4 adds 5 rows, enough for every search row to be ticked. Bundles
            ' append further rows of their own.
            DataGridView1.Rows.Add(dr12 + 1)
            dooo_103 = 1
            ' Colouring and numbering run after the add, so the new blank rows are included before
            ' any of them are filled.
            Call Coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
            ' DoEvents lets the grid repaint the added rows before the loop starts its run of
            ' database queries on the UI thread.
            System.Windows.Forms.Application.DoEvents()
            ' The string "0" converts to the integer 0. Every search row from 0 to dr12 is
            ' visited, but only rows whose first column holds True are used.
            For i As Integer = "0" To dr12
                ' A row counts only when its column 0 value equals True. An unticked row, or one
                ' whose value is still Nothing, is passed over, and the write cursor does not
                ' move.
                If DataGridView2.Item(0, i).Value = True Then
                    ad = 1
                    ' This branch handles only the first placed item. It writes at the current
                    ' cursor without moving it, so the row the cursor points to when the click
                    ' starts receives the first line.
                    If halh = "0" Then
                        ' The four combo cells are taken from the current row. Only the two unit
                        ' cells are used afterwards, and in the bundle path they are reassigned to
                        ' the cell of each component row before use.
                        Dim Combo_CP_unite = CType(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)
                        Dim Combo_CQ_unite = CType(DataGridView1.Rows(mow_data1_row).Cells("Column19"), DataGridViewComboBoxCell)
                        Dim Combo_costgroup = CType(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)
                        Dim Combo_min_max = CType(DataGridView1.Rows(mow_data1_row).Cells("Column18"), DataGridViewComboBoxCell)

                        ' The item number comes from Column54 of the ticked search row. Both the
                        ' treetable1 lookup and, for bundles, the drarador009 lookup key on it.
                        mnumber = DataGridView2.Rows(i).Cells("Column54").Value
                        ' An empty number jumps to the 878: label just before Next, which also
                        ' skips the halh = "1" step. The next ticked item is then still treated as
                        ' the first and writes into the same row.
                        If mnumber = "" Then GoTo 878
                        ' The item is read with a parameter, so characters in mnumber are passed
                        ' as data and not spliced into the SQL text.
                        strsql11 = "select * from treetable1 where mnumber = @mnumber "
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", mnumber)
                        ' A fresh DataSet is made for every item, so Tables(0) holds only this
                        ' item's rows and nothing from the previous lookup.
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)

                        ' kk11 is the row count minus one, so the test for "0" holds only when
                        ' exactly one treetable1 row matches. With no match (-1) or duplicates (1
                        ' or more), nothing is written, yet halh still becomes "1".
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 = "0" Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            ' A bundle needs both mchek "4" on the item and bas760 "1". With
                            ' either missing, the item falls to the plain branch and gets one line
                            ' of its own.
                            If data_row11("mchek") = "4" And bas760 = "1" Then
                                ' drarador009 rows are selected where taa03 equals the bundle's
                                ' mnumber. Each returned row becomes one component line.
                                query3 = "select * from drarador009 where taa03 = @taa03"
                                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", mnumber)
                                data_set3 = New DataSet
                                data_adapter3.Fill(data_set3)
                                ' kk3 is the component count minus one. It drives both the loop
                                ' bound and the number of extra rows appended.
                                kk3 = data_set3.Tables(0).Rows.Count - 1
                                ' kk3 is -1 when the bundle has no drarador009 rows, so nothing is
                                ' added for it.
                                For i1 = 0 To kk3
                                    data_row3 = data_set3.Tables(0).Rows(i1)
                                    ' Each drarador009 row gives one component: taa05 is looked up by
                                    ' name, taa06 is the quantity, taa07 the unit and taa08 the
                                    ' price.
                                    taa04 = data_row3("taa04")
                                    taa05 = data_row3("taa05")
                                    taa06 = data_row3("taa06")
                                    taa07 = data_row3("taa07")
                                    taa08 = data_row3("taa08")
                                    ' The first component reuses the current row, and kk3 more
                                    ' rows are appended for the rest. For example, 3 components
                                    ' give kk3 = 2: rows r, r+1 and r+2 are filled and 2 rows are
                                    ' added. A single component (kk3 = 0) adds nothing.
                                    If i1 = 0 Then
                                        mow_data1_row1 = mow_data1_row + i1
                                        If kk3 > 0 Then DataGridView1.Rows.Add(kk3)
                                    Else
                                        ' Each later component goes one row below the previous
                                        ' one. mow_data1_row1 carries the position from one
                                        ' component to the next.
                                        mow_data1_row1 = mow_data1_row1 + 1
                                    End If

                                    ' The component's treetable1 record is found by name, not by
                                    ' number.
                                    strsql14 = "select * from treetable1 where mname = @mname"
                                    data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                                    data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", taa05)
                                    data_set14 = New DataSet

                                    data_adapter14.Fill(data_set14)

                                    ' As with the item itself, only an exact single match is
                                    ' written. With no match or several matches, the component's
                                    ' row stays blank, although mow_data1_row1 has already moved
                                    ' past it.
                                    kk14 = data_set14.Tables(0).Rows.Count - 1
                                    If kk14 = "0" Then
                                        data_row14 = data_set14.Tables(0).Rows(kk14)
                                        ' unt_us is set to "1" for every written line. Here it is
                                        ' set but not read again within the component path.
                                        unt_us = "1"
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column1").Value = data_row14("mnumber")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column2").Value = data_row14("mname")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column15").Value = data_row14("trem1")

                                        DataGridView1.Rows(mow_data1_row1).Cells("Column25").Value = data_row14("trem33")
                                        ' Location_i is given the component's item number and the
                                        ' ComboBox2 text, the same text that also fills Column11
                                        ' further down.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                        ' The component quantity from taa06 replaces any quantity
                                        ' in the row. Column10 and Column5 are both derived from
                                        ' it below.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value = taa06
                                        ' Val of a blank cell is 0, so an empty Column22 becomes
                                        ' "1". A positive value already in the cell is kept.
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value) <= 0 Then
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value) <= 0 Then
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value = "1"
                                        End If

                                        ' The same keep-or-default rule applies to Column61 and
                                        ' Column57: anything that reads as zero or negative
                                        ' becomes "1".
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value) <= 0 Then
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value) <= 0 Then
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value = "1"
                                        End If

                                        ' Column14 is only floored. A negative or blank value
                                        ' becomes "0", and a positive one is left alone.
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value) <= 0 Then
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value = "0"
                                        End If

                                        ' This default for Column5 is temporary. Further down,
                                        ' Column5 is overwritten with trem27 times the quantity.
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value) <= 1 Then
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = "1"
                                        End If

                                        ' Component lines always get a Column8 of 0. The coos2 and
                                        ' Label82 choices used for plain items do not apply to
                                        ' them.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column8").Value = 0

                                        ' The unit cells are taken again from the component's own
                                        ' row. The cells fetched at the top belong to the starting
                                        ' row only.
                                        Combo_CP_unite = CType(DataGridView1.Rows(mow_data1_row1).Cells("Column4"), DataGridViewComboBoxCell)
                                        Combo_CQ_unite = CType(DataGridView1.Rows(mow_data1_row1).Cells("Column19"), DataGridViewComboBoxCell)

                                        ' Clearing before adding keeps the list at exactly the
                                        ' three units of this component, without leftovers from an
                                        ' earlier fill of the same cell.
                                        Combo_CP_unite.Items.Clear()

                                        Combo_CP_unite.Items.Add(data_row14("unite1"))
                                        Combo_CP_unite.Items.Add(data_row14("unite2"))
                                        Combo_CP_unite.Items.Add(data_row14("unite3"))
                                        ' The chosen unit comes from the component row (taa07),
                                        ' not from unite1 as it does for plain items.
                                        Combo_CP_unite.Value = taa07

                                        Combo_CQ_unite.Items.Clear()

                                        Combo_CQ_unite.Items.Add(data_row14("trem25"))
                                        Combo_CQ_unite.Items.Add(data_row14("trem28"))
                                        Combo_CQ_unite.Items.Add(data_row14("trem29"))
                                        ' The second unit list always defaults to trem25, the
                                        ' first of its three entries.
                                        Combo_CQ_unite.Value = data_row14("trem25")

                                        ' d_price_i1 starts as the component price. It is replaced
                                        ' only when bas653 and bas191 are both "1", and Column7
                                        ' otherwise takes d_price directly.
                                        d_price_i1 = taa08
                                        ' cost is refreshed from trem35 but is not read again in
                                        ' the component path. pp0 and the Column66 and Column67
                                        ' amounts are computed only for plain items.
                                        cost = Val(data_row14("trem35"))


                                        ' The invoice date is turned into a year/month/day string
                                        ' with zero-padded fields. Comparing it with bas719,
                                        ' bas722 and bas725 as strings then follows date order
                                        ' when those values use the same layout.
                                        datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                        ' The rate field is picked by the first bound the date
                                        ' does not pass: up to bas719 it is trem61, then up to
                                        ' bas722 trem68, then up to bas725 trem69.
                                        If datese_vat <= bas719 Then
                                            Pvat = Val(data_row14("trem61"))
                                        ElseIf datese_vat <= bas722 Then
                                            Pvat = Val(data_row14("trem68"))
                                        ElseIf datese_vat <= bas725 Then

                                            Pvat = Val(data_row14("trem69"))
                                        ElseIf (datese_vat <> bas728 <> False) Or datese_vat = bas728 Then

                                            Pvat = Val(data_row14("trem70"))
                                        End If

                                        ' vat_k comes straight from trem62 and is only copied into
                                        ' Column55. No calculation here uses it.
                                        vat_k = Val(data_row14("trem62"))


                                        ' d_price is overwritten with the component price, so the
                                        ' later Column7, Column10 and Column24 values all use
                                        ' taa08 and not any price left by an earlier item.
                                        d_price = taa08
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")


                                        ' Only with both bas653 and bas191 at "1" is the Pvat rate
                                        ' divided out of the price. Otherwise Column7 receives
                                        ' d_price unchanged.
                                        If bas653 = "1" Then
                                            If bas191 = "1" Then

                                                ' v1per1 is built from the digits of Pvat. "5" gives
                                                ' "1.05", "15" gives "1.15", "0" gives 1, and longer
                                                ' text such as "7.5" gives 1 + 7.5 / 100 = 1.075.
                                                ' The two string forms convert to numbers on
                                                ' assignment.
                                                If Pvat = "0" Then
                                                    v1per1 = 1
                                                Else
                                                    If Pvat.Length = 1 Then
                                                        v1per1 = "1.0" & Pvat
                                                    ElseIf Pvat.Length = 2 Then
                                                        v1per1 = "1." & Pvat
                                                    Else
                                                        v1per1 = 1 + Val(Pvat) / 100
                                                    End If
                                                End If
                                                ' The rate is divided out and rounded with the
                                                ' countn format. For example, 115 / 1.15 = 100 goes
                                                ' to Column7 as the price without the rate.
                                                d_price_i1 = d_price / v1per1
                                                d_price_i1 = CDbl(Format(d_price_i1, countn))
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price_i1

                                                ' Column44 takes the undivided price only when it is
                                                ' empty or "0", so a value already in that cell is
                                                ' not replaced.
                                                If DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = Nothing Or
                                           DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = "0" Then
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = d_price
                                                End If
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                            End If

                                        Else
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                        End If
                                        ' d_price_A is not assigned anywhere in this method, so
                                        ' Column60 receives whatever value that field holds when
                                        ' the line is written.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column60").Value = d_price_A
                                        ' Column29 first takes Pvat. For the two ComboBox21 sale
                                        ' types listed next it is then set to 0, and in every
                                        ' other case Pvat is written again.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                        If (ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات") Then
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = 0
                                        Else
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                        End If

                                        DataGridView1.Rows(mow_data1_row1).Cells("Column55").Value = vat_k

                                        ' Column10 is d_price times the quantity, using the price
                                        ' before any rate is divided out. For example, 12.5 × 2
                                        ' gives 25.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                        ' Column11 and Column18 are filled from ComboBox2 and
                                        ' ComboBox13, so every line added in this click shares the
                                        ' same two values.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column11").Value = ComboBox2.Text
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column18").Value = ComboBox13.Text
                                        '____________unit

                                        unit_2 = Val(data_row14("trem27"))
                                        ' Column5 is trem27 times the line's Column3, for
                                        ' example 12 × 2 = 24.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value

                                        DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column20").Value = data_row14("trem26")
                                        ' Location_i is called a second time for the same cell,
                                        ' with the same arguments as before.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                        ' Column24 is the price per trem27 unit. For example, 24 /
                                        ' 12 = 2. A zero trem27 leaves the price undivided instead
                                        ' of dividing by zero, and a zero price writes "0".
                                        If d_price <> 0 Then
                                            If unit_2 <> 0 Then
                                                pr_un1 = d_price / unit_2
                                            Else
                                                pr_un1 = d_price
                                            End If
                                            ' The per-unit price is rounded with the same countn
                                            ' format used for the price without the rate.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                        Else
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = "0"
                                        End If

                                        DataGridView1.Rows(mow_data1_row1).Cells("Column27").Value = data_row14("trem40")

                                    End If
                                Next i1
                                ' After a bundle, the cursor moves to the last component row, so
                                ' the next ticked item lands below it. With no components (kk3 =
                                ' -1) the cursor stays put, the current row stays empty, and the
                                ' next item still moves down one.
                                If kk3 >= 0 Then mow_data1_row = mow_data1_row1
                            Else
                                ' Setting unt_us to "1" means that, when bas28 is "0", the
                                ' Column28 choice below always takes its first case and writes
                                ' "1".
                                unt_us = "1"
                                ' The same single matching row is read again into data_row11
                                ' before its fields are copied.
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")


                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")
                                DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                                DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)



                                ' Quantities of 1 or less, including a blank cell (Val gives 0) or
                                ' 0.5, become "1". A larger quantity already in the row is kept.
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column22").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column22").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column23").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column23").Value = "1"
                                End If


                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column61").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column61").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column57").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column57").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                                End If

                                ' As with components, this Column5 default is overwritten further
                                ' down with trem27 times the quantity.
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"
                                End If


                                ' The discount is chosen in order. A nonzero coos2 wins. Otherwise
                                ' Label82 is used if it reads above 0 and at most 100, so "7"
                                ' gives 7. Otherwise the item's discount field is used, so "150"
                                ' falls back to it.
                                If coos2 = 0 Then
                                    If Val(Label82.Text.Trim) > 0 And Val(Label82.Text.Trim) <= 100 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(Label82.Text.Trim)
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11("discount")
                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2
                                End If

                                ' Here the unit cells are the ones fetched at the top for
                                ' mow_data1_row, which is the row being written. Both lists
                                ' default to their first entry.
                                Combo_CP_unite.Items.Clear()

                                Combo_CP_unite.Items.Add(data_row11("unite1"))
                                Combo_CP_unite.Items.Add(data_row11("unite2"))
                                Combo_CP_unite.Items.Add(data_row11("unite3"))
                                Combo_CP_unite.Value = data_row11("unite1")

                                Combo_CQ_unite.Items.Clear()

                                Combo_CQ_unite.Items.Add(data_row11("trem25"))
                                Combo_CQ_unite.Items.Add(data_row11("trem28"))
                                Combo_CQ_unite.Items.Add(data_row11("trem29"))
                                Combo_CQ_unite.Value = data_row11("trem25")


                                ' Get_price is given the item number and the TextBox2 and
                                ' ComboBox6 texts. d_price, Pvat, vat_k, cost and d_price_A are
                                ' read below without being assigned in this branch, so they hold
                                ' what is current after this call.
                                Call Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)

                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")


                                ' The rate is divided out of the price the same way as for
                                ' components, with v1per1 built from the Pvat text.
                                If bas653 = "1" Then
                                    If bas191 = "1" Then

                                        If Pvat = "0" Then
                                            v1per1 = 1
                                        Else
                                            If Pvat.Length = 1 Then
                                                v1per1 = "1.0" & Pvat
                                            ElseIf Pvat.Length = 2 Then
                                                v1per1 = "1." & Pvat
                                            Else
                                                v1per1 = 1 + Val(Pvat) / 100
                                            End If
                                        End If
                                        d_price_i1 = d_price / v1per1
                                        d_price_i1 = CDbl(Format(d_price_i1, countn))
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1

                                        If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or
                                           DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then
                                            DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                End If
                                ' Column9 is the sum of the Column7 price and the Column8 value.
                                ' For example, 100 + 5 = 105. Column9 is the base for the
                                ' percentage amounts computed below.
                                DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value)) + Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value))

                                DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A

                                DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                If (ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات") Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                End If

                                DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k

                                ' Column10 again multiplies d_price, not the Column7 value, by the
                                ' quantity.
                                DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                '____________unit

                                unit_2 = Val(data_row11("trem27"))
                                ' Column5 here uses the item's own trem27. For example, 12 per
                                ' unit and a quantity of 3 gives 36.
                                DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value

                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                                DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)

                                ' Column24 is derived exactly as for components: price divided by
                                ' trem27, the raw price when trem27 is 0, and "0" when the price
                                ' is 0.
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

                                ' With bas28 at "0", Column28 depends on unt_us. unt_us is "1" in
                                ' this branch, so Column28 gets "1". Any other bas28 value copies
                                ' trem27.
                                If bas28 = "0" Then
                                    If unt_us = "1" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                                    ElseIf unt_us = "2" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub1")

                                    ElseIf unt_us = "3" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub2")

                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")

                                End If


                                ' pp0 is cost taken as a Decimal. It is the amount subtracted in
                                ' the per_kind 2 and 0 cases and is written to Column66 and
                                ' Column67.
                                Dim pp0 As Decimal = cost * 1
                                Dim kk As Decimal
                                ' The kk amount is worked out only when ToolStripComboBox3 has
                                ' text. Both branches write the same Column62 to Column69 cells.
                                If ToolStripComboBox3.Text.Trim <> "" Then
                                    ' For per_kind1 0 or 1, kk is per_amou percent of Column9
                                    ' (per_kind 1 or 3) or of Column9 minus pp0 (per_kind 2 or 0),
                                    ' rounded to three decimals. For example, Column9 110, pp0 80
                                    ' and per_amou 5 give 5.5 or 1.5.
                                    If per_kind1 = 0 Or per_kind1 = 1 Then
                                        If per_kind = 1 Or per_kind = 3 Then
                                            kk = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                            kk = (kk * per_amou) / 100
                                            kk = CDbl(kk.ToString("N3"))
                                        ElseIf per_kind = 2 Or per_kind = 0 Then
                                            kk = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - pp0
                                            kk = (kk * per_amou) / 100
                                            kk = CDbl(kk.ToString("N3"))
                                        End If

                                    ElseIf per_kind1 = 2 Then
                                        kk = Val(data_row11("trem91"))
                                        kk = CDbl(kk.ToString("N3"))

                                    ElseIf per_kind1 = 3 Then
                                        If Val(data_row11("trem91")) = 0 Then
                                            If per_kind = 1 Or per_kind = 3 Then

                                                kk = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                kk = (kk * per_amou) / 100
                                                kk = CDbl(kk.ToString("N3"))
                                                Dim jj As Decimal = kk * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                            ElseIf per_kind = 2 Or per_kind = 0 Then
                                                kk = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - pp0
                                                kk = (kk * per_amou) / 100
                                                kk = CDbl(kk.ToString("N3"))
                                            End If
                                        Else

                                            kk = Val(data_row11("trem91"))
                                            kk = CDbl(kk.ToString("N3"))
                                        End If

                                    End If

                                    ' gf is the per-unit amount times the quantity. For example,
                                    ' 5.5 × 2 = 11 goes to Column64.
                                    Dim gf As Decimal = kk * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                    ' dg_doo is set to 2 immediately before every write to the
                                    ' Column62 to Column69 cells, so the flag holds 2 at each of
                                    ' those writes.
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind

                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                    dg_doo = 2
                                    ' Column69 always stores trem91 as read, even when the
                                    ' percentage path was used.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))


                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = kk
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = gf
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou

                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = pp0
                                    dg_doo = 2
                                    ' Column67 is pp0 times the quantity. For example, a cost of
                                    ' 80 and a quantity of 2 gives 160.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = pp0 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                Else
                                    ' With ToolStripComboBox3 empty, kk is not computed in this
                                    ' branch. The same cells are still written, using whatever
                                    ' value kk holds.
                                    Dim gf As Decimal = kk * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind

                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))


                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = kk
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = gf
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou

                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = pp0
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = pp0 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                End If


                            End If
                        End If
                        ' halh is set to "1" after the first ticked item is handled, whether or
                        ' not a treetable1 row matched. The label jump for an empty number is the
                        ' only way past it.
                        halh = "1"
                    Else
                        ' Every later ticked item first moves the cursor down one row. The row
                        ' comes from the blank rows appended before the loop, or from those a
                        ' bundle appended.
                        mow_data1_row = mow_data1_row + 1
                        Dim Combo_CP_unite = CType(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)
                        Dim Combo_CQ_unite = CType(DataGridView1.Rows(mow_data1_row).Cells("Column19"), DataGridViewComboBoxCell)
                        Dim Combo_costgroup = CType(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)
                        Dim Combo_min_max = CType(DataGridView1.Rows(mow_data1_row).Cells("Column18"), DataGridViewComboBoxCell)

                        mnumber = DataGridView2.Rows(i).Cells("Column54").Value
                        ' An empty number skips all the writing here, but the cursor has already
                        ' advanced, so a blank row is left between the lines.
                        If mnumber <> "" Then
                            strsql11 = "select * from treetable1 where mnumber = @mnumber "
                            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", mnumber)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)

                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            ' As in the first branch, only exactly one matching treetable1 row
                            ' leads to any writes. Otherwise the advanced row stays empty.
                            If kk11 = "0" Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                ' The bundle test is the same as for the first item: mchek "4"
                                ' together with bas760 "1".
                                If data_row11("mchek") = "4" And bas760 = "1" Then
                                    query3 = "select * from drarador009 where taa03 = @taa03"
                                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", mnumber)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    ' kk3 is -1 for a bundle with no drarador009 rows. The loop
                                    ' then does nothing and the cursor stays on the empty advanced
                                    ' row.
                                    kk3 = data_set3.Tables(0).Rows.Count - 1

                                    For i1 = 0 To kk3
                                        data_row3 = data_set3.Tables(0).Rows(i1)
                                        taa04 = data_row3("taa04")
                                        taa05 = data_row3("taa05")
                                        taa06 = data_row3("taa06")
                                        taa07 = data_row3("taa07")
                                        taa08 = data_row3("taa08")
                                        If i1 = 0 Then
                                            ' Same bundle expansion as for the first item,
                                            ' starting at the current row.
                                            mow_data1_row1 = mow_data1_row + i1
                                            ' kk3 extra rows are appended for the remaining
                                            ' components. For example, 4 components append 3 rows.
                                            If kk3 > 0 Then DataGridView1.Rows.Add(kk3)
                                        Else
                                            mow_data1_row1 = mow_data1_row1 + 1
                                        End If

                                        strsql14 = "select * from treetable1 where mname = @mname"
                                        data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                                        data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", taa05)
                                        data_set14 = New DataSet

                                        data_adapter14.Fill(data_set14)

                                        kk14 = data_set14.Tables(0).Rows.Count - 1
                                        ' A component name with no match, or with several matches,
                                        ' leaves its row blank while the component index still
                                        ' moves on.
                                        If kk14 = "0" Then
                                            data_row14 = data_set14.Tables(0).Rows(kk14)
                                            unt_us = "1"
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column1").Value = data_row14("mnumber")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column2").Value = data_row14("mname")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column15").Value = data_row14("trem1")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column25").Value = data_row14("trem33")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                            ' The component quantity taa06 goes into Column3
                                            ' without the at-least-1 rule applied to plain items.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value = taa06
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


                                            ' As for the first item, components always get a
                                            ' Column8 of 0.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column8").Value = 0

                                            Combo_CP_unite = CType(DataGridView1.Rows(mow_data1_row1).Cells("Column4"), DataGridViewComboBoxCell)
                                            Combo_CQ_unite = CType(DataGridView1.Rows(mow_data1_row1).Cells("Column19"), DataGridViewComboBoxCell)

                                            Combo_CP_unite.Items.Clear()

                                            Combo_CP_unite.Items.Add(data_row14("unite1"))
                                            Combo_CP_unite.Items.Add(data_row14("unite2"))
                                            Combo_CP_unite.Items.Add(data_row14("unite3"))
                                            ' The chosen unit is the component's taa07, taken from
                                            ' the drarador009 row.
                                            Combo_CP_unite.Value = taa07

                                            Combo_CQ_unite.Items.Clear()

                                            Combo_CQ_unite.Items.Add(data_row14("trem25"))
                                            Combo_CQ_unite.Items.Add(data_row14("trem28"))
                                            Combo_CQ_unite.Items.Add(data_row14("trem29"))
                                            Combo_CQ_unite.Value = data_row14("trem25")

                                            d_price_i1 = taa08
                                            cost = Val(data_row14("trem35"))


                                            ' The date-to-rate choice is the same as for the first
                                            ' item. The formatted date is compared in turn with
                                            ' bas719, bas722 and bas725 to pick trem61, trem68 or
                                            ' trem69.
                                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                            If datese_vat <= bas719 Then
                                                Pvat = Val(data_row14("trem61"))
                                            ElseIf datese_vat <= bas722 Then
                                                Pvat = Val(data_row14("trem68"))
                                            ElseIf datese_vat <= bas725 Then

                                                Pvat = Val(data_row14("trem69"))
                                            ElseIf (datese_vat <> bas728 <> False) Or datese_vat = bas728 Then

                                                Pvat = Val(data_row14("trem70"))
                                            End If

                                            vat_k = Val(data_row14("trem62"))


                                            ' The component price replaces d_price, so the price
                                            ' state left by the previous item does not carry into
                                            ' this line.
                                            d_price = taa08
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")


                                            ' With both flags at "1", Column7 gets the price with
                                            ' the rate divided out, for example 110 / 1.10 = 100.
                                            ' Column44 keeps any nonzero value it already has.
                                            If bas653 = "1" Then
                                                If bas191 = "1" Then

                                                    If Pvat = "0" Then
                                                        v1per1 = 1
                                                    Else
                                                        If Pvat.Length = 1 Then
                                                            v1per1 = "1.0" & Pvat
                                                        ElseIf Pvat.Length = 2 Then
                                                            v1per1 = "1." & Pvat
                                                        Else
                                                            v1per1 = 1 + Val(Pvat) / 100
                                                        End If
                                                    End If
                                                    d_price_i1 = d_price / v1per1
                                                    d_price_i1 = CDbl(Format(d_price_i1, countn))
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price_i1

                                                    If DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = Nothing Or
                                           DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = "0" Then
                                                        DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = d_price
                                                    End If
                                                Else
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                                End If

                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                            End If
                                            ' Column60 again takes d_price_A, a field this method
                                            ' never assigns.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column60").Value = d_price_A
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                            If (ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات") Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = 0
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                            End If

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column55").Value = vat_k

                                            ' The line total is price times quantity. For example,
                                            ' 30 × 4 = 120.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column11").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column18").Value = ComboBox13.Text
                                            '____________unit

                                            unit_2 = Val(data_row14("trem27"))
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column20").Value = data_row14("trem26")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                            ' A zero trem27 leaves the price undivided. For
                                            ' example, a price of 9 with trem27 0 puts 9 in
                                            ' Column24.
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
                                    Next i1
                                    ' The cursor ends on the last component row, so the next
                                    ' ticked item moves to the row after the whole bundle.
                                    If kk3 >= 0 Then mow_data1_row = mow_data1_row1
                                Else
                                    ' Column25 is not set in this group. It is filled further
                                    ' down, after the price fields, unlike in the first-item
                                    ' branch.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")

                                    ' Column3 gets the same floor of 1, so a blank or fractional
                                    ' quantity below 1 becomes "1".
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column22").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column22").Value = "1"
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column23").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column23").Value = "1"
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column61").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column61").Value = "1"
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column57").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column57").Value = "1"
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                                    End If

                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"
                                    End If


                                    ' The discount order is the same as for the first item: coos2
                                    ' when nonzero, then Label82 when above 0 and at most 100,
                                    ' then the item's discount field.
                                    If coos2 = 0 Then
                                        If Val(Label82.Text.Trim) > 0 And Val(Label82.Text.Trim) <= 100 Then
                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(Label82.Text.Trim)
                                        Else
                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11("discount")
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2
                                    End If

                                    ' The unit lists are filled into the cells fetched right after
                                    ' the cursor advanced, which are the cells of the row being
                                    ' written.
                                    Combo_CP_unite.Items.Clear()

                                    Combo_CP_unite.Items.Add(data_row11("unite1"))
                                    Combo_CP_unite.Items.Add(data_row11("unite2"))
                                    Combo_CP_unite.Items.Add(data_row11("unite3"))
                                    Combo_CP_unite.Value = data_row11("unite1")

                                    Combo_CQ_unite.Items.Clear()

                                    Combo_CQ_unite.Items.Add(data_row11("trem25"))
                                    Combo_CQ_unite.Items.Add(data_row11("trem28"))
                                    Combo_CQ_unite.Items.Add(data_row11("trem29"))
                                    Combo_CQ_unite.Value = data_row11("trem25")

                                    ' Get_price runs before the price fields are written, and the
                                    ' d_price, Pvat, vat_k, cost and d_price_A read after it are
                                    ' not assigned in this branch.
                                    Call Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)

                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")


                                    ' The rate division uses v1per1 exactly as above. For example,
                                    ' a Pvat of "5" gives 1.05, and 210 / 1.05 = 200.
                                    If bas653 = "1" Then
                                        If bas191 = "1" Then

                                            If Pvat = "0" Then
                                                v1per1 = 1
                                            Else
                                                If Pvat.Length = 1 Then
                                                    v1per1 = "1.0" & Pvat
                                                ElseIf Pvat.Length = 2 Then
                                                    v1per1 = "1." & Pvat
                                                Else
                                                    v1per1 = 1 + Val(Pvat) / 100
                                                End If
                                            End If
                                            d_price_i1 = d_price / v1per1
                                            d_price_i1 = CDbl(Format(d_price_i1, countn))
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1

                                            If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or
                                           DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                            End If
                                        Else
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    End If
                                    ' Column9 is Column7 plus Column8. For example, 200 + 10 =
                                    ' 210.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value)) + Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value))

                                    DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A

                                    ' Here Column29 is written once: 0 for the two listed
                                    ' ComboBox21 sale types and Pvat otherwise.
                                    If (ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات") Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                    End If

                                    DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k

                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                    '____________unit

                                    unit_2 = Val(data_row11("trem27"))
                                    ' Column5 is trem27 times the quantity. For example, 6 × 5 =
                                    ' 30.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value

                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)


                                    ' The Column24 per-unit price follows the same zero rules. For
                                    ' example, 30 / 6 = 5.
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

                                    ' As for the first item, Column28 takes "1" when bas28 is "0"
                                    ' and trem27 otherwise.
                                    If bas28 = "0" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                                    End If



                                    ' pp0 takes cost as it stands after Get_price, since this
                                    ' branch does not assign cost.
                                    Dim pp0 As Decimal = cost * 1
                                    Dim kk As Decimal

                                    ' The kk rules match the first item's. For example, per_kind1
                                    ' 2 with trem91 1.25 gives kk = 1.25, whatever per_amou is.
                                    If ToolStripComboBox3.Text.Trim <> "" Then
                                        If per_kind1 = 0 Or per_kind1 = 1 Then
                                            If per_kind = 1 Or per_kind = 3 Then
                                                kk = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                kk = (kk * per_amou) / 100
                                                kk = CDbl(kk.ToString("N3"))
                                            ElseIf per_kind = 2 Or per_kind = 0 Then
                                                kk = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - pp0
                                                kk = (kk * per_amou) / 100
                                                kk = CDbl(kk.ToString("N3"))
                                            End If

                                        ElseIf per_kind1 = 2 Then
                                            kk = Val(data_row11("trem91"))
                                            kk = CDbl(kk.ToString("N3"))

                                        ElseIf per_kind1 = 3 Then
                                            ' A nonzero trem91 overrides the percentage when
                                            ' per_kind1 is 3. For example, trem91 2 and a quantity
                                            ' of 3 give Column64 = 6.
                                            If Val(data_row11("trem91")) = 0 Then
                                                If per_kind = 1 Or per_kind = 3 Then

                                                    kk = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                    kk = (kk * per_amou) / 100
                                                    kk = CDbl(kk.ToString("N3"))
                                                    Dim jj As Decimal = kk * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                                ElseIf per_kind = 2 Or per_kind = 0 Then
                                                    kk = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - pp0
                                                    kk = (kk * per_amou) / 100
                                                    kk = CDbl(kk.ToString("N3"))
                                                End If
                                            Else

                                                kk = Val(data_row11("trem91"))
                                                kk = CDbl(kk.ToString("N3"))
                                            End If

                                        End If

                                        ' gf is kk times the quantity. For example, 1.5 × 4 = 6.
                                        Dim gf As Decimal = kk * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind

                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))


                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = kk
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = gf
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou

                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = pp0
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = pp0 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                    Else
                                        ' With no ToolStripComboBox3 text, the same cells are
                                        ' filled without kk being worked out here.
                                        Dim gf As Decimal = kk * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind

                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))


                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = kk
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = gf
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou

                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = pp0
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = pp0 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

878:
            Next
            ' ad is still 0 only when no search row was ticked. The blank rows appended before the
            ' loop stay in the grid.
            If ad = 0 Then
                ' The question box offers only an OK button, and choosing OK leaves the handler.
                ' The Finally block still puts the cursor back.
                If MessageBox.Show("لم تقم بتحديد أي شيء هل تريد العودة للاختيار؟", "تنبيه",
        MessageBoxButtons.OK) = DialogResult.OK Then
                    Exit Sub
                End If
            End If
            ' With CheckBox1 ticked, the search is closed: its panel is hidden, CheckBox2 is
            ' cleared, the filter text is emptied and the search rows are removed.
            If CheckBox1.Checked = True Then
                Panel3.Visible = False
                CheckBox2.Checked = False

                TextBox10.Text = ""

                ' The search rows are removed only after the loop has finished reading them. The
                ' next search starts from an empty DataGridView2.
                DataGridView2.Rows.Clear()

                ' The line grid is re-enabled and given focus so that the current cell can be set
                ' on the last written row.
                DataGridView1.Enabled = True
                DataGridView1.Select()
                DataGridView1.Focus()
                ' The current cell goes to Column12 when it is visible, else to Column13, else to
                ' Column3, always on the row mow_data1_row points to.
                If Column12.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                ElseIf Column12.Visible = False And Column13.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")
                ElseIf Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")

                End If
                ' Refdata runs after focus and the current cell are set, and before the Column3
                ' selection that follows.
                Call Refdata()

15:
                ' When Column12 and Column13 are both hidden and at least one of Column1 and
                ' Column2 is visible, Column3 is made current and selected on the cursor row.
                If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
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
                ' Without CheckBox1, the cursor moves one row past the last written line, so the
                ' next click's first item fills a fresh row instead of overwriting it.
                mow_data1_row = mow_data1_row + 1
            End If

            ' Exit Sub leaves before the Catch. The Finally block still restores the cursor.
            Exit Sub
        Catch ex As Exception


            ' Only the exception's message text is shown, with an exclamation icon and a fixed
            ' title. Processing of the remaining ticked rows is abandoned.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2190")
        Finally
            ' The default cursor is restored on every exit path, because this statement sits in
            ' the Finally block.
            Cursor = Cursors.Default
        End Try

    End Sub
End Class
