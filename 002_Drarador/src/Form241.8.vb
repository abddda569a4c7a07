' Rewrites a saved purchase-return invoice in place. Upd logs the edit, finds the invoice's
' existing rows in bill4, and deletes everything the earlier save posted under the same bill
' number: per-material rows, libraa19 rows, account-ledger rows for both the cash and credit
' return kinds, daily journal rows and the bill4 rows. It then re-reads the account names from the
' form and walks DataGridView1 to insert fresh bill4, material and ledger rows for each line. It
' ends with the header journal entries for goods, VAT, supplier or cash box, discount and freight.
' The deletions must finish before any insert, and the old account names must be read before the
' form values replace them.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.DotNetBar
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works through many module-level fields (now_number_bill115, old_orderz, ACC_VAT, data_row89,
    ''' cr11 and others) and leaves them holding this invoice's values afterwards. Any exception
    ''' skips the remaining steps, shows a message box and still reaches the Finally block.
    ''' </summary>
    Public Sub Upd()
        Try
            ' rr_his receives the history rows whose name contains the Arabic "purchase return
            ' invoice" text and whose number is this bill's number.
            Dim rr_his As New DataSet
            Dim str_his As String

            Dim weisood As String = "فاتورة مرتجع شراء"
            ' Writes the "edit" entry to libraa21 with the current date, a 12-hour time and a
            ' 24-hour time, before any data is touched, so the log entry exists even if a later
            ' step fails.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "تعديل", "Update", "فواتير مرتجع المشتريات", "Purchases Returns Invoice", reselw, rsbar, now_number_bill115, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            str_his = "select * from history where name like'%" & weisood & "%' and number = @number"
            Dim adapter_his As New SqlDataAdapter(str_his, CSUD)
            adapter_his.SelectCommand.Parameters.AddWithValue("@number", CStr(now_number_bill115))

            rr_his = New DataSet
            adapter_his.Fill(rr_his)
            ' The last returned row supplies old_orderz. When nothing matches, old_orderz keeps
            ' whatever value it held before this call.
            Dim kkhis = rr_his.Tables(0).Rows.Count - 1
            If kkhis >= 0 Then
                ' old_orderz is later passed as the orderz value to every bill4, ledger and daily
                ' insert, so the rewritten rows carry the same order reference as the history row.
                old_orderz = rr_his.Tables(0).Rows(kkhis).Item("bar")
            End If

            '*************************************
            strSQL89 = "select * from bill4 where bnumber = @bnumber and bkind like @bkind"
            ' The first lookup matches the bill number together with a bkind that contains rtd.
            data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill115), ""))
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bkind", "%" & rtd & "%")
            data_set89 = New DataSet
            data_adapter89.Fill(data_set89)
            kk89 = data_set89.Tables(0).Rows.Count - 1
            ' When the kind-based lookup finds nothing, a second lookup matches the same bill
            ' number and the orderz value taken from history.
            If kk89 < 0 Then
                strSQL89 = "select * from bill4 where bnumber = @bnumber and orderz = @orderz"
                data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill115), ""))
                data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", If(old_orderz, ""))
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
            End If
            ' data_row89 is set to the last matching row. Its account columns are read once below
            ' and used to delete the old postings.
            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)
            End If
            '*************************************
            Dim dell666 As String
            ' Each account name is passed through Modify_table three times in a row. The same
            ' triple pass is used for every table or account name in this method, so any new name
            ' should be handled the same way before it is used as a table name.
            dell666 = Modify_table(data_row89.Item("m_center"))
            dell666 = Modify_table(dell666)
            dell666 = Modify_table(dell666)
            ' ACC_VAT holds the old invoice's VAT account only until the deletions are done. It is
            ' overwritten from ComboBox11 further down for the new postings.
            ACC_VAT = Modify_table(data_row89.Item("bill18"))
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)
            Dim disc8 As String
            disc8 = Modify_table(data_row89.Item("bill9"))
            disc8 = Modify_table(disc8)
            disc8 = Modify_table(disc8)

            Dim cust22 As String
            cust22 = Modify_table(data_row89.Item("acount"))
            cust22 = Modify_table(cust22)
            cust22 = Modify_table(cust22)

            Dim cust33 As String
            cust33 = Modify_table(data_row89.Item("opp_aco"))
            cust33 = Modify_table(cust33)
            cust33 = Modify_table(cust33)

            Dim tas3 As String
            tas3 = Modify_table(data_row89.Item("m_discount"))
            tas3 = Modify_table(tas3)
            tas3 = Modify_table(tas3)

            Dim tt_tran As String
            tt_tran = Modify_table(data_row89.Item("m_tran"))
            tt_tran = Modify_table(tt_tran)
            tt_tran = Modify_table(tt_tran)

            Dim addi As String
            addi = Modify_table(data_row89.Item("amo4"))
            addi = Modify_table(addi)
            addi = Modify_table(addi)

            ' Runs once for each existing bill4 row (0 to kk89). With no rows kk89 is -1 and the
            ' loop does not run.
            For a = 0 To kk89
                data_row89 = data_set89.Tables(0).Rows(a)
                '*************************************
                Dim m_head As String
                ' m_head is the table name Get_t returns for the row's material. The old line is
                ' removed from it under both return kinds, because the invoice may have been saved
                ' as cash or as credit.
                m_head = Get_t(data_row89.Item("material"), 3)
                '*************************************
                Dim qu, num11 As String
                qu = data_row89.Item("sum6")
                num11 = data_row89.Item("kind")
                '*************************************

                Sppr(a, kk89)
                ProgressBar1.Value = ppr

                '*************************************
                Delet_record89(m_head, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(m_head, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
                ' Removes the libraa19 rows tagged "Purchases" for this bill number and the row's
                ' bill40 value.
                Delet_record90("libraa19", "taa01", data_row89.Item("bnumber"), "taa04", data_row89.Item("bill40"), "taa07", "Purchases")
            Next


            '*********************************
            If dell666 <> "" Then
                Delet_record89(dell666, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(dell666, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
            End If

            If ACC_VAT <> "" Then
                Delet_record89(ACC_VAT, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(ACC_VAT, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
            End If

            If disc8 <> "" Then
                Delet_record89(disc8, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(disc8, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
            End If


            '*********************************
            delet_record2("daily", "bkind", "مرتجع شراء آجل " & now_number_bill115)
            delet_record2("daily", "bkind", "مرتجع شراء نقدي " & now_number_bill115)
            '********************************
            '********************************


            '********************************

            If tas3 <> "" Then
                Delet_record89(tas3, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(tas3, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
            End If

            If tt_tran <> "" Then
                Delet_record89(tt_tran, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(tt_tran, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
            End If

            If addi <> "" Then
                Delet_record89(addi, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(addi, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
            End If

            If cust33 <> "" Then
                Delet_record89(cust33, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(cust33, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")
            End If

            If cust22 <> "" Then
                Delet_record89(cust22, "bnumber", now_number_bill115, "bkind", "مرتجع شراء نقدي")
                Delet_record89(cust22, "bnumber", now_number_bill115, "bkind", "مرتجع شراء آجل")

            End If

            ' The bill4 rows are deleted last, after every value needed from them has been read.
            ' Here the number goes through Modify_num, as in the lookup at the top and the insert
            ' below.
            Delet_record89("bill4", "bnumber", Modify_num(now_number_bill115), "bkind", "مرتجع شراء نقدي")
            Delet_record89("bill4", "bnumber", Modify_num(now_number_bill115), "bkind", "مرتجع شراء آجل")


            ''********************************
            '********************************

            '**************************************************
            box1 = Modify_table(ComboBox4.Text)
            ' From here the account names come from the form, so the new postings follow the
            ' current selections rather than the old invoice. box1 is the cash box, name1 the
            ' supplier, m_count1/2/3 the goods, discount and freight accounts, box3 the freight
            ' counter-account and m_count11 comes from bas41.
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)
            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)
            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)
            m_count3 = Modify_table(ComboBox9.Text)
            m_count3 = Modify_table(m_count3)
            m_count3 = Modify_table(m_count3)


            ACC_VAT = Modify_table(ComboBox11.Text)
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)


            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)
            m_count11 = Modify_table(bas41)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)
            '**************************************************
            Call Lap_datagridveiw1()

            dis = 0

            ' An empty TextBox6 becomes "0" because its text is stored as-is in every bill4
            ' insert.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If
            ' desc is the header discount and tran the freight. Both become 0 when their box is
            ' empty, and both are multiplied by the rate for caxb3 and caxb4.
            If Label2.Text = "" Then
                desc = 0
            Else
                desc = CDec(Label2.Text)
            End If


            If TextBox8.Text = "" Then
                tran = 0
            Else
                tran = TextBox8.Text.Trim
            End If

            ' When bnscub is 1, the journal description gets the bill number and the document
            ' reference from TextBox7 appended. Otherwise it is the plain TextBox3 text.
            If bnscub = 1 Then
                decl = TextBox3.Text.Trim & " رقمها " & now_number_bill115 & " المستند " & TextBox7.Text.Trim
            Else
                decl = TextBox3.Text.Trim
            End If


            ' drawer runs only for cash returns and before any line is posted.
            If ComboBox1.Text = "نقدي" Then
                Call drawer()
            End If

            Dim Debit_credit As String
            ' Debit_credit becomes the Arabic cash-return or credit-return kind. It is stored in
            ' every row and used to choose the header postings.
            If ComboBox1.Text = "آجل" Then
                Debit_credit = "مرتجع شراء آجل"
            ElseIf ComboBox1.Text = "نقدي" Then
                Debit_credit = "مرتجع شراء نقدي"
            End If


            Dim totall, sumtas6 As Decimal

            totall = 0

            Dim cheky, obers As Integer
            ' The line loop's own index (as Form115's): Module5's i is moved by update_mat, called for each line.
            Dim i As Integer
            Dim acom, unite1, unite2, unite3, branch11 As String
            Dim tres, sari, moos, cou2, persent, sis, qu2, inccom As Decimal

            ' The upper bound cr11 is inclusive.
            For i = 0 To cr11 '- 1
                ' raes is "1" for the first grid line only. It is passed to the bill4 insert so
                ' the first row of the invoice can be told apart.
                If i = "0" Then
                    raes = "1"
                Else
                    raes = "0"
                End If

                ' Reading a missing row or a failing cell sets pio to 1, and so does an empty
                ' Column2. Such lines are skipped, but the progress bar still advances.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                    n_1 = DataGridView1.Rows(i).Cells("Column2").Value

                    If n_1 = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If

                Catch ex As Exception
                    pio = 1
                End Try
                If pio <> 1 Then
                    Sppr(i, cr11)
                    ProgressBar1.Value = ppr

                    ' The line's code in Column1 is matched against the material number or either
                    ' alternative code, trem10 or trem11.
                    query3 = "select * from treetable1 where mnumber = @mnumber or  trem10 = @mnumber or trem11 = @mnumber"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Convert.ToString(Me.DataGridView1.Rows(i).Cells("Column1").Value))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' The unit, conversion factor, account and branch fields are loaded only when
                    ' exactly one material matches. With zero or several matches they keep the
                    ' previous line's values.
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        cheky = data_row3.Item("mchek")
                        acom = data_row3.Item("mcom")
                        tres = data_row3.Item("sub1")
                        sari = data_row3.Item("sub2")
                        unite2 = data_row3.Item("unite1")
                        unite1 = data_row3.Item("unite2")
                        unite3 = data_row3.Item("unite3")
                        branch11 = data_row3.Item("trem9")
                    End If

                    name2 = Get_t(Me.DataGridView1.Rows(i).Cells("Column1").Value, 1)
                    ' moos is the value get_mmed returns for this material at datese. It is
                    ' weighted against the total4 quantity in the average below.
                    moos = CDec(get_mmed(Me.DataGridView1.Rows(i).Cells("Column1").Value, datese, 1))

                    ' Column4 is the chosen unit. The unit stored as unite1 has factor 1, the one
                    ' stored as unite2 has factor tres (sub1), and unite3 has factor sari (sub2).
                    ' cou2 is quantity plus Column14 times that factor, e.g. (4 + 1) * 12 = 60.
                    If Me.DataGridView1.Rows(i).Cells("Column4").Value = unite2 Then
                        cou2 = (Val(Me.DataGridView1.Rows(i).Cells("Column3").Value) + Val(Me.DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                        If total4 > 0 Then
                            ' Weighted unit price: with cou2 = 10 at price 5 and total4 = 30 at
                            ' moos 4, persent = (50 + 120) / 40 = 4.25. When total4 is not
                            ' positive, the line price is used as it is.
                            persent = ((cou2 * Me.DataGridView1.Rows(i).Cells("Column7").Value) + (total4 * moos)) / (total4 + cou2)
                        Else
                            persent = Me.DataGridView1.Rows(i).Cells("Column7").Value
                        End If
                        ' Assigning the formatted string back to a Decimal rounds the value to the
                        ' countn format. The same pattern below rounds sis, prof, totall, qu2,
                        ' dis, inccom and the prie/dats amounts.
                        persent = persent.ToString(countn)

                        sis = Me.DataGridView1.Rows(i).Cells("Column7").Value / 1
                        prof = 0
                        totall = 0
                        per1 = 0
                    ElseIf Me.DataGridView1.Rows(i).Cells("Column4").Value = unite1 Then
                        cou2 = (Val(Me.DataGridView1.Rows(i).Cells("Column3").Value) + Val(Me.DataGridView1.Rows(i).Cells("Column14").Value)) * tres
                        If total4 > 0 Then
                            ' The line price in Column7 is per chosen unit, so it is divided by
                            ' tres to get a base-unit price before weighting, e.g. 120 / 12 = 10.
                            persent = ((cou2 * (Me.DataGridView1.Rows(i).Cells("Column7").Value / tres)) + (total4 * moos)) / (total4 + cou2)
                        Else
                            persent = Me.DataGridView1.Rows(i).Cells("Column7").Value
                        End If

                        sis = Me.DataGridView1.Rows(i).Cells("Column7").Value / tres
                        prof = 0
                        totall = 0
                        per1 = 0
                    ElseIf Me.DataGridView1.Rows(i).Cells("Column4").Value = unite3 Then
                        cou2 = (Val(Me.DataGridView1.Rows(i).Cells("Column3").Value) + Val(Me.DataGridView1.Rows(i).Cells("Column14").Value)) * sari
                        If total4 > 0 Then
                            persent = ((cou2 * (Me.DataGridView1.Rows(i).Cells("Column7").Value / sari)) + (total4 * moos)) / (total4 + cou2)
                        Else
                            persent = Me.DataGridView1.Rows(i).Cells("Column7").Value
                        End If

                        sis = Me.DataGridView1.Rows(i).Cells("Column7").Value / sari
                        prof = 0
                        totall = 0
                        per1 = 0
                    End If
                    ' sis is the base-unit price, e.g. 60 / 12 = 5 when the unit has factor 12.
                    sis = sis.ToString(counts4)
                    prof = prof.ToString(counts4)
                    totall = totall.ToString(counts4)
                    per1 = per1.ToString("N2")
                    ' qu2 is total4 minus this line's base quantity, e.g. 30 - 10 = 20.
                    qu2 = total4 - cou2
                    qu2 = qu2.ToString(counts4)
                    '********************************************************************
                    If RadioButton1.Checked = True Then
                        obers = 0
                    ElseIf RadioButton3.Checked = True Then
                        obers = 1
                    End If
                    ' dis is the line discount, found as (price - Column9) * quantity, e.g. (10 -
                    ' 8) * 5 = 10. inccom is the per-unit difference, 2.
                    dis = (Me.DataGridView1.Rows(i).Cells("Column7").Value - Me.DataGridView1.Rows(i).Cells("Column9").Value) * Me.DataGridView1.Rows(i).Cells("Column3").Value
                    dis = dis.ToString(counts4)
                    inccom = Me.DataGridView1.Rows(i).Cells("Column7").Value - Me.DataGridView1.Rows(i).Cells("Column9").Value
                    inccom = inccom.ToString(counts4)

                    ' code_m is "i7" for credit returns and "i8" for cash returns when depk is 0.
                    ' In any other case code_m, defaa and defaa1 keep their earlier values.
                    If ComboBox1.Text = "آجل" Then
                        defaa = 0
                        defaa1 = 0
                        code_m = "i7"
                    ElseIf ComboBox1.Text = "نقدي" And depk = 0 Then
                        defaa = 0
                        defaa1 = 0
                        code_m = "i8"
                    End If

                    '********************************************************************

                    Insert_record11("bill4", Modify_num(now_number_bill115), TextBox2.Text.Trim, acom, Me.DataGridView1.Rows(i).Cells("Column1").Value, Me.DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, ComboBox6.Text, Me.DataGridView1.Rows(i).Cells("Column12").Value, Me.DataGridView1.Rows(i).Cells("Column13").Value, Me.DataGridView1.Rows(i).Cells("Column14").Value, Me.DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, 0, 0, Label2.Text, Label47.Text, dis, inccom, cheky, branch11, cou2, 0, Me.DataGridView1.Rows(i).Cells("Column7").Value, Me.DataGridView1.Rows(i).Cells("Column11").Value, Me.DataGridView1.Rows(i).Cells("Column8").Value, qu2, datese, ComboBox1.Text, Debit_credit, TextBox17.Text.Trim, persent, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, obers, Me.DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, Me.DataGridView1.Rows(i).Cells("Column3").Value, Me.DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, sis, Val(Label29.Text), ComboBox4.Text, 0, 0, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, Me.DataGridView1.Rows(i).Cells("Column20").Value, old_orderz, Label22.Text, 0, Label23.Text, tt_time, Me.DataGridView1.Rows(i).Cells("Column5").Value, Me.DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, 0, bas41, defaa, defaa1, Me.DataGridView1.Rows(i).Cells("Column15").Value, Me.DataGridView1.Rows(i).Cells("Column18").Value, Me.DataGridView1.Rows(i).Cells("Column21").Value, Me.DataGridView1.Rows(i).Cells("Column20").Value, code_m, Label16.Text, ComboBox11.Text, TextBox4.Text.Trim, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ToolStripComboBox2.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Me.DataGridView1.Rows(i).Cells("Column22").Value, Me.DataGridView1.Rows(i).Cells("Column23").Value, Me.DataGridView1.Rows(i).Cells("Column24").Value, Me.DataGridView1.Rows(i).Cells("Column25").Value, Me.DataGridView1.Rows(i).Cells("Column26").Value, Me.DataGridView1.Rows(i).Cells("Column27").Value, user_name, "", "", "", "", "", "", "", "")
                    ' The material's own table from Get_t(..., 1) gets the line under the plain
                    ' bill number. The delete loop above removes rows by that plain number as
                    ' well.
                    Insert_record(name2, now_number_bill115, TextBox2.Text.Trim, acom, 0, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", Me.DataGridView1.Rows(i).Cells("Column12").Value, Me.DataGridView1.Rows(i).Cells("Column13").Value, Me.DataGridView1.Rows(i).Cells("Column14").Value, Me.DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, 0, 0, 0, 0, dis, inccom, 0, 0, cou2, 0, Me.DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, Me.DataGridView1.Rows(i).Cells("Column8").Value, qu2, datese, ComboBox1.Text, Debit_credit, TextBox17.Text, persent, TextBox3.Text, TextBox7.Text, 0, obers, Me.DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, Me.DataGridView1.Rows(i).Cells("Column11").Value, Me.DataGridView1.Rows(i).Cells("Column3").Value, Me.DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, Me.DataGridView1.Rows(i).Cells("Column27").Value, 0, sis, Val(Label29.Text), ComboBox4.Text, 0, Me.DataGridView1.Rows(i).Cells("Column20").Value, old_orderz, Label22.Text, 0, 0, 0, Me.DataGridView1.Rows(i).Cells("Column5").Value, Me.DataGridView1.Rows(i).Cells("Column7").Value, ComboBox19.Text, Me.DataGridView1.Rows(i).Cells("Column1").Value, bas41, 0, code_m, 0, 0, 0, 0, 0, 0, 0, ToolStripComboBox2.Text, 0)
                    ' libraa19 rows are written only when bas166 is "1". They are tagged
                    ' "Purchases", which is the tag the delete loop removes.
                    If bas166 = "1" Then
                        Insert_record3("libraa19", now_number_bill115, Me.DataGridView1.Rows(i).Cells("Column1").Value, Me.DataGridView1.Rows(i).Cells("Column27").Value, ToolStripComboBox2.Text, datese,
                           user_name, "Purchases", "1", "", "")
                    End If

                    Dim prie, dats, prie2, dats2 As Decimal
                    ' When the invoice currency equals bas42, amounts are posted as they are and
                    ' dats is 0. Otherwise prie is converted with the TextBox1 rate and dats keeps
                    ' the unconverted amount, e.g. 5 * 10 = 50 becomes 50 * 3.75 = 187.5.
                    If bas42 = ComboBox3.Text Then
                        prie = Me.DataGridView1.Rows(i).Cells("Column3").Value * (Me.DataGridView1.Rows(i).Cells("Column7").Value)
                        dats = 0
                        prie2 = Me.DataGridView1.Rows(i).Cells("Column14").Value * sumtas6
                        dats2 = 0
                    Else
                        prie = Me.DataGridView1.Rows(i).Cells("Column3").Value * (Me.DataGridView1.Rows(i).Cells("Column7").Value) * TextBox1.Text.Trim
                        dats = Me.DataGridView1.Rows(i).Cells("Column3").Value * (Me.DataGridView1.Rows(i).Cells("Column7").Value)
                        prie2 = Me.DataGridView1.Rows(i).Cells("Column14").Value * sumtas6 * TextBox1.Text.Trim
                        dats2 = Me.DataGridView1.Rows(i).Cells("Column14").Value * sumtas6
                    End If
                    prie = prie.ToString(countn)
                    dats = dats.ToString(countn)
                    prie2 = prie2.ToString(countn)
                    dats2 = dats2.ToString(countn)

                    ' The goods ledger entry for m_count1 is the same in both branches except for
                    ' the cost-center field: it is empty for a cash return with a named supplier
                    ' and d_mklfa otherwise.
                    If Debit_credit = "مرتجع شراء نقدي" And TextBox2.Text.Trim <> "" Then
                        Insert_record1(m_count1, "0", prie, "فاتورة مرتجع شراء", acom, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, "", dats, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                    Else
                        Insert_record1(m_count1, "0", prie, "فاتورة مرتجع شراء", acom, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, d_mklfa, dats, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                    End If

                    ' The m_count11 entry is posted only for a positive converted amount.
                    If prie2 > 0 Then
                        Insert_record1(m_count11, "0", prie2, "فاتورة مرتجع شراء", acom, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, dats2, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                    End If


                    ' Stock figures are refreshed only after the line's rows are written, so they
                    ' include the new quantity.
                    Up_date_mat(Me.DataGridView1.Rows(i).Cells("Column1").Value, 1)
                    u_name1 = Me.DataGridView1.Rows(i).Cells("Column1").Value
                    update_mat(u_name1)
                End If

55:             Sppr(i, cr11)
                ProgressBar1.Value = ppr
                ' Lets the form repaint the progress bar between lines.
                Application.DoEvents()
            Next
            Dim caxb1, caxb2, caxb3, caxb4, caxb5 As Decimal
            ' Header totals are multiplied by the TextBox1 rate through implicit string-to-number
            ' conversion, so an empty or non-numeric text throws here (the discount and freight
            ' come from desc and tran, "0" for an empty box). caxb1 is the goods total,
            ' caxb2 the invoice total, caxb3 the discount, caxb4 freight and caxb5 VAT. For
            ' example, 200 * 3.75 = 750.
            caxb1 = Label22.Text * TextBox1.Text.Trim
            ' These products rely on implicit string-to-Decimal conversion of the label and text
            ' values.
            caxb2 = TextBox17.Text.Trim * TextBox1.Text.Trim
            caxb3 = desc * TextBox1.Text.Trim
            caxb4 = tran * TextBox1.Text.Trim

            caxb5 = Label16.Text * TextBox1.Text.Trim
            ' mtpx is the party for the header entries: the supplier from TextBox2, or the cash
            ' box in ComboBox4 when no supplier is named.
            If TextBox2.Text.Trim = "" Then
                mtpx = ComboBox4.Text
            Else
                mtpx = TextBox2.Text.Trim
            End If

            ' The goods total goes to the ComboBox7 account in the opposite amount position from
            ' the invoice total posted against mtpx below, so the two entries face each other in
            ' the daily journal.
            Insert_record9("daily", "0", caxb1, ComboBox7.Text, decl, datese, Debit_credit & " " & now_number_bill115, Debit_credit, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0,
            ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ' VAT is posted only when bas653 is "1" and the VAT total is not zero. It goes to both
            ' the ACC_VAT ledger and the daily journal.
            If bas653 = "1" And caxb5 <> 0 Then
                Insert_record1(ACC_VAT, "0", caxb5, TextBox2.Text.Trim, decl, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", "0", caxb5, ComboBox11.Text, decl, datese, Debit_credit & " " & now_number_bill115, Debit_credit, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0,
               ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            '*************
            Insert_record9("daily", caxb2, "0", mtpx, decl, datese, Debit_credit & " " & now_number_bill115, Debit_credit, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0,
            ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ' Credit returns post only the supplier entry. Cash returns with a named supplier post
            ' the supplier entry, a settlement in the opposite position and the matching cash box
            ' entries. Cash returns with no supplier post only the cash box entry.
            If Debit_credit = "مرتجع شراء آجل" Then
                Insert_record1(name1, caxb2, 0, TextBox2.Text.Trim, decl, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

            ElseIf Debit_credit = "مرتجع شراء نقدي" And TextBox2.Text.Trim <> "" Then
                Insert_record1(name1, caxb2, 0, TextBox2.Text, decl, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record1(name1, 0, caxb2, TextBox2.Text, "سداد قيمة فاتورة نقدية المستند", datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", "0", caxb2, mtpx, "سداد قيمة فاتورة نقدية المستند", datese, Debit_credit & " " & now_number_bill115, Debit_credit, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0,
                   ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record1(box1, caxb2, 0, TextBox2.Text, decl, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record9("daily", caxb2, "0", ComboBox4.Text, "سداد قيمة فاتورة نقدية المستند", datese, Debit_credit & " " & now_number_bill115, Debit_credit, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0,
               ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf Debit_credit = "مرتجع شراء نقدي" And TextBox2.Text.Trim = "" Then
                Insert_record1(box1, caxb2, 0, TextBox2.Text, decl, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
            End If

            ' The discount entries are skipped only when Label2 reads exactly "0".
            If Label2.Text <> "0" Then
                Insert_record1(m_count2, caxb3, 0, TextBox2.Text.Trim, "خصم مكتسب فاتورة مرتجع شراء " & decl, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, "", TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", caxb3, "0", ComboBox8.Text, decl, datese, Debit_credit & " " & now_number_bill115, Debit_credit, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0,
               ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

            ' Freight produces two ledger entries, m_count3 and box3, and two daily entries in
            ' opposite amount positions for the same caxb4. They are skipped only when TextBox8
            ' reads exactly "0".
            If TextBox8.Text.Trim <> "0" Then
                Insert_record1(m_count3, caxb4, 0, ComboBox9.Text, "مصاريف نقل فاتورة مرتجع مرتجع مشتريات " & decl, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record1(box3, "0", caxb4, ComboBox10.Text, "مصاريف نقل فاتورة مرتجع مرتجع مشتريات " & decl, datese, now_number_bill115, Debit_credit, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record9("daily", caxb4, "0", ComboBox9.Text, decl, datese, Debit_credit & " " & now_number_bill115, Debit_credit, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0,
               d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record9("daily", "0", caxb4, ComboBox10.Text, decl, datese, Debit_credit & " " & now_number_bill115, Debit_credit, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0,
               c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

        Catch ex As Exception
            ' The message box reports any failure from the steps above. Steps completed before the
            ' failure are not undone here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5280")
        Finally
            ' DataGridView1 is re-enabled whether or not the update succeeded.
            DataGridView1.Enabled = True
        End Try
    End Sub


End Class
