' Transfers the ticked rows of the picker grid DataGridView2 into the invoice grid DataGridView1,
' writing from the shared row index mow_data1_row onward. Each ticked code is looked up in
' treetable1. With exactly one match, it becomes either a single line or, when mchek is "4" and
' bas760 is "1", one line per drarador009 component, each component found by name. A single line
' gets quantity floors, a discount, a tax split, a per-unit price and commission columns. The halh
' flag separates the first ticked item, which fills mow_data1_row itself, from later ones, which
' step down a row first, and component expansion leaves mow_data1_row on its last component line.
' Prices, tax rate, cost and commission settings come from shared fields not declared here, such
' as d_price, Pvat, cost, per_kind and the bas settings, which single items read after calling
' Get_price. Afterwards the picker either closes and focus returns to the current row, or stays
' open with the index one row lower.
Imports System.Data.SqlClient
Imports System.Drawing.Text
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every checked row of DataGridView2 into DataGridView1, starting at mow_data1_row.
    ''' Each code is looked up in treetable1, and the line is filled with units, prices, tax,
    ''' discount and commission. Composite items become one line per component.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' One Try wraps the whole pass, so an exception in any lookup, conversion or cell write
        ' jumps straight to the Catch. The closing of the picker and the focus handling after the
        ' loop are then not reached.
        Try

            ' nme2 carries a component's name from taa05. It is the key for the treetable1 search
            ' by mname further down, so it must equal a stored mname as the database compares
            ' text.
            Dim nme1, nme2 As String
            ' d_price5 carries a component's taa08 price into d_price and d_price_i1. nme2_qun
            ' carries its taa06 quantity into Column3 of the component line. Both are Decimal, so
            ' the source fields must convert to Decimal.
            Dim d_price5, nme2_qun As Decimal
            ' nme2_unite holds the component's unit from taa07. It becomes the selected value of
            ' the Column4 combo on that component's line.
            Dim nme2_unite As String
            ' y starts at 0 and turns 1 at the first ticked row. After the loop it decides whether
            ' the nothing-selected message is shown.
            Dim y As Integer = 0

            ' The wait cursor is set before the grid allocation, so it also covers the repaint and
            ' every database round trip of the loop.
            Me.Cursor = Cursors.WaitCursor
            ' EndEdit commits a pending checkbox edit, so the last tick is seen by the loop.
            DataGridView2.EndEdit()
            ' The call comes after EndEdit and before the scan, so whatever it does to
            ' DataGridView2 is in place when the ticked rows are read.
            Lap_datagridveiw2()
            ' Resetting halh on each click makes the first ticked row of this pass fill
            ' mow_data1_row, whatever an earlier click left in halh.
            halh = "0"
            dooo_103 = 2
            ' One invoice row is allocated per row of DataGridView2 (indices 0 to dr12), before
            ' anything is known to be checked. dooo_103 is 2 only for the duration of this add.
            DataGridView1.Rows.Add(dr12 + 1)
            ' After the add, dooo_103 is set to 1, not restored to the value it had before this
            ' method ran.
            dooo_103 = 1
            ' The colouring call follows the add, so the rows just allocated are already part of
            ' the grid it receives. Component rows appended later in the loop come after this
            ' call.
            Coloring_rows_DataGridView(DataGridView1)
            ' Numbering also runs only here, before the loop. Rows that the component expansion
            ' appends further down are added after this numbering pass.
            AutoNumberDataGridRows(DataGridView1)
            ' DoEvents lets the grid repaint before the per-item database lookups start.
            Application.DoEvents()

            ' The string "0" converts to 0, and the loop includes dr12.
            For i = "0" To dr12
                ' The check cell is compared late-bound with True. A cell that was never ticked
                ' holds Nothing, which compares as False, so only ticked rows enter this block.
                If DataGridView2(0, i).Value = True Then
                    ' y is set before the code is tested or looked up. A ticked row with an empty
                    ' or unknown code therefore still counts as a selection and suppresses the
                    ' message after the loop.
                    y = 1


                    ' halh stays "0" until the first checked item is handled, so that item fills
                    ' row mow_data1_row itself. Every later checked item first moves one row down.
                    If halh = "0" Then
                        ' The four combo cells are fetched from the target row before the code is
                        ' checked. CType throws if a column is not a combo column, and a row index
                        ' past the last row throws as well. Either one ends the pass in the Catch.
                        Dim cbonam As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)
                        Dim cbotem1 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column19"), DataGridViewComboBoxCell)
                        Dim cbostor005 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)
                        Dim cbosalm005 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column18"), DataGridViewComboBoxCell)
                        ' The item code comes from Column54 of the picker row. A Nothing value
                        ' compares equal to "" in Visual Basic, so a missing code takes the empty
                        ' branch as well.
                        Dim mono As String = DataGridView2.Rows(i).Cells("Column54").Value
                        ' An empty code jumps past the halh update, so the next checked item still
                        ' lands on row mow_data1_row.
                        If mono = "" Then
                            ' Label 878 sits just before the End If of the ticked test, so the
                            ' jump continues with the next i and leaves y at 1.
                            GoTo 878
                        Else


                            ' The code is passed as the @mnumber parameter, not joined into the
                            ' SQL text, so quotes or other characters in a code do not change the
                            ' query.
                            strsql11 = "select * from treetable1 where mnumber = @mnumber "
                            ' The adapter and data set are shared fields replaced for each item.
                            ' CSUD supplies the connection for every query in this method.
                            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", mono)
                            data_set11 = New DataSet
                            ' Fill loads the matching treetable1 rows into Tables(0) of the new
                            ' data set. kk11 below is derived from their count.
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            ' kk11 is the row count minus one, so only a code that matches exactly
                            ' one treetable1 row is filled in. No match or several matches leave
                            ' the line untouched.
                            If kk11 = 0 Then
                                ' With kk11 equal to 0, index 0 is the single matching row. The
                                ' split and single-line paths both read their item fields from it.
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                ' Items with mchek "4" are split into their drarador009 rows, keyed
                                ' by taa03, only while bas760 is "1". Otherwise they are entered
                                ' as a single line.
                                If data_row11("mchek") = "4" And bas760 = "1" Then

                                    ' Components are the drarador009 rows whose taa03 equals the
                                    ' parent code. Below, taa05 gives the name, taa06 the
                                    ' quantity, taa07 the unit and taa08 the price.
                                    query3 = "select * from drarador009 where taa03 = @taa03"
                                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", mono)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    ' kk3 is the last component index. It bounds the loop and also
                                    ' sets how many rows are appended on the first component.
                                    kk3 = data_set3.Tables(0).Rows.Count - 1

                                    ' tr is the string "0", which the For statement converts to 0,
                                    ' so the loop runs from 0 to kk3 inclusive.
                                    Dim tr = "0"
                                    ' An item with no drarador009 rows gives kk3 = -1, so this loop
                                    ' does not run and the line stays blank.
                                    For ds13 = tr To kk3
                                        ' The query has no ORDER BY, so the components appear on
                                        ' the invoice in the order the database returns them.
                                        data_row3 = data_set3.Tables(0).Rows(ds13)

                                        ' Assigning a null taa04 to taa08 to these typed locals
                                        ' throws, which ends the whole pass in the Catch.
                                        nme1 = data_row3("taa04")
                                        ' The name from taa05, not a code, identifies the
                                        ' component in treetable1. Two products sharing one name
                                        ' both fail the single-match test.
                                        nme2 = data_row3("taa05")
                                        nme2_qun = data_row3("taa06")
                                        nme2_unite = data_row3("taa07")
                                        d_price5 = data_row3("taa08")
                                        If (ds13 = 0) Then
                                            ' The first component reuses the current row, and
                                            ' Rows.Add(kk3) appends one row for each further
                                            ' component. For example, three components (kk3 = 2)
                                            ' add two rows. A single component adds none.
                                            mow_data1_row1 = mow_data1_row + ds13

                                            ' Rows.Add appends at the end of the grid, not after
                                            ' the current row. The component lines themselves use
                                            ' the consecutive indices following mow_data1_row, and
                                            ' the added rows only keep the grid long enough for
                                            ' them.
                                            If kk3 > 0 Then DataGridView1.Rows.Add(kk3)
                                        Else
                                            ' Each further component writes one row below the
                                            ' previous one. A component whose name lookup fails
                                            ' still uses up its row, which stays blank.
                                            mow_data1_row1 = mow_data1_row1 + 1

                                        End If
                                        ' The search is by mname, so the component's own mnumber,
                                        ' not the parent code, ends up in Column1 of its line.
                                        strsql14 = "select * from treetable1 where mname = @mname"
                                        data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                                        data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", nme2)
                                        data_set14 = New DataSet
                                        data_adapter14.Fill(data_set14)
                                        kk14 = data_set14.Tables(0).Rows.Count - 1
                                        ' Components are matched by name, not by number. A name
                                        ' with zero or several matches leaves its row blank, while
                                        ' the row index still moves on.
                                        If kk14 = 0 Then
                                            data_row14 = data_set14.Tables(0).Rows(kk14)

                                            ' unt_us is set to "1" for each matched component.
                                            ' Component lines never write Column28, so nothing
                                            ' here reads that value.
                                            unt_us = "1"

                                            ' Code, name and the fields that follow come from the
                                            ' component's own treetable1 row, while quantity, unit
                                            ' and price come from drarador009.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column1").Value = data_row14("mnumber")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column2").Value = data_row14("mname")

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column15").Value = data_row14("trem1")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column25").Value = data_row14("trem33")
                                            ' Location_i receives the component code and the
                                            ' ComboBox2 text. Its result is written to Column26
                                            ' again further down with the same arguments.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)


                                            ' Column3 takes the component quantity from taa06 as
                                            ' it stands, without the minimum of 1 that single
                                            ' items get.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value = nme2_qun

                                            ' Values of 0 or less in Column22, Column23, Column61
                                            ' and Column57 become 1. A negative Column14 becomes
                                            ' 0.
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
                                            ' The floor of 1 set here for Column5 is replaced
                                            ' later by unit_2 times the component quantity.
                                            If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value) <= 1 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = "1"

                                            End If

                                            ' Component lines always start with Column8 at 0. The
                                            ' coos2, Label82 and item discount rules apply only to
                                            ' single-line items.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column8").Value = 0

                                            ' cbonam1 and cbotem11 are fetched from the
                                            ' component's row, while cbonam and cbotem1 above
                                            ' belong to mow_data1_row. On the first component,
                                            ' both pairs point at the same row.
                                            Dim cbonam1 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row1).Cells("Column4"), DataGridViewComboBoxCell)
                                            Dim cbotem11 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row1).Cells("Column19"), DataGridViewComboBoxCell)

                                            ' The list is cleared first, so it holds exactly the
                                            ' three units of this component and nothing left over
                                            ' from an earlier fill of the row.
                                            cbonam1.Items.Clear()
                                            cbonam1.Items.Add((data_row14("unite1")))
                                            cbonam1.Items.Add((data_row14("unite2")))
                                            cbonam1.Items.Add((data_row14("unite3")))

                                            ' The combo value must be one of the three units just
                                            ' added, or the grid raises DataError when it draws
                                            ' the cell.
                                            cbonam1.Value = nme2_unite

                                            ' Column19 offers trem25, trem28 and trem29, and
                                            ' trem25 is preselected below, as on single lines.
                                            cbotem11.Items.Clear()
                                            cbotem11.Items.Add((data_row14("trem25")))
                                            cbotem11.Items.Add((data_row14("trem28")))
                                            cbotem11.Items.Add((data_row14("trem29")))

                                            cbotem11.Value = data_row14("trem25")
                                            ' d_price_i1 starts as the component price. Only the
                                            ' tax-inclusive branch below replaces it with a net
                                            ' figure.
                                            d_price_i1 = d_price5


                                            ' cost takes the component's trem35 value. It is not
                                            ' declared in this method, so after the loop it keeps
                                            ' the value of the last component handled.
                                            cost = Val(data_row14("trem35"))
                                            ' Component lines take their tax rate from the band
                                            ' that contains the invoice date.
                                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                            ' The date is compared as text, so the bands hold only
                                            ' while bas719, bas722 and bas725 use the same
                                            ' yyyy/MM/dd pattern and rise in that order. A date on
                                            ' or before bas719 takes trem61, then trem68, then
                                            ' trem69.
                                            If datese_vat <= bas719 Then
                                                ' Val gives a number, and Pvat is later compared
                                                ' with "0" and measured with Length, so the rate is
                                                ' kept as its text form. A trem61 of 15 becomes
                                                ' "15", giving the divisor 1.15.
                                                Pvat = Val(data_row14("trem61"))
                                            ElseIf datese_vat <= bas722 Then
                                                Pvat = Val(data_row14("trem68"))
                                            ElseIf datese_vat <= bas725 Then
                                                Pvat = Val(data_row14("trem69"))
                                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                                Pvat = Val(data_row14("trem70"))
                                            End If

                                            ' vat_k takes trem62 from the component row and is
                                            ' copied to Column55 below without change.
                                            vat_k = Val(data_row14("trem62"))
                                            ' The gross price of a component line is the
                                            ' drarador009 price. The component's own treetable1
                                            ' prices are not read on this path.
                                            d_price = d_price5
                                            ' Column6 receives trem8 here and again further down,
                                            ' with the same value both times.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")

                                            ' With bas653 and bas191 both "1", the stored price
                                            ' includes tax and Column7 gets the net figure: 115 /
                                            ' 1.15 = 100. Column44 takes the gross 115 only when
                                            ' it is empty or "0", so a value already there is
                                            ' kept.
                                            If bas653 = "1" Then
                                                If bas191 = "1" Then
                                                    ' The divisor is built from the rate text: "0" gives
                                                    ' 1, "5" gives 1.05 and "15" gives 1.15. A rate of
                                                    ' any other length, such as "5.5", gives 1 plus the
                                                    ' rate over 100.
                                                    If Pvat = "0" Then
                                                        v1per1 = 1
                                                    ElseIf Pvat.Length = 1 Then
                                                        v1per1 = ("1.0" & Pvat)
                                                    ElseIf Pvat.Length = 2 Then
                                                        v1per1 = ("1." & Pvat)
                                                    Else
                                                        v1per1 = 1 + Val(Pvat) / 100
                                                    End If

                                                    d_price_i1 = d_price / v1per1
                                                    ' The net price is rounded by formatting it with
                                                    ' countn and parsing it back. CDbl reads the text in
                                                    ' the current culture, so countn must produce text
                                                    ' that this culture can parse.
                                                    d_price_i1 = CDbl(Format(d_price_i1, countn))

                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price_i1
                                                    If DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = "0" Then
                                                        DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = d_price

                                                    End If
                                                Else

                                                    ' With bas653 "1" but bas191 not "1", Column7 keeps
                                                    ' the stored price as it is, and Column44 is left
                                                    ' untouched.
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                                End If
                                            Else
                                                ' Any bas653 other than "1" skips both tax options,
                                                ' so Column7 holds the stored price and Column44 is
                                                ' not written.
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price

                                            End If
                                            ' d_price_A is not assigned in this method, so each
                                            ' line receives whatever value that shared field last
                                            ' held.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column60").Value = d_price_A
                                            ' Column29 is written here and then again by the
                                            ' sale-type test below, which decides the final value.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = 0
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat

                                            End If

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column55").Value = vat_k
                                            ' Column10 multiplies the gross d_price, not Column7,
                                            ' by Column3. A price of 115 at quantity 2 gives 230
                                            ' even when Column7 holds the net 100.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value

                                            ' Column11 and Column18 take the current ComboBox2 and
                                            ' ComboBox13 texts, so all lines written in one pass
                                            ' share the same two values.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column11").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column18").Value = ComboBox13.Text
                                            ' unit_2 is the item's trem27 factor. Column5 is that
                                            ' factor times the quantity, so a factor of 12 at
                                            ' quantity 3 gives 36.
                                            unit_2 = Val(data_row14("trem27"))
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                            ' Column20 takes trem26 from the component row. No
                                            ' other step in this method reads it back.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column20").Value = data_row14("trem26")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                            ' A zero price writes "0" without dividing.
                                            If d_price = 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = "0"
                                            Else
                                                ' A zero factor would divide by zero, so the whole
                                                ' price is used instead. A price of 120 with trem27
                                                ' = 12 gives 10 per unit; with trem27 = 0 it stays
                                                ' 120.
                                                If unit_2 <> 0 Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If

                                                ' Column24 is the price per trem27 unit, rounded
                                                ' through the countn format and read back as a
                                                ' Double in the current culture.
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                            End If
                                            ' Column27 takes trem40 as the last cell of the
                                            ' component line.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column27").Value = data_row14("trem40")
                                        End If
                                    Next
                                    ' The next item goes after the last component row.
                                    If kk3 >= 0 Then mow_data1_row = mow_data1_row1
                                Else

                                    ' unt_us is set to "1" for each item before the Get_price
                                    ' call. The Column28 choice below reads it after that call.
                                    unt_us = "1"

                                    ' data_row11 is read again from the same data set and index,
                                    ' so it is the row already tested for mchek.
                                    data_row11 = data_set11.Tables(0).Rows(kk11)


                                    ' On a single line, Column27 is written before code and name,
                                    ' and Column25 and Column26 follow just after Column15.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")

                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                                    ' Location_i is called here and again further down with the
                                    ' same code and ComboBox2 text. The later result is the one
                                    ' left in Column26.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)


                                    ' Quantities of 1 or less, including fractions such as 0.5,
                                    ' become 1 on a single-item line.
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
                                    ' A Column5 of 1 or less is reset to 1 here, but further down
                                    ' it is overwritten with unit_2 times a quantity.
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"

                                    End If

                                    ' A nonzero coos2 overrides everything else. Otherwise a
                                    ' Label82 value above 0 and up to 100 is used, so 10 applies,
                                    ' while 0 or 150 fall back to the item's discount field.
                                    If coos2 = 0 Then

                                        ' Val of the trimmed label text gives 0 for an empty or
                                        ' non-numeric label, so such text falls through to the
                                        ' item's discount field.
                                        If Val(Label82.Text.Trim) > 0 And Val(Label82.Text.Trim) <= 100 Then

                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(Label82.Text.Trim)
                                        Else
                                            ' The stored discount is copied without conversion.
                                            ' Column9 below converts Column8 with CDbl, so a
                                            ' discount that is not numeric ends the pass in the
                                            ' Catch.
                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11("discount")
                                        End If


                                    Else

                                        ' A nonzero coos2 is written to every single line of the
                                        ' pass, whatever Label82 or the item's discount field
                                        ' hold.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2

                                    End If


                                    ' cbonam was fetched from row mow_data1_row before the lookup.
                                    ' Its list is rebuilt from this item's three units.
                                    cbonam.Items.Clear()

                                    cbonam.Items.Add((data_row11("unite1")))
                                    cbonam.Items.Add((data_row11("unite2")))
                                    cbonam.Items.Add((data_row11("unite3")))

                                    ' A single line starts with unite1 selected. A component line
                                    ' instead selects the unit named in drarador009.
                                    cbonam.Value = data_row11("unite1")
                                    cbotem1.Items.Clear()
                                    cbotem1.Items.Add((data_row11("trem25")))
                                    cbotem1.Items.Add((data_row11("trem28")))
                                    cbotem1.Items.Add((data_row11("trem29")))

                                    cbotem1.Value = data_row11("trem25")

                                    ' Nothing in this branch assigns d_price, Pvat, vat_k or cost.
                                    ' The values read below are those in place after this call, so
                                    ' it must stay ahead of the price, tax and commission steps.
                                    Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)

                                    ' Column6 receives trem8 here and again further down with the
                                    ' same value.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")

                                    ' The split uses whatever Pvat holds after Get_price. The date
                                    ' bands used for components are not applied on this path.
                                    If bas653 = "1" Then
                                        If bas191 = "1" Then
                                            If Pvat = "0" Then
                                                v1per1 = 1
                                            ElseIf Pvat.Length = 1 Then
                                                v1per1 = ("1.0" & Pvat)
                                            ElseIf Pvat.Length = 2 Then
                                                v1per1 = ("1." & Pvat)
                                            Else
                                                v1per1 = 1 + Val(Pvat) / 100
                                            End If

                                            ' The net price is the gross over the factor: 230 at a
                                            ' rate of "5" gives 230 / 1.05, about 219.05, before
                                            ' the countn rounding.
                                            d_price_i1 = d_price / v1per1
                                            d_price_i1 = CDbl(Format(d_price_i1, countn))

                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1

                                            If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                            End If
                                        Else
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price

                                    End If

                                    ' Column9 is Column7 plus Column8, so 100 and 10 give 110. The
                                    ' commission below is based on this sum, so Column8 must be
                                    ' set first.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value)) + Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value))
                                    ' d_price_A comes from outside this method, as on component
                                    ' lines. Column60 receives its current value.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A
                                    DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                    ' For the two sale types named here, the tax column is forced
                                    ' to 0 whatever Pvat holds. The Pvat written just above is
                                    ' replaced in either case.
                                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat

                                    End If

                                    ' vat_k is copied as it stands after Get_price. This path does
                                    ' not read trem62.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                                    ' Column10 uses the quantity after the floor above, so a
                                    ' picked 0.5 counts as 1 and a price of 115 gives 115.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value

                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text

                                    unit_2 = Val(data_row11("trem27"))
                                    ' The product replaces the floor of 1 set earlier. A trem27
                                    ' that is 0 or not numeric makes Val return 0, so Column5
                                    ' becomes 0.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value


                                    ' Column6 and Column26 repeat the writes made above, with
                                    ' trem8 and a fresh Location_i result.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)

                                    If d_price = 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                                    Else

                                        If unit_2 <> 0 Then

                                            pr_un1 = d_price / unit_2
                                        Else

                                            pr_un1 = d_price
                                        End If

                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                                    End If
                                    ' With bas28 "0", the factor follows unt_us: "1" writes 1, 2
                                    ' writes sub1 and 3 writes sub2. Any other bas28 writes the
                                    ' item's trem27.
                                    If bas28 = "0" Then
                                        ' unt_us was set to "1" just before Get_price. This branch
                                        ' therefore writes "1" unless a call made in between
                                        ' changes unt_us.
                                        If unt_us = "1" Then
                                            DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"

                                        ElseIf unt_us = 2 Then

                                            ' When unt_us is 2, Column28 takes the item's sub1
                                            ' field, and when it is 3, the sub2 field. Any other
                                            ' value leaves Column28 as it was.
                                            DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub1")

                                        ElseIf unt_us = 3 Then

                                            DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub2")

                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                                    End If

                                    ' cost86 holds cost as it stands after Get_price, converted to
                                    ' Decimal. It serves as the unit cost in the margin rule and
                                    ' in Column66 and Column67.
                                    Dim cost86 As Decimal


                                    cost86 = cost * 1
                                    ' spr and costnew are declared fresh for this block. If no
                                    ' commission rule below assigns them, both stay 0 and zeros
                                    ' are written to Column63 and Column64.
                                    Dim costnew, spr As Decimal

                                    ' The commission is worked out only when ToolStripComboBox3
                                    ' has text. The same columns are written either way, so every
                                    ' line carries them.
                                    If ToolStripComboBox3.Text.Trim <> "" Then
                                        ' When per_kind1 is 0 or 1, the commission is a
                                        ' percentage. With per_kind 1 or 3 it is taken of Column9,
                                        ' so 200 at 5 gives 10. With per_kind 2 or 0 it is taken
                                        ' of Column9 less cost, so (200 - 150) at 5 gives 2.5. Any
                                        ' other per_kind leaves spr unchanged.
                                        If per_kind1 = 0 Or per_kind1 = 1 Then
                                            If per_kind = 1 Or per_kind = 3 Then
                                                spr = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                spr = (spr * per_amou) / 100
                                                ' N3 rounds to three decimals and can add group
                                                ' separators, so 1234.5678 becomes "1,234.568". CDbl
                                                ' then parses the text back in the current culture.
                                                spr = CDbl(spr.ToString("N3"))
                                            ElseIf per_kind = 2 Or Val(per_kind) = 0 Then
                                                ' Val(per_kind) = 0 also catches a per_kind that is
                                                ' empty or not numeric, so such values take the
                                                ' margin rule of Column9 less cost86.
                                                spr = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost86
                                                spr = (spr * per_amou) / 100
                                                spr = CDbl(spr.ToString("N3"))
                                            End If
                                        ElseIf per_kind1 = 2 Then
                                            ' With per_kind1 2, the per-unit commission is the
                                            ' item's trem91 amount, whatever per_amou and cost86
                                            ' hold. A trem91 of 3.5 gives 3.5 per unit.
                                            spr = Val(data_row11("trem91"))
                                            spr = CDbl(spr.ToString("N3"))
                                        ElseIf per_kind1 = 3 Then
                                            ' With per_kind1 3, a nonzero trem91 is used as a
                                            ' fixed amount. Only a zero trem91 falls back to the
                                            ' same percentage rules as per_kind1 0 or 1.
                                            If Val(data_row11("trem91")) = 0 Then
                                                If per_kind = 1 Or per_kind = 3 Then
                                                    spr = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                    spr = (spr * per_amou) / 100
                                                    spr = CDbl(spr.ToString("N3"))
                                                    ' This product is computed again for every case
                                                    ' right after the If, so the value assigned here is
                                                    ' replaced.
                                                    costnew = spr * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                                ElseIf per_kind = 2 Or Val(per_kind) = 0 Then
                                                    spr = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost86
                                                    spr = (spr * per_amou) / 100
                                                    spr = CDbl(spr.ToString("N3"))
                                                End If
                                            Else
                                                spr = Val(data_row11("trem91"))
                                                spr = CDbl(spr.ToString("N3"))
                                            End If
                                        End If

                                        ' The total commission is the per-unit amount times
                                        ' Column3, so 2.5 at quantity 4 gives 10.
                                        costnew = spr * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                        ' dg_doo is set to 2 ahead of every cell write in this
                                        ' block. Any new write here should follow the same
                                        ' pattern.
                                        dg_doo = 2
                                        ' Column62 and Column68 record the two rule selectors, so
                                        ' a line shows which commission rule produced its Column63
                                        ' value.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2
                                        ' Column69 stores the item's trem91 value even when a
                                        ' percentage rule set the commission.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                        dg_doo = 2
                                        ' Column63 holds the per-unit commission, and Column64
                                        ' below holds it multiplied by the quantity.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = spr
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = costnew
                                        dg_doo = 2
                                        ' Column65 keeps the rate per_amou and Column66 the unit
                                        ' cost cost86, so the commission can be traced back from
                                        ' the line.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost86
                                        dg_doo = 2
                                        ' Column67 is the unit cost times Column3, so 150 at
                                        ' quantity 4 gives 600.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost86 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    Else
                                        ' Without ToolStripComboBox3 text, spr is still 0 from its
                                        ' declaration, so Column63 and Column64 become 0 while the
                                        ' other columns are still written.
                                        costnew = spr * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = spr
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = costnew
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost86
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost86 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    End If


                                End If
                            End If
                        End If

                        ' halh turns "1" after any item with a code, matched or not. An unknown
                        ' first code therefore still makes the next ticked item move down a row.
                        halh = "1"

                    Else


                        ' The row index advances before the code is tested, so a checked row with
                        ' an empty code leaves an empty invoice line behind.
                        mow_data1_row = mow_data1_row + 1
                        ' These combo cells come from the row reached after the advance, so each
                        ' later single item fills its own row.
                        Dim cbonam As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)
                        Dim cbotem1 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column19"), DataGridViewComboBoxCell)
                        Dim cbostor005 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)
                        Dim cbosalm005 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column18"), DataGridViewComboBoxCell)
                        ' A Nothing value in Column54 compares equal to "" and is skipped by the
                        ' test below, just like an empty code.
                        Dim mono As String = DataGridView2.Rows(i).Cells("Column54").Value
                        If (mono <> "") Then
                            strsql11 = "select * from treetable1 where mnumber = @mnumber "
                            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", mono)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1

                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                If data_row11("mchek") = "4" And bas760 = "1" Then
                                    query3 = "select * from drarador009 where taa03 = @taa03"
                                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", mono)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    kk3 = data_set3.Tables(0).Rows.Count - 1

                                    Dim tr = "0"
                                    ' With no drarador009 rows, kk3 is -1 and the loop does not
                                    ' run. mow_data1_row then stays on the row advanced to above,
                                    ' which remains blank.
                                    For ds13 = tr To kk3

                                        data_row3 = data_set3.Tables(0).Rows(ds13)

                                        nme1 = data_row3("taa04")

                                        nme2 = data_row3("taa05")
                                        nme2_qun = data_row3("taa06")
                                        nme2_unite = data_row3("taa07")
                                        d_price5 = data_row3("taa08")
                                        If (ds13 = 0) Then
                                            ' For later items too, component rows start at
                                            ' mow_data1_row, the row reserved for this item, and
                                            ' kk3 rows are added once per item.
                                            mow_data1_row1 = mow_data1_row + ds13

                                            ' The appended rows go to the end of the grid. The
                                            ' component lines use the indices after mow_data1_row,
                                            ' which include rows allocated earlier in the pass.
                                            If kk3 > 0 Then DataGridView1.Rows.Add(kk3)
                                        Else
                                            mow_data1_row1 = mow_data1_row1 + 1


                                        End If


                                        strsql14 = "select * from treetable1 where mname = @mname"
                                        data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                                        data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", nme2)
                                        data_set14 = New DataSet
                                        data_adapter14.Fill(data_set14)
                                        kk14 = data_set14.Tables(0).Rows.Count - 1
                                        If kk14 = 0 Then
                                            data_row14 = data_set14.Tables(0).Rows(kk14)



                                            ' unt_us is reset for each matched component here too.
                                            ' Nothing on the component path reads it.
                                            unt_us = "1"

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column1").Value = data_row14("mnumber")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column2").Value = data_row14("mname")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column15").Value = data_row14("trem1")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column25").Value = data_row14("trem33")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                            ' As on the first item's components, the taa06
                                            ' quantity is used without a floor, so a quantity of 0
                                            ' makes Column10 and Column5 zero.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value = nme2_qun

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

                                            ' Component lines of later items also start with no
                                            ' discount, so coos2 and Label82 have no effect on
                                            ' them.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column8").Value = 0


                                            Dim cbonam1 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row1).Cells("Column4"), DataGridViewComboBoxCell)
                                            Dim cbotem11 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row1).Cells("Column19"), DataGridViewComboBoxCell)

                                            cbonam1.Items.Clear()
                                            cbonam1.Items.Add((data_row14("unite1")))
                                            cbonam1.Items.Add((data_row14("unite2")))
                                            cbonam1.Items.Add((data_row14("unite3")))

                                            cbonam1.Value = nme2_unite

                                            cbotem11.Items.Clear()
                                            cbotem11.Items.Add((data_row14("trem25")))
                                            cbotem11.Items.Add((data_row14("trem28")))
                                            cbotem11.Items.Add((data_row14("trem29")))

                                            cbotem11.Value = data_row14("trem25")
                                            d_price_i1 = d_price5


                                            ' cost takes the component's trem35 here as well. No
                                            ' commission columns are written for components, so
                                            ' its last value stays in the shared field.
                                            cost = Val(data_row14("trem35"))
                                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                            ' These are the same text-compared date bands, trem61
                                            ' to trem70, as for the first item's components.
                                            If datese_vat <= bas719 Then
                                                Pvat = Val(data_row14("trem61"))
                                            ElseIf datese_vat <= bas722 Then
                                                Pvat = Val(data_row14("trem68"))
                                            ElseIf datese_vat <= bas725 Then
                                                Pvat = Val(data_row14("trem69"))
                                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                                ' As above, this test holds for any bas728, so every
                                                ' date after bas725 takes trem70.
                                                Pvat = Val(data_row14("trem70"))
                                            End If

                                            vat_k = Val(data_row14("trem62"))
                                            ' The gross price is again the drarador009 price of
                                            ' the component. A drarador009 price of 0 leads to a
                                            ' Column24 of "0" below.
                                            d_price = d_price5
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")

                                            ' This is the same tax-inclusive split as above: 115
                                            ' at a rate of "15" gives 100 in Column7.
                                            If bas653 = "1" Then
                                                If bas191 = "1" Then
                                                    If Pvat = "0" Then
                                                        v1per1 = 1
                                                    ElseIf Pvat.Length = 1 Then
                                                        v1per1 = ("1.0" & Pvat)
                                                    ElseIf Pvat.Length = 2 Then
                                                        v1per1 = ("1." & Pvat)
                                                    Else
                                                        v1per1 = 1 + Val(Pvat) / 100
                                                    End If

                                                    d_price_i1 = d_price / v1per1
                                                    d_price_i1 = CDbl(Format(d_price_i1, countn))

                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price_i1
                                                    If DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = "0" Then
                                                        DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = d_price
                                                    End If
                                                Else

                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                                End If
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price

                                            End If
                                            ' Column60 receives the current value of the shared
                                            ' d_price_A, as on every other line type in this
                                            ' method.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column60").Value = d_price_A
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = 0
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat

                                            End If

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column55").Value = vat_k
                                            ' Column10 is the gross component price times the
                                            ' unfloored taa06 quantity, so 115 at quantity 2 gives
                                            ' 230.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column11").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column18").Value = ComboBox13.Text
                                            unit_2 = Val(data_row14("trem27"))
                                            ' Column5 is the trem27 factor times the component
                                            ' quantity, replacing the floor of 1 set above.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column20").Value = data_row14("trem26")
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                            If d_price = 0 Then
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = "0"
                                            Else
                                                If unit_2 <> 0 Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If

                                                DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                            End If
                                            ' Column27 takes trem40 last, after the per-unit
                                            ' price.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column27").Value = data_row14("trem40")

                                        End If
                                    Next
                                    ' The next item goes after the last component row.
                                    If kk3 >= 0 Then mow_data1_row = mow_data1_row1
                                Else

                                    ' data_row11 is taken from the same single row tested for
                                    ' mchek just above.
                                    data_row11 = data_set11.Tables(0).Rows(kk11)

                                    ' On later single items, Column25 and Column26 are filled near
                                    ' the end of this path rather than here.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")

                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")

                                    ' As for the first item, quantities of 1 or less become 1.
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

                                    ' The discount order is the same as for the first item: coos2,
                                    ' then a Label82 value above 0 and up to 100, then the item's
                                    ' discount field.
                                    If coos2 = 0 Then

                                        If Val(Label82.Text.Trim) > 0 And Val(Label82.Text.Trim) <= 100 Then

                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(Label82.Text.Trim)
                                        Else
                                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11("discount")
                                        End If
                                    Else

                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2

                                    End If

                                    ' cbonam belongs to the advanced row. Its list is rebuilt from
                                    ' this item's three units, with unite1 selected below.
                                    cbonam.Items.Clear()

                                    cbonam.Items.Add((data_row11("unite1")))
                                    cbonam.Items.Add((data_row11("unite2")))
                                    cbonam.Items.Add((data_row11("unite3")))

                                    ' Setting unite1 keeps the combo value among the items just
                                    ' added, which the grid needs when it draws the cell.
                                    cbonam.Value = data_row11("unite1")

                                    cbotem1.Items.Clear()
                                    cbotem1.Items.Add((data_row11("trem25")))
                                    cbotem1.Items.Add((data_row11("trem28")))
                                    cbotem1.Items.Add((data_row11("trem29")))

                                    cbotem1.Value = data_row11("trem25")

                                    ' Each later single item gets its own Get_price call with the
                                    ' TextBox2 and ComboBox6 texts of the moment. The price, tax
                                    ' and cost values read below belong to this item.
                                    Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)

                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")

                                    ' The same tax-inclusive split is used. Pvat comes from the
                                    ' Get_price call, not from the date bands.
                                    If bas653 = "1" Then
                                        If bas191 = "1" Then
                                            If Pvat = "0" Then
                                                v1per1 = 1
                                            ElseIf Pvat.Length = 1 Then
                                                v1per1 = ("1.0" & Pvat)
                                            ElseIf Pvat.Length = 2 Then
                                                v1per1 = ("1." & Pvat)
                                            Else
                                                v1per1 = 1 + Val(Pvat) / 100
                                            End If

                                            d_price_i1 = d_price / v1per1
                                            d_price_i1 = CDbl(Format(d_price_i1, countn))

                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1
                                            If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                            End If
                                        Else
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price

                                    End If

                                    ' Column9 again sums Column7 and Column8. Unlike the first
                                    ' item, Column29 is written only once, by the sale-type test
                                    ' that follows.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value)) + Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A
                                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat

                                    End If

                                    DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                                    ' Column10 is d_price times the floored quantity, so 115 at a
                                    ' picked quantity of 3 gives 345.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value

                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                    unit_2 = Val(data_row11("trem27"))
                                    ' Column5 is trem27 times the quantity. A trem27 of 0 gives 0
                                    ' here, while Column24 below falls back to the whole price.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                                    ' Column25 and Column26 are written here, so later single
                                    ' lines carry the same trem33 and location fields as the
                                    ' first.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)


                                    If d_price = 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                                    Else

                                        If unit_2 <> 0 Then

                                            pr_un1 = d_price / unit_2
                                        Else

                                            pr_un1 = d_price
                                        End If

                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                                    End If
                                    ' As for the first checked item, Column28 takes "1" when bas28
                                    ' is "0" and trem27 otherwise.
                                    If bas28 = "0" Then
                                        ' No unt_us test is made here. With bas28 "0", Column28
                                        ' takes "1" directly, unlike the first item's path, which
                                        ' checks unt_us.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                                    End If


                                    ' cost86 again holds the cost left after Get_price, as a
                                    ' Decimal.
                                    Dim cost86 As Decimal

                                    ' costnew and spr sit inside the loop without an initializer.
                                    ' In Visual Basic they keep the value from the previous later
                                    ' item, so a per_kind that matches no rule repeats the
                                    ' previous line's spr.
                                    Dim costnew As Decimal
                                    Dim spr As Decimal

                                    ' The assignment converts cost to Decimal. Multiplying by 1
                                    ' leaves the amount unchanged.
                                    cost86 = cost * 1
                                    ' The commission rules are the same as for the first item,
                                    ' chosen by per_kind1 and per_kind.
                                    If ToolStripComboBox3.Text.Trim <> "" Then
                                        If per_kind1 = 0 Or per_kind1 = 1 Then
                                            If per_kind = 1 Or per_kind = 3 Then
                                                spr = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                spr = (spr * per_amou) / 100
                                                spr = CDbl(spr.ToString("N3"))
                                            ElseIf per_kind = 2 Or Val(per_kind) = 0 Then
                                                spr = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost86
                                                spr = (spr * per_amou) / 100
                                                spr = CDbl(spr.ToString("N3"))
                                            End If
                                        ElseIf per_kind1 = 2 Then
                                            ' A fixed per-unit amount comes from trem91, rounded
                                            ' through N3 and parsed back in the current culture.
                                            spr = Val(data_row11("trem91"))
                                            spr = CDbl(spr.ToString("N3"))


                                        ElseIf per_kind1 = 3 Then
                                            If Val(data_row11("trem91")) = 0 Then
                                                If per_kind = 1 Or per_kind = 3 Then
                                                    spr = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))
                                                    spr = (spr * per_amou) / 100
                                                    spr = CDbl(spr.ToString("N3"))
                                                    costnew = spr * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                                ElseIf per_kind = 2 Or Val(per_kind) = 0 Then
                                                    spr = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost86
                                                    spr = (spr * per_amou) / 100
                                                    spr = CDbl(spr.ToString("N3"))
                                                End If

                                            Else
                                                spr = Val(data_row11("trem91"))
                                                spr = CDbl(spr.ToString("N3"))
                                            End If
                                        End If

                                        ' The total commission is the per-unit spr times the
                                        ' quantity, so 2.5 at quantity 4 gives 10.
                                        costnew = spr * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                        dg_doo = 2
                                        ' The selectors, trem91, commission, rate and cost are
                                        ' written in the same order and to the same columns as for
                                        ' the first item.
                                        DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = spr
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = costnew
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost86
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost86 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    Else
                                        ' Here spr is not assigned. It may still hold the previous
                                        ' later item's value, which then goes into Column63 and,
                                        ' multiplied by the quantity, into Column64.
                                        costnew = spr * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = spr
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = costnew
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost86
                                        dg_doo = 2
                                        DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost86 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    End If


                                End If
                            End If
                        End If

