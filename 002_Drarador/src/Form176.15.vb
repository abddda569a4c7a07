' Re-saves an existing bill. Upd loads the bill's stored bill3 rows and removes the rows and
' postings the old version left, then rebuilds them from the grid and the form controls. The
' removal pass deletes, for each of the i3, i4 and i19 kinds, what this bill number left under
' each material name (with "mat11") and each account name (with "acunt7"), then clears the bill's
' daily and bill3 rows. The rebuild walks the grid, works out per-unit price, cost and profit from
' the item's unit factors in treetable1, and writes a bill3 row, an item row, kind-4 component
' rows and ledger postings for each line. It then stamps total profit on the new bill3 rows and
' posts bill-level cost, VAT, amount, discount and transport according to KIND_R. Much of its
' state is in form-level fields shared with other methods (now_number_bill, orderz, cr11, KIND_R,
' data_Row89, bas653 and others), which it reads as it finds them.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms

Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports System.Management
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Sub Upd()
        ' These locals are declared once per call, outside the row loops. So m0, sub1, sub2,
        ' unite1..unite3, kinde1, m_discount and n23 keep the previous grid row's values when a
        ' later row does not assign them.
        Dim m0, n23 As Integer
        Dim net_1, net2, net_orginl_kk, procent12, price_unit, custom_cost, sub1, sub2, prof1, prof_unit, total_befor_unit_care, total_after_unit_care, price_unit2 As Decimal
        Dim unite1, unite2, unite3, m_discount, akk1, kinde1, m6, m1, m2, m3, m4, m5, m088, akk, cas, case90, export_mat As String
        Dim total_dis, total_desc, total_tran, total_made, total_cost As Decimal
        Dim total_usd, total_lyd, total_after_unitcare_usd, total_afteunitcare_lyd As Decimal
        Dim c_sub1, c_sub2, mpm, total_after_unit_care2, export_last, custom_cost2, kinde00, net_original, total_before_export As Decimal
        Dim c_unite1, c_unite2, c_unite3, kinde2 As String
        Try
            ' A negative transport amount in TextBox8 is reset to "0" before anything is deleted.
            ' This keeps the later transport postings, the tran value and the net1 figure from
            ' going negative.
            If Val(TextBox8.Text.Trim) < 0 Then
                TextBox8.Text = "0"
            End If

            ' The history table is searched for rows whose name contains rtd8 and whose number is
            ' the current bill number. The "bar" column of the match becomes old_orderz, which is
            ' the fallback key for finding the bill's rows and is also written back on kind 1/6
            ' bill3 rows.
            Dim ds58 As New DataSet

            Dim rtd8 As String = "مرتجع مبيع"
            Dim strSQL8 As String = "select * from history where name like '%' + @name + '%' and number = @number"
            Dim Data_Adapter8 As New SqlClient.SqlDataAdapter(strSQL8, CSUD)
            Data_Adapter8.SelectCommand.Parameters.AddWithValue("@name", rtd8)
            ' CStr(now_number_bill) with If(..., "") turns a Nothing result into an empty string,
            ' so the parameter always has a value.
            Data_Adapter8.SelectCommand.Parameters.AddWithValue("@number", If(CStr(now_number_bill), ""))
            ds58 = New DataSet
            Data_Adapter8.Fill(ds58)
            ' With several matching history rows, the last row in result order wins. With none,
            ' old_orderz keeps whatever value it already held.
            Dim kk8 As Integer = ds58.Tables(0).Rows.Count - 1
            If kk8 >= 0 Then
                old_orderz = ds58.Tables(0).Rows(kk8)("bar")
            End If

            rtd = "مرتجع مبيع"
            ' The first search for the stored bill uses its number, put through Modify_num,
            ' together with a bkind that contains the same kind text as the history search.
            strSQL89 = "select * from bill3 where bnumber = @bnumber and bkind like '%' + @bkind + '%'"
            data_Adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
            data_Adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
            data_Adapter89.SelectCommand.Parameters.AddWithValue("@bkind", rtd)
            data_Set89 = New DataSet
            data_Adapter89.Fill(data_Set89)
            kk89 = data_Set89.Tables(0).Rows.Count - 1
            ' No row matched by kind, so the search is repeated on bill number plus old_orderz.
            ' This second search is what finds a bill whose bkind text differs.
            If kk89 < 0 Then
                strSQL89 = "select * from bill3 where bnumber = @bnumber and orderz = @orderz"
                data_Adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_Adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
                data_Adapter89.SelectCommand.Parameters.AddWithValue("@orderz", If(old_orderz, ""))
                data_Set89 = New DataSet
                data_Adapter89.Fill(data_Set89)
                kk89 = data_Set89.Tables(0).Rows.Count - 1
            End If
            ' data_Row89 is set to the last matching row, and the header account names below are
            ' read from it. When both searches return nothing, data_Row89 is left as it was before
            ' this call.
            If kk89 >= 0 Then
                data_Row89 = data_Set89.Tables(0).Rows(kk89)
            End If

            ' Each account name read from the stored row goes through Modify_table three times
            ' before it is used as a key for delet_record89. The new postings further down build
            ' their account keys from the form controls with the same three passes.
            m6 = Modify_table(data_Row89("m_center"))
            m6 = Modify_table(m6)
            m6 = Modify_table(m6)

            ' ACC_VAT here is the VAT account stored with the old bill, and it is used only for
            ' deleting. It is reassigned from ComboBox14 before the new postings are written.
            ACC_VAT = Modify_table(data_Row89("bill61"))
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)

            m088 = Modify_table(data_Row89("bill9"))
            m088 = Modify_table(m088)
            m088 = Modify_table(m088)

            m1 = Modify_table(data_Row89("acount"))
            m1 = Modify_table(m1)
            m1 = Modify_table(m1)

            m2 = Modify_table(data_Row89("opp_aco"))
            m2 = Modify_table(m2)
            m2 = Modify_table(m2)

            m3 = Modify_table(data_Row89("m_discount"))
            m3 = Modify_table(m3)
            m3 = Modify_table(m3)

            m4 = Modify_table(data_Row89("m_tran"))
            m4 = Modify_table(m4)
            m4 = Modify_table(m4)

            m5 = Modify_table(data_Row89("amo4"))
            m5 = Modify_table(m5)
            m5 = Modify_table(m5)

            ' Walks every stored bill3 row to remove what each one produced. The string "0" is
            ' converted to a number for the loop start. With kk89 at -1 the body never runs.
            For ty = "0" To kk89
                data_Row89 = data_Set89.Tables(0).Rows(ty)
                ' akk is the item key built from the row's material with Get_t(..., 3). It is the
                ' first argument of the item-row deletions.
                akk = Get_t(data_Row89("material"), 3)
                cas = data_Row89("sum6")
                case90 = data_Row89.Item("kind")
                ' Sppr works out the progress value ppr from the current index and the upper
                ' bound. ProgressBar1 shows that value, and DoEvents lets the form repaint during
                ' the long run of deletions.
                Sppr(ty, kk89)
                ProgressBar1.Value = ppr
                Application.DoEvents()
                ' sum6 holds the stored line kind. Kinds 1 and 6 only delete the item's own rows,
                ' once for each of i4, i3 and i19. VB converts the text when comparing it with the
                ' numeric literals.
                If cas = "1" Or cas = 6 Then

                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i4")
                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i3")
                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i19")

                ElseIf cas = 4 Then

                    ' For a kind 4 line, each component listed in drarador009 under the line's
                    ' material has its own stock rows for this bill. Those rows are deleted the
                    ' same way as the item's.
                    query3 = "select * from drarador009 where taa01 = @taa01"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_Row89.Item("material").ToString)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For i93 As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(i93)
                        export_mat = data_row3("taa05")
                        export_mat = Get_t(export_mat, 2)
                        delet_record89(export_mat, "bnumber", now_number_bill, "mat11", "i4")
                        delet_record89(export_mat, "bnumber", now_number_bill, "mat11", "i3")
                        delet_record89(export_mat, "bnumber", now_number_bill, "mat11", "i19")
                    Next

                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i4")
                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i3")
                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i19")


                ElseIf cas = 5 Then

                    ' Kind 5 lines first delete the item's rows like kinds 1 and 6. They also
                    ' carry an account in their "kind" column.
                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i4")
                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i3")
                    delet_record89(akk, "bnumber", now_number_bill, "mat11", "i19")

                    ' The line's "kind" account gets the same three Modify_table passes as the
                    ' header accounts. Its acunt7 rows for this bill are then deleted for each of
                    ' the three kinds.
                    case90 = Modify_table(data_Row89.Item("kind"))
                    case90 = Modify_table(case90)
                    case90 = Modify_table(case90)


                    delet_record89(case90, "bnumber", now_number_bill, "acunt7", "i4")
                    delet_record89(case90, "bnumber", now_number_bill, "acunt7", "i3")
                    delet_record89(case90, "bnumber", now_number_bill, "acunt7", "i19")
                End If
            Next

            ' Header-level deletions start here. Each account read from the old bill loses its
            ' acunt7 rows for this bill number, once for each of the i3, i4 and i19 KIND_R codes
            ' that the posting code below handles.
            delet_record89(m6, "bnumber", now_number_bill, "acunt7", "i3")
            delet_record89(m6, "bnumber", now_number_bill, "acunt7", "i4")
            delet_record89(m6, "bnumber", now_number_bill, "acunt7", "i19")

            ' The VAT account rows are removed only while bas653 is "1". That is the same flag
            ' that decides further down whether VAT is posted again.
            If bas653 = "1" Then
                delet_record89(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i3")
                delet_record89(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i4")
                delet_record89(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i19")

            End If

            ' An empty bill9 account only raises a message box. The deletions still run with the
            ' empty name, and the rest of the update goes on.
            If m088 = "" Then
                MsgBox("الرجاءء التحقق من حساب ادخال هدايا في لوحة التحكم خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
            delet_record89(m088, "bnumber", now_number_bill, "acunt7", "i3")
            delet_record89(m088, "bnumber", now_number_bill, "acunt7", "i4")
            delet_record89(m088, "bnumber", now_number_bill, "acunt7", "i19")

            ' The daily-journal rows are removed with the arguments in a different order from the
            ' account calls. The kind code comes third and the bill number last, matched against
            ' daily8.
            delet_record89("daily", "daily7", "i3", "daily8", now_number_bill)
            delet_record89("daily", "daily7", "i4", "daily8", now_number_bill)
            delet_record89("daily", "daily7", "i19", "daily8", now_number_bill)

            delet_record89(m3, "bnumber", now_number_bill, "acunt7", "i3")
            delet_record89(m3, "bnumber", now_number_bill, "acunt7", "i4")
            delet_record89(m3, "bnumber", now_number_bill, "acunt7", "i19")

            delet_record89(m4, "bnumber", now_number_bill, "acunt7", "i3")
            delet_record89(m4, "bnumber", now_number_bill, "acunt7", "i4")
            delet_record89(m4, "bnumber", now_number_bill, "acunt7", "i19")

            delet_record89(m5, "bnumber", now_number_bill, "acunt7", "i3")
            delet_record89(m5, "bnumber", now_number_bill, "acunt7", "i4")
            delet_record89(m5, "bnumber", now_number_bill, "acunt7", "i19")

            ' A credit return keeps the rate box's "1" as opp_aco (ComboBox4 = TextBox1), which is no account.
            If data_Row89("opp_aco") <> "1" Then
                delet_record89(m2, "bnumber", now_number_bill, "acunt7", "i3")
                delet_record89(m2, "bnumber", now_number_bill, "acunt7", "i4")
                delet_record89(m2, "bnumber", now_number_bill, "acunt7", "i19")
            End If

            ' The acount account is skipped when the stored value was empty after the three
            ' Modify_table passes.
            If m1 <> "" Then
                delet_record89(m1, "bnumber", now_number_bill, "acunt7", "i3")
                delet_record89(m1, "bnumber", now_number_bill, "acunt7", "i4")
                delet_record89(m1, "bnumber", now_number_bill, "acunt7", "i19")
            End If


            ' The bill's own bill3 rows are removed last: first through bill16 for each of the
            ' three kinds, then by bill number alone through delet_record90. The removal pass must
            ' finish before the rows are rewritten below, or both versions would sit under the
            ' same bill number.
            delet_record89("bill3", "bnumber", Modify_num(now_number_bill), "bill16", "i3")
            delet_record89("bill3", "bnumber", Modify_num(now_number_bill), "bill16", "i4")

            delet_record89("bill3", "bnumber", Modify_num(now_number_bill), "bill16", "i19")

            delet_record90("bill3", "bnumber", Modify_num(now_number_bill))
            delet_record90("bill3", "bnumber", Modify_num(now_number_bill))

            ' From here the account keys come from the form rather than the old row. box1 comes
            ' from ComboBox4, name1 from the customer name in TextBox2, m_count1..m_count3 from
            ' ComboBox7..ComboBox9, and box3 from ComboBox10. Each goes through the same three
            ' Modify_table passes.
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

            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)

            ' ACC_VAT now takes the VAT account currently selected in ComboBox14, which replaces
            ' the stored value used for the deletions above.
            ACC_VAT = Modify_table(ComboBox14.Text)
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)

            ' m_count11 is built from bas409 and receives the cost posting of each line below
            ' whenever that amount is positive.
            m_count11 = Modify_table(bas409)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)

            ' Lap_datagridveiw1 runs before any grid cell is read, and the defaults below are set
            ' after it. dis is reset to "0", the discount (desc) comes from Label2 and falls back
            ' to "0" when blank, and the transport amount (tran) comes from TextBox8.
            Lap_datagridveiw1()
            dis = "0"
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If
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


            ' Only cash bills call drawer(). The payment kind in ComboBox1 is checked against both
            ' the Arabic label and "Cash".
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                Call drawer()
            End If
            ' prof1 adds up the profit of all written lines. It feeds the gprof stamp, the bill
            ' percentage and the net1 figure after the loop.
            prof1 = "0"
            ' Visits grid rows 0 through cr11 inclusive. For every row, skipped or not,
            ' Up_date_mat is called at the end with the row's Column1 value and 1.
            For i = 0 To cr11
                ' raes marks the first grid row with "1" and every other row with "0". It is
                ' passed to Insert_record170 with the line.
                If i = 0 Then
                    raes = "1"
                Else
                    raes = "0"
                End If
                ' A row is skipped (pio = "1") when Column2 is empty or when reading its cells
                ' throws, for example because the value is Nothing on the blank new-row line.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                    n_1 = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                    If n_1 = "" Then
                        pio = "1"
                    Else
                        pio = "0"
                    End If
                Catch ex As Exception
                    pio = "1"
                End Try
                If pio <> "1" Then
                    Sppr(i, cr11)

                    ProgressBar1.Value = ppr

                    ' Looks up the item by Column1 against mnumber, trem10 or trem11. The unit
                    ' data is taken only when exactly one row matches. With zero or several
                    ' matches the previous row's m0, units and factors stay in use.
                    query3 = "select * from treetable1 where mnumber = @mnumber or  trem10 = @mnumber or trem11 = @mnumber"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", If(n_0, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = "0" Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        m0 = data_row3("mchek")
                        m_discount = data_row3("mcom")
                        sub1 = data_row3("sub1")
                        sub2 = data_row3("sub2")
                        unite1 = data_row3("unite1")
                        unite2 = data_row3("unite2")
                        unite3 = data_row3("unite3")
                        kinde1 = data_row3("trem9")
                    End If

                    ' name2 is the item key from Get_t(..., 1). It is the first argument of the
                    ' item row written through Insert_record.
                    name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                    ' net_1 is the value get_mmed returns for the item and datese in mode 2. Below
                    ' it serves as the cost of one base unit, since it is multiplied by the unit
                    ' factor.
                    net_1 = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)
                    ' The sold unit in Column4 picks the factor: 1 for unite1, sub1 for unite2,
                    ' sub2 for unite3. net_orginl_kk is (Column3 + Column14) times the factor, so
                    ' the quantity plus the Column14 quantity are counted in base units. A Column4
                    ' that matches none of the three leaves every derived value from the previous
                    ' row.
                    If DataGridView1.Rows(i).Cells("Column4").Value = unite1 Then

                        net_orginl_kk = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1

                        price_unit = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        total_after_unit_care = DataGridView1.Rows(i).Cells("Column9").Value / 1

                        total_befor_unit_care = (net_1) * (1)

                        prof = (total_after_unit_care - total_befor_unit_care) * DataGridView1.Rows(i).Cells("Column3").Value
                        prof1 = prof1 + prof
                        procent12 = (total_after_unit_care - total_befor_unit_care)
                        ' per1 is the markup as a percent of cost. It is 100 when the cost net_1
                        ' is zero, which also avoids dividing by zero, and 0 when price equals
                        ' cost.
                        If net_1 = "0" Then
                            per1 = 100
                        ElseIf procent12 = "0" Then
                            per1 = "0"
                        Else
                            per1 = (procent12 * 100) / total_befor_unit_care

                        End If


                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite2 Then

                        ' Worked example for unite2 with sub1 = 12, Column3 = 2, Column14 = 1,
                        ' Column7 = 60, Column9 = 48 and net_1 = 3. net_orginl_kk = 3 × 12 = 36
                        ' and price_unit = 60 / 12 = 5. The cost before is 3 × 12 = 36 and the
                        ' price after is 48. prof = (48 − 36) × 2 = 24, and per1 = 12 × 100 / 36 =
                        ' 33.33.
                        net_orginl_kk = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub1

                        price_unit = DataGridView1.Rows(i).Cells("Column7").Value / sub1

                        total_after_unit_care = DataGridView1.Rows(i).Cells("Column9").Value
                        total_befor_unit_care = (net_1) * sub1
                        prof = (total_after_unit_care - total_befor_unit_care) * DataGridView1.Rows(i).Cells("Column3").Value
                        prof1 = prof1 + prof

                        procent12 = (total_after_unit_care - total_befor_unit_care)
                        If net_1 = "0" Then
                            per1 = 100
                        ElseIf procent12 = "0" Then
                            per1 = "0"
                        Else
                            per1 = (procent12 * 100) / total_befor_unit_care

                        End If

                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite3 Then

                        ' unite3 follows the unite2 arithmetic with sub2 as the factor. As with
                        ' sub1 for unite2, a zero sub2 makes the division of Column7 throw, and
                        ' the whole update stops in the outer Catch.
                        net_orginl_kk = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub2

                        price_unit = DataGridView1.Rows(i).Cells("Column7").Value / sub2

                        total_after_unit_care = DataGridView1.Rows(i).Cells("Column9").Value
                        total_befor_unit_care = (net_1) * sub2
                        prof = (total_after_unit_care - total_befor_unit_care) * DataGridView1.Rows(i).Cells("Column3").Value
                        prof1 = prof1 + prof


                        procent12 = (total_after_unit_care - total_befor_unit_care)
                        If net_1 = "0" Then
                            per1 = 100
                        ElseIf procent12 = "0" Then
                            per1 = "0"
                        Else
                            per1 = (procent12 * 100) / total_befor_unit_care

                        End If

                    End If

                    ' The values are rounded by formatting them with counts4 and parsing them
                    ' back. per1 always keeps two decimals through "N2".
                    price_unit = CDbl(price_unit.ToString(counts4))
                    prof = CDbl(prof.ToString(counts4))
                    prof1 = CDbl(prof1.ToString(counts4))
                    per1 = CDbl(per1.ToString("N2"))

                    ' net2 is total4 minus this line's base-unit quantity, rounded with counts4.
                    net2 = total4 - net_orginl_kk

                    net2 = CDbl(net2.ToString(counts4))

                    ' price_unit2 holds the cost of one sold unit (net_1 × factor). Kind 4
                    ' components overwrite it, and it then prices the Column14 quantity in the
                    ' line totals further down.
                    price_unit2 = total_befor_unit_care

                    ' n23 records which of RadioButton1, RadioButton3 or RadioButton4 is checked,
                    ' as 0, 1 or 2. When none is checked it keeps its last value, which is 0 on
                    ' the first row.
                    If RadioButton1.Checked = True Then
                        n23 = 0
                    ElseIf RadioButton3.Checked = True Then
                        n23 = 1
                    ElseIf RadioButton4.Checked = True Then
                        n23 = 2
                    End If



                    ' dis is the line's total reduction: (Column7 − Column9) × Column3. prof_unit
                    ' is the same reduction for one unit. Both are rounded with counts4.
                    dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value

                    dis = CDbl(dis.ToString(counts4))

                    prof_unit = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value)

                    prof_unit = CDbl(prof_unit.ToString(counts4))

                    defaa = "0"
                    defaa1 = "0"
                    ' Kinds 1 and 6 write the bill3 line with old_orderz as its order code, while
                    ' kinds 4 and 5 pass orderz in that place. The item row from Insert_record
                    ' uses orderz for every kind.
                    If m0 = "1" Or m0 = 6 Then


                        Insert_record170("bill3", Modify_num(now_number_bill), TextBox2.Text.Trim, m_discount,
                                     DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value,
                                     ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim,
                                     DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, Label47.Text,
                                     dis, prof_unit, m0, kinde1, "0", net_orginl_kk,
                                     DataGridView1.Rows(i).Cells("Column7").Value,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, net2, datese, KIND_BA,
                                     KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim,
                                     n23, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text,
                                DataGridView1.Rows(i).Cells("Column3").Value,
                                DataGridView1.Rows(i).Cells("Column4").Value,
                                ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0", price_unit, net_1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value,
                                ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time,
                                     DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, "", bas409, 0, "0", DataGridView1.Rows(i).Cells("Column15").Value, "", "", KIND_E, KIND_R, KIND_BE, PRICE_E,
                                     ar_card, en_card, per_bank, TextBox9.Text.Trim, card_acc,
                                 per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                     "", "", "", "", "", "", "", "", "",
                                     ToolStripComboBox2.Text.Trim, "", "", "",
                                     DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim,
                                     ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, "", "", "", Val(TextBox4.Text.Trim), ComboBox14.Text,
                                     DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value,
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", ""
                                     )

                        ' The item row passes dis and prof_unit, per1, price_unit, net_1, net2 and
                        ' the base quantity net_orginl_kk, so each line leaves a row under name2
                        ' for this bill number.
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, m_discount, ToolStripComboBox3.Text,
                                     ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "",
                                     DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value,
                                     DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value,
                                      0, 0, 0, 0, 0, 0, dis, prof_unit, 0, 0, 0, net_orginl_kk,
                                     DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text,
                                     DataGridView1.Rows(i).Cells("Column8").Value, net2, datese, KIND_BA, KIND_A, TextBox17.Text,
                                     mmed4, TextBox3.Text, TextBox7.Text, "0", n23, DataGridView1.Rows(i).Cells("Column10").Value,
                                     prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value,
                                     DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value,
                                ToolStripLabel3.Text, DomainUpDown1.Text, per1, "0", price_unit, net_1,
                                     Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value,
                                     DataGridView1.Rows(i).Cells("Column17").Value,
                                     orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value,
                                     DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text,
                                     DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE,
                                     DataGridView1.Rows(i).Cells("Column18").Value,
                                     DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                     ToolStripComboBox2.Text.Trim, "0"
                                     )

                    ElseIf m0 = 4 Then


                        ' Kind 4 writes the same bill3 line as kinds 1 and 6, apart from the order
                        ' code. Its item row carries "0" in place of net2, and net_orginl_kk
                        ' appears twice. It then adds rows for its components.
                        Insert_record170("bill3", Modify_num(now_number_bill), TextBox2.Text.Trim, m_discount,
                                     DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value,
                                     ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim,
                                     DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, Label47.Text,
                                     dis, prof_unit, m0, kinde1, "0", net_orginl_kk, DataGridView1.Rows(i).Cells("Column7").Value,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, net2, datese,
                                     KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim,
                                     TextBox6.Text.Trim, n23, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim,
                                     ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value,
                                ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0", price_unit, net_1, Val(Label29.Text), ComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text,
                                     ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text,
                                     DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value,
                                     DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, "", bas409, 0, "0", DataGridView1.Rows(i).Cells("Column15").Value, "", "",
                                     KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, TextBox9.Text.Trim, card_acc, per_acc, ComboBox13.Text,
                                     DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value,
                                     DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", "", "", "",
                                     ToolStripComboBox2.Text.Trim, "", "", "", DataGridView1.Rows(i).Cells("Column25").Value,
                                     raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "",
                                     DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, "", "", "", Val(TextBox4.Text.Trim),
                                     ComboBox14.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value,
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", ""
                                     )

                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, m_discount,
                                     ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text,
                                     TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "0", "0", "0", "0",
                                     dis, prof_unit, "0", "0", net_orginl_kk, net_orginl_kk, DataGridView1.Rows(i).Cells("Column7").Value,
                                     ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, "0", datese, KIND_BA,
                                     KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "0", n23,
                                     DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value,
                                     DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, "0",
                                     price_unit, net_1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value,
                                     DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, "0", "0", "0",
                                     DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value,
                                     ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas409,
                                     KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value,
                                     DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value,
                                     DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0"
                                     )

                        ' Components are found by matching taa03 to the grid's Column1. The
                        ' removal pass matched taa01 to the stored material instead.
                        query3 = "select * from drarador009 where taa03 = @taa03"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", If(CStr(DataGridView1.Rows(i).Cells("Column1").Value), ""))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For ii As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ii)
                            ' For each component, taa05 is its name, taa06 (mpm) its amount per
                            ' line unit and taa07 (kinde2) the unit that amount is expressed in.
                            akk1 = data_row3("taa05")
                            mpm = data_row3("taa06")
                            kinde2 = data_row3("taa07")

                            strsql14 = "select * from treetable1 where mname = @mname"
                            data_adapter14 = New SqlClient.SqlDataAdapter(strsql14, CSUD)
                            data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", If(akk1, ""))
                            data_set14 = New DataSet
                            data_adapter14.Fill(data_set14)
                            kk14 = data_set14.Tables(0).Rows.Count - 1

                            ' The component's unit factors are taken only on a single treetable1
                            ' match by mname. Otherwise c_sub1, c_sub2 and c_unite1..c_unite3 keep
                            ' their previous values.
                            If kk14 = "0" Then
                                data_row14 = data_set14.Tables(0).Rows(kk14)
                                c_sub1 = data_row14("sub1")
                                c_sub2 = data_row14("sub2")
                                c_unite1 = data_row14("unite1")
                                c_unite2 = data_row14("unite2")
                                c_unite3 = data_row14("unite3")
                            End If

                            ' export_last is the component amount for the whole line: mpm ×
                            ' Column3.
                            export_last = mpm * DataGridView1.Rows(i).Cells("Column3").Value

                            ' custom_cost is what get_mmed returns in mode 2 for the component's
                            ' taa04 at datese.
                            custom_cost = get_mmed(data_row3("taa04"), datese, 2)

                            ' kinde00 scales mpm by the component unit's factor. Example: mpm = 2
                            ' in c_unite2 with c_sub1 = 6, Column3 = 3, Column14 = 1,
                            ' net_orginl_kk = 4 and custom_cost = 0.5. Then kinde00 = 12,
                            ' custom_cost2 = 3, net_original = 48, total_before_export = 36 and
                            ' total_after_unit_care2 = 12. If kinde2 matches none of the units,
                            ' the previous component's values are reused.
                            If kinde2 = c_unite1 Then

                                kinde00 = mpm * 1
                                custom_cost2 = custom_cost * 1

                                price_unit2 = custom_cost2

                                net_original = net_orginl_kk * kinde00

                                total_before_export = DataGridView1.Rows(i).Cells("Column3").Value * kinde00

                                total_after_unit_care2 = DataGridView1.Rows(i).Cells("Column14").Value * kinde00

                            ElseIf kinde2 = c_unite2 Then

                                kinde00 = mpm * c_sub1
                                custom_cost2 = custom_cost * c_sub1

                                price_unit2 = custom_cost2

                                net_original = net_orginl_kk * kinde00
                                total_before_export = DataGridView1.Rows(i).Cells("Column3").Value * kinde00
                                total_after_unit_care2 = DataGridView1.Rows(i).Cells("Column14").Value * kinde00

                            ElseIf kinde2 = c_unite3 Then


                                kinde00 = mpm * c_sub2
                                custom_cost2 = custom_cost * c_sub2

                                price_unit2 = custom_cost2

                                net_original = net_orginl_kk * kinde00
                                total_before_export = DataGridView1.Rows(i).Cells("Column3").Value * kinde00
                                total_after_unit_care2 = DataGridView1.Rows(i).Cells("Column14").Value * kinde00

                            End If
                            ' The component's ledger key is rebuilt with Get_t(..., 2), the same
                            ' form the removal pass used for component names.
                            akk1 = Get_t(akk1, 2)

                            ' mmed01 is the component's total cost: custom_cost ×
                            ' total_before_export. In the example above that is 0.5 × 36 = 18.
                            Dim mmed01 As Decimal = custom_cost * total_before_export
                            ' Each component row carries dis and net2 from its parent line and its
                            ' own quantities and costs. After the last component, price_unit2
                            ' holds that component's custom_cost2, and the cost totals below use
                            ' that value.
                            Insert_record(akk1, now_number_bill, TextBox2.Text.Trim, m_discount, ToolStripComboBox3.Text,
                                     ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, total_after_unit_care2, custom_cost,
                                          0, 0, Label15.Text, 0, 0, 0, 0, 0, 0, 0, 0, net_original, custom_cost2,
                                     ComboBox2.Text, dis, net2, datese, KIND_BA, KIND_A, TextBox17.Text, custom_cost, TextBox3.Text, TextBox7.Text, "0", "0",
                                     mmed01, "0", ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value,
                                     export_last, kinde2, ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0",
                                     custom_cost, custom_cost, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, orderz, Label22.Text, "0", "0", "0",
                                     "0", "0", ComboBox19.Text, data_row3("taa02"), "0", KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column17").Value,
                                     DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")

                        Next


                    ElseIf m0 = 5 Then

                        ' Kind 5 writes the bill3 line as the other kinds do, but passes "" where
                        ' Column55 goes. Its line account (kinde1) gets a separate posting further
                        ' down.
                        Insert_record170("bill3", Modify_num(now_number_bill), TextBox2.Text.Trim, m_discount,
                                     DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value,
                                     ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim,
                                     DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, Label47.Text,
                                     dis, prof_unit, m0, kinde1, "0", net_orginl_kk, DataGridView1.Rows(i).Cells("Column7").Value,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, net2, datese,
                                     KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim,
                                     TextBox6.Text.Trim, n23, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim,
                                     ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value,
                                ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0", price_unit, net_1, Val(Label29.Text), ComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text,
                                     ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value,
                                     DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, "", bas409, 0, "0", DataGridView1.Rows(i).Cells("Column15").Value, "", "",
                                     KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, TextBox9.Text.Trim, card_acc, per_acc, ComboBox13.Text,
                                     DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value,
                                     DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", "", "", "",
                                     ToolStripComboBox2.Text.Trim, "", "", "", DataGridView1.Rows(i).Cells("Column25").Value,
                                     raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "",
                                     DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, "", "", "", Val(TextBox4.Text.Trim),
                                     ComboBox14.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", ""
                                     )

                        ' The kind 5 item row matches the kind 1/6 one apart from net_orginl_kk
                        ' being passed twice and bas409 taking the place of bas41.
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, m_discount, ToolStripComboBox3.Text,
                                     ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "",
                                     DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value,
                                     DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, 0, 0, 0, 0, dis, prof_unit, 0, 0, net_orginl_kk, net_orginl_kk,
                                     DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value,
                                     net2, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "0", n23,
                                     DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value,
                                     DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, "0",
                                     price_unit, net_1, Val(Label29.Text), ComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, orderz,
                                     Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value,
                                     DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value,
                                     bas409, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value,
                                     DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column21").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                     ToolStripComboBox2.Text.Trim, "0"
                                     )

                    End If
                    ' When the bill currency in ComboBox3 equals bas42, the line totals stay as
                    ' entered and the second-currency figures are zero. total_usd is Column3 ×
                    ' Column7, and the cost figure is Column14 × price_unit2.
                    If bas42 = ComboBox3.Text Then
                        total_usd = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value

                        total_lyd = "0"

                        total_after_unitcare_usd = DataGridView1.Rows(i).Cells("Column14").Value * price_unit2
                        total_afteunitcare_lyd = "0"
                    Else
                        ' In any other currency the totals are multiplied by the rate in TextBox1,
                        ' and the unconverted amounts go to the second slot. Example: Column3 = 2,
                        ' Column7 = 60 and rate 1.5 give total_usd = 180 and total_lyd = 120.
                        total_usd = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                        total_lyd = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value

                        total_after_unitcare_usd = DataGridView1.Rows(i).Cells("Column14").Value * price_unit2 * TextBox1.Text.Trim
                        total_afteunitcare_lyd = DataGridView1.Rows(i).Cells("Column14").Value * price_unit2

                    End If

                    ' All four totals are rounded through the countn format before they are
                    ' posted.
                    total_usd = CDbl(total_usd.ToString(countn))
                    total_lyd = CDbl(total_lyd.ToString(countn))
                    total_after_unitcare_usd = CDbl(total_after_unitcare_usd.ToString(countn))
                    total_afteunitcare_lyd = CDbl(total_afteunitcare_lyd.ToString(countn))

                    ' Kinds 1, 4 and 6 post the line total to m_count1. A line with any other m0
                    ' value, other than 5, posts nothing to the ledger.
                    If m0 = "1" Or m0 = 4 Or m0 = 6 Then
                        Insert_record1(m_count1, total_usd, "0",
                            name25, m_discount, datese, now_number_bill, KIND_A, TextBox7.Text.Trim,
                            0, orderz, 0,
                             "", 0, d_mklfa, total_lyd, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "")
                        ' The cost side goes to m_count11 only when the cost total is positive, so
                        ' lines with no Column14 quantity or no cost add no entry.
                        If total_after_unitcare_usd > 0 Then

                            Insert_record1(m_count11, total_after_unitcare_usd, "0",
                            name25, m_discount, datese, now_number_bill, KIND_A, TextBox7.Text.Trim,
                            0, orderz, 0,
                             "", 0, C_mklfa, total_afteunitcare_lyd, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "")

                        End If
                    ElseIf m0 = 5 Then
                        ' A kind 5 line posts its total to its own kinde1 account, built with the
                        ' three Modify_table passes. The three passes are applied to kinde1 in
                        ' place, so it stays changed if the next row does not reload it.
                        kinde1 = Modify_table(kinde1)
                        kinde1 = Modify_table(kinde1)
                        kinde1 = Modify_table(kinde1)
                        Insert_record1(kinde1, total_usd, "0",
                            name25, m_discount, datese, now_number_bill, KIND_A, TextBox7.Text.Trim,
                            0, orderz, 0,
                             "", 0, d_mklfa, total_lyd, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "")
                    End If

                End If
