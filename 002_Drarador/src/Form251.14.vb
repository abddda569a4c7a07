' Saves the sales invoice on Form251 in a single pass. It takes the next history number, then
' walks DataGridView1. For each row it looks up the item in treetable1, scales quantity and cost
' by the unit sold and writes a bill2 line. It then writes item, part and ledger records chosen by
' the item's mchek value. After the loop it stamps the final profit totals on bill2 and posts the
' invoice-level entries: customer or cash box, card payments and commissions, discount, VAT,
' transport, tax and the per_dou transfer. Each of these goes to an account table through
' Insert_record1 and to daily through Insert_record9. Much of the working state lives in form
' fields (new_number, orderz, gold_mmed1, mtpx, the box and m_count table names) that early steps
' set and later steps read, so the order of the steps matters.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Security.Cryptography
Imports System.Management
Imports System.Data.SqlClient


Partial Public Class Form251
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns nothing; its results go to the database through the Insert_record*, Update_record10
    ''' and Up_date_mat helpers and into form fields. It reads the grid, the payment controls and
    ''' fields such as new_number, datese, KIND_A, KIND_R, saveeee and depk as they stand, without
    ''' checking them, so they must already describe the invoice being saved.
    ''' </summary>
    Sub Sa()

        ' One handler covers the whole method. The first failure, whether a lookup, a
        ' text-to-number conversion or an insert, skips every later step and jumps to the message
        ' box at the end. Rows written by earlier calls are not removed by this method.
        Try

            Dim m_ds1 As New DataSet
            Dim outt As Decimal
            ' mchek decides how a row is posted; the branches below handle 1, 4, 5 and 6, and any
            ' other value writes no bill2 line. box666 records which of three radio buttons is
            ' checked.
            Dim mchek, box666 As Integer
            ' Per-row working values: mmed_row is the get_mmed cost, qty_total the quantity in the
            ' item's first unit and mmed5 the Column7 price per first unit. gold_mmed is the cost
            ' scaled to the unit sold and wz the margin per unit sold. A row that sets none of
            ' them leaves the previous row's values in place.
            Dim mmed_row, dd1, qty_total, wz, mmed5, tott, price_sell, gold_mmed, mmed55 As Decimal
            Dim sub1, sub2 As Decimal
            Dim unite1, unite2, unite3, mcom1, mcoma999, trem9_table, trem9_name As String
            ' The d variants hold the amount before the TextBox1 multiplier is applied, and 0 when
            ' no multiplier applies.
            Dim outt1, outt1d, outt2, outt2d As Decimal
            Dim eeee1, dd, dd6, sa31, sa32, eeee777, total33 As Decimal
            ' Working values for the parts of an mchek 4 item. They are reassigned for each part
            ' row and keep the last part's values when a lookup or unit match doesn't set them.
            Dim sub11, sub22, part_count, part_cost, part_units, part_mmed, part_gold, total3, total5, total6, total7 As Decimal
            Dim unite11, unite22, unite33, mama2, mama6 As String

            ' outt sums the ledger amounts of mchek 5 rows. After the loop it is compared with
            ' sa31, so it must start at zero for each save.
            outt = 0

            ' m_count1 is the table that mchek 1, 4 and 6 rows post their sales amount to. It is
            ' built from the ComboBox7 text by passing the result of Modify_table back into it
            ' three times.
            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)

            ' Called before any row is read, so whatever it prepares in the grid is in place when
            ' the loop starts.
            Lap_datagridveiw1()

            ' TextBox6 is passed as text to every bill2 line, so an empty box is stored as 0
            ' instead.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If

            ' desc and tran are multiplied by TextBox1 after the loop to give dd and dd6.
            ' Defaulting empty text to 0 keeps those multiplications from failing on an empty
            ' string.
            If Label2.Text = "" Then
                desc = "0"
            Else
                desc = Label2.Text
            End If
            If TextBox8.Text = "" Then
                tran = "0"
            Else
                tran = TextBox8.Text.Trim
            End If

            ' gprof accumulates row profit over the whole invoice; the string literal converts to
            ' the Decimal 0.
            Dim gprof As Decimal = "0"
            ' gold_mmed1 is a form field that every row adds to and that is passed to each bill2
            ' line and to Update_record10. It is reset here so that one save doesn't add to the
            ' last.
            gold_mmed1 = 0

            ' Card sales store a deposit only when saveeee is 2: defaa takes Label91 formatted
            ' with countn and defaa1 becomes 1. saveeee 1 stores 0 and 0, and credit sales also
            ' store 0 and 0.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                If saveeee = 1 Then
                    defaa = "0"
                    defaa1 = "0"
                ElseIf saveeee = 2 Then
                    defaa = Label91.Text
                    defaa = defaa.ToString(countn)
                    defaa1 = "1"
                End If
            ElseIf ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                defaa = "0"
                defaa1 = "0"
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ' Cash sales follow depk: 0 stores no deposit and 1 takes TextBox16 with flag 1.
                ' Any other saveeee or depk value leaves defaa and defaa1 as they were, and both
                ' are written to each bill2 line.
                If depk = 0 Then
                    defaa = "0"
                    defaa1 = "0"
                ElseIf depk = 1 Then
                    defaa = TextBox16.Text.Trim
                    defaa = defaa.ToString(countn)
                    defaa1 = "1"
                End If
            End If

            ' new_number is shown on the tool strip and kept as invoice_id. It is also the invoice
            ' key that every record below is written with.
            ToolStripTextBox1.Text = new_number
            invoice_id = new_number

            ' -------------------------------------
            Dim strsql34 As String
            ' orderz is one more than the highest bar in history; for example, a top bar of 57
            ' gives 58, and an empty table gives 1. Every line, copied row, part record and ledger
            ' entry of this invoice carries this orderz.
            strsql34 = "select top 1 * from history order by bar DESC"
            Dim data_adapter34 As New SqlClient.SqlDataAdapter(strsql34, CSUD)
            Dim data_set34 As New DataSet
            data_adapter34.Fill(data_set34)
            ' With TOP 1 the result has at most one row, so kk34 is 0 when history has rows and -1
            ' when it is empty.
            Dim kk34 As Integer = data_set34.Tables(0).Rows.Count - 1
            If kk34 >= 0 Then
                orderz = data_set34.Tables(0).Rows(kk34)("bar")
                orderz = orderz + 1
            Else
                orderz = "1"
            End If

            Dim counttt As Integer
            Dim kind_ma, namea, date1, date2 As String
            ' The history header values are captured before the loop and written once, while row 0
            ' is processed.
            kind_ma = KIND_A
            namze = KIND_E
            kind_m = KIND_R
            counttt = new_number
            namea = ToolStripLabel3.Text.Trim
            date1 = datese
            date2 = new_date
            scub = TextBox7.Text.Trim
            dis = 0
            Get_number("bill2")

            outt = 0

            ' Rows 0 through cr11 are visited in order. raes is 1 only for row 0, so only the
            ' first row's bill2 line is written with that flag.
            For i = 0 To cr11
                If i = 0 Then
                    raes = 1
                Else
                    raes = 0
                End If
                ' A row is skipped (pio = 1) when Column2 is empty or reading the cells throws.
                ' For example, a Nothing value in Column2 makes ToString throw, and the Catch
                ' marks the row.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                    n_1 = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                    If n_1 = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch ex As Exception
                    pio = 1
                End Try
                ' Skipped rows write no bill2 line, item record or ledger entry. They still reach
                ' the libraa19 log and Up_date_mat at the end of the loop body.
                If pio <> 1 Then

                    ' Sppr gets the row index and the upper bound, and ppr is read right after it
                    ' to move the progress bar. DoEvents lets the form repaint during the save.
                    Sppr(i, cr11)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                    ' One parameter carries the Column1 code and is matched against mnumber,
                    ' trem10 or trem11. A Nothing code is sent as an empty string because of the
                    ' concatenation.
                    query3 = "select * from treetable1 where mnumber = @n_0 or trem10 = @n_0 or trem11 = @n_0"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@n_0", "" & n_0)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' The master fields load only when exactly one row matches. With zero or
                    ' several matches, mchek, mcom, sub1, sub2, the unit names and trem9 keep the
                    ' previous row's values. On row 0 they keep their defaults, so mchek is 0 and
                    ' no bill2 line is written for that row.
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        mchek = data_row3("mchek")
                        mcom1 = data_row3("mcom")
                        ' mcoma999 prefixes the item's mcom with TextBox3. It is the description
                        ' on the item, part and per-row ledger records, while bill2 gets mcom
                        ' alone.
                        mcoma999 = TextBox3.Text.Trim & " " & data_row3("mcom")
                        sub1 = data_row3("sub1")
                        sub2 = data_row3("sub2")
                        unite1 = data_row3("unite1")
                        unite2 = data_row3("unite2")
                        unite3 = data_row3("unite3")
                        ' trem9 is kept twice: trem9_table is later turned into a table name for
                        ' mchek 5 rows, while trem9_name keeps the raw value for the daily entry.
                        trem9_table = data_row3("trem9")
                        trem9_name = data_row3("trem9")
                    End If

                    ' mmed_row is the cost get_mmed returns for the item code at datese. The
                    ' branch below multiplies it by the factor of the unit sold.
                    mmed_row = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)
                    ' Column4 names the unit sold: unite1 has factor 1, unite2 factor sub1 and
                    ' unite3 factor sub2. Worked case with unite2, sub1 = 12, Column3 = 2,
                    ' Column14 = 1, Column9 = 120, Column7 = 130 and mmed_row = 8: qty_total = (2
                    ' + 1) * 12 = 36, gold_mmed = 96, prof = (120 - 96) * 2 = 48 and per1 = 24 *
                    ' 100 / 130 ≈ 18.46. If Column4 matches none of the three names, these values
                    ' stay as the previous row left them.
                    If DataGridView1.Rows(i).Cells("Column4").Value = unite1 Then
                        ' Column14 is added to Column3 for the quantity in the first unit, but the
                        ' profit below multiplies by Column3 alone.
                        qty_total = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                        ' mmed5 is the Column7 price divided by the unit factor. With factor 1 it
                        ' is the Column7 price itself.
                        mmed5 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        price_sell = DataGridView1.Rows(i).Cells("Column9").Value
                        gold_mmed = mmed_row * 1
                        ' gold_mmed1 gains this row's unit-scaled cost once, whatever the quantity
                        ' sold.
                        gold_mmed1 = gold_mmed1 + gold_mmed
                        '------------------------------------------------
                        prof = (price_sell - gold_mmed) * DataGridView1.Rows(i).Cells("Column3").Value
                        ' gprof holds the running profit of the rows saved so far, and each bill2
                        ' line receives the value at that point. The final total is written by
                        ' Update_record10 after the loop.
                        gprof = gprof + prof
                        '---------------------------------------------
                        wz = price_sell - gold_mmed
                        ' per1 is the margin as a percentage of the Column7 price. A zero cost
                        ' gives 100, and a zero margin gives 0. A zero Column7 also gives 0, which
                        ' avoids a division by zero.
                        If mmed_row = 0 Then
                            per1 = 100
                        ElseIf wz = 0 Then
                            per1 = 0
                        ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                            per1 = 0
                        Else
                            per1 = (wz * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                        End If

                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite2 Then
                        ' Second unit: quantity and cost scale by sub1, and the Column7 price is
                        ' divided by sub1 to give the price per first unit. For example, Column7 =
                        ' 120 with sub1 = 12 gives mmed5 = 10.
                        qty_total = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub1
                        mmed5 = DataGridView1.Rows(i).Cells("Column7").Value / sub1
                        price_sell = DataGridView1.Rows(i).Cells("Column9").Value
                        gold_mmed = mmed_row * sub1
                        gold_mmed1 = gold_mmed1 + gold_mmed
                        '------------------------------------------------
                        prof = (price_sell - gold_mmed) * DataGridView1.Rows(i).Cells("Column3").Value
                        gprof = gprof + prof
                        '---------------------------------------------
                        wz = price_sell - gold_mmed
                        If mmed_row = 0 Then
                            per1 = 100
                        ElseIf wz = 0 Then
                            per1 = 0
                        ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                            per1 = 0
                        Else
                            per1 = (wz * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                        End If
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite3 Then

                        ' Third unit: the same steps with sub2 as the factor. A zero sub2 makes
                        ' the division on the next line throw and ends the save.
                        qty_total = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub2
                        mmed5 = DataGridView1.Rows(i).Cells("Column7").Value / sub2
                        price_sell = DataGridView1.Rows(i).Cells("Column9").Value
                        gold_mmed = mmed_row * sub2
                        gold_mmed1 = gold_mmed1 + gold_mmed
                        '------------------------------------------------
                        prof = (price_sell - gold_mmed) * DataGridView1.Rows(i).Cells("Column3").Value
                        gprof = gprof + prof
                        '---------------------------------------------
                        wz = price_sell - gold_mmed
                        If mmed_row = 0 Then
                            per1 = 100
                        ElseIf wz = 0 Then
                            per1 = 0
                        ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                            per1 = 0
                        Else
                            per1 = (wz * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                        End If
                    End If
                    ' Each value is formatted with the counts4 pattern and converted back on
                    ' assignment, so it carries that pattern's rounding. per1 keeps two decimals
                    ' through N2.
                    mmed5 = mmed5.ToString(counts4)
                    prof = prof.ToString(counts4)
                    gprof = gprof.ToString(counts4)
                    per1 = per1.ToString("N2")

                    ' dd1 is total4 less this row's quantity in the first unit; total4 is read as
                    ' it stands when Sa runs.
                    dd1 = total4 - qty_total

                    dd1 = dd1.ToString(counts4)

                    ' box666 follows the checked radio button and takes 0, 1 or 2. When none of
                    ' the three is checked it keeps its last value, which is 0 before any row sets
                    ' it.
                    If RadioButton1.Checked Then
                        box666 = "0"
                    ElseIf RadioButton3.Checked Then
                        box666 = "1"
                    ElseIf RadioButton4.Checked Then
                        box666 = 2
                    End If

                    ' dis is the line discount, (Column7 - Column9) * Column3; tott is the same
                    ' difference per unit. With Column7 = 130, Column9 = 120 and Column3 = 2, dis
                    ' is 20 and tott is 10.
                    dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                    dis = dis.ToString(counts4)

                    tott = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                    tott = tott.ToString(counts4)
                    ' mchek 1 and 6 write a bill2 line. When Delivery_inv holds the label tested
                    ' below they also write the item record, and mchek 6 then copies its
                    ' drarador43 rows.
                    If mchek = 1 Or mchek = 6 Then

                        ' Writes this row's bill2 line keyed by Modify_num(new_number). It carries
                        ' the master fields, the computed quantities and prices, the invoice-level
                        ' controls, and the running gprof and gold_mmed1. Arguments are matched by
                        ' position, so their order must follow Insert_record170's parameter list.
                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, mcom1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text,
                                      TextBox1.Text.Trim, PRICE_A,
                                      DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                      DataGridView1.Rows(i).Cells("Column9").Value,
                                      ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value,
                                      Label25.Text, Label2.Text, "",
                                      dis, tott, mchek, trem9_table, qty_total, 0, DataGridView1.Rows(i).Cells("Column7").Value,
                                      DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, dd1, datese, KIND_BA, KIND_A, TextBox17.Text.Trim,
                                     mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, box666,
                                      DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value,
                                      DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, gprof, mmed5, gold_mmed, Val(Label29.Text), ComboBox4.Text,
                                      DataGridView1.Rows(i).Cells("Column24").Value,
                                      ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value,
                                      DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41,
                                      defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E,
                                      ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text,
                                      DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value,
                                      DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                      "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim,
                                      "", "", "", "", "", "",
                                      DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim,
                                      DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3,
                                      DataGridView1.Rows(i).Cells("Column28").Value, "", "", "", "", "", ComboBox15.Text,
                                      DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value,
                                      "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, Val(TextBox46.Text.Trim), Val(Label61.Text.Trim), Val(Label34.Text.Trim), ComboBox22.Text, Label111.Text,
                                      DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value,
                                      Label72.Text, Label69.Text, per_accc1, per_accc2, Val(CDbl(TextBox50.Text.Trim)), Val(CDbl(Label73.Text.Trim)), Val(CDbl(TextBox51.Text.Trim)), "", "", "", "", "", "",
                                        "", "", "")

                        ' The item record is written only when Delivery_inv holds this label. Its
                        ' table name comes from Get_t for the item code with selector 1.
                        If Delivery_inv = "مباشر" Then
                            name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                            ' For mchek 1 and 6 the item record passes qty_total once, followed by
                            ' 0 and dd1. The mchek 4 record passes qty_total twice and 0 in place
                            ' of dd1.
                            Insert_record(name2, new_number, TextBox2.Text.Trim, mcoma999, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                   DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, "", 0, 0, 0, dis, tott, 0, 0, qty_total, 0, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, dd1, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", box666, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value,
                                  DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, mmed5, mmed_row, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, 0, 0, 0, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, 0)

                            If mchek = 6 Then

                                ' drarador43 rows for the item are copied field by field into drarador31
                                ' under the same orderz and invoice number.
                                strsql16 = "select * from drarador43 where taa03 = @taa03"
                                data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa03", "" & DataGridView1.Rows(i).Cells("Column1").Value)
                                data_set16 = New DataSet
                                data_adapter16.Fill(data_set16)
                                kk16 = data_set16.Tables(0).Rows.Count - 1

                                ' With no drarador43 rows for the item, kk16 is -1 and nothing is
                                ' copied.
                                For m As Integer = 0 To kk16
                                    data_row16 = data_set16.Tables(0).Rows(m)

                                    ' Each copied row adds the invoice keys (orderz, datese,
                                    ' new_number, the KIND values) and the grid row's Column11 and
                                    ' Column18 to the drarador43 fields; the thirty trailing
                                    ' arguments are empty strings.
                                    Insert_record003("drarador31", orderz, datese, KIND_A, KIND_E, new_number,
                                                     DataGridView1.Rows(i).Cells("Column11").Value, TextBox2.Text.Trim, Delivery_inv, KIND_BA, KIND_BE,
                                                     data_row16("taa01"), data_row16("taa02"), data_row16("taa03"),
                                                     data_row16("taa04"), data_row16("taa05"), data_row16("taa06"), data_row16("taa07"),
                                                     DataGridView1.Rows(i).Cells("Column18").Value, Delivery_inv, ToolStripComboBox2.Text.Trim,
                                                     "", "", "", "", "", "", "", "", "", "",
                                                     "", "", "", "", "", "", "", "", "", "",
                                                     "", "", "", "", "", "", "", "", "", "")


                                Next
                            End If
                        End If
                    ElseIf mchek = 4 Then
                        ' The same bill2 line as for mchek 1, except that the Column28 slot is
                        ' sent as an empty string.
                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, mcom1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text,
                                      TextBox1.Text.Trim, PRICE_A,
                                      DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                      DataGridView1.Rows(i).Cells("Column9").Value,
                                      ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value,
                                      Label25.Text, Label2.Text, "",
                                      dis, tott, mchek, trem9_table, qty_total, 0, DataGridView1.Rows(i).Cells("Column7").Value,
                                      DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, dd1, datese, KIND_BA, KIND_A, TextBox17.Text.Trim,
                                      mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, box666,
                                      DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value,
                                      DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, gprof, mmed5, gold_mmed, Val(Label29.Text), ComboBox4.Text,
                                      DataGridView1.Rows(i).Cells("Column24").Value,
                                      ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value,
                                      DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41,
                                      defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E,
                                      ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text,
                                      DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value,
                                      DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                      "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim,
                                      "", "", "", "", "", "",
                                      DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim,
                                      DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3,
                                      "", "", "", "", "", "", ComboBox15.Text,
                                      DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value,
                                      "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, Val(TextBox46.Text.Trim), Val(Label61.Text.Trim), Val(Label34.Text.Trim), ComboBox22.Text, Label111.Text,
                                      DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value,
                                      Label72.Text, Label69.Text, per_accc1, per_accc2, Val(CDbl(TextBox50.Text.Trim)), Val(CDbl(Label73.Text.Trim)), Val(CDbl(TextBox51.Text.Trim)), "", "", "", "", "", "",
                                        "", "", "")
                        ' With this Delivery_inv label, mchek 4 writes the item record and then
                        ' one record per part row. Without it neither is written, but the per-row
                        ' ledger entries after this branch are still posted.
                        If Delivery_inv = "مباشر" Then
                            name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                            ' Unlike the mchek 1 record, this one passes ComboBox2 where the other
                            ' passes Column11.
                            Insert_record(name2, new_number, TextBox2.Text.Trim, mcoma999, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                   DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, "", 0, 0, 0, dis, tott, 0, 0, qty_total, qty_total, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, 0, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", box666, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, mmed5, mmed_row, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, 0, 0, 0, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, 0)

                            ' Part rows are found by taa03 equal to the item code in Column1.
                            query3 = "select * from drarador009 where taa03 = @taa03"

                            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", "" & DataGridView1.Rows(i).Cells("Column1").Value)
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1

                            ' One stock movement is written per part row in drarador009 whose taa03
                            ' is this item. taa05 names the part, taa06 is the count per item,
                            ' taa07 is the part's unit and taa04 is the key for its cost. With no
                            ' part rows, kk3 is -1 and the loop does nothing.
                            For iii As Integer = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(iii)


                                mama2 = data_row3("taa05")

                                part_count = data_row3("taa06")
                                mama6 = data_row3("taa07")

                                ' The part's units and factors come from treetable1 by exact name.
                                ' They load only on a single match; otherwise sub11, sub22 and the
                                ' unit names keep the last part's values, or 0 and Nothing before
                                ' any part has loaded.
                                strsql14 = "select * from treetable1 where mname = @mname"
                                data_adapter14 = New SqlClient.SqlDataAdapter(strsql14, CSUD)
                                data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", "" & mama2)
                                data_set14 = New DataSet
                                data_adapter14.Fill(data_set14)
                                kk14 = data_set14.Tables(0).Rows.Count - 1
                                If kk14 = 0 Then
                                    data_row14 = data_set14.Tables(0).Rows(kk14)
                                    sub11 = data_row14("sub1")
                                    sub22 = data_row14("sub2")
                                    unite11 = data_row14("unite1")
                                    unite22 = data_row14("unite2")
                                    unite33 = data_row14("unite3")
                                End If

                                ' total3 is the part count times Column3. Worked case: part_count
                                ' = 2 in unite22 with sub11 = 6, Column3 = 3, Column14 = 1, item
                                ' qty_total = 4 and part_cost = 0.5. This gives part_units = 12,
                                ' part_mmed = 3, total5 = 48, total6 = 36, total7 = 12, total3 = 6
                                ' and part_gold = 0.5 * 36 = 18.
                                total3 = part_count * DataGridView1.Rows(i).Cells("Column3").Value
                                ' The part's cost is looked up by taa04, not by the name in taa05.
                                part_cost = get_mmed(data_row3("taa04"), datese, 2)

                                ' If taa07 matches none of the part's three unit names,
                                ' part_units, mmed55 and the totals keep the previous part's
                                ' values. mmed55 also remains set after the loop and is read for
                                ' outt2 on this and later rows.
                                If mama6 = unite11 Then
                                    part_units = part_count * 1
                                    part_mmed = part_cost * 1
                                    mmed55 = part_mmed
                                    total5 = qty_total * part_units
                                    total6 = DataGridView1.Rows(i).Cells("Column3").Value * part_units
                                    total7 = DataGridView1.Rows(i).Cells("Column14").Value * part_units
                                ElseIf mama6 = unite22 Then
                                    part_units = part_count * sub11
                                    part_mmed = part_cost * sub11
                                    mmed55 = part_mmed
                                    total5 = qty_total * part_units
                                    total6 = DataGridView1.Rows(i).Cells("Column3").Value * part_units
                                    total7 = DataGridView1.Rows(i).Cells("Column14").Value * part_units
                                ElseIf mama6 = unite33 Then
                                    part_units = part_count * sub22
                                    part_mmed = part_cost * sub22
                                    mmed55 = part_mmed
                                    total5 = qty_total * part_units
                                    total6 = DataGridView1.Rows(i).Cells("Column3").Value * part_units
                                    total7 = DataGridView1.Rows(i).Cells("Column14").Value * part_units
                                End If
                                ' From here mama2 holds the table name Get_t returns for the part
                                ' with selector 2, no longer the part name used in the lookup
                                ' above.
                                mama2 = Get_t(mama2, 2)
                                ' part_gold prices the parts sold under Column3 only; the Column14
                                ' share is counted in total7 but not in this cost.
                                part_gold = part_cost * total6
                                ' Compared with the item record, the part record puts total7 where
                                ' Column14 goes, part_cost as the price, total5 as the quantity,
                                ' and total3 with the part's unit. taa02 fills the slot that holds
                                ' the item code in the item record.
                                Insert_record(mama2, new_number, TextBox2.Text.Trim, mcoma999, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, 0, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, total7, part_cost, 0, 0, "", 0, 0, 0, 0, 0, 0, 0, total5, 0, part_mmed, ComboBox2.Text, dis, dd1, datese, KIND_BA, KIND_A, TextBox17.Text, part_cost, TextBox3.Text, TextBox7.Text, "", 0, part_gold, 0, ToolStripComboBox4.Text, ComboBox2.Text, total3, mama6, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, part_cost, part_cost, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column9").Value, orderz, Label22.Text, 0, 0, 0, 0, 0, ComboBox19.Text, data_row3("taa02"), 0, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column17").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, 0)
                            Next

                        End If

                    ElseIf mchek = 5 Then
                        ' mchek 5 writes the bill2 line as mchek 4 does, with the Column28 slot
                        ' empty. It then writes the item record with no Delivery_inv check.
                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, mcom1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text,
                                      TextBox1.Text.Trim, PRICE_A,
                                      DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                      DataGridView1.Rows(i).Cells("Column9").Value,
                                      ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value,
                                      Label25.Text, Label2.Text, "",
                                      dis, tott, mchek, trem9_table, qty_total, 0, DataGridView1.Rows(i).Cells("Column7").Value,
                                      DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, dd1, datese, KIND_BA, KIND_A, TextBox17.Text.Trim,
                                      mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, box666,
                                      DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value,
                                      DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, gprof, mmed5, gold_mmed, Val(Label29.Text), ComboBox4.Text,
                                      DataGridView1.Rows(i).Cells("Column24").Value,
                                      ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value,
                                      DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41,
                                      defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E,
                                      ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text,
                                      DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value,
                                      DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                      "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim,
                                      "", "", "", "", "", "",
                                      DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim,
                                      DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3,
                                      "", "", "", "", "", "", ComboBox15.Text,
                                      DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value,
                                      "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, Val(TextBox46.Text.Trim), Val(Label61.Text.Trim), Val(Label34.Text.Trim), ComboBox22.Text, Label111.Text,
                                      DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value,
                                      Label72.Text, Label69.Text, per_accc1, per_accc2, Val(CDbl(TextBox50.Text.Trim)), Val(CDbl(Label73.Text.Trim)), Val(CDbl(TextBox51.Text.Trim)), "", "", "", "", "", "",
                                        "", "", "")
                        ' Same Get_t selector as the item records above, so the item record goes
                        ' to the same table whichever branch writes it.
                        name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                        Insert_record(name2, new_number, TextBox2.Text.Trim, mcoma999, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                   DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, "", 0, 0, 0, dis, tott, 0, 0, qty_total, qty_total, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, dd1, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", box666, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, mmed5, mmed_row, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, 0, 0, 0, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, 0)

                    End If
                    ' The history header, and drawer() for cash sales, run while row 0 is
                    ' processed and only when that row isn't skipped. If row 0 has an empty
                    ' Column2, no history row is written for this invoice.
                    If i = 0 Then

                        Insert_record69("history", orderz, kind_ma, counttt, namea, date1, date2, namze, kind_m, "", "")

                        ' drawer() runs only for the Cash label in either language and only once
                        ' per save, together with the history header.
                        If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                            drawer()
                        End If
                    End If

                    ' When ComboBox3 equals bas42, the amounts stay as they are and the d variants
                    ' are 0. Otherwise they are multiplied by TextBox1 and the d variants keep the
                    ' amount before that step. For example, Column3 = 3, Column7 = 10 and TextBox1
                    ' = 3.75 give outt1 = 112.5 and outt1d = 30.
                    If bas42 = ComboBox3.Text Then
                        outt1 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        outt1d = 0
                        ' outt2 prices Column14 with mmed55, which only the mchek 4 part loop
                        ' sets. On other rows it holds whatever the last priced part left, or 0 if
                        ' none has been priced in this save.
                        outt2 = DataGridView1.Rows(i).Cells("Column14").Value * mmed55
                        outt2d = 0

                    Else
                        ' TextBox1 is converted from text here; an empty or non-numeric value
                        ' throws and ends the save in the Catch.
                        outt1 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                        outt1d = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        outt2 = DataGridView1.Rows(i).Cells("Column14").Value * mmed55 * TextBox1.Text.Trim
                        outt2d = DataGridView1.Rows(i).Cells("Column14").Value * mmed55
                    End If
                    ' The four amounts are rounded through the countn pattern before they are
                    ' posted.
                    outt1 = outt1.ToString(countn)
                    outt1d = outt1d.ToString(countn)
                    outt2 = outt2.ToString(countn)
                    outt2d = outt2d.ToString(countn)

                    '------------------------------
                    If mchek = 1 Or mchek = 4 Or mchek = 6 Then

                        Insert_record1(m_count1, 0, outt1, name25, mcoma999, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, outt1d,
                                       ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                       "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        '----------------------------------
                        If outt2 > 0 Then
                            ' The second amount goes to m_count11 only when positive, so rows with
                            ' no Column14 quantity or a zero mmed55 add nothing here.
                            Insert_record1(m_count11, 0, outt2, name25, mcoma999, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, outt2d,
                                           ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "",
                                           ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        End If


                    ElseIf mchek = 5 Then
                        ' The trem9 text becomes a table name through three chained Modify_table
                        ' calls; trem9_name keeps the raw text for the daily entry.
                        trem9_table = Modify_table(trem9_table)
                        trem9_table = Modify_table(trem9_table)
                        trem9_table = Modify_table(trem9_table)

                        '--------------------------
                        Insert_record1(trem9_table, 0, outt1, name25, mcoma999, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, outt1d,
                                          ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                          "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        ' mchek 5 rows also get a daily entry for the raw trem9 value with outt1
                        ' in the third position, described by decl and tagged KIND_A plus the
                        ' invoice number.
                        Insert_record9("daily", 0, outt1, trem9_name, decl, datese,
                           KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                           ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        ' Only mchek 5 amounts are summed into outt. The check after the loop uses
                        ' this sum to decide how much of sa31 still needs a daily entry.
                        outt = outt + outt1
                    End If
                    '---------------------------------------------------------
                    '-----------------------------------------------------
                    If Delivery_inv = "أمر تسليم" Then
                        If mchek = 1 Or mchek = 4 Or mchek = 6 Then

                            '---------------------------------------
                            If ComboBox3.Text = bas42 Then
                                ' mmed4 is the form's current value, not the row's cost, and
                                ' Column14 is not included. When ComboBox3 differs from bas42, the
                                ' amount is multiplied by TextBox1 as above.
                                outt1 = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                                outt1d = 0
                            Else
                                outt1 = DataGridView1.Rows(i).Cells("Column3").Value * mmed4 * TextBox1.Text.Trim
                                outt1d = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                            End If

                            Insert_record1(m_count4, outt1, 0, name25, mcoma999, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, 0, outt1d, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        End If
                    End If
                End If
55:
                ' These steps sit outside the skip check, so they run for every visited row,
                ' including skipped ones. A libraa19 row is logged only when bas166 is the text 1.
                If bas166 = "1" Then
                    '-------------------------------
                    Insert_record3("libraa19", new_number, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column56").Value, ToolStripComboBox2.Text, datese, user_name, "sales", "-1", "", "")
                End If
                ' Up_date_mat is called with the row's code and 1 after that row's records are
                ' written; DoEvents keeps the form responsive between rows.
                Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                Application.DoEvents()

            Next

            ' Runs once after every row. It sends the final gprof, pre_invoce and gold_mmed1 with
            ' their column names and the key bnumber = Modify_num(new_number), the same value each
            ' bill2 line was inserted with.
            Update_record10("bill2", "gprof", gprof, "perprof", pre_invoce, "bill125", gold_mmed1, "bnumber", Modify_num(new_number))

            '-------------------------------------
            box1 = Modify_table(ComboBox4.Text)
            ' box1 and the names below are table names built the same way as m_count1, each by
            ' three chained Modify_table calls: box1 from ComboBox4, paypay from d_payment, name1
            ' from TextBox2, m_count4 from bas249, m_count2 from ComboBox8, m_count3 from
            ' ComboBox9, box3 from ComboBox10, ACC_VAT from ComboBox15 and m_count11 from bas41.
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)
            '------------------------------------------------------
            paypay = Modify_table(d_payment)
            paypay = Modify_table(paypay)
            paypay = Modify_table(paypay)
            '-------------------------------------------------
            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            '-------------------------------
            m_count4 = Modify_table(bas249)
            m_count4 = Modify_table(m_count4)
            m_count4 = Modify_table(m_count4)

            '--------------------------------
            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)
            '---------------------------------------------------
            m_count3 = Modify_table(ComboBox9.Text)
            m_count3 = Modify_table(m_count3)
            m_count3 = Modify_table(m_count3)
            '-----------------------------------
            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)
            '-----------------------------------
            ACC_VAT = Modify_table(ComboBox15.Text)
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)

            m_count11 = Modify_table(bas41)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)

            '-----------------------------------

            eeee1 = TextBox17.Text.Trim * TextBox1.Text.Trim

            ' eeee1, dd, dd6, sa31 and sa32 multiply text by text through implicit conversion. An
            ' empty or non-numeric TextBox17, Label22, Label25 or TextBox1 throws here and ends
            ' the save; desc and tran can't be empty because of the defaults set at the start.
            dd = desc * TextBox1.Text.Trim
            dd6 = tran * TextBox1.Text.Trim

            sa31 = Label22.Text.Trim * TextBox1.Text.Trim
            sa32 = Label25.Text.Trim * TextBox1.Text.Trim

            ' mtpx names the party on several daily entries: TextBox2 for i1, and for i2 TextBox2
            ' or ComboBox4 when TextBox2 is empty. For i18 it keeps its previous value.
            If KIND_R = "i1" Then
                '------------------------------------------------
                mtpx = TextBox2.Text.Trim
                '------------------------------------------------
            ElseIf KIND_R = "i2" Then
                If TextBox2.Text.Trim <> "" Then
                    '-----------------------------------------------
                    mtpx = TextBox2.Text.Trim
                    '------------------------------------------------
                Else
                    '-----------------------------------------------
                    mtpx = ComboBox4.Text
                    '------------------------------------------------
                End If
            ElseIf KIND_R = "i18" Then
            End If

            ' Invoice-level posting depends on KIND_R, and the i2 cases are tested in order. A
            ' non-empty TextBox2 takes the first i2 branch, so the depk branches apply only when
            ' TextBox2 is empty. Under i1, eeee1 goes to name1 in the second position and one
            ' daily entry is written for mtpx.
            If KIND_R = "i1" Then

                '-------------------------------
                Insert_record1(name1, eeee1, 0, TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                '--------------------------

                Insert_record9("daily", eeee1, 0, mtpx, decl, datese,
                               KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                '------------------------------------------------------
            ElseIf KIND_R = "i2" And TextBox2.Text.Trim <> "" Then

                ' With a named party under i2, name1 gets eeee1 in both positions, so the two
                ' entries offset on that table. box1 gets eeee1 in the second position, and three
                ' daily entries follow for ComboBox4, TextBox2 and mtpx.
                Insert_record1(name1, eeee1, 0, TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")


                Insert_record1(name1, 0, eeee1, TextBox2.Text, name26, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, "", 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                '--------------------------

                Insert_record1(box1, eeee1, 0, TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, eeee1, 0,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                '---------------------
                Insert_record9("daily", eeee1, 0, ComboBox4.Text, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                '---------------------
                Insert_record9("daily", 0, eeee1, TextBox2.Text, name26, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                '-----------------------------
                Insert_record9("daily", eeee1, 0, mtpx, decl, datese,
                               KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = 0 Then

                ' i2 with no named party and depk 0 posts the whole eeee1 to box1 and writes one
                ' daily entry for mtpx, which here is ComboBox4.
                Insert_record1(box1, eeee1, 0, TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                '-----------------------
                Insert_record9("daily", eeee1, 0, mtpx, decl, datese,
                          KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                         ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = 1 Then
                '----------------------------------------
                declL = TextBox7.Text
                ' For depk 1 the descriptions prefix the TextBox7 text with name27 or name28.
                ' eeee1 is recomputed from TextBox16 * TextBox1, so box1 gets that amount. The
                ' Label102 amount goes to the paypay table, and its absolute value goes to the
                ' d_payment daily entry.
                declL1 = name27 & " " & TextBox7.Text.Trim
                declL2 = name28 & " " & TextBox7.Text.Trim
                '-------------------------------------
                eeee1 = TextBox16.Text.Trim * TextBox1.Text.Trim

                '-----------------------------------------------------------------

                Insert_record1(box1, eeee1, 0, TextBox2.Text.Trim, declL1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", "z", d_mklfa, CDbl(TextBox16.Text.Trim), 0,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                '------------------------------------------
                Insert_record9("daily", eeee1, 0, mtpx, decl, datese,
                                KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                                ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                '------------------------------------------
                Insert_record1(paypay, CDbl(Label102.Text.Trim), 0, user_name, declL2, datese, new_number, KIND_A, TextBox17.Text, TextBox7.Text.Trim, orderz, Val(TextBox16.Text), ComboBox4.Text, "z", d_mklfa, eeee1, 0,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                '------------------------------------------
                Insert_record9("daily", Math.Abs(Val(Label102.Text)), 0, d_payment, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = 2 Then

            ElseIf KIND_R = "i18" And saveeee = 1 Then

                ' The four payment amounts are TextBox22, 25, 27 and 29 times TextBox1. Val turns
                ' empty or non-numeric text into 0, so an unused payment box simply skips its
                ' block.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)

                ' The first card's descriptions embed TextBox9 in parentheses. They are set again
                ' inside the tqm22 block before use.
                cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"
                ' A named customer gets eeee1 in both positions on name1, with matching daily
                ' entries and the name31 description. Without a name, no customer entries are
                ' written under i18.
                If TextBox2.Text.Trim <> "" Then
                    Insert_record1(name1, eeee1, 0, TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0,
                  ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                  "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", eeee1, 0, TextBox2.Text.Trim, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                            ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    Insert_record1(name1, 0, eeee1, TextBox2.Text.Trim, name31, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", 0, eeee1, TextBox2.Text.Trim, name31, datese,
                            KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                            ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
                If tqm22 = 0 Then
                Else
                    '-------------------------------------
                    cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"
                    ' The first card amount goes to bank1_acc in the second position, with
                    ' ComboBox7 as the party, and to a daily entry for card_acc1.
                    Insert_record1(bank1_acc, tqm22, 0, ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                   "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", tqm22, 0, card_acc1, decl, datese,
                                 KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                                 ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    '---------------------------------------------
                    If per_bank1 > 0 Then
                        ' The commission is per_bank1 times the amount, capped at Top_acc1 when
                        ' that is positive. For example, tqm22 = 1000, Top_acc1 = 500 and
                        ' per_bank1 = 0.02 give per_ss = 10; with Top_acc1 = 0 it would be 20. A
                        ' zero or negative per_bank1 gives 0 and no commission entries.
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

                    ' The capped commission is then multiplied by TextBox1; with TextBox1 = 1 the
                    ' example stays 10. Only a positive result is posted.
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    '--------------------------------------------------------------------------------
                    If per_ss > 0 Then
                        '--------------------------------------------------------------
                        Insert_record1(bank1_acc, 0, per_ss, per_acc1, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, eeee1,
                      ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                      "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        ' The commission is written twice: taken from bank1_acc in the third
                        ' position and added to bank1_Commission in the second. Daily entries
                        ' follow for per_acc1 and card_acc1 in matching positions.
                        Insert_record1(bank1_Commission, per_ss, 0, card_acc1, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, eeee1, 0,
          ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
          "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")


                        '---------------------
                        Insert_record9("daily", per_ss, 0, per_acc1, decl, datese,
                              KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                              ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                        '--------------------
                        Insert_record9("daily", 0, per_ss, card_acc1, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")



                    End If

                End If
                ' The second card repeats the first with bank2_acc, card_acc2, Top_acc2, per_bank2
                ' and per_acc2, its descriptions embedding TextBox24.
                If tqm25 = 0 Then
                Else
                    If saveeee = 1 Then
                        cus_card1 = " رقم التفويض(" & TextBox24.Text.Trim & ")"
                        cus_card2 = " عمولة رقم التفويض(" & TextBox24.Text.Trim & ")"
                    ElseIf saveeee = 2 Then
                        cus_card1 = " دفعة مقدمة للفاتورة  رقم التفويض(" & TextBox24.Text.Trim & ")"
                        cus_card2 = " عمولة دفعة مقدمة للفاتورة رقم التفويض(" & TextBox24.Text.Trim & ")"
                        decl = cus_card1
                    End If
                    ' Like the first card, the amount goes to the bank table in the second
                    ' position and to the card account's daily entry, both before the commission
                    ' is computed.
                    Insert_record1(bank2_acc, tqm25, 0, ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                 "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, 0, card_acc2, decl, datese,
                               KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                               ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    '---------------------------------------

                    If per_bank2 > 0 Then
                        ' Same cap rule: with tqm25 = 300, Top_acc2 = 500 and per_bank2 = 0.01,
                        ' the amount is under the cap and per_ss = 3 before the TextBox1 factor.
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
                    '--------------------------------------------------------------------------------
                    If per_ss > 0 Then
                        '--------------------------------------------------------------
                        Insert_record1(bank2_acc, 0, per_ss, per_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, eeee1,
                        ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                        "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, 0, card_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, eeee1, 0,
           ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
           "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                        '---------------------
                        Insert_record9("daily", per_ss, 0, per_acc2, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                            ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                        '-----------------------
                        Insert_record9("daily", 0, per_ss, card_acc2, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                    End If

                End If
                ' The third card repeats the pattern with bank3_acc, card_acc3, Top_acc3,
                ' per_bank3 and per_acc3, its descriptions embedding TextBox26.
                If tqm27 = 0 Then
                Else
                    cus_card1 = " رقم التفويض(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, 0, ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                  "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, 0, card_acc3, decl, datese,
                   KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                   ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    '---------------------------------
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
                    '--------------------------------------------------------------------------------
                    If per_ss > 0 Then
                        '--------------------------------------------------------------
                        Insert_record1(bank3_acc, 0, per_ss, per_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, eeee1,
             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
             "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        ' The bank3_Commission entry carries cus_card2 as its description, while
                        ' the first card's matching entry carries cus_card1.
                        Insert_record1(bank3_Commission, per_ss, 0, card_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, eeee1, 0,
        ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
        "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                        '---------------------
                        Insert_record9("daily", per_ss, 0, per_acc3, decl, datese,
                              KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                              ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                        '-----------------------
                        Insert_record9("daily", 0, per_ss, card_acc3, decl, datese,
                              KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                              ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                    End If

                End If

                ' The fourth amount has no commission. It goes to box1 with ComboBox18 as its
                ' description and as the daily party.
                If tqm29 = 0 Then
                Else
                    '-------------------------------------
                    cus_card1 = ComboBox18.Text

                    Insert_record1(box1, tqm29, 0, ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, 0, ComboBox18.Text, decl, datese,
                          KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                          ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
            ElseIf KIND_R = "i18" And saveeee = 2 Then
                ' When saveeee is 2, the four amounts are posted with their own description texts,
                ' and commissions are not capped by Top_acc. The fourth amount is described by
                ' cus_card3. After the blocks, the absolute Label92 amount goes to paypay with
                ' cus_card4 and Label91, and to d_payment in daily.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                cus_card3 = "دفعة مقدمة لفاتورة على دفعتين"
                cus_card4 = "المبلغ المتبقي على فاتورة على دفعتين"
                '-----------------------------------------------
                If tqm22 = 0 Then
                Else
                    '-------------------------------------
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox9.Text.Trim & ")"
                    Insert_record1(bank1_acc, tqm22, 0, ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, 0, card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    '-------------------------------------------
                    If per_bank1 > 0 Then
                        ' Without the cap, tqm22 = 1000 and per_bank1 = 0.02 give 20 whatever
                        ' Top_acc1 holds, before the TextBox1 factor.
                        per_ss = tqm22 * per_bank1
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    '--------------------------------------------------------------------------------
                    If per_ss > 0 Then
                        '--------------------------------------------------------------
                        Insert_record1(bank1_acc, 0, per_ss, per_acc1, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, eeee1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                       "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        ' As in the single-payment case, the commission leaves bank1_acc and is
                        ' added to bank1_Commission in opposite positions, with the two daily
                        ' entries mirroring them.
                        Insert_record1(bank1_Commission, per_ss, 0, card_acc1, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, eeee1, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                 "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        '---------------------
                        Insert_record9("daily", per_ss, 0, per_acc1, decl, datese,
                              KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        '--------------------
                        Insert_record9("daily", 0, per_ss, card_acc1, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                    End If

                End If
                If tqm25 = 0 Then
                Else
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox24.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox24.Text.Trim & ")"

                    '---------------------------------------------------
                    Insert_record1(bank2_acc, tqm25, 0, ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, 0, card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    '------------------------------------------
                    If per_bank2 > 0 Then
                        ' The same uncapped rule applies to the second card, its descriptions
                        ' embedding TextBox24.
                        per_ss = tqm25 * per_bank2
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    '--------------------------------------------------------------------------------
                    If per_ss > 0 Then
                        '--------------------------------------------------------------
                        Insert_record1(bank2_acc, 0, per_ss, per_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, eeee1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                        "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, 0, card_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, eeee1, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                         "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        '---------------------
                        Insert_record9("daily", per_ss, 0, per_acc2, decl, datese,
                              KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        '-----------------------
                        Insert_record9("daily", 0, per_ss, card_acc2, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                    End If

                End If
                If tqm27 = 0 Then
                Else
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox26.Text.Trim & ")"
                    '----------------------------------------------------------------
                    Insert_record1(bank3_acc, tqm27, 0, ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, 0, card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    '--------------------------------------------------------------------------------
                    If per_bank3 > 0 Then
                        ' The same uncapped rule applies to the third card, its descriptions
                        ' embedding TextBox26.
                        per_ss = tqm27 * per_bank3
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    '-------------------------------------------------
                    If per_ss > 0 Then
                        '--------------------------------------------------------------
                        Insert_record1(bank3_acc, 0, per_ss, per_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, eeee1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                         "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, 0, card_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, eeee1, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
         "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        '---------------------
                        Insert_record9("daily", per_ss, 0, per_acc3, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        '-----------------------
                        Insert_record9("daily", 0, per_ss, card_acc3, decl, datese,
                             KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                    End If
                End If

                ' The fourth amount goes to box1 and to the ComboBox18 daily entry, with cus_card3
                ' as the box1 description.
                If tqm29 = 0 Then
                Else
                    '-------------------------------------------
                    Insert_record1(box1, tqm29, 0, ComboBox7.Text, cus_card3, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    '--------------------------------------
                    Insert_record9("daily", tqm29, 0, ComboBox18.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If


                '----------
                Insert_record1(paypay, Math.Abs(Val(Label92.Text)), 0, user_name, cus_card4, datese, new_number, KIND_A, TextBox17.Text, TextBox7.Text.Trim, orderz, Val(Label91.Text), ComboBox4.Text, "z", d_mklfa, eeee1, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                              "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                '------------------------------------------
                Insert_record9("daily", Math.Abs(Val(Label92.Text)), 0, d_payment, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If

            ' The discount entry is posted whenever Label2 isn't the text 0. An empty Label2 also
            ' passes this test, posting dd = 0 because desc defaulted to "0".
            If Label2.Text <> "0" Then
                '------------------------------------------------------
                Insert_record1(m_count2, dd, 0, TextBox2.Text.Trim, name29 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, dd, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                             "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                ' The daily entry names ComboBox8, the same control whose text gave m_count2.
                Insert_record9("daily", dd, 0, ComboBox8.Text, decl, datese,
                               KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            ' sa31 is Label22 times TextBox1. When the mchek 5 amounts summed in outt differ from
            ' it, the rest goes to ComboBox7 in daily. For example, sa31 = 500 with outt = 200
            ' writes 300, and outt = 0 writes 500. Equal values or a negative outt write nothing.
            If outt <> sa31 Then
                If outt > 0 Then
                    Insert_record9("daily", 0, sa31 - outt, ComboBox7.Text, decl, datese,
                       KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                  ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                ElseIf outt = 0 Then
                    Insert_record9("daily", 0, sa31, ComboBox7.Text, decl, datese,
                       KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim,
                  ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
            End If
            ' VAT is posted only when bas653 is the text 1 and sa32, Label25 times TextBox1, is
            ' positive. It goes to ACC_VAT in the third position and to the ComboBox15 daily
            ' entry.
            If bas653 = "1" Then
                If sa32 > 0 Then
                    '---------------------------------------------------
                    Insert_record1(ACC_VAT, 0, sa32, TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                   "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", 0, sa32, ComboBox15.Text, decl, datese,
                                   KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                                  ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
            End If
            ' Transport posts dd6 to m_count3 in the second position and to box3 in the third,
            ' with two matching daily entries. As with the discount, an empty TextBox8 passes the
            ' test and posts dd6 = 0.
            If TextBox8.Text.Trim <> "0" Then
                Insert_record1(m_count3, dd6, 0, ComboBox9.Text, name30 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, dd6, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record1(box3, 0, dd6, ComboBox10.Text, name30 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, C_mklfa, 0, dd6, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", dd6, 0, ComboBox9.Text, decl, datese,
                               KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, dd6, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record9("daily", 0, dd6, ComboBox10.Text, decl, datese,
                               KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, dd6,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If

            ' Tax is posted only when bas750 is the text 1 and Label61 is positive. eeee777 =
            ' Label61 * TextBox1 goes to the Tax_dec1 table in the second position.
            If bas750 = "1" Then
                If Val(Label61.Text.Trim) > 0 Then
                    Tax_dec1 = Modify_table(ComboBox22.Text)
                    Tax_dec1 = Modify_table(Tax_dec1)
                    Tax_dec1 = Modify_table(Tax_dec1)

                    eeee777 = Label61.Text.Trim * TextBox1.Text.Trim

                    ' Under i1 the matching third-position entry goes to name1. The last i2
                    ' branch, reached only when TextBox2 is empty, uses box1 and mtpx instead.
                    If KIND_R = "i1" Then

                        '------------------------------------------------------
                        Insert_record1(Tax_dec1, eeee777, 0, TextBox2.Text.Trim, bas751, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                        '-------------------------------------------------
                        Insert_record9("daily", eeee777, 0, ComboBox22.Text, bas751, datese,
                    KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                   ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        '-------------------------------------------------------
                        Insert_record1(name1, 0, eeee777, TextBox2.Text, bas751, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, "", 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                       "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", 0, eeee777, TextBox2.Text, bas751, datese,
                    KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                   ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    ElseIf KIND_R = "i2" And TextBox2.Text.Trim <> "" Then
                    ElseIf KIND_R = "i2" Then

                        '------------------------------------------------------
                        Insert_record1(Tax_dec1, eeee777, 0, TextBox2.Text.Trim, bas751, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                        '-------------------------------------------------
                        Insert_record9("daily", eeee777, 0, ComboBox22.Text, bas751, datese,
                    KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                   ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        '-------------------------------------------------------
                        Insert_record1(box1, 0, eeee777, TextBox2.Text, bas751, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, "", 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                                       "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", 0, eeee777, mtpx, bas751, datese,
                    KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                   ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
            End If

            ' net1 is the final gprof less the discount and transport texts, and per expresses it
            ' as a percentage of TextBox17, or 0 when TextBox17 is 0. For example, gprof 300,
            ' discount 20, transport 30 and TextBox17 1000 give net1 = 250 and per = 25.00.
            net1 = gprof - Label2.Text - TextBox8.Text.Trim

            If CDbl(TextBox17.Text.Trim) = 0 Then
                per = 0
            Else
                per = (net1 * 100) / TextBox17.Text.Trim
            End If
            ' per is rounded to two decimals through N2.
            per = per.ToString("N2")
            ' When per_dou is 1, total33 = Label69 * TextBox1 moves between two tables built from
            ' per_accc1 and per_accc2. Each entry names the other account as its party, and a
            ' daily entry mirrors each side.
            If per_dou = 1 Then
                per_accc1x = Modify_table(per_accc1)
                per_accc1x = Modify_table(per_accc1x)
                per_accc1x = Modify_table(per_accc1x)

                per_accc2x = Modify_table(per_accc2)
                per_accc2x = Modify_table(per_accc2x)
                per_accc2x = Modify_table(per_accc2x)

                total33 = Label69.Text.Trim * TextBox1.Text.Trim

                Insert_record1(per_accc1x, total33, 0, per_accc2, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", total33, 0, per_accc1, decl, datese,
  KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
 ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record1(per_accc2x, 0, total33, per_accc1, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, "", 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim,
                               "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", 0, total33, per_accc2, decl, datese,
                  KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0,
                 ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If
            '---------------------------------------------
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "اضافة", "ٍSave", "فواتير المبيعات", "Sales invoices", reselw, rsbar, new_number, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


        Catch ex As Exception
            ' The message box uses an exclamation icon. Nothing after the failing step runs, and
            ' the method then returns normally to its caller.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2444")
        End Try

    End Sub

End Class
