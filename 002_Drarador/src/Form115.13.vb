' Rewrites a purchase invoice that is already stored. Upd logs the edit and finds the invoice's
' existing bill rows, then reads the account table names saved on them. It deletes that invoice's
' rows, under both the cash and deferred purchase kinds, from the item tables, account tables,
' daily and bill. It then walks DataGridView1, looking each item up in treetable1, computing a
' weighted average cost and inserting fresh bill, item and account rows. Invoice-level postings
' for the supplier or cash box, ACC_VAT, discount and transport follow. Line amounts are converted
' by the TextBox1 rate only when ComboBox3 differs from bas42, while the invoice totals are always
' multiplied by it; all deletions must finish before any insert.
Imports System.Drawing.Imaging
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: audit record, lookup of the old rows, deletions, reading the form,
    ''' one insert pass per grid row, then the invoice totals. It reads fields shared with the
    ''' class, such as now_number_bill115, datese, cr11, rtd and the bas flags, so these must be set
    ''' before the call.
    ''' </summary>
    Sub Upd()
        Try

            ' The wait cursor set here is reset in the Finally block, so it is restored even when
            ' a step throws.
            Me.Cursor = Cursors.WaitCursor
            Dim data_set_10 As DataSet = New DataSet

            ' Most of these names are reused across sections. For example, ACC_VAT is later
            ' overwritten with the form's value, and m_type is reused inside the deletion loop.
            Dim co, com_mat, m_cen, acp, acc_dis, acc_tran, aco, col, qut, m_type, m_offer, m_unit1, m_unit2, m_unit3, m_u1, m_u2 As String
            Dim m_sub1, m_sub2, count_m, average, v_taxable, m_sela As Decimal
            Dim m_chek, s_dis As Integer
            Dim sms, h_sms As String
            Dim strSQL_10 As String
            Dim pr_mok As Decimal
            ' pr_mok adds up the converted line amounts of items whose mchek is 5. After the loop
            ' it is compared with the invoice's Label22 total.
            pr_mok = 0

            h_sms = "فاتورة شراء"
            ' Writes an audit row for this edit of the current invoice number. The date is
            ' formatted as yyyy/MM/dd, and the time is passed both as a 12-hour clock with AM/PM
            ' and as a 24-hour clock.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "تعديل", "Update", "فواتير المشتريات", "Purchase invoice", reselw, rsbar, now_number_bill115, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ' Only h_sms, a fixed literal, is placed in the LIKE pattern. The invoice number goes
            ' in as a parameter.
            strSQL_10 = "select * from history where name like'%" & h_sms & "%' and number = @number"
            Dim data_adapter_10 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL_10, CSUD)
            data_adapter_10.SelectCommand.Parameters.AddWithValue("@number", now_number_bill115 & "")
            data_set_10 = New DataSet
            Dim kk_10 As Int32

            data_adapter_10.Fill(data_set_10)
            ' When several history rows match, the last one returned supplies old_orderz. When
            ' none match, old_orderz keeps whatever value it already held.
            kk_10 = data_set_10.Tables(0).Rows.Count - 1
            If kk_10 >= 0 Then
                old_orderz = data_set_10.Tables(0).Rows(kk_10).Item("bar")
            End If

            ' The first search matches bill rows by number and by a bkind that contains rtd. If
            ' nothing is found, the second search uses the old_orderz taken from history.
            strSQL89 = "select * from bill where bnumber = @bnumber and bkind like '%' + @bkind + '%'"
            data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill115) & "")
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bkind", rtd & "")
            data_set89 = New DataSet
            data_adapter89.Fill(data_set89)
            kk89 = data_set89.Tables(0).Rows.Count - 1
            If kk89 < 0 Then
                strSQL89 = "select * from bill where bnumber = @bnumber and orderz = @orderz"
                data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill115) & "")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", old_orderz & "")
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
            End If
            ' The last matching bill row supplies the account table names read below. Each stored
            ' name goes through Modify_table three times before use, as every table name in this
            ' method does.
            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)
            End If
            m_cen = Modify_table(data_row89("m_center"))
            m_cen = Modify_table(m_cen)
            m_cen = Modify_table(m_cen)
            ACC_VAT = Modify_table(data_row89("bill18"))
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)
            co = Modify_table(data_row89("bill9"))
            co = Modify_table(co)
            co = Modify_table(co)
            acp = Modify_table(data_row89("acount"))
            acp = Modify_table(acp)
            acp = Modify_table(acp)
            aco = Modify_table(data_row89("opp_aco"))
            aco = Modify_table(aco)
            aco = Modify_table(aco)
            acc_dis = Modify_table(data_row89("m_discount"))
            acc_dis = Modify_table(acc_dis)
            acc_dis = Modify_table(acc_dis)
            acc_tran = Modify_table(data_row89("m_tran"))
            acc_tran = Modify_table(acc_tran)
            acc_tran = Modify_table(acc_tran)
            com_mat = Modify_table(data_row89("amo4"))
            com_mat = Modify_table(com_mat)
            com_mat = Modify_table(com_mat)

            ' Visits each old bill row, using kk89 both as the loop bound and for the progress
            ' bar. Get_t with argument 3 turns the row's material into the table whose invoice
            ' rows are removed.
            For ty = 0 To kk89
                data_row89 = data_set89.Tables(0).Rows(ty)
                col = Get_t(data_row89("material"), 3)
                qut = data_row89("sum6")
                m_type = data_row89("kind")
                Sppr(ty, kk89)
                ProgressBar1.Value = ppr
                ' sum6 decides how much is removed. Values 1 and 6 clear the material table and
                ' the libraa19 "Purchases" row. Value 5 also clears the table named by the row's
                ' kind column. Other values remove nothing here.
                If qut = "1" Or qut = 6 Then
                    ' Both purchase kinds are deleted, so an invoice that switched between cash
                    ' and deferred leaves no rows of the old kind behind.
                    Delet_record89(col, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                    Delet_record89(col, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record90("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "Purchases")
                ElseIf qut = 5 Then
                    Delet_record89(col, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                    Delet_record89(col, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record90("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "Purchases")
                    m_type = Modify_table(data_row89("kind"))
                    m_type = Modify_table(m_type)
                    m_type = Modify_table(m_type)
                    Delet_record89(m_type, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                    Delet_record89(m_type, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                End If
            Next

            ' These deletions use the names read from the old bill row. ACC_VAT must be consumed
            ' here before it is replaced with ComboBox11's value further down.
            If m_cen <> "" Then
                Delet_record89(m_cen, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(m_cen, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
            End If

            If ACC_VAT <> "" Then
                Delet_record89(ACC_VAT, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(ACC_VAT, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
            End If

            If co <> "" Then
                Delet_record89(co, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(co, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
            End If

            ' Daily rows are keyed by the kind text plus a space plus the invoice number, the same
            ' form the inserts use later in sms & " " & now_number_bill115.
            delet_record2("daily", "bkind", "شراء آجل " & now_number_bill115)
            delet_record2("daily", "bkind", "شراء نقدي " & now_number_bill115)

            If acc_dis <> "" Then
                Delet_record89(acc_dis, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(acc_dis, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
            End If
            If acc_tran <> "" Then
                Delet_record89(acc_tran, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(acc_tran, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
            End If
            If com_mat <> "" Then
                Delet_record89(com_mat, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(com_mat, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
            End If
            If aco <> "" Then
                Delet_record89(aco, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(aco, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
            End If
            If acp <> "" Then
                Delet_record89(acp, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(acp, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
            End If
            ' The bill rows themselves go last, after every table name has been read from them.
            Delet_record89("bill", "bnumber", Modify_num(now_number_bill115), "bkind", "شراء آجل")
            Delet_record89("bill", "bnumber", Modify_num(now_number_bill115), "bkind", "شراء نقدي")

            ' From here on, account table names come from the form controls rather than from the
            ' old bill rows, so a changed account on the form takes effect in the new postings.
            box1 = Modify_table(ComboBox4.Text)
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

            ' m_count11 is the table named by bas64. It receives the value of the gift quantity
            ' for each line.
            m_count11 = Modify_table(bas64)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)

            Lap_datagridveiw1()

            dis = 0
            ' An empty discount box is set to "0" so that it can be passed on as a number. desc
            ' and tran fall back to 0 when their controls are empty.
            If TextBox6.Text = "" Then TextBox6.Text = "0"
            If Label2.Text = "" Then desc = 0 Else desc = CDec(Label2.Text)
            If TextBox8.Text = "" Then tran = 0 Else tran = CDec(TextBox8.Text.Trim)
            ' When bnscub is 1, decl holds the description text followed by the document number
            ' from TextBox7. Otherwise decl holds the description alone.
            If bnscub = 1 Then
                decl = TextBox3.Text.Trim & " المستند " & TextBox7.Text.Trim
            Else
                decl = TextBox3.Text.Trim
            End If

            If ComboBox1.Text = "نقدي" Then
                drawer()
            End If

            ' sms becomes the purchase kind text stored on every new row. It is set only when
            ' ComboBox1 holds one of these two values.
            If ComboBox1.Text = "آجل" Then
                sms = "شراء آجل"
            ElseIf ComboBox1.Text = "نقدي" Then
                sms = "شراء نقدي"
            End If
            count_m = 0
            Dim cash As Decimal

            ' cr11 is the last grid row index to process. raes is "1" for the first row only, so
            ' exactly one inserted bill row carries that mark.
            For i = 0 To cr11
                If i = "0" Then
                    raes = "1"
                Else
                    raes = "0"
                End If

                ' A row whose Column2 is empty, or whose cells cannot be read, gets pio = 1 and is
                ' skipped. The progress bar below still advances for it.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                    n_1 = DataGridView1.Rows(i).Cells("Column2").Value

                    If n_1 = "" Then pio = 1 Else pio = 0
                Catch ex As Exception
                    pio = 1
                End Try

                If pio <> 1 Then

                    Sppr(i, cr11)
                    ProgressBar1.Value = ppr

                    ' The item may be found by its number or by either alternate code in trem10 or
                    ' trem11.
                    query3 = "select * from treetable1 where mnumber = @mn or  trem10 = @mn or trem11 = @mn"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mn", DataGridView1.Rows(i).Cells("Column1").Value & "")
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    ' Item fields are loaded only when exactly one treetable1 row matches. With
                    ' zero or several matches, m_chek, the units and the factors keep the values
                    ' from the previous grid row.
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        m_chek = data_row3("mchek")
                        m_u1 = data_row3("mcom")
                        m_sub1 = data_row3("sub1")
                        m_sub2 = data_row3("sub2")
                        m_unit1 = data_row3("unite1")
                        m_unit2 = data_row3("unite2")
                        m_unit3 = data_row3("unite3")
                        m_offer = data_row3("trem4")
                    End If

                    name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                    ' average is the item's current average cost as returned by get_mmed for
                    ' datese. It is blended with the new purchase below.
                    average = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 1)
                    Dim m_cast As Decimal
                    Dim qot, av1 As Decimal
                    ' The grid unit in Column4 selects the factor: unite1 uses 1, unite2 uses sub1
                    ' and unite3 uses sub2. m_cast is (quantity + gift) × factor in base units,
                    ' and qot is the price per base unit.
                    If DataGridView1.Rows(i).Cells("Column4").Value = m_unit1 Then
                        m_cast = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                        qot = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        If total4 > 0 Then
                            ' Weighted average of the existing stock and the new purchase. For
                            ' example, with unit 2, sub1 12, quantity 2, no gift, price 60, total4
                            ' 100 and average 4: m_cast is 24 and qot is 5. cash is then (24×5 +
                            ' 100×4) / (100 + 24) = 520 / 124 ≈ 4.1935.
                            cash = ((m_cast * qot) + (total4 * average)) / (total4 + m_cast)
                        Else
                            cash = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        End If
                        cash = CDec(cash.ToString(countn))
                        prof = 0
                        count_m = 0
                        per1 = 0
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = m_unit2 Then
                        m_cast = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * m_sub1
                        qot = DataGridView1.Rows(i).Cells("Column7").Value / m_sub1
                        If total4 > 0 Then
                            cash = ((m_cast * qot) + (total4 * average)) / (total4 + m_cast)
                        Else
                            cash = DataGridView1.Rows(i).Cells("Column7").Value / m_sub1
                        End If
                        prof = 0
                        count_m = 0
                        per1 = 0
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = m_unit3 Then
                        m_cast = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * m_sub2
                        qot = DataGridView1.Rows(i).Cells("Column7").Value / m_sub2
                        If total4 > 0 Then
                            cash = ((m_cast * qot) + (total4 * average)) / (total4 + m_cast)
                        Else
                            cash = DataGridView1.Rows(i).Cells("Column7").Value / m_sub2
                        End If
                        prof = 0
                        count_m = 0
                        per1 = 0
                    End If
                    ' Each value is rounded by formatting with counts4 and parsing the text back;
                    ' per1 is rounded to two decimals. av1 is total4 minus the base-unit quantity
                    ' just received.
                    cash = CDbl(cash.ToString(counts4))
                    qot = CDbl(qot.ToString(counts4))
                    prof = CDbl(prof.ToString(counts4))
                    count_m = CDbl(count_m.ToString(counts4))
                    per1 = CDbl(per1.ToString("N2"))
                    av1 = total4 - m_cast
                    av1 = CDbl(av1.ToString(counts4))

                    ' s_dis records which discount radio button is checked: 0, 1 or 2. If none is
                    ' checked, the previous value stays.
                    If RadioButton1.Checked = True Then
                        s_dis = 0
                    ElseIf RadioButton3.Checked = True Then
                        s_dis = 1
                    ElseIf RadioButton4.Checked = True Then
                        s_dis = 2
                    End If

                    ' dis is (Column7 − Column9) × Column3 and v_taxable is Column7 − Column9 for
                    ' a single unit. For example, with Column7 10, Column9 8 and quantity 3: dis
                    ' is 6 and v_taxable is 2.
                    dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                    dis = CDbl(dis.ToString(counts4))
                    v_taxable = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                    v_taxable = CDbl(v_taxable.ToString(counts4))

                    ' code_m marks the posting type, i5 for deferred and i6 for cash when depk is
                    ' 0. Both defaa values are zeroed for either kind.
                    If ComboBox1.Text = "آجل" Then
                        defaa = 0
                        defaa1 = 0
                        code_m = "i5"
                    ElseIf ComboBox1.Text = "نقدي" And depk = 0 Then
                        defaa = 0
                        defaa1 = 0
                        code_m = "i6"
                    End If

                    ' Items with mchek 1, 6 or 5 get a new bill row and a row in the item's own
                    ' table, named by Get_t with argument 1. The mchek 5 call differs only in
                    ' passing m_cast in a slot where the other passes 0.
                    If m_chek = "1" Or m_chek = 6 Then
                        Insert_record11("bill", Modify_num(now_number_bill115), TextBox2.Text.Trim, m_u1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, ComboBox6.Text, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, 0, 0, Label2.Text, Label47.Text, dis, v_taxable, m_chek, m_offer, 0, m_cast, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, av1, datese, ComboBox1.Text, sms, TextBox17.Text.Trim, cash, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, s_dis, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, qot, Val(Label29.Text), ComboBox4.Text, 0, 0, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column20").Value, old_orderz, Label22.Text, 0, Label23.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, 0, bas64, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column20").Value, code_m, Label16.Text, ComboBox11.Text, TextBox4.Text.Trim, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ToolStripComboBox2.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column25").Value, DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, user_name, "", "", "", "", "", "", "", "")

                        Insert_record(name2, now_number_bill115, TextBox2.Text.Trim, m_u1, 0, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, 0, 0, 0, 0, dis, v_taxable, 0, 0, 0, m_cast, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, av1, datese, ComboBox1.Text, sms, TextBox17.Text, cash, TextBox3.Text, TextBox7.Text, 0, s_dis, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column27").Value, 0, qot, Val(Label29.Text), ComboBox4.Text, 0, DataGridView1.Rows(i).Cells("Column20").Value, old_orderz, Label22.Text, 0, 0, 0, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas64, 0, code_m, 0, 0, 0, 0, 0, 0, 0, ToolStripComboBox2.Text, 0)

                    ElseIf m_chek = 5 Then
                        Insert_record11("bill", Modify_num(now_number_bill115), TextBox2.Text.Trim, m_u1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, ComboBox6.Text, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, 0, 0, Label2.Text, Label47.Text, dis, v_taxable, m_chek, m_offer, 0, m_cast, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, av1, datese, ComboBox1.Text, sms, TextBox17.Text.Trim, cash, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, s_dis, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, qot, Val(Label29.Text), ComboBox4.Text, 0, 0, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column20").Value, old_orderz, Label22.Text, 0, Label23.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, 0, bas64, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column20").Value, code_m, Label16.Text, ComboBox11.Text, TextBox4.Text.Trim, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ToolStripComboBox2.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column25").Value, DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, user_name, "", "", "", "", "", "", "", "")

                        Insert_record(name2, now_number_bill115, TextBox2.Text.Trim, m_u1, 0, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, 0, 0, 0, 0, dis, v_taxable, 0, 0, m_cast, m_cast, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, av1, datese, ComboBox1.Text, sms, TextBox17.Text, cash, TextBox3.Text, TextBox7.Text, 0, s_dis, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column27").Value, 0, qot, Val(Label29.Text), ComboBox4.Text, 0, DataGridView1.Rows(i).Cells("Column20").Value, old_orderz, Label22.Text, 0, 0, 0, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas64, 0, code_m, 0, 0, 0, 0, 0, 0, 0, ToolStripComboBox2.Text, 0)

                    End If

                    ' When bas166 is "1", a libraa19 row marked "Purchases" is added. It matches
                    ' the libraa19 delete done in the first loop.
                    If bas166 = "1" Then
                        Insert_record3("libraa19", now_number_bill115, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column27").Value, ToolStripComboBox2.Text, datese, user_name, "Purchases", "1", "", "")
                    End If

                    Dim per1o, defaa_o, defaa1_o, per1c As Decimal
                    ' When ComboBox3 equals bas42, amounts stay as entered. Otherwise they are
                    ' multiplied by the TextBox1 rate, and the unconverted amount goes into
                    ' defaa_o. Example: quantity 3, price 10, rate 3.75 gives per1o 112.5 and
                    ' defaa_o 30. The gift quantity in Column14 is valued at the line's price
                    ' (m_sela), as m_cast counts it in the average cost.
                    m_sela = DataGridView1.Rows(i).Cells("Column7").Value
                    If bas42 = ComboBox3.Text Then
                        per1o = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        defaa_o = 0
                        defaa1_o = DataGridView1.Rows(i).Cells("Column14").Value * m_sela
                        per1c = 0
                    Else
                        per1o = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                        defaa_o = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        defaa1_o = DataGridView1.Rows(i).Cells("Column14").Value * m_sela * TextBox1.Text.Trim
                        per1c = DataGridView1.Rows(i).Cells("Column14").Value * m_sela
                    End If

                    per1o = CDbl(per1o.ToString(countn))
                    defaa_o = CDbl(defaa_o.ToString(countn))
                    defaa1_o = CDbl(defaa1_o.ToString(countn))
                    per1c = CDbl(per1c.ToString(countn))

                    ' For mchek 1 or 6, the converted line value goes to the m_count1 table.
                    ' d_mklfa is passed except on a cash purchase with a supplier name, where that
                    ' slot is empty.
                    If m_chek = "1" Or m_chek = 6 Then
                        If sms = "شراء نقدي" And TextBox2.Text.Trim <> "" Then
                            Insert_record1(m_count1, per1o, "0", "فاتورة شراء", m_u1, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, "", defaa_o, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                        Else
                            Insert_record1(m_count1, per1o, "0", "فاتورة شراء", m_u1, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, d_mklfa, defaa_o, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                        End If
                        ' Only a positive gift value is posted. It goes in the other amount slot
                        ' of the m_count11 table, with per1c carrying its unconverted value.
                        If defaa1_o > 0 Then
                            Insert_record1(m_count11, "0", defaa1_o, "فاتورة شراء", m_u1, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, per1c, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                        End If

                    ElseIf m_chek = 5 Then
                        ' For mchek 5, the line value is posted to the table named by the item's
                        ' trem4 field and to daily, and it is added into pr_mok.
                        m_u2 = Modify_table(m_offer)
                        m_u2 = Modify_table(m_u2)
                        m_u2 = Modify_table(m_u2)

                        Insert_record1(m_u2, per1o, "0", "فاتورة شراء", decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, d_mklfa, defaa_o, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                        Insert_record9("daily", per1o, "0", m_offer, decl, datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        pr_mok += per1o
                    End If
                    ' The item's stored figures are refreshed after its new rows are written, so
                    ' they include this purchase.
                    Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                    u_name1 = DataGridView1.Rows(i).Cells("Column1").Value
                    update_mat(u_name1)
                End If

                ' DoEvents lets the progress bar repaint and the window respond while the rows are
                ' being written.
                Sppr(i, cr11)
                ProgressBar1.Value = ppr
                Application.DoEvents()
            Next

            Dim m_all_senf, m_inveo, m_izia, m_sms, man_odd, m_vat2 As Decimal
            ' Each invoice total is read from its control and multiplied by the TextBox1 rate.
            ' CDbl throws on empty or non-numeric text, and that error ends in the outer Catch.
            m_vat2 = CDbl(Label22.Text) * CDbl(TextBox1.Text.Trim)

            m_all_senf = CDbl(TextBox17.Text.Trim) * CDbl(TextBox1.Text.Trim)

            m_inveo = CDbl(Label2.Text) * CDbl(TextBox1.Text.Trim)

            m_sms = CDbl(TextBox8.Text.Trim) * CDbl(TextBox1.Text.Trim)

            m_izia = CDbl(Label22.Text) * CDbl(TextBox1.Text.Trim)

            man_odd = CDbl(Label16.Text) * CDbl(TextBox1.Text.Trim)

            ' mtpx is the supplier name, or the ComboBox4 text when no supplier is entered. It
            ' names the account on the daily total line.
            If TextBox2.Text.Trim = "" Then mtpx = ComboBox4.Text Else mtpx = TextBox2.Text.Trim

            ' Daily receives only the part of the Label22 total not already posted by mchek 5
            ' lines. For example, with a total of 500 and pr_mok 300, it posts 200; with pr_mok 0
            ' it posts 500; with pr_mok 500 it posts nothing.
            If pr_mok <> m_izia Then
                If pr_mok > 0 Then
                    Insert_record9("daily", m_izia - pr_mok, "0", ComboBox7.Text, decl, datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Else
                    Insert_record9("daily", m_vat2, "0", ComboBox7.Text, decl, datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If
            End If

            ' When bas653 is "1" and the Label16 amount is non-zero, that amount is posted to the
            ' ACC_VAT table from ComboBox11 and to daily.
            If bas653 = "1" And man_odd <> 0 Then
                Insert_record1(ACC_VAT, man_odd, "0", TextBox2.Text.Trim, decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, "", 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record9("daily", man_odd, "0", ComboBox11.Text, decl, datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

            Insert_record9("daily", "0", m_all_senf, mtpx, decl, datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ' Deferred: the supplier's table gets the total in its second amount slot. Cash with a
            ' supplier: the same entry is made, then a reversing payment entry and a matching one
            ' on the cash box table box1, with daily lines for both.
            If sms = "شراء آجل" Then
                Insert_record1(name1, "0", m_all_senf, TextBox2.Text.Trim, decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
            ElseIf sms = "شراء نقدي" And TextBox2.Text.Trim <> "" Then
                Insert_record1(name1, "0", m_all_senf, TextBox2.Text, decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record1(name1, m_all_senf, "0", TextBox2.Text, "سداد قيمة فاتورة نقدية المستند", datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, "", TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record9("daily", m_all_senf, "0", mtpx, "سداد قيمة فاتورة نقدية المستند", datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record1(box1, "0", m_all_senf, TextBox2.Text, decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record9("daily", "0", m_all_senf, ComboBox4.Text, "سداد قيمة فاتورة نقدية المستند", datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf sms = "شراء نقدي" And TextBox2.Text.Trim = "" Then
                Insert_record1(box1, "0", m_all_senf, TextBox2.Text, decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

            End If

            ' Posted only when the Label2 text is not "0". The converted amount goes to the
            ' m_count2 table and daily under ComboBox8.
            If Label2.Text <> "0" Then
                Insert_record1(m_count2, "0", m_inveo, TextBox2.Text.Trim, "خصم مكتسب فاتورة شراء " & decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, "", TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record9("daily", "0", m_inveo, ComboBox8.Text, decl, datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

            ' The converted transport charge is posted twice: to the m_count3 table in the first
            ' amount slot and to box3 in the second. Daily gets a line for each.
            If TextBox8.Text.Trim <> "0" Then
                Insert_record1(m_count3, m_sms, "0", ComboBox9.Text, "مصاريف نقل فاتورة مشتريات " & decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record1(box3, "0", m_sms, ComboBox10.Text, "مصاريف نقل فاتورة مشتريات " & decl, datese, now_number_bill115, sms, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record9("daily", m_sms, "0", ComboBox9.Text, decl, datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", m_sms, ComboBox10.Text, decl, datese, sms & " " & now_number_bill115, sms, ToolStripLabel3.Text, DomainUpDown1.Text, 0, old_orderz, 0, 0, 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, now_number_bill115, "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If
        Catch ex As Exception
            ' The message is shown and the method returns. Nothing here undoes deletions or
            ' inserts already made before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1178")

        Finally
            ' Finally always re-enables the grid and restores the cursor, whether the method
            ' succeeded or failed.
            DataGridView1.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