55:             Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)
            Next


            ' Re-reads every bill3 row now stored under this bill number and stamps each with the
            ' bill-wide profit prof1 and its percentage of TextBox17.
            strSQL19 = "select * from bill3 where bnumber = @bnumber "
            data_Adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
            data_Adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
            data_Set19 = New DataSet
            data_Adapter19.Fill(data_Set19)
            kk19 = data_Set19.Tables(0).Rows.Count - 1
            For i9 As Integer = 0 To kk19
                data_Row19 = data_Set19.Tables(0).Rows(i9)
                ' Example: prof1 = 24 and TextBox17 = 200 give perprof = 24 × 100 / 200 = 12.00. A
                ' zero or negative TextBox17 stores "0" and avoids the division.
                If TextBox17.Text > 0 Then
                    pre_invoce = (prof1 * 100) / TextBox17.Text
                    pre_invoce = CDbl(pre_invoce.ToString("N2"))
                Else
                    pre_invoce = "0"
                End If
                Update_record9("bill3", "gprof", prof1, "perprof", pre_invoce, "serial", data_Row19("serial"))

            Next

            ' The bill-level amounts are converted by the rate in TextBox1. Example: TextBox17 =
            ' 200 at rate 1.5 gives total_dis = 300. Label25 gives the VAT total (total_made),
            ' Label22 the cost total, and desc and tran the discount and transport totals.
            total_dis = TextBox17.Text.Trim * TextBox1.Text.Trim
            total_desc = (desc * TextBox1.Text.Trim)
            total_tran = tran * TextBox1.Text.Trim
            total_made = Label25.Text.Trim * TextBox1.Text.Trim
            total_cost = Label22.Text * TextBox1.Text.Trim

            ' mtpx names the party for the daily entry: the customer name for i3, the name or else
            ' the ComboBox4 account for i4, and the ComboBox4 account for i19. Any other KIND_R
            ' leaves mtpx unchanged.
            If KIND_R = "i3" Then
                mtpx = TextBox2.Text.Trim
            ElseIf KIND_R = "i4" Then
                If TextBox2.Text.Trim <> "" Then
                    mtpx = TextBox2.Text.Trim
                Else
                    mtpx = ComboBox4.Text
                End If

            ElseIf KIND_R = "i19" Then

                mtpx = ComboBox4.Text

            End If

            ' The daily journal gets the bill cost under the ComboBox7 account, with the text
            ' "KIND_A plus the bill number" as its reference.
            Insert_record9("daily", total_cost, "0",
                        ComboBox7.Text, decl, datese,
                        KIND_A & " " & now_number_bill,
                        KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0",
                           ComboBox19.Text.Trim, TextBox17.Text.Trim, "0",
                         ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ' VAT is posted only while bas653 is "1": a ledger entry to the ComboBox14 account and
            ' a matching daily row, both for total_made.
            If bas653 = "1" Then
                Insert_record1(ACC_VAT, total_made, "0",
                               TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0",
                               orderz, "0", "", "0", "",
                                "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", total_made, "0",
                        ComboBox14.Text, decl, datese,
                        KIND_A & " " & now_number_bill,
                        KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0",
                           "", "0", TextBox17.Text.Trim,
                         ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If


            ' The bill total goes to the daily journal under mtpx in the second amount slot, the
            ' opposite slot from the cost row above.
            Insert_record9("daily", "0", total_dis, mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0",
                           TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ' For i3 bills, the total is posted once to the customer's ledger (name1) in the
            ' second amount slot.
            If KIND_R = "i3" Then


                Insert_record1(name1, "0", total_dis, TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

            ElseIf KIND_R = "i4" And TextBox2.Text.Trim <> "" Then

                ' For i4 bills with a customer name, the total goes to name1 in both amount slots
                ' and to the box1 account, plus two daily rows: one under the customer and one
                ' under the ComboBox4 account.
                Insert_record1(name1, "0", total_dis, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record1(name1, total_dis, "0", TextBox2.Text, name26, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record1(box1, "0", total_dis, TextBox2.Text, decl, datese, now_number_bill, KIND_A, "0", TextBox7.Text.Trim, orderz, "0", "", "0", "", total_dis, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")


                Insert_record9("daily", total_dis, "0", TextBox2.Text, name26, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record9("daily", "0", total_dis, ComboBox4.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i4" Then

                ' For i4 bills without a customer name, the total goes only to the box1 account.
                Insert_record1(box1, "0", total_dis, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

            ElseIf KIND_R = "i19" Then
                ' For i19 bills, the total goes to the box1 account. total_dis is also passed in
                ' the slot where the i4 call passes "0".
                Insert_record1(box1, "0", total_dis, TextBox2.Text, decl, datese, now_number_bill, KIND_A, "0", TextBox7.Text.Trim, orderz, "0", "", "0", d_mklfa, total_dis, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")


            End If


            ' A discount entry is made only when Label2 is not exactly "0": one posting to
            ' m_count2 and one daily row under ComboBox8.
            If Label2.Text <> "0" Then
                Insert_record1(m_count2, "0", total_desc, TextBox2.Text.Trim, name29 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", total_desc, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", "0", total_desc, ComboBox8.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If

            ' Transport is posted only when TextBox8 is not "0". It goes to m_count3 (ComboBox9)
            ' and box3 (ComboBox10) in opposite amount slots, with a daily row for each.
            If TextBox8.Text.Trim <> "0" Then

                Insert_record1(m_count3, total_tran, "0", ComboBox9.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", total_tran, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record1(box3, "0", total_tran, ComboBox10.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, total_tran, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", total_tran, "0", ComboBox10.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, total_tran, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record9("daily", "0", total_tran, ComboBox9.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", total_tran, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If

            ' net1 is the bill profit after discount and transport. Example: prof1 = 24, Label2 =
            ' 4 and TextBox8 = 2 give net1 = 18.
            net1 = prof1 - Label2.Text - TextBox8.Text.Trim

            ' per is net1 as a percent of TextBox17, kept to two decimals. With net1 = 18 and
            ' TextBox17 = 200 it is 9.00. A zero TextBox17 gives "0" instead of a division by
            ' zero.
            If CDbl(TextBox17.Text.Trim) = "0" Then
                per = "0"
            Else
                per = (net1 * 100) / TextBox17.Text.Trim
            End If
            per = CDbl(per.ToString("N2"))

        Catch ex As Exception
            ' Any failure stops the remaining steps where it happens and shows the exception text.
            ' Deletions and inserts already run are not rolled back by this method.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2567")
        Finally
            ' The grid is enabled again whether the update finished or failed.
            Me.DataGridView1.Enabled = True

        End Try
    End Sub
End Class