878:
                    End If

                End If

            Next

            ' When nothing was checked, the rows added at the start stay in DataGridView1. OK is
            ' the only button, so the method always returns here.
            If y = 0 Then

                If MessageBox.Show("لم تقم بتحديد أي شيء هل تريد العودة للاختيار؟", "تنبيه", MessageBoxButtons.OK) = vbOK Then
                    Exit Sub

                End If
            End If

            ' With CheckBox1 ticked, the picker closes and DataGridView2 is cleared. Focus goes to
            ' Column12, else Column13, else Column3 of the current row.
            If CheckBox1.Checked = True Then

                Panel3.Visible = False

                ' CheckBox2 is unticked and TextBox10 emptied, so the next opening of the picker
                ' starts without the previous filter state.
                CheckBox2.Checked = False
                TextBox10.Text = ""
                ' Clearing DataGridView2 removes the rows that were picked. dr12 is not changed in
                ' this method.
                DataGridView2.Rows.Clear()

                ' DataGridView1 is enabled before Select and Focus, because a disabled control
                ' cannot take the focus.
                DataGridView1.Enabled = True
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column12.Visible = True Then

                    ' mow_data1_row points at the last line written, which is the last component
                    ' row after an expansion.
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")

                ElseIf Column12.Visible = False And Column13.Visible = True Then

                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")
                ElseIf Column12.Visible = False And Column13.Visible = False Then

                    Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")

                End If


                ' Refdata runs before the focus is set again for the cases where Column12 and
                ' Column13 are both hidden.
                Refdata()
15:
                ' Only these three visibility combinations reselect Column3. With Column1 and
                ' Column2 both hidden, the current cell set before Refdata is kept.
                If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then

                    Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    ' Column3 is marked as selected as well as being made the current cell.
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then

                    Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then

                    Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                End If

            Else

                ' Otherwise the picker stays open and the next pick starts one row lower.
                mow_data1_row = mow_data1_row + 1

            End If

        Catch ex As Exception
            ' Any failure, such as a null in a field read into a Decimal or String, ends the pass
            ' at the current item. Lines filled before it remain.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2190")
        Finally
            ' This also runs on the early Exit Sub, so the wait cursor is always cleared.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
