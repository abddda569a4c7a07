' Rebuilds one saved invoice (now_number_bill, ffar) from the form's current state. It first reads
' the stored invoice to find its account names, then deletes that bill's entries of every kind
' (i21, i22, i23) from each of those account tables, the daily journal, drarador36 and drarador30.
' After that it writes the invoice back: one drarador36 row per filled grid line, the drarador028
' rows, and daily and per-account entries chosen by KIND_R, depk and the payment combo. The
' deletes must run before the inserts, because both use the same bill number and kind keys.
Imports System.Data.SqlClient

Partial Public Class Form130
    Inherits Form

    ''' <summary>
    ''' Re-saves the invoice now_number_bill for ffar. It deletes every earlier ledger, journal and
    ''' line record of all three kinds (i21, i22, i23), then writes the grid lines, the drarador30
    ''' rows and the journal and account entries again from the form.
    ''' </summary>
    Sub upd()
        Try
            ' The bill number and ffar are concatenated with an empty string, so a Nothing value
            ' is sent as "" rather than as a null parameter.
            strSQL89 = "select * from drarador36 where taa01 = @bill and taa07 = @ffar"

            data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bill", now_number_bill & "")
            data_adapter89.SelectCommand.Parameters.AddWithValue("@ffar", ffar & "")
            data_set89 = New DataSet
            data_adapter89.Fill(data_set89)

            ' kk89 is the index of the last matching row. Rows.Count 3 gives 2, so the last row is
            ' read. With no rows it is -1 and the whole lookup block is skipped.
            kk89 = data_set89.Tables(0).Rows.Count - 1

            Dim dec_a As String
            Dim check_do As String
            Dim n_3 As String
            Dim nn_1 As String
            Dim n_2 As String
            Dim dec_b As String
            Dim dec_c As String

            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)
                check_do = data_row89("taa07")
                ' Only when the stored invoice kind (taa50) is i23 are the accounts held in taa51
                ' and taa52 cleared as well. The taa52 account is cleared only when its name comes
                ' back nonblank.
                If data_row89("taa50") = "i23" Then

                    ' Each stored account name is passed through Modify_table three times. The
                    ' same chain is applied to every name that is then used as a ledger table.
                    Dim tpepep As String = Modify_table(data_row89("taa51"))
                    tpepep = Modify_table(tpepep)
                    tpepep = Modify_table(tpepep)

                    Dim tpepep1 As String = Modify_table(data_row89("taa52"))
                    tpepep1 = Modify_table(tpepep1)
                    tpepep1 = Modify_table(tpepep1)
                    check_do = data_row89("taa07")
                    ' In each ledger call the table is the account name, and rows match on bnumber
                    ' = bill, acunt7 = kind and acunt11 = check_do. One call per kind removes i21,
                    ' i22 and i23 entries, whatever kind the bill had before.
                    delet_record89(tpepep, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", check_do)
                    delet_record89(tpepep, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", check_do)
                    delet_record89(tpepep, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", check_do)

                    If tpepep1 <> "" Then
                        delet_record89(tpepep1, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", check_do)
                        delet_record89(tpepep1, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", check_do)
                        delet_record89(tpepep1, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", check_do)
                    End If


                End If

                ' The account names kept in taa23, taa53, taa02, taa19, taa24 and taa54 of the
                ' stored row are decoded here. All entries for this bill are then cleared from
                ' each of those account tables below.
                dec_a = Modify_table(data_row89("taa23"))
                dec_a = Modify_table(dec_a)
                dec_a = Modify_table(dec_a)

                n_3 = Modify_table(data_row89("taa53"))
                n_3 = Modify_table(n_3)
                n_3 = Modify_table(n_3)

                nn_1 = Modify_table(data_row89("taa02"))
                nn_1 = Modify_table(nn_1)
                nn_1 = Modify_table(nn_1)

                n_2 = Modify_table(data_row89("taa19"))
                n_2 = Modify_table(n_2)
                n_2 = Modify_table(n_2)


                dec_b = Modify_table(data_row89("taa24"))
                dec_b = Modify_table(dec_b)
                dec_b = Modify_table(dec_b)

                dec_c = Modify_table(data_row89("taa54"))
                dec_c = Modify_table(dec_c)
                dec_c = Modify_table(dec_c)
            End If

            delet_record89(dec_a, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", check_do)
            delet_record89(dec_a, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", check_do)
            delet_record89(dec_a, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", check_do)

            ' For the daily journal the key order differs. daily7 holds the kind and daily8 the
            ' bill number, the reverse of the ledger calls.
            delet_record89("daily", "daily7", "i21", "daily8", now_number_bill, "daily10", check_do)
            delet_record89("daily", "daily7", "i22", "daily8", now_number_bill, "daily10", check_do)
            delet_record89("daily", "daily7", "i23", "daily8", now_number_bill, "daily10", check_do)

            delet_record89(dec_b, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", check_do)
            delet_record89(dec_b, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", check_do)
            delet_record89(dec_b, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", check_do)

            delet_record89(n_2, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", check_do)
            delet_record89(n_2, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", check_do)
            delet_record89(n_2, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", check_do)

            delet_record89(n_3, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", check_do)
            delet_record89(n_3, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", check_do)
            delet_record89(n_3, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", check_do)

            delet_record89(dec_c, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", check_do)
            delet_record89(dec_c, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", check_do)
            delet_record89(dec_c, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", check_do)

            ' Only the taa02 account is skipped when blank. The other five account names are
            ' always used for deletes.
            If nn_1 <> "" Then

                delet_record89(nn_1, "bnumber", now_number_bill, "acunt7", "i21", "acunt11", check_do)
                delet_record89(nn_1, "bnumber", now_number_bill, "acunt7", "i22", "acunt11", check_do)
                delet_record89(nn_1, "bnumber", now_number_bill, "acunt7", "i23", "acunt11", check_do)

            End If

            ' Old line rows of every kind are removed for this bill and ffar, so the grid loop
            ' below can insert them fresh.
            delet_record89("drarador36", "taa01", now_number_bill, "taa07", ffar, "taa50", "i21")
            delet_record89("drarador36", "taa01", now_number_bill, "taa07", ffar, "taa50", "i22")
            delet_record89("drarador36", "taa01", now_number_bill, "taa07", ffar, "taa50", "i23")
            ' These rows are rebuilt from drarador028 after the grid loop.
            delet_record99("drarador30", "taa07", now_number_bill, "taa08", ffar)


            scub = TextBox7.Text.Trim

            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)

            ' Finds the card setup whose taa03 or taa04 equals ComboBox12's text and keeps the
            ' last match. If nothing matches, per_bank, card_acc, per_acc and the decoded
            ' tcard_acc and tper_acc keep whatever values they already held.
            strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                per_bank = data_row2("taa05")
                card_acc = data_row2("taa06")
                per_acc = data_row2("taa07")

                tcard_acc = Modify_table(card_acc)
                tcard_acc = Modify_table(tcard_acc)
                tcard_acc = Modify_table(tcard_acc)

                tper_acc = Modify_table(per_acc)
                tper_acc = Modify_table(tper_acc)
                tper_acc = Modify_table(tper_acc)
            End If

            ' paypay, name1, m_count1, m_count2, m_count4 and box1 are account names decoded with
            ' the same triple Modify_table chain. They are the targets of the ledger inserts
            ' further down.
            paypay = Modify_table(d_payment)
            paypay = Modify_table(paypay)
            paypay = Modify_table(paypay)


            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)


            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)

            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)

            m_count4 = Modify_table(bas249)
            m_count4 = Modify_table(m_count4)
            m_count4 = Modify_table(m_count4)

            dis = 0
            ' A blank TextBox6 is set to "0", so both the stored line rows and dufff2 treat it as
            ' zero.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If

            ' The payment combo is matched on both its Arabic and English labels. Only the cash
            ' kind runs drawer() before the lines are written.
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                drawer()
            End If

            Dim pp As Decimal
            Dim pp1 As Decimal
            ' The upper bound cr11 is inclusive. A row is skipped (pio = 1) when Column1 is empty
            ' or reading it throws, for example on the grid's new-row placeholder.
            For j As Integer = 0 To cr11
                Try
                    n_1 = DataGridView1.Rows(j).Cells("Column1").Value
                    If n_1 = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch R As Exception
                    pio = 1
                End Try

                If pio <> 1 Then

                    ' Sppr computes ppr from the current index and cr11, and the bar is moved to
                    ' that value for each written line.
                    Sppr(j, cr11)
                    ProgressBar1.Value = ppr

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
                        defaa = CDbl(defaa.ToString(countn))
                        defaa1 = 1
                    End If

                    ' Writes one drarador36 row per grid line. It repeats the invoice header
                    ' fields on every row and passes j as the line's position.
                    insert_record141("drarador36", now_number_bill, TextBox2.Text.Trim, Label29.Text, TextBox7.Text, TextBox3.Text, ComboBox19.Text, ComboBox5.Text, ComboBox14.Text, ComboBox20.Text, TextBox4.Text.Trim, ComboBox3.Text, DomainUpDown1.Text, Label48.Text, Label216.Text, Val(TextBox1.Text.Trim), ComboBox2.Text, ComboBox1.Text, TextBox9.Text.Trim, ComboBox4.Text, datese, tt_time, ComboBox6.Text, _
                                    ComboBox7.Text, ComboBox8.Text, "", "", datese3, TextBox15.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, 0, Label22.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, DataGridView1.Rows(j).Cells("Column1").Value, DataGridView1.Rows(j).Cells("Column2").Value, DataGridView1.Rows(j).Cells("Column15").Value, DataGridView1.Rows(j).Cells("Column12").Value, _
                                    DataGridView1.Rows(j).Cells("Column13").Value, DataGridView1.Rows(j).Cells("Column22").Value, DataGridView1.Rows(j).Cells("Column21").Value, DataGridView1.Rows(j).Cells("Column3").Value, DataGridView1.Rows(j).Cells("Column7").Value, DataGridView1.Rows(j).Cells("Column10").Value, user_name, old_orderz, 0, j, DataGridView1.Rows(j).Cells("Column14").Value, KIND_R, card_acc, per_acc, d_payment, bas249, "", DataGridView1.Rows(j).Cells("Column18").Value, _
                                    DataGridView1.Rows(j).Cells("Column19").Value, ComboBox11.Text, ComboBox13.Text, DataGridView1.Rows(j).Cells("Column16").Value, DataGridView1.Rows(j).Cells("Column17").Value, TextBox13.Text.Trim, TextBox14.Text.Trim, "", balnc_i, DataGridView1.Rows(j).Cells("Column20").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' Column10 is converted only when the invoice currency differs from bas42. For
                    ' example, Column10 40 at rate 3.75 gives pp 150, while pp1 stays 40 as the
                    ' original-currency amount.
                    If bas42 = ComboBox3.Text Then
                        pp = DataGridView1.Rows(j).Cells("Column10").Value
                        pp1 = DataGridView1.Rows(j).Cells("Column10").Value
                    Else
                        pp = DataGridView1.Rows(j).Cells("Column10").Value * TextBox1.Text.Trim
                        pp1 = DataGridView1.Rows(j).Cells("Column10").Value
                    End If

                    Dim nn As String
                    ' The entry text is Column2, two spaces, a dash, then Column1, for example
                    ' "Item  -A12".
                    nn = DataGridView1.Rows(j).Cells("Column2").Value & "  -" & DataGridView1.Rows(j).Cells("Column1").Value

                    ' Each line posts its amount to the m_count1 account in the third argument
                    ' position. The paired entries below place amounts second for the opposite
                    ' side.
                    insert_record1(m_count1, 0, pp, name25, nn, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, "", 0, pp1, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

                End If
55:
            Next

            ' Every drarador028 row is copied into drarador30 and tagged with this bill number.
            strsql14 = "select * from drarador028 "

            data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
            data_set14 = New DataSet
            data_adapter14.Fill(data_set14)
            kk14 = data_set14.Tables(0).Rows.Count - 1

            ' kk14 is Rows.Count - 1, so an empty drarador028 adds nothing. Columns are passed in
            ' the order taa05, taa01, taa02, taa03, taa04, taa06, then the bill number and
            ' ComboBox5.
            For i As Integer = 0 To kk14
                data_row14 = data_set14.Tables(0).Rows(i)
                insert_record003("drarador30", data_row14("taa05"), data_row14("taa01"), data_row14("taa02"), data_row14("taa03"), data_row14("taa04"), data_row14("taa06"), now_number_bill, ComboBox5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next


            ' Val reads only leading numeric text, so a blank or non-numeric box counts as 0. A
            ' total of 200 at rate 3.75 gives dufff 750. Discount 10 at the same rate gives dufff2
            ' 37.5.
            Dim dufff As Decimal = Val(TextBox17.Text.Trim) * Val(TextBox1.Text.Trim)
            Dim dufff2 As Decimal = Val(TextBox6.Text.Trim) * Val(TextBox1.Text.Trim)

            Dim nnnnn As String
            Dim nn33 As String

            ' nnnnn names the party on the first daily entry. For i21 it is the customer name. For
            ' i22 it is the name, or ComboBox4 when blank. For i23 it is the name, with nn33 set
            ' to the card account, or else the card account itself.
            If KIND_R = "i21" Then
                nnnnn = TextBox2.Text.Trim
            ElseIf KIND_R = "i22" Then
                If TextBox2.Text.Trim <> "" Then
                    nnnnn = TextBox2.Text.Trim
                Else
                    nnnnn = ComboBox4.Text
                End If
            ElseIf KIND_R = "i23" Then


                If TextBox2.Text.Trim <> "" Then
                    nnnnn = TextBox2.Text.Trim
                    nn33 = card_acc
                Else
                    nnnnn = card_acc

                End If


            End If

            ' The two daily entries mirror each other. dufff goes on nnnnn in one amount position
            ' and on ComboBox7's account in the other.
            insert_record9("daily", dufff, "0", nnnnn, decl, datese, KIND_A & " " & now_number_bill, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, now_number_bill, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")
            insert_record9("daily", 0, dufff, ComboBox7.Text, decl, datese, KIND_A & " " & now_number_bill, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, now_number_bill, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")

            ' Branch order matters. A named i22 customer is handled by the first i22 branch, so
            ' the depk branches apply only to an unnamed i22 bill. i22 with depk 2 writes no
            ' entries here.
            If KIND_R = "i21" Then
                insert_record1(name1, dufff, 0, TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i22" And TextBox2.Text.Trim <> "" Then
                insert_record1(name1, dufff, 0, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                ' A named i22 customer gets an entry and its reverse under name1, then the box1
                ' entry and two mirrored daily rows.
                insert_record1(name1, 0, dufff, TextBox2.Text, name26, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                insert_record1(box1, dufff, 0, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, dufff, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                insert_record9("daily", dufff, 0, ComboBox4.Text, decl, datese, KIND_A & " " & now_number_bill, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")
                insert_record9("daily", 0, dufff, TextBox2.Text, name26, datese, KIND_A & " " & now_number_bill, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i22" And depk = 0 Then
                insert_record1(box1, dufff, 0, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i22" And depk = 1 Then
                declL = TextBox7.Text
                declL1 = name27 & " " & TextBox7.Text.Trim
                declL2 = name28 & " " & TextBox7.Text.Trim
                ' dufff is recomputed from TextBox16 times the rate. This value is used only
                ' inside this branch: TextBox16 20 at rate 3.75 gives 75.
                dufff = TextBox16.Text.Trim * TextBox1.Text.Trim
                insert_record1(box1, CDbl(TextBox16.Text.Trim), 0, TextBox2.Text.Trim, declL1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", "z", ComboBox19.Text.Trim, dufff, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                ' The second depk 1 entry goes to the paypay account with Label102's amount.
                ' TextBox16's value and ComboBox4 are carried in the later argument positions.
                insert_record1(paypay, CDbl(Label102.Text.Trim), 0, user_name, declL2, datese, now_number_bill, KIND_A, TextBox17.Text, TextBox7.Text.Trim, old_orderz, Val(TextBox16.Text), ComboBox4.Text, "z", ComboBox19.Text.Trim, dufff, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i22" And depk = 2 Then
            ElseIf KIND_R = "i23" Then


                If TextBox2.Text.Trim <> "" Then

                    insert_record1(name1, dufff, 0, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                    insert_record1(name1, 0, dufff, TextBox2.Text, name26, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

                    insert_record1(tcard_acc, dufff, 0, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, dufff, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

                    ' The card fee is a percentage of dufff. With dufff 750 and per_bank 2 this
                    ' gives 15, then formatted with countn. Nothing is posted when the result is
                    ' zero or per_bank is not positive.
                    If per_bank > 0 Then
                        per_ss = dufff * per_bank / 100
                        per_ss = CDbl(Format(per_ss, countn))
                    Else
                        per_ss = 0
                    End If

                    If per_ss > 0 Then
                        ' The fee moves from the card account (tcard_acc) to the per_acc account
                        ' (tper_acc) as a pair of opposite entries.
                        insert_record1(tcard_acc, 0, per_ss, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, 0, dufff, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                        insert_record1(tper_acc, per_ss, 0, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, dufff, 0, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                    End If

                    ' This daily row uses nn33, the card account set earlier only for a named i23
                    ' customer.
                    insert_record9("daily", dufff, "0", nn33, decl, datese, KIND_A & " " & now_number_bill, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")

                    insert_record9("daily", 0, dufff, TextBox2.Text, name26, datese, KIND_A & " " & now_number_bill, "", ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ComboBox5.Text, "1", "", "", "", "", "", "", "", "", "")
                Else
                    ' Without a customer name, an i23 bill posts only to the card account and the
                    ' fee pair. It writes no name1 entries and no daily rows.
                    insert_record1(tcard_acc, dufff, 0, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

                    If per_bank > 0 Then
                        per_ss = dufff * per_bank / 100
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = 0
                    End If

                    If per_ss > 0 Then
                        insert_record1(tcard_acc, 0, per_ss, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, 0, dufff, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                        insert_record1(tper_acc, per_ss, 0, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, dufff, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
                    End If
                End If
            End If

            ' A discount entry is written to the m_count2 account with dufff2 whenever Label2
            ' shows anything other than "0".
            If Label2.Text <> "0" Then
                insert_record1(m_count2, dufff2, 0, TextBox2.Text.Trim, name29 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, dufff2, 0, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")
            End If

            Dim ppe, ppe1 As Decimal
            ' Same conversion rule as the grid lines. ppe is in the base currency and ppe1 keeps
            ' TextBox17's original amount.
            If bas42 = ComboBox3.Text Then
                ppe = TextBox17.Text.Trim
                ppe1 = TextBox17.Text.Trim
            Else
                ppe = TextBox17.Text.Trim * Val(TextBox1.Text.Trim)
                ppe1 = TextBox17.Text.Trim
            End If

            insert_record1(m_count4, ppe, 0, name25, TextBox3.Text.Trim, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, ComboBox19.Text.Trim, 0, ppe1, ComboBox3.Text, Val(TextBox1.Text.Trim), KIND_E, KIND_R, datese_ne, "", "", ComboBox5.Text, "1", "", "", "", "", "", "", "", "")

        Catch ex As Exception
            ' Any exception skips every remaining step and shows its message. Deletes and inserts
            ' that already ran are left in place.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3219")
        End Try
    End Sub

End Class
