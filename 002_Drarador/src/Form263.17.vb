' Saves a sales invoice from the form's grid and fields through the Insert_record family of calls,
' all inside Sa. A first pass over DataGridView1 resolves each row's item in treetable1 and
' converts its quantity and price into the item's first unit. By the item's mchek value it then
' writes a bill2 line, item or component records and per-row movements, while it adds up profit
' and cost in gold_sales and gold_mmed1. After the loop those totals go back onto the bill2 lines,
' and the payment, discount, freight, balance and transfer postings are written to their record
' tables and to daily, each tagged with new_number and orderz. Many inputs are form-level values
' such as new_number, datese, the KIND_ names and the card and account names, which Sa reads as
' they stand. orderz is read from history at the start, and the history row itself is written
' while grid row 0 is handled.
Imports System.Data.SqlClient

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the invoice in two stages. The loop handles each filled grid row: it writes a bill2
    ''' line, the item or component records and the stock-side movements. After the loop come the
    ''' invoice totals, the payment postings chosen by KIND_R, the Label2 and TextBox8 postings, the
    ''' check against Label22 and the user log. Everything runs inside one Try, and the Catch only
    ''' shows the message, so rows written before a failure stay written.
    ''' </summary>
    Sub Sa()
        Try
            Dim s As String
            Dim k, rakm As Integer
            Dim mbrk, mkindretr14, mkindser, lab1 As String
            Dim mchek, bas43 As Integer
            ' These amounts are Decimal. String literals such as "0" and the ToString(counts4)
            ' results assigned to them are converted back by Visual Basic's implicit conversion,
            ' which parses with the current culture. The locals start at zero on each call but are
            ' not reset between grid rows, so a row that skips an assignment reuses the previous
            ' row's value.
            Dim mmed1, rest4, proof, msal, per_dou1, price3, msub1, msub2, gold_sales, mtwzee, y22, gold_mmed23, m_mmed As Decimal
            ' The unit names, mcom and trem9 values read from treetable1 also live outside the
            ' loop. They are Nothing until the first successful lookup fills them, and after that
            ' they keep the last matched row's values.
            Dim unite1, unite2, unite3, aenore, mnote14, mname4, bckk1, bckk2 As String
            Dim net_a, net_m, net_v, net_t, per_e As Decimal
            Dim proof1, proof2, proof_2, proof_21 As Decimal
            Dim munit1, munit2, mol4, price6, price2, price4 As Decimal
            Dim ddd1, ddd2, ddd3, munit4 As String
            Dim price0, price5, basupadsup As Decimal
            Dim data_set11 As New DataSet
            ' It is set to 0 here and again just before the loop, so only the loop's additions
            ' reach the comparison with net_t.
            Dim paypay4 As Decimal = 0
            ' m_count1 is the table that receives the per-row movements of mchek 1, 4 and 6 rows.
            m_count1 = Modify_table(ComboBox7.Text)
            ' Each call works on the previous result, so the table name used is the output of the
            ' third pass over ComboBox7. It is ready before the loop because rows post to it while
            ' they are being handled.
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)
            ' This runs before any grid cell is read below, so whatever it does to DataGridView1
            ' is already in place when the rows are saved.
            Lap_datagridveiw1()
            ' TextBox6 is filled with "0" because its text goes on every bill2 line.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If
            ' desc and tran fall back to "0", but net_m and net_v below still read Label2 and
            ' TextBox8 directly.
            If Label2.Text = "" Then
                desc = "0"
            Else
                ' desc keeps Label2's text untrimmed, while tran below trims TextBox8. After the
                ' loop both are multiplied by TextBox1 to give net_m and net_v.
                desc = Label2.Text
            End If
            If TextBox8.Text = "" Then
                tran = "0"
            Else
                tran = TextBox8.Text.Trim
            End If

            ' gold_sales and gold_mmed1 are reset here because the loop adds to them row by row.
            gold_sales = "0"
            gold_mmed1 = 0
            ' defaa and defaa1 go on every bill2 line. They are "0" for credit, for card with
            ' saveeee "1" and for cash with depk "0". With saveeee 2 or depk "1", defaa takes the
            ' amount from Label91 or TextBox16 and defaa1 becomes "1". Any other combination keeps
            ' the values from before.
            If (ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card") Then

                ' The saveeee values tested here also choose between the two i18 payment branches
                ' after the loop. With 2, defaa carries Label91, and the remainder row at the end
                ' of that branch passes Val(Label91) as well.
                If saveeee = "1" Then
                    defaa = "0"
                    defaa1 = "0"
                ElseIf saveeee = 2 Then
                    defaa = Label91.Text
                    ' defaa is formatted with countn, the same format later applied to proof1 and
                    ' per_ss, and is then placed on every bill2 line.
                    defaa = defaa.ToString(countn)
                    defaa1 = "1"
                End If
            ElseIf (ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit") Then
                defaa = "0"
                defaa1 = "0"
            ElseIf (ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash") Then
                If depk = "0" Then
                    defaa = "0"
                    defaa1 = "0"
                ElseIf depk = "1" Then
                    ' For cash with depk "1", TextBox16 is the amount that the i2 depk "1" branch
                    ' after the loop also multiplies by TextBox1 to form its own net_a.
                    defaa = TextBox16.Text.Trim
                    defaa = defaa.ToString(countn)
                    defaa1 = "1"
                End If
            End If

            ToolStripTextBox1.Text = new_number
            ' new_number is the invoice number on every bill2 line, item record, movement and
            ' daily row written below. The bill2 lines pass it through Modify_num, while the
            ' records and movements take it as it stands and the daily rows also prefix it with
            ' KIND_A.
            invoice_id = new_number
            ' The order number is the highest bar in history plus one, or 1 when history is empty;
            ' a top bar of 41 gives 42. The history row that carries this number is written later,
            ' inside the loop at row 0. Every line and movement of this invoice carries orderz.
            s = "select top 1 * from history order by bar DESC"
            Dim adapter1 As New SqlDataAdapter(s, CSUD)
            data_set11 = New DataSet
            adapter1.Fill(data_set11)
            ' TOP 1 with bar DESC returns at most one row, so k is 0 or -1 and Rows(k) is the row
            ' with the highest bar.
            k = data_set11.Tables(0).Rows.Count - 1
            If k >= 0 Then
                orderz = data_set11.Tables(0).Rows(k)("bar")
                orderz = orderz + 1
            Else
                orderz = "1"
            End If
            ' These copies are what the history row receives at grid row 0: KIND_A, KIND_E,
            ' KIND_R, the invoice number, ToolStripLabel3, datese and new_date. namze and kind_m
            ' are not locals of Sa, so their new values remain after it returns.
            mbrk = KIND_A
            namze = KIND_E
            kind_m = KIND_R
            ' rakm is an Integer, so new_number is converted here. A value that is not numeric
            ' throws before the loop writes any row, and the Catch then shows the message.
            rakm = new_number
            mkindretr14 = ToolStripLabel3.Text.Trim
            mkindser = datese
            lab1 = new_date
            scub = TextBox7.Text.Trim
            ' dis starts at "0", and each row that is not skipped overwrites it with its own line
            ' discount before its bill2 line is written.
            dis = "0"
            Get_number("bill2")
            paypay4 = 0
            ' m_count4, taken from bas249 through the same three passes, is the table for the
            ' Delivery_inv "أمر تسليم" movement at the end of each row.
            m_count4 = Modify_table(bas249)
            m_count4 = Modify_table(m_count4)
            m_count4 = Modify_table(m_count4)

            ' cr11 is the last row index and is included. Some rows get pio = "1" and write
            ' nothing in the block below: those whose Column2 is empty or null, and those whose
            ' cells can't be read. The libraa19 log and Up_date_mat after that block still run for
            ' them.
            For i = 0 To cr11
                ' raes marks row 0 with "1" on its bill2 line.
                If i = 0 Then
                    raes = "1"
                Else
                    raes = "0"
                End If
                Try
                    ' Column1 is read as an object and may be Nothing. It is the code matched
                    ' against mnumber, trem10 and trem11, and it is also passed to get_mmed,
                    ' Get_t, Up_date_mat and the component lookups.
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                    ' ToString on a null Column2 throws, and the Catch turns that into a skipped
                    ' row. A blank new-row line in the grid is therefore skipped the same way as
                    ' an empty name.
                    n_1 = DataGridView1.Rows(i).Cells("Column2").Value.ToString()
                    If n_1 = "" Then
                        pio = "1"
                    Else
                        pio = "0"
                    End If
                Catch ex As Exception
                    pio = "1"
                End Try


                If pio <> "1" Then
                    ' ppr is read right after Sppr is called with the current row and the last
                    ' index. A value outside the bar's Minimum to Maximum range makes the
                    ' assignment throw, which ends the save in the Catch.
                    Sppr(i, cr11)
                    ProgressBar1.Value = ppr
                    ' DoEvents lets the form repaint and handle other input while the save runs,
                    ' so the form can change between rows.
                    Application.DoEvents()
                    '########################################################
                    query3 = "select * from treetable1 where mnumber = @n0 or trem10 = @n0 or trem11 = @n0"
                    ' The code can match no row or several across the three columns. In both cases
                    ' kk3 is not 0 and the item fields below are not read, so mchek, the units,
                    ' sub1, sub2, trem9 and mcom keep the previous row's values, or their initial
                    ' zero or Nothing on the first row. mchek then decides this row the way it
                    ' decided the last one.
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    ' If(n_0, "") keeps the parameter value from being Nothing when Column1 is
                    ' empty. AddWithValue with Nothing sends no value, and the query then fails
                    ' for a missing parameter.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@n0", If(n_0, ""))
                    data_set3 = New DataSet()
                    ' Each Fill opens the connection if it is closed and closes it again
                    ' afterwards. This item lookup runs once for every row that is not skipped,
                    ' and the component lookups add one more per component.
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' kk3 is the last row index, so "0" means exactly one match. The item fields
                    ' are read only in that case.
                    If kk3 = "0" Then

                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        mchek = data_row3("mchek")
                        mnote14 = data_row3("mcom")
                        ' aenore is TextBox3 followed by the item's mcom. It is the description on
                        ' the item record, the component records and the row's movements, while
                        ' mnote14 carries mcom alone to the bill2 line.
                        aenore = TextBox3.Text.Trim & " " & data_row3("mcom")
                        msub1 = data_row3("sub1")
                        msub2 = data_row3("sub2")
                        unite1 = data_row3("unite1")
                        unite2 = data_row3("unite2")
                        unite3 = data_row3("unite3")
                        ' bckk1 goes onto the bill2 line as read, because the three Modify_table
                        ' passes turn it into a table name only later in the same row. bckk2 stays
                        ' untouched for the daily row.
                        bckk1 = data_row3("trem9")
                        bckk2 = data_row3("trem9")
                    End If
                    '###############################################################

                    mmed1 = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)


                    ' The unit sold in Column4 sets the factor that turns it into unite1 terms: 1
                    ' for unite1, sub1 for unite2 and sub2 for unite3. proof is the quantity in
                    ' unite1 terms, per_dou1 the price per unite1, and gold_mmed23 the cost of one
                    ' sold unit. Example with sub1 = 12, Column3 = 2, Column14 = 1, Column7 = 60,
                    ' Column9 = 55 and mmed1 = 4: proof = 36, per_dou1 = 5, gold_mmed23 = 48, prof
                    ' = (55 - 48) × 2 = 14, msal = 7 and per1 = 700 / 60 = 11.67.
                    If DataGridView1.Rows(i).Cells("Column4").Value = unite1 Then
                        ' Column14 adds to the stock quantity in proof but not to prof, which
                        ' multiplies by Column3 alone.
                        proof = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                        per_dou1 = DataGridView1.Rows(i).Cells("Column7").Value / 1

                        ' y22 is Column9, which is Column7 less mtwzee, the per-unit discount
                        ' computed below. Profit is measured against this price, not against
                        ' Column7.
                        y22 = DataGridView1.Rows(i).Cells("Column9").Value
                        gold_mmed23 = mmed1 * 1

                        ' gold_mmed1 adds the cost of one sold unit per row, not cost times
                        ' quantity. With two rows costing 48 and 4 per unit it ends at 52 whatever
                        ' the quantities. gold_sales, in contrast, adds prof, which is already
                        ' multiplied by the quantity.
                        gold_mmed1 = gold_mmed1 + gold_mmed23
                        prof = (y22 - gold_mmed23) * DataGridView1.Rows(i).Cells("Column3").Value

                        gold_sales = gold_sales + prof
                        msal = y22 - gold_mmed23
                        ' A zero cost reports a margin of 100. A zero difference or a zero Column7
                        ' reports 0 instead of dividing. The margin is taken on Column7, although
                        ' msal is computed from Column9.
                        If mmed1 = 0 Then
                            per1 = 100
                        Else
                            If msal = 0 Then
                                per1 = "0"
                            ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (msal * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite2 Then
                        proof = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * msub1
                        per_dou1 = DataGridView1.Rows(i).Cells("Column7").Value / msub1

                        y22 = DataGridView1.Rows(i).Cells("Column9").Value
                        gold_mmed23 = mmed1 * msub1

                        gold_mmed1 = gold_mmed1 + gold_mmed23

                        prof = (y22 - gold_mmed23) * DataGridView1.Rows(i).Cells("Column3").Value

                        gold_sales = gold_sales + prof


                        msal = y22 - gold_mmed23
                        If mmed1 = 0 Then
                            per1 = 100
                        Else
                            If msal = 0 Then
                                per1 = "0"
                            ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (msal * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite3 Then
                        ' unite3 scales by sub2 from unite1 directly, so sub2 counts unite1 units
                        ' per unite3 unit, not unite2 units. With sub2 = 144, one unit sold and
                        ' Column14 = 0, proof is 144.
                        proof = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * msub2
                        per_dou1 = DataGridView1.Rows(i).Cells("Column7").Value / msub2
                        y22 = DataGridView1.Rows(i).Cells("Column9").Value
                        gold_mmed23 = mmed1 * msub2

                        gold_mmed1 = gold_mmed1 + gold_mmed23

                        prof = (y22 - gold_mmed23) * DataGridView1.Rows(i).Cells("Column3").Value

                        gold_sales = gold_sales + prof
                        msal = y22 - gold_mmed23
                        If mmed1 = 0 Then
                            per1 = 100
                        Else
                            If msal = 0 Then
                                per1 = "0"
                            ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (msal * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    End If
                    ' Each value is formatted with counts4 and converted back to Decimal, which
                    ' rounds it to that format's precision before it is stored. per1 is rounded to
                    ' two decimals with N2.
                    per_dou1 = per_dou1.ToString(counts4)
                    prof = prof.ToString(counts4)
                    gold_sales = gold_sales.ToString(counts4)
                    per1 = per1.ToString("N2")

                    ' total4 is not assigned in this method, so rest4 rests on the value it holds
                    ' when Sa starts.
                    rest4 = total4 - proof
                    rest4 = rest4.ToString(counts4)

                    '#-------------------------------------------------------
                    If RadioButton1.Checked = True Then
                        ' With none of the three radio buttons checked, bas43 keeps the previous
                        ' row's value, 0 on the first row. That value goes onto the bill2 line and
                        ' the item record.
                        bas43 = "0"
                    ElseIf RadioButton3.Checked = True Then
                        bas43 = "1"
                    ElseIf RadioButton4.Checked = True Then
                        bas43 = 2
                    End If
                    '#######################################################################################################

                    dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                    dis = dis.ToString(counts4)
                    mtwzee = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                    mtwzee = mtwzee.ToString(counts4)
                    ' mchek selects how a row is saved. Values 1 and 6 write the bill2 line and,
                    ' when Delivery_inv is "مباشر", the item record; 6 then also copies its
                    ' drarador43 parts into drarador31. Value 4 writes the bill2 line and, for "مباشر",
                    ' the item record plus one record per drarador009 component. Value 5 writes both
                    ' records whatever Delivery_inv holds. Any other value writes no bill2 line.
                    If (mchek = "1" Or mchek = 6) Then

                        ' The three bill2 calls take the same long positional list in the same
                        ' order. They differ only in the slot after per_bank3: stock rows pass
                        ' Column28 there, and the mchek 4 and 5 rows pass an empty string. An
                        ' argument added or moved in one call has to be placed the same way in the
                        ' other two. The gold_sales and gold_mmed1 passed here are running sums at
                        ' this row; Update_record10 after the loop passes the final sums for gprof
                        ' and bill125 under the same key.
                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, mnote14, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, mtwzee, mchek, bckk1, proof, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, rest4, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, bas43, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_sales, per_dou1, gold_mmed23, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, DataGridView1.Rows(i).Cells("Column28").Value, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")


                        ' Delivery_inv must equal the exact text "مباشر" for the item record to be
                        ' written. Any other value, including "أمر تسليم", leaves mchek 1 and 6
                        ' rows with only their bill2 line here, and the "أمر تسليم" movement is
                        ' added later in the row.
                        If Delivery_inv = "مباشر" Then
                            ' Get_t mode 1 takes the item code for the sold item's record. The
                            ' component branch uses mode 2 with the component's name.
                            name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                            ' The item record takes per1 and mmed1 in the positions where the
                            ' bill2 line took "0" and gold_mmed23.
                            Insert_record(name2, new_number, TextBox2.Text.Trim, aenore, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, mtwzee, "0", "0", proof, "0", DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, rest4, datese, KIND_BA, KIND_A, TextBox17.Text,
                                   mmed4, TextBox3.Text, TextBox7.Text, "", bas43, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, per_dou1, mmed1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")

                            '#################################################################################################
                            If mchek = 6 Then
                                ' drarador43 rows are keyed by taa03, the sold item's code. Each
                                ' matching row becomes one drarador31 row that carries orderz, the
                                ' invoice number, Column11, Column18 and its own taa01 to taa07
                                ' values, with Delivery_inv passed twice.
                                strsql16 = "select * from drarador43 where taa03 = @taa03"
                                data_adapter16 = New SqlDataAdapter(strsql16, CSUD)
                                ' "" & value turns a Nothing code into an empty string before
                                ' binding. With no matching drarador43 row, kk16 is -1 and the loop
                                ' below does not run.
                                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa03", "" & DataGridView1.Rows(i).Cells("Column1").Value)
                                data_set16 = New DataSet()
                                data_adapter16.Fill(data_set16)
                                kk16 = data_set16.Tables(0).Rows.Count - 1
                                For f As Integer = 0 To kk16
                                    data_row16 = data_set16.Tables(0).Rows(f)
                                    Insert_record003("drarador31", orderz, datese, KIND_A, KIND_E, new_number, DataGridView1.Rows(i).Cells("Column11").Value, TextBox2.Text.Trim, Delivery_inv, KIND_BA, KIND_BE, data_row16("taa01"), data_row16("taa02"), data_row16("taa03"), data_row16("taa04"), data_row16("taa05"), data_row16("taa06"), data_row16("taa07"), DataGridView1.Rows(i).Cells("Column18").Value, Delivery_inv, ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                                Next
                            End If

                        End If
                        '############################### خدمة
                    ElseIf mchek = 4 Then

                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, mnote14, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, mtwzee, mchek, bckk1, proof, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, rest4, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, bas43, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_sales, per_dou1, gold_mmed23, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")

                        If Delivery_inv = "مباشر" Then
                            name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                            ' For service rows the slot after proof also takes proof, rest4 is
                            ' replaced by "0", and ComboBox2 stands where stock rows pass
                            ' Column11.
                            Insert_record(name2, new_number, TextBox2.Text.Trim, aenore, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, mtwzee, "0", "0", proof, proof, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, "0", datese, KIND_BA, KIND_A, TextBox17.Text,
                                   mmed4, TextBox3.Text, TextBox7.Text, "", bas43, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, per_dou1, mmed1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")

                            '##########################################################################################
                            query3 = "select * from drarador009 where taa03 = @taa03"
                            ' drarador009 lists the components of a service item by taa03. For
                            ' each component, taa05 holds the name, taa06 the quantity per sold
                            ' unit, taa07 the unit name and taa04 the code for get_mmed. taa02 is
                            ' placed in the record where the item record puts Column1.
                            data_adapter3 = New SqlDataAdapter(query3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", "" & DataGridView1.Rows(i).Cells("Column1").Value)
                            data_set3 = New DataSet()
                            data_adapter3.Fill(data_set3)
                            ' kk3 is reused from the item lookup, whose fields have already been
                            ' read. With no components it is -1 and the loop below does not run,
                            ' so the service item gets only its own record.
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            For ii As Integer = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(ii)
                                mname4 = data_row3("taa05")
                                ' mol4 is Decimal, so a null taa06 cannot be converted. It throws
                                ' and ends the save in the Catch, after the service row's bill2
                                ' line and item record have been written.
                                mol4 = data_row3("taa06")
                                munit4 = data_row3("taa07")

                                strsql14 = "select * from treetable1 where mname = @mname"
                                data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                                ' The lookup runs with taa05 exactly as read. mname4 is replaced
                                ' by Get_t's result only after the costing below.
                                data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", If(mname4, ""))
                                data_set14 = New DataSet()
                                data_adapter14.Fill(data_set14)
                                kk14 = data_set14.Tables(0).Rows.Count - 1
                                ' As with the item lookup, the component's units are read only
                                ' when exactly one treetable1 row has that name.
                                If kk14 = "0" Then
                                    ' When the name matches no row or several, munit1, munit2 and
                                    ' ddd1 to ddd3 are not read. They keep the values of the
                                    ' previous component, or of an earlier row's component.
                                    data_row14 = data_set14.Tables(0).Rows(kk14)
                                    munit1 = data_row14("sub1")
                                    munit2 = data_row14("sub2")
                                    ddd1 = data_row14("unite1")
                                    ddd2 = data_row14("unite2")
                                    ddd3 = data_row14("unite3")
                                End If
                                ' price2 is the component quantity for the whole line; 0.5 per
                                ' sold unit with Column3 = 2 gives 1.
                                price2 = mol4 * DataGridView1.Rows(i).Cells("Column3").Value

                                ' price3 is the component's cost from get_mmed with its taa04
                                ' code, in the same mode 2 used for the item's mmed1.
                                price3 = get_mmed(data_row3("taa04"), datese, 2)


                                ' price0 converts the component quantity into the component's
                                ' unite1 terms using its own sub1 or sub2, and price4 is the cost
                                ' at that unit. Example with mol4 = 0.5 in the second unit, sub1 =
                                ' 10, price3 = 1.2, proof = 36, Column3 = 2 and Column14 = 1:
                                ' price0 = 5, price4 = 12, price5 = 180, basupadsup = 10 and
                                ' price6 = 5. Below, price1 = 1.2 × 10 = 12.
                                If munit4 = ddd1 Then
                                    price0 = mol4 * 1
                                    price4 = price3 * 1
                                    ' m_mmed is assigned only here. It starts at 0 on each call,
                                    ' then holds the last costed component's price4, and proof_2
                                    ' is computed from it for every later row.
                                    m_mmed = price4

                                    ' price5 scales price0 by proof, the sold item's quantity in
                                    ' its own unite1 terms. basupadsup and price6 scale it by
                                    ' Column3 and Column14 as entered.
                                    price5 = proof * price0
                                    basupadsup = DataGridView1.Rows(i).Cells("Column3").Value * price0
                                    price6 = DataGridView1.Rows(i).Cells("Column14").Value * price0
                                ElseIf munit4 = ddd2 Then
                                    price0 = mol4 * munit1
                                    price4 = price3 * munit1
                                    m_mmed = price4

                                    price5 = proof * price0
                                    basupadsup = DataGridView1.Rows(i).Cells("Column3").Value * price0
                                    price6 = DataGridView1.Rows(i).Cells("Column14").Value * price0
                                ElseIf munit4 = ddd3 Then
                                    price0 = mol4 * munit2
                                    price4 = price3 * munit2
                                    m_mmed = price4

                                    price5 = proof * price0
                                    basupadsup = DataGridView1.Rows(i).Cells("Column3").Value * price0
                                    price6 = DataGridView1.Rows(i).Cells("Column14").Value * price0
                                End If
                                ' If taa07 matches none of the component's three unit names,
                                ' price0, price4, price5, basupadsup and price6 keep the previous
                                ' component's or row's values, and m_mmed is left unchanged.
                                Dim price1 As Decimal
                                mname4 = Get_t(mname4, 2)
                                price1 = price3 * basupadsup
                                ' This call is laid out like the sold item's record, with
                                ' different values in some slots. price6 stands where Column14
                                ' went and price3 stands where Column9, mmed4, per_dou1 and mmed1
                                ' went. price5 replaces proof, price4 replaces Column7, price1
                                ' replaces Column10, and price2 and munit4 replace Column3 and
                                ' Column4. taa02 takes Column1's slot, and Column9 and Column17
                                ' move into the next two column slots.
                                Insert_record(mname4, new_number, TextBox2.Text.Trim, aenore, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, 0, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, price6, price3, 0, 0, "", 0, 0, 0, 0, 0, 0, 0, price5, 0, price4, ComboBox2.Text, dis, rest4, datese, KIND_BA, KIND_A, TextBox17.Text,
                                   price3, TextBox3.Text, TextBox7.Text, "", 0, price1, 0, ToolStripComboBox4.Text, ComboBox2.Text, price2, munit4, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, price3, price3, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column9").Value, orderz, Label22.Text, 0, 0, 0, 0, 0, ComboBox19.Text, data_row3("taa02"), 0, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column17").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, 0)

                            Next
                            '##########################################################################################
                        End If
                    ElseIf mchek = 5 Then
                        '############################### تبقيع
                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, mnote14, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, mtwzee, mchek, bckk1, proof, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, rest4, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, bas43, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_sales, per_dou1, gold_mmed23, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")
                        ' Unlike the other kinds, a mchek 5 row writes its item record without
                        ' checking Delivery_inv.
                        name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                        ' Like the service record, this record repeats proof in the slot after
                        ' proof. It keeps rest4 and Column11 where the service record has "0" and
                        ' ComboBox2.
                        Insert_record(name2, new_number, TextBox2.Text.Trim, aenore, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, mtwzee, "0", "0", proof, proof, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, rest4, datese, KIND_BA, KIND_A, TextBox17.Text,
                        mmed4, TextBox3.Text, TextBox7.Text, "", bas43, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, per_dou1, mmed1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                    End If
                    ' The history row and the drawer call run while handling row 0 only, so they
                    ' happen once per invoice and hang on the first grid row being filled. If row
                    ' 0 is skipped, neither is written.
                    If i = 0 Then

                        ' history gets one row per invoice, with orderz as its bar, and the next
                        ' save reads that bar and adds 1. The row is written only after row 0's
                        ' own bill2 line and records, and its last two values are empty.
                        Insert_record69("history", orderz, mbrk, rakm, mkindretr14, mkindser, lab1, namze, kind_m, "", "")



                        If (ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash") Then
                            ' drawer is called once per invoice, for cash only, after row 0's
                            ' records and the history row have been written.
                            drawer()

                        End If

                        '---------------------------------------------------------
                    End If
                    '##############################################################################################
                    If bas42 = ComboBox3.Text Then
                        ' When ComboBox3 equals bas42, the amounts are taken as they are and the
                        ' second amounts are 0. Otherwise proof1 is multiplied by TextBox1, and
                        ' proof2 keeps the unconverted amount. For example, Column3 = 2, Column7 =
                        ' 60 and TextBox1 = 3.75 give proof1 = 450 and proof2 = 120.
                        proof1 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        proof2 = "0"
                        ' proof_2 costs Column14 at m_mmed, the last component cost set in this
                        ' call. It is 0 until a service row with a costed component has been
                        ' handled.
                        proof_2 = DataGridView1.Rows(i).Cells("Column14").Value * m_mmed
                        proof_21 = "0"
                    Else
                        ' TextBox1 is multiplied here as text. Text that is not a number throws
                        ' and ends the save in the Catch, after the rows already written for this
                        ' invoice. Val, used in other places, returns 0 instead.
                        proof1 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                        proof2 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        proof_2 = DataGridView1.Rows(i).Cells("Column14").Value * m_mmed * TextBox1.Text.Trim
                        ' proof_21 holds proof_2 unconverted, just as proof2 does for proof1, and
                        ' travels with proof_2 on the second movement.
                        proof_21 = DataGridView1.Rows(i).Cells("Column14").Value * m_mmed
                    End If
                    '###############################################################################################
                    proof1 = proof1.ToString(countn)
                    proof2 = proof2.ToString(countn)
                    proof_2 = proof_2.ToString(countn)
                    proof_21 = proof_21.ToString(countn)
                    '--------------------------- حركة الصنف

                    If mchek = "1" Or mchek = 4 Or mchek = 6 Then
                        ' Here proof1 is passed as the third argument, with "0" as the second, and
                        ' C_mklfa is used. The "أمر تسليم" movement later in the row puts its
                        ' amount in the second argument and uses d_mklfa. name25 is the party and
                        ' aenore the description on every movement of the row.
                        Insert_record1(m_count1, "0", proof1, name25, aenore, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", proof2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                        ' The second movement is written only for a positive proof_2, which needs
                        ' a nonzero Column14 and a nonzero m_mmed.
                        If proof_2 > 0 Then
                            ' m_count11 is derived from bas41 only after the loop. Here it holds
                            ' whatever value it had when Sa started.
                            Insert_record1(m_count11, "0", proof_2, name25, aenore, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", proof_21, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                        End If
                    ElseIf mchek = 5 Then
                        ' A mchek 5 row posts to the table named by its trem9 field after three
                        ' Modify_table passes, while its daily row names the trem9 value as read.
                        ' paypay4 sums proof1 of these rows for the comparison with Label22 after
                        ' the loop.
                        bckk1 = Modify_table(bckk1)
                        bckk1 = Modify_table(bckk1)
                        bckk1 = Modify_table(bckk1)
                        Insert_record1(bckk1, "0", proof1, name25, aenore, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", proof2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                        Insert_record9("daily", "0", proof1, bckk2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                        paypay4 = paypay4 + proof1
                    End If
                    '-----------------------------------------------------------------------------------
                    If Delivery_inv = "أمر تسليم" Then
                        ' mmed4 is not assigned in Sa, so this movement values Column3 at the
                        ' mmed4 held when Sa starts. Column14 is not included, and the bas42 rule
                        ' for TextBox1 is the same as above.
                        If (mchek = "1" Or mchek = 4 Or mchek = 6) Then
                            If bas42 = ComboBox3.Text Then
                                ' proof1 and proof2 are reassigned here only after they have
                                ' served the row's first movements and been added to paypay4, so
                                ' the two uses do not mix.
                                proof1 = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                                proof2 = "0"
                            Else
                                proof1 = DataGridView1.Rows(i).Cells("Column3").Value * mmed4 * TextBox1.Text.Trim
                                proof2 = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                            End If
                            ' This movement posts proof1 into m_count4 on the side opposite the
                            ' row's first movement, with d_mklfa, for mchek 1, 4 and 6 rows only.
                            Insert_record1(m_count4, proof1, "0", name25, aenore, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", proof2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        End If
                    End If

                End If


55:
                ' This block sits outside the pio check. Skipped rows are therefore also logged to
                ' libraa19 when bas166 is "1" and passed to Up_date_mat with whatever Column1
                ' holds.
                If bas166 = "1" Then
                    ' libraa19 gets one row per grid row, carrying the invoice number, Column1,
                    ' Column56, ToolStripComboBox2, datese, user_name, "sales" and "-1".
                    Insert_record3("libraa19", new_number, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column56").Value, ToolStripComboBox2.Text, datese, user_name, "sales", "-1", "", "")
                End If
                ' Up_date_mat is called with mode 1 after the row's records and movements, so it
                ' comes after this row's writes. A skipped row passes a Column1 that may be
                ' Nothing.
                Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                ' This second DoEvents runs for every row, including skipped rows, which never
                ' reach the first one.
                Application.DoEvents()
            Next

            ' This runs after the loop so that gold_sales and gold_mmed1 hold the sums for the
            ' whole invoice. It is keyed by the same Modify_num(new_number) as the bill2 lines.
            Update_record10("bill2", "gprof", gold_sales, "perprof", pre_invoce, "bill125", gold_mmed1, "bnumber", Modify_num(new_number))


            ' Each account name from the form goes through Modify_table three times before
            ' Insert_record1 uses it as a table. The same three passes are applied to m_count1,
            ' bckk1 and the per_accc names.
            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)
            ' paypay comes from d_payment and is the table for the depk "1" payment row and the
            ' i18 remainder row. name1 comes from the trimmed customer name and serves the i1, the
            ' i2-with-customer and the i18 saveeee "1" customer rows.
            paypay = Modify_table(d_payment)
            paypay = Modify_table(paypay)
            paypay = Modify_table(paypay)
            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' m_count2, from ComboBox8, receives the Label2 posting, and m_count3, from ComboBox9,
            ' receives the first side of the TextBox8 posting.
            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)
            m_count3 = Modify_table(ComboBox9.Text)
            m_count3 = Modify_table(m_count3)
            m_count3 = Modify_table(m_count3)

            ' box3, from ComboBox10, takes the second side of the TextBox8 posting.
            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)
            ' bas41, the source of m_count11, is the same value passed on every bill2 line and
            ' item record. The proof_2 movements inside the loop have already run by the time this
            ' is set.
            m_count11 = Modify_table(bas41)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)

            ' The discount and freight come from desc and tran, "0" for an empty box; the other
            ' two products convert the text directly, so each source must hold a number. Empty
            ' text throws there and ends the save in the Catch, with the lines and movements
            ' above already written. Example: TextBox17 = 400 and TextBox1 = 3.75 give net_a =
            ' 1500.
            net_a = (TextBox17.Text.Trim * TextBox1.Text.Trim)
            net_m = (desc * TextBox1.Text.Trim)
            net_v = (tran * TextBox1.Text.Trim)
            ' net_t converts Label22 with TextBox1. For example, Label22 = 120 and TextBox1 = 3.75
            ' give 450, which is then compared with paypay4.
            net_t = (Label22.Text.Trim * TextBox1.Text.Trim)
            ' mtpx is the party named on the daily rows. For i1 it is the customer in TextBox2;
            ' for i2 it is the customer, or ComboBox4 when TextBox2 is empty. For i18 it keeps its
            ' previous value.
            If KIND_R = "i1" Then
                mtpx = TextBox2.Text.Trim
            ElseIf KIND_R = "i2" Then
                If TextBox2.Text.Trim <> "" Then
                    mtpx = TextBox2.Text.Trim
                Else
                    ' For i2 without a customer, the daily rows name ComboBox4, the same name
                    ' behind box1.
                    mtpx = ComboBox4.Text
                End If
            ElseIf KIND_R = "i18" Then
            End If

            ' An i1 invoice writes one record to the customer's table, with net_a in the first
            ' amount slot and TextBox17 beside it. It also writes one daily row for mtpx, which is
            ' TextBox2 here.
            If KIND_R = "i1" Then
                Insert_record1(name1, net_a, "0", TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                ' The daily row carries TextBox17 in the slot after ComboBox19, so it shows the
                ' unconverted total next to net_a just as the record does.
                Insert_record9("daily", net_a, "0", mtpx, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And TextBox2.Text.Trim <> "" Then

                ' An i2 invoice with a customer takes this branch whatever depk holds, because the
                ' test comes before the depk tests. It writes net_a to the customer's table once
                ' in each amount slot, the second time with name26 as description. It also posts
                ' net_a to box1 and writes three daily rows: ComboBox4 and mtpx with net_a first,
                ' and the customer with it second.
                Insert_record1(name1, net_a, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record1(name1, "0", net_a, TextBox2.Text, name26, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record1(box1, net_a, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", net_a, "0", ComboBox4.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", net_a, TextBox2.Text, name26, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", net_a, "0", mtpx, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = "0" Then
                ' With no customer and depk "0", net_a goes to box1 and to one daily row for mtpx,
                ' which is ComboBox4 here.
                Insert_record1(box1, net_a, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", net_a, "0", mtpx, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = "1" Then
                ' For depk "1", net_a is replaced by TextBox16 × TextBox1, so the box1 row, its
                ' daily row and the paypay row carry the paid part rather than TextBox17. For
                ' example, TextBox16 = 100 and TextBox1 = 3.75 give 375. name27 and name28 are
                ' prefixed to TextBox7 to form the two descriptions.
                declL = TextBox7.Text
                declL1 = name27 & " " & TextBox7.Text.Trim
                declL2 = name28 & " " & TextBox7.Text.Trim

                net_a = (TextBox16.Text.Trim * TextBox1.Text.Trim)
                ' This row and the paypay row below pass "z" in the slot where the other records
                ' pass "0". Here CDbl(TextBox16) goes in the slot where other rows put TextBox17
                ' or net_a.
                Insert_record1(box1, net_a, "0", TextBox2.Text.Trim, declL1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "z", d_mklfa, CDbl(TextBox16.Text.Trim), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", net_a, "0", mtpx, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                ' The paypay row takes Label102 through CDbl as its amount, user_name as its party
                ' and declL2 as its description, with Val(TextBox16) and ComboBox4 further along.
                ' Its daily row for d_payment takes Label102 through Val and Math.Abs.
                Insert_record1(paypay, CDbl(Label102.Text.Trim), "0", user_name, declL2, datese, new_number, KIND_A, TextBox17.Text, TextBox7.Text.Trim, orderz, Val(TextBox16.Text), ComboBox4.Text, "z", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", Math.Abs(Val(Label102.Text)), "0", d_payment, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = 2 Then
            ElseIf KIND_R = "i18" And saveeee = "1" Then
                ' An i2 invoice with depk 2 matches the empty branch above and posts nothing at
                ' this stage. For i18 with saveeee "1", each tqm is one payment box times
                ' TextBox1, and Val gives 0 for empty or non-numeric text, so such a box is passed
                ' over.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                cus_card1 = " رقم التفويض" & "(" & TextBox9.Text.Trim & ")"
                cus_card2 = " عمولة رقم التفويض" & "(" & TextBox9.Text.Trim & ")"
                ' The customer rows are written only when TextBox2 holds a name. net_a goes to the
                ' customer's table in both amount slots, the second time with name31 as
                ' description, and each record has a matching daily row.
                If TextBox2.Text.Trim <> "" Then
                    Insert_record1(name1, net_a, "0", TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", net_a, "0", TextBox2.Text.Trim, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    Insert_record1(name1, "0", net_a, TextBox2.Text.Trim, name31, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", net_a, TextBox2.Text.Trim, name31, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If
                ' A nonzero card amount is posted to bank1_acc with ComboBox7 as party and
                ' cus_card1 as description, plus a daily row for card_acc1. The other card blocks
                ' follow the same pattern with their own boxes, tables and accounts.
                If tqm22 <> 0 Then
                    cus_card1 = " رقم التفويض" & "(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض" & "(" & TextBox9.Text.Trim & ")"
                    Insert_record1(bank1_acc, tqm22, "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' The rate multiplies the amount directly, so per_bank1 is a fraction and 0.02
                    ' is 2 per cent. With Top_acc1 above 0 the base is capped at it. Example with
                    ' a TextBox1 of 1: tqm22 = 1000, Top_acc1 = 800 and per_bank1 = 0.02 give 16,
                    ' while a tqm22 of 500 gives 10. A rate of 0 or less gives no commission rows.
                    If per_bank1 > 0 Then
                        If Top_acc1 > 0 Then


                            If tqm22 >= Top_acc1 Then
                                per_ss = Top_acc1 * per_bank1
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm22 * per_bank1
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm22 * per_bank1
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    ' Val gives 0 for an empty TextBox1. per_ss then becomes 0, and no commission
                    ' rows are written.
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    ' Commission is written only for a positive result, as two record rows and two
                    ' daily rows.
                    If per_ss > 0 Then
                        ' bank1_acc takes the commission in the amount slot opposite the card
                        ' amount, with per_acc1 as party. bank1_Commission takes it in the same
                        ' slot as the card amount, with card_acc1 as party.
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", net_a, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", card_acc1, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If


                End If
                ' TextBox25's block uses bank2_acc, card_acc2, Top_acc2 and per_bank2, and its
                ' descriptions show TextBox24 in parentheses.
                If tqm25 <> 0 Then
                    If saveeee = "1" Then
                        cus_card1 = " رقم التفويض" & "(" & TextBox24.Text.Trim & ")"
                        cus_card2 = " عمولة رقم التفويض" & "(" & TextBox24.Text.Trim & ")"
                    ElseIf saveeee = 2 Then
                        cus_card1 = " دفعة مقدمة للفاتورة  رقم التفويض" & "(" & TextBox24.Text.Trim & ")"
                        cus_card2 = " عمولة دفعة مقدمة للفاتورة رقم التفويض" & "(" & TextBox24.Text.Trim & ")"
                        decl = cus_card1
                    End If

                    Insert_record1(bank2_acc, tqm25, "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then
                        If Top_acc2 > 0 Then


                            If tqm25 >= Top_acc2 Then
                                per_ss = Top_acc2 * per_bank2
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm25 * per_bank2
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm25 * per_bank2
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", net_a, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", card_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If

                End If
                ' TextBox27's block uses bank3_acc, card_acc3, Top_acc3 and per_bank3, and its
                ' descriptions show TextBox26 in parentheses.
                If tqm27 <> 0 Then
                    cus_card1 = " رقم التفويض" & "(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض" & "(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then
                        If Top_acc3 > 0 Then


                            If tqm27 >= Top_acc3 Then
                                per_ss = Top_acc3 * per_bank3
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm27 * per_bank3
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm27 * per_bank3
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", net_a, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", card_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If


                End If
                If tqm29 <> 0 Then
                    ' The TextBox29 amount is posted to box1 rather than to a bank table, with
                    ' ComboBox18 as both the record's description and the daily party, and it
                    ' carries no commission.
                    cus_card1 = ComboBox18.Text

                    Insert_record1(box1, tqm29, "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If


            ElseIf KIND_R = "i18" And saveeee = 2 Then
                ' This branch writes no customer rows. It posts the card and box1 parts as an
                ' advance and ends with the remainder row for paypay.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                ' cus_card3 describes the box1 part, and cus_card4 the remainder row at the end of
                ' this branch.
                cus_card3 = "دفعة مقدمة لفاتورة على دفعتين"
                cus_card4 = "المبلغ المتبقي على فاتورة على دفعتين"
                If tqm22 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض" & "(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض" & "(" & TextBox9.Text.Trim & ")"
                    Insert_record1(bank1_acc, tqm22, "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' Top_acc1 is not consulted here, so the commission is the full tqm22 ×
                    ' per_bank1. With a TextBox1 of 1, tqm22 = 1000 and per_bank1 = 0.02 give 20.
                    If per_bank1 > 0 Then
                        per_ss = tqm22 * per_bank1
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", net_a, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", card_acc1, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If


                End If
                ' The TextBox25 advance posts to bank2_acc and card_acc2 with TextBox24 in its
                ' descriptions, again with no Top_acc2 cap.
                If tqm25 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض" & "(" & TextBox24.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض" & "(" & TextBox24.Text.Trim & ")"
                    Insert_record1(bank2_acc, tqm25, "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then
                        per_ss = tqm25 * per_bank2
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", net_a, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", card_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If


                End If
                ' The TextBox27 advance posts to bank3_acc and card_acc3 with TextBox26 in its
                ' descriptions, with no Top_acc3 cap.
                If tqm27 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض" & "(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض" & "(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then
                        per_ss = tqm27 * per_bank3
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", net_a, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", card_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                ' The box1 part takes cus_card3 as its description, while its daily row names
                ' ComboBox18 and uses decl.
                If tqm29 <> 0 Then
                    Insert_record1(box1, tqm29, "0", ComboBox7.Text, cus_card3, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If


                ' Math.Abs posts the remainder as a positive amount whatever sign Label92 shows.
                Insert_record1(paypay, Math.Abs(Val(Label92.Text)), "0", user_name, cus_card4, datese, new_number, KIND_A, TextBox17.Text, TextBox7.Text.Trim, orderz, Val(Label91.Text), ComboBox4.Text, "z", d_mklfa, net_a, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                ' This daily row for d_payment pairs with the paypay row above and takes the same
                ' absolute Label92 amount.
                Insert_record9("daily", Math.Abs(Val(Label92.Text)), "0", d_payment, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If


            ' The test is on the text, so "0.00" writes these rows with a zero amount. Empty text
            ' has already thrown at net_m.
            If Label2.Text <> "0" Then
                ' m_count2 takes net_m in the first amount slot, with name29 before decl as
                ' description, and the daily row names ComboBox8 directly. For example, Label2 = 5
                ' and TextBox1 = 3.75 give 18.75.
                Insert_record1(m_count2, net_m, "0", TextBox2.Text.Trim, name29 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_m, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", net_m, "0", ComboBox8.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            ' paypay4 holds the converted total of the mchek 5 rows. When it differs from net_t,
            ' the difference is posted against ComboBox7: net_t = 450 and paypay4 = 300 post 150.
            ' With no such rows the whole net_t is posted. Equal totals post nothing, and so does
            ' a negative paypay4.
            If paypay4 <> net_t Then
                ' A positive paypay4 posts only the part of net_t that the mchek 5 rows did not
                ' already carry, as a second-slot daily row against ComboBox7.
                If paypay4 > 0 Then
                    Insert_record9("daily", "0", net_t - paypay4, ComboBox7.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                ElseIf paypay4 = 0 Then
                    Insert_record9("daily", "0", net_t, ComboBox7.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If
            End If

            ' This is the same text test as for Label2: "0" skips these rows, and any other text,
            ' including "0.00", writes them.
            If TextBox8.Text.Trim <> "0" Then

                ' m_count3 takes net_v in the first amount slot with ComboBox9 as party, and box3
                ' takes it in the second with ComboBox10. name30 comes before decl on both, and
                ' the two daily rows mirror them.
                Insert_record1(m_count3, net_v, "0", ComboBox9.Text, name30 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, net_v, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(box3, "0", net_v, ComboBox10.Text, name30 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", net_v, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", net_v, "0", ComboBox9.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, net_v, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", net_v, ComboBox10.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", net_v, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If

            ' net1 is gold_sales less Label2 and TextBox8. Example: 40, 5 and 3 give 32, and with
            ' TextBox17 = 400 per is 8.00. A zero TextBox17 gives 0 instead of dividing.
            net1 = gold_sales - Label2.Text - TextBox8.Text.Trim
            ' CDbl throws on an empty or non-numeric TextBox17, but net_a has already multiplied
            ' the same text, so a save that reaches this point has a numeric TextBox17.
            If CDbl(TextBox17.Text.Trim) = "0" Then
                per = "0"
            Else
                per = (net1 * 100) / TextBox17.Text.Trim
            End If
            per = per.ToString("N2")
            ' When per_dou is 1, Label69 × TextBox1 is posted between the per_accc1 and per_accc2
            ' tables, each side with its daily row.
            If per_dou = 1 Then
                ' The x copies are table names after three Modify_table passes. The records and
                ' daily rows still name each side by the other side's plain name.
                per_accc1x = Modify_table(per_accc1)
                per_accc1x = Modify_table(per_accc1x)
                per_accc1x = Modify_table(per_accc1x)
                per_accc2x = Modify_table(per_accc2)
                per_accc2x = Modify_table(per_accc2x)
                per_accc2x = Modify_table(per_accc2x)

                ' per_e multiplies the two texts directly, so a non-numeric Label69 throws and
                ' ends the save after every posting above has been written. For example, Label69 =
                ' 10 and TextBox1 = 3.75 give 37.5.
                per_e = Label69.Text.Trim * TextBox1.Text.Trim
                ' per_accc1x takes per_e in the first amount slot, naming per_accc2 as party.
                ' per_accc2x below takes it in the second, naming per_accc1. Each daily row names
                ' its own side's plain name.
                Insert_record1(per_accc1x, per_e, "0", per_accc2, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", per_e, "0", per_accc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record1(per_accc2x, "0", per_e, per_accc1, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", "0", per_e, per_accc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            ' Format replaces the "/" in the date pattern with the current culture's date
            ' separator and "tt" with its AM/PM designator, so the logged text follows the
            ' machine's regional settings.
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "اضافة", "ٍSave", "فواتير المبيعات", "Sales invoices", reselw, rsbar, new_number, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


            '----------------------------------------------------------------------------

        Catch ex As Exception
            ' Showing the message is the only handling. Nothing written before the exception is
            ' undone, and the progress bar keeps its last value.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2444")
        End Try

    End Sub
End Class
