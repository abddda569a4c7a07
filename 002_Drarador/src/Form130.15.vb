' Saves the sale on the form as a series of database inserts inside one Try block. It first
' converts the total and the exchange rate. It then takes a new invoice number from get_number,
' gives the history row a bar one above the highest existing one, and resolves account names
' through repeated Modify_table passes and a card lookup in drarador021. Each filled grid line
' becomes a drarador36 row plus an insert_record1 entry, and drarador028 is copied into
' drarador30. Daily and insert_record1 entries are then written in a pattern chosen by KIND_R,
' depk and whether TextBox2 holds text. Values pass between steps through form-level fields such
' as new_number, orderz, price77 and the resolved accounts, so the steps depend on running in this
' order.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Math

Partial Public Class Form130
    Inherits System.Windows.Forms.Form


    Sub sa()



        Try
            Dim dbDataSet As New DataSet
            Dim strSQL As String

            'updtae informdation****************************************

            '**********************************************************

            '*******************************************************
            Call lap_datagridveiw1()

            ' The total, and the rate of a foreign-currency sale, are converted here so that a value
            ' that cannot be converted ends the save before any row is written.
            Dim chk_total As Decimal = TextBox17.Text.Trim
            If bas42 <> ComboBox3.Text Then
                Dim chk_rate As Double = CDbl(TextBox1.Text.Trim)
            End If

            Call get_number("drarador36")

            ' new_number, as left by get_number, becomes the invoice number on the history,
            ' drarador36, drarador30, daily and insert_record1 rows written below.
            ToolStripTextBox1.Text = new_number
            '***************************************************
            strSQL = "select top 1 * from history order by bar DESC"
            ' The query returns at most one row, so maxRow123 is 0 or -1. If the highest bar is
            ' 57, orderz becomes 58, and an empty history table starts at 1.
            Dim dbDataAdapter123 As New SqlClient.SqlDataAdapter(strSQL, CSUD)
            dbDataSet = New DataSet
            dbDataAdapter123.Fill(dbDataSet)
            Dim maxRow123 As Integer
            maxRow123 = dbDataSet.Tables(0).Rows.Count - 1
            If maxRow123 >= 0 Then

                orderz = dbDataSet.Tables(0).Rows(maxRow123).Item("bar")
                orderz = orderz + 1

            Else
                orderz = 1
            End If

            namze = KIND_E
            kind_m = KIND_R
            ' orderz, stored here on the history row, is passed to every later insert, so all rows
            ' of this save share it.
            Call Insert_record69("history", orderz, KIND_A, new_number, ToolStripLabel3.Text.Trim, datese, new_date, namze, kind_m, "", "")


            scub = TextBox7.Text.Trim

            '**********************************************************************
            box1 = Modify_table(ComboBox4.Text)
            ' box1 starts from ComboBox4.Text and goes through Modify_table three times in all,
            ' and the same triple pass is applied below to card_acc, per_acc, d_payment, TextBox2,
            ' ComboBox7, ComboBox8 and bas249. Every insert_record1 call takes one of these passed
            ' values as its first argument, while drarador36 and the daily rows receive the raw
            ' text.
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)


            ' One parameter is matched against both taa03 and taa04, so ComboBox12 text equal to
            ' either column selects the card row.
            strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' When no drarador021 row matches, per_bank, card_acc, per_acc, tcard_acc and tper_acc
            ' are not reset and keep whatever they held before this call; with several matches the
            ' last row wins.
            If kk2 >= 0 Then


                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' taa05 becomes per_bank, the percentage used for the fee in the i23 branch, while
                ' taa06 and taa07 give the two accounts that fee entries are written to.
                per_bank = data_row2.Item("taa05")
                card_acc = data_row2.Item("taa06")
                per_acc = data_row2.Item("taa07")

                tcard_acc = Modify_table(card_acc)
                tcard_acc = Modify_table(tcard_acc)
                tcard_acc = Modify_table(tcard_acc)

                tper_acc = Modify_table(per_acc)
                tper_acc = Modify_table(tper_acc)
                tper_acc = Modify_table(tper_acc)

            End If
            '************************************************************
            paypay = Modify_table(d_payment)

            paypay = Modify_table(paypay)

            paypay = Modify_table(paypay)
            '***********************************************************

            name1 = Modify_table(TextBox2.Text.Trim)

            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            ' m_count1 receives the entry for each grid line and m_count2 the discount entry.
            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)
            '*********************************************************
            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)

            m_count4 = Modify_table(bas249)

            m_count4 = Modify_table(m_count4)
            m_count4 = Modify_table(m_count4)

            dis = 0

            ' An empty discount box is stored as "0" so the drarador36 rows never carry an empty
            ' discount.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"

            End If
            '**********************************************************
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ' drawer runs once, before any line is saved, and only for the two cash labels.
                Call drawer()
            End If


            Dim cu11 As Decimal
            Dim cost_w1 As Decimal
            Dim dv1 As Decimal
            Dim dv2 As Decimal
            Dim decl1 As String

            ' cr11 is not assigned in this method. The loop visits indexes 0 through cr11
            ' inclusive, and a line is skipped when its Column1 is blank or when reading it
            ' throws, for example when the index is past the last grid row.
            For i As Integer = 0 To cr11 Step 1


                Try
                    n_1 = DataGridView1.Rows(i).Cells("Column1").Value
                    If n_1 = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch ex As Exception
                    pio = 1
                End Try

                If pio = 1 Then

                Else


                    '************************************************************************************
                    Call Sppr(i, cr11)
                    ' Sppr turns i and cr11 into ppr for the progress bar, so skipped lines do not
                    ' move it.
                    ProgressBar1.Value = ppr


                    ' VB binds And tighter than Or, so each cash test reads as (label And depk) Or
                    ' (other label And depk). Card, credit, and cash with depk 0 set both flags to
                    ' 0, and only cash with depk 1 takes the amount from TextBox16. Any other
                    ' combination leaves defaa and defaa1 as they were before this line.
                    If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then

                        defaa = 0
                        defaa1 = 0
                    ElseIf ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then

                        defaa = 0

                        defaa1 = 0
                    ElseIf ComboBox1.Text = "نقدي" And depk = 0 Or ComboBox1.Text = "Cash" And depk = 0 Then

                        defaa = 0
                        defaa1 = 0

                    ElseIf ComboBox1.Text = "نقدي" And depk = 1 Or ComboBox1.Text = "Cash" And depk = 1 Then

                        defaa = TextBox16.Text.Trim


                        ' The TextBox16 amount is formatted with the countn format string and read
                        ' back as a Double, and defaa1 becomes 1 only in this branch.
                        defaa = CDbl(defaa.ToString(countn))
                        defaa1 = 1
                    End If

                    ' One drarador36 row per grid line, with i as the line index and orderz linking
                    ' it to the history row.
                    Call insert_record141("drarador36", new_number, TextBox2.Text.Trim, Label29.Text, TextBox7.Text, TextBox3.Text, ComboBox19.Text, ComboBox5.Text, ComboBox14.Text, ComboBox20.Text, TextBox4.Text.Trim, ComboBox3.Text, DomainUpDown1.Text,
                                   Label48.Text, Label216.Text, Val(TextBox1.Text.Trim), ComboBox2.Text, ComboBox1.Text, TextBox9.Text.Trim, ComboBox4.Text, datese, tt_time, ComboBox6.Text, ComboBox7.Text, ComboBox8.Text, "", "", datese3, TextBox15.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, 0, Label22.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column15").Value, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column10").Value, ToolStripLabel3.Text, orderz, 0, i, DataGridView1.Rows(i).Cells("Column14").Value, KIND_R, card_acc, per_acc, d_payment, bas249, "", DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, ComboBox11.Text, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column16").Value, DataGridView1.Rows(i).Cells("Column17").Value, TextBox13.Text.Trim, TextBox14.Text.Trim, "", balnc_i, DataGridView1.Rows(i).Cells("Column20").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' cu11 is the line's Column10 value in the base currency and cost_w1 the value
                    ' as entered. With Column10 = 100 and a rate of 3.75, cu11 is 375 and cost_w1
                    ' is 100; when ComboBox3 equals bas42, both are 100.
                    If bas42 = ComboBox3.Text Then
                        cu11 = DataGridView1.Rows(i).Cells("Column10").Value

                        cost_w1 = DataGridView1.Rows(i).Cells("Column10").Value
                    Else
                        ' TextBox1.Text is converted implicitly here, unlike Val elsewhere; a
                        ' non-numeric value is caught before the first row is written.
                        cu11 = DataGridView1.Rows(i).Cells("Column10").Value * TextBox1.Text.Trim

                        cost_w1 = DataGridView1.Rows(i).Cells("Column10").Value
                    End If

                    ' decl1 joins Column2, two spaces, a dash and Column1, so "Bolt" and "A12"
                    ' give "Bolt  -A12". It describes this line's m_count1 entry, which carries
                    ' cu11 in the third amount position.
                    decl1 = DataGridView1.Rows(i).Cells("Column2").Value & "  " & "-" & DataGridView1.Rows(i).Cells("Column1").Value
                    Call insert_record1(m_count1, "0", cu11, name25, decl1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, "", 0, cost_w1, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

                End If
55:
            Next

            '***************************************************************************************************
            '***************************************************************************************************


            Dim fg As Integer

            ' Every drarador028 row is copied into drarador30 under the new invoice number; an empty
            ' drarador028 copies nothing.
            strSQL14 = "select * from drarador028 "
            data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
            data_set14 = New DataSet
            data_adapter14.Fill(data_set14)
            kk14 = data_set14.Tables(0).Rows.Count - 1
            For fg = 0 To kk14 Step 1

                data_row14 = data_set14.Tables(0).Rows(fg)

                Call insert_record003("drarador30", data_row14.Item("taa05"), data_row14.Item("taa01"), data_row14.Item("taa02"), data_row14.Item("taa03"), data_row14.Item("taa04"), data_row14.Item("taa06"),
                                 new_number, ComboBox5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next

            '***************************************************************************************

            Dim price77 As Decimal
            Dim price88 As Decimal

            ' Val reads only a leading number with a dot as the decimal separator and gives 0 for
            ' text it cannot read, so an empty rate box makes price77 and price88 zero. A total of
            ' 200 at a rate of 3.75 gives price77 = 750.
            price77 = Val(TextBox17.Text.Trim) * Val(TextBox1.Text.Trim)

            price88 = Val(TextBox6.Text.Trim) * Val(TextBox1.Text.Trim)

            Dim a1, a2 As String

            ' a1 names the account for the first daily row: TextBox2 text for i21, TextBox2 text
            ' or else ComboBox4.Text for i22, and TextBox2 text or else card_acc for i23. a2 is
            ' set only for i23 with TextBox2 filled, and any other KIND_R leaves a1 unset. The two
            ' daily rows that follow carry price77 in opposite amount positions, one against a1
            ' and one against ComboBox7.Text.
            If KIND_R = "i21" Then

                a1 = TextBox2.Text.Trim
            ElseIf KIND_R = "i22" Then

                If TextBox2.Text.Trim <> "" Then
                    a1 = TextBox2.Text.Trim

                Else

                    a1 = ComboBox4.Text
                End If

            ElseIf KIND_R = "i23" Then


                If TextBox2.Text.Trim <> "" Then
                    a1 = TextBox2.Text.Trim
                    a2 = card_acc
                Else
                    a1 = card_acc
                End If

            End If


            '*********************************************************
            Call insert_record9("daily", price77, "0", a1, decl, datese, KIND_A & " " & new_number, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, new_number, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")

            '*******************************************************
            Call insert_record9("daily", "0", price77, ComboBox7.Text, decl, datese, KIND_A & " " & new_number, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, new_number, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")


            '************************************************************
            '**************************************
            '**************************************
            '*************************************************************************************
            '**************************************
            '*************************************************************************************


            If KIND_R = "i21" Then


                ' i21 adds a single entry to name1, the resolved TextBox2 text.
                Call insert_record1(name1, price77, "0", TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i22" And TextBox2.Text.Trim <> "" Then



                ' An i22 sale with TextBox2 filled takes this branch whatever depk holds, so the
                ' depk branches below run only when TextBox2 is empty. This branch writes price77
                ' to name1 in both positions (the second with name26 as description), then to
                ' box1, then as two more daily rows.
                Call insert_record1(name1, price77, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")


                Call insert_record1(name1, "0", price77, TextBox2.Text, name26, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")


                Call insert_record1(box1, price77, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, price77, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

                Call insert_record9("daily", price77, "0", ComboBox4.Text, decl, datese, KIND_A & " " & new_number, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")
                Call insert_record9("daily", "0", price77, TextBox2.Text, name26, datese, KIND_A & " " & new_number, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")


            ElseIf KIND_R = "i22" And depk = 0 Then


                ' With depk 0, the whole amount goes to box1 in one entry and no further daily
                ' rows are added.
                Call insert_record1(box1, price77, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")


            ElseIf KIND_R = "i22" And depk = 1 Then

                declL = TextBox7.Text
                ' declL1 and declL2 put name27 and name28 in front of the TextBox7 text, as
                ' descriptions for the two entries below.
                declL1 = name27 & " " & TextBox7.Text.Trim
                declL2 = name28 & " " & TextBox7.Text.Trim

                ' price77 is recomputed as TextBox16 times the rate, and only the two entries
                ' below carry this value; no later step reads price77.
                price77 = TextBox16.Text.Trim * TextBox1.Text.Trim


                Call insert_record1(box1, CDbl(TextBox16.Text.Trim), "0", TextBox2.Text.Trim, declL1, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", "z", ComboBox19.Text.Trim, price77, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                ' This entry goes to paypay, the resolved d_payment account, for the Label102
                ' amount under user_name. It puts TextBox16 and ComboBox4.Text in positions that
                ' most other calls fill with 0 and "".
                Call insert_record1(paypay, CDbl(Label102.Text.Trim), "0", user_name, declL2, datese, new_number, KIND_A, TextBox17.Text, TextBox7.Text.Trim, orderz, Val(TextBox16.Text), ComboBox4.Text, "z", ComboBox19.Text.Trim, price77, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")


            ElseIf KIND_R = "i22" And depk = 2 Then


            ElseIf KIND_R = "i23" Then


                ' i23 always writes price77 to tcard_acc. With TextBox2 filled, it also writes
                ' both positions to name1 and two daily rows, the first against a2, which holds
                ' card_acc.
                If TextBox2.Text.Trim <> "" Then

                    Call insert_record1(name1, price77, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")


                    Call insert_record1(name1, "0", price77, TextBox2.Text, name26, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                    Call insert_record1(tcard_acc, price77, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, price77, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

                    If per_bank > 0 Then
                        ' The fee is per_bank percent of price77, rounded through the countn
                        ' format, so 1000 at 2.5 gives 25. The fee pair, written only when per_ss
                        ' is above zero, puts per_ss in the third amount position for tcard_acc
                        ' and the second for tper_acc.
                        per_ss = (price77 * per_bank) / 100

                        per_ss = CDbl(Format(per_ss, countn))
                    Else
                        per_ss = 0

                    End If

                    If per_ss > 0 Then

                        Call insert_record1(tcard_acc, 0, per_ss, TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, 0, price77, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                        Call insert_record1(tper_acc, per_ss, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, price77, 0, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                    End If
                    '*********************************************************
                    Call insert_record9("daily", price77, "0", a2, decl, datese, KIND_A & " " & new_number, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")


                    Call insert_record9("daily", "0", price77, TextBox2.Text, name26, datese, KIND_A & " " & new_number, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")


                Else

                    ' Without TextBox2 text, i23 writes only the tcard_acc entry and the fee pair,
                    ' with no daily rows.
                    Call insert_record1(tcard_acc, price77, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")


                    If per_bank > 0 Then
                        per_ss = (price77 * per_bank) / 100

                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = 0

                    End If
                    If per_ss > 0 Then

                        Call insert_record1(tcard_acc, 0, per_ss, TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, 0, price77, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

                        Call insert_record1(tper_acc, per_ss, "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, price77, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                    End If

                End If

            End If
            ' The discount entry depends on Label2, not on TextBox6. It writes price88, the
            ' TextBox6 discount times the rate, to m_count2 with name29 in front of the
            ' description.
            If Label2.Text <> "0" Then


                Call insert_record1(m_count2, price88, "0", TextBox2.Text.Trim, name29 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, price88, 0, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

            End If

            '****************************ربح مخزون
            If bas42 = ComboBox3.Text Then
                ' dv1 is the TextBox17 total in the base currency and dv2 the total as entered, so
                ' 200 at a rate of 3.75 gives 750 and 200.
                dv1 = TextBox17.Text.Trim
                dv2 = TextBox17.Text.Trim
            Else
                dv1 = TextBox17.Text.Trim * Val(TextBox1.Text.Trim)
                dv2 = TextBox17.Text.Trim
            End If

            ' This last entry is written for every KIND_R. It goes to m_count4, the resolved
            ' bas249 account, with name25 and the TextBox3 text.
            Call insert_record1(m_count4, dv1, "0", name25, TextBox3.Text.Trim, datese, new_number, KIND_A, TextBox7.Text.Trim, 0, orderz, 0, "", 0, ComboBox19.Text.Trim, 0, dv2, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

        Catch ex As Exception
            ' Any exception from any step lands here and only shows its message. Inserts made
            ' before the failure are not undone, and the steps after it are skipped.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2444")
        End Try


    End Sub

End Class
