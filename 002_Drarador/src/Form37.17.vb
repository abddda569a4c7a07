' Posts the sale shown in DataGridView1 to the database, or parks it on an open table. An open
' table sends each grid row to drarador47 and does nothing else. Any other sale first takes the
' next history serial (orderz) and a fresh bill number, then reads each row's item from
' treetable1. From that it works out base-unit quantity, profit and margin, and writes bill2, item
' and ledger rows, chosen by the item's mchek value. After the loop it writes invoice-wide profit
' back to the bill2 rows just saved, then posts balancing, tax, payment, invoice-level and
' commission entries to the ledger and "daily". Much of the state is shared through module-level
' variables (cr11, new_number, datese, orderz, order67, per, net1 and many account names). The
' steps run in a fixed order inside one Try, and the numbering calls must finish before any row is
' written.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: its effects are the inserted and updated rows plus
    ''' the module-level values it sets (bill_num1, orderz, order67, opeen_table1, net1, per). The
    ''' rows walked are 0 to cr11 inclusive, so cr11 must be the last grid row index; with cr11 = -1
    ''' neither loop runs.
    ''' </summary>
    Public Sub saave()


        ' Every step below sits in this one Try. If any step fails, the remaining writes are
        ' skipped and the Catch only shows the message; nothing in this method undoes rows
        ' inserted before the failure.
        Try

            Dim data_set1 As New DataSet
            Dim query2 As String
            Dim data_adapter1 As SqlDataAdapter
            ' kk-prefixed counters hold "row count minus one", so -1 means an empty query result
            ' and 0 means exactly one row.
            Dim kk1 As Integer
            Dim m_number As Integer
            Dim name As String
            Dim m_name As String
            Dim m_date As String
            Dim m_date1 As String
            ' The item values from mchek down to zzp are declared once per call, not once per row.
            ' A row whose treetable1 lookup does not find exactly one match reuses the previous
            ' row's values.
            Dim mchek As Integer
            Dim mmed As Decimal
            Dim sum2_2 As Decimal
            Dim q1 As Decimal
            Dim dp As Decimal
            Dim price22 As Decimal
            ' Unit conversion factors from treetable1: the second unit is m_sub1 base units and
            ' the third is m_sub2 base units.
            Dim m_sub1, m_sub2 As Decimal
            Dim dis1 As Decimal
            Dim ss As Decimal
            Dim mon1, mmed1 As Decimal
            Dim mmu1 As String
            Dim mmu2 As String
            Dim mmu3 As String
            Dim mcom As String
            Dim tt_flow As String
            Dim zzp As String
            Dim total_xyz As Decimal
            Dim com_er As Decimal
            ' Invoice label totals multiplied by the TextBox3 factor once the loop has finished,
            ' then used as ledger amounts.
            Dim app_t1999, per67_t, Lab_take12, tot11111, tot_dr400 As Decimal
            Dim pr_total As Decimal
            Dim ff As Decimal
            Dim comp_name, comp_unit As String
            ' Working values for the recipe parts of an mchek = 4 item, filled from drarador009
            ' and treetable1.
            Dim comp_qty, comp_price, comp_count, comp_total, comp_base, comp_value As Decimal
            Dim comp_sub1, comp_sub2, comp_mmed, comp_mmed1 As Decimal
            Dim comp_u1, comp_u2, comp_u3 As String

            ' Sums pr_total over mchek = 5 rows only. It is later compared with the converted
            ' invoice total to decide what goes to bas163.
            total_xyz = 0

            ' On the open-table path this is the only place bill_num1 is set. The other path sets
            ' it again once get_number has renewed new_number.
            bill_num1 = Modify_num(new_number)

            ' Both combo boxes feed every write below: ToolStripComboBox1 is stored as the branch
            ' and matched against bill40 when bill2 rows are reread.
            If ToolStripComboBox1.Text.Trim = "" Or ToolStripComboBox2.Text.Trim = "" Then
                MsgBox("لا يوجد لديك فرع افتراضي الرجاء ضبط خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Me.Close()
            End If

            ' And binds tighter than Or, so this reads as (Arabic table label And open) Or
            ' ("Table" And open). Only an open table takes this path. Its rows go to drarador47 as
            ' pending, and no stock or ledger entry is made.
            If ButtonX1.Text = "طاولة" And opeen_table = "open" Or ButtonX1.Text = "Table" And opeen_table = "open" Then


                ' Runs once before the row loop. order_t and order_t1, passed for each row below,
                ' are not assigned in this method.
                get_number_t("drarador47", Label42.Text, ToolStripComboBox1.Text.Trim)

                ' The upper bound is inclusive: cr11 = 2 writes three rows.
                For w = 0 To cr11

                    ' Every grid column the pending row needs is copied as is, together with the
                    ' table label (Label42), the three customer text boxes, the user and the
                    ' branch. The trailing empty strings fill the remaining parameters.
                    insert_record3("drarador47", 0, DataGridView1.Rows(w).Cells("Column1").Value, DataGridView1.Rows(w).Cells("Column2").Value, DataGridView1.Rows(w).Cells("Column15").Value, DataGridView1.Rows(w).Cells("Column3").Value, DataGridView1.Rows(w).Cells("Column4").Value, DataGridView1.Rows(w).Cells("Column19").Value, DataGridView1.Rows(w).Cells("Column7").Value, DataGridView1.Rows(w).Cells("Column8").Value, DataGridView1.Rows(w).Cells("Column9").Value, DataGridView1.Rows(w).Cells("Column10").Value, DataGridView1.Rows(w).Cells("Column16").Value, DataGridView1.Rows(w).Cells("Column18").Value, DataGridView1.Rows(w).Cells("Column17").Value, DataGridView1.Rows(w).Cells("Column5").Value, DataGridView1.Rows(w).Cells("Column6").Value, DataGridView1.Rows(w).Cells("Column11").Value, DataGridView1.Rows(w).Cells("Column14").Value, DataGridView1.Rows(w).Cells("Column20").Value, DataGridView1.Rows(w).Cells("Column22").Value, DataGridView1.Rows(w).Cells("Column23").Value, ButtonX1.Text, order_t, Label42.Text, order_t1, datese, tt_time, TextBox6.Text.Trim, TextBox7.Text.Trim, TextBox8.Text.Trim, Label45.Text.Trim, user_name, ToolStripComboBox1.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Next
                ' Tells later code that this save added rows to an open table instead of
                ' completing a sale.
                opeen_table1 = "Add"
            Else

                ' drawer is called before any numbering or posting, and only when SwitchButton1 is
                ' off.
                If SwitchButton1.Value = False Then

                    Call drawer()

                End If
                ' The next history serial is the highest bar plus one. With the top bar at 41,
                ' orderz becomes 42; with an empty history table it becomes 1. Because of "top 1",
                ' kk1 can only be 0 or -1.
                query2 = "select top 1 * from history order by bar DESC"
                data_adapter1 = New SqlDataAdapter(query2, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    orderz = data_set1.Tables(0).Rows(kk1).Item("bar")
                    orderz = orderz + 1
                Else
                    orderz = 1
                End If

                ' These history fields are captured before the loop so the single history row
                ' written for row 0 uses the invoice-level values.
                name = KIND_A
                namze = KIND_E

                kind_m = KIND_R
                m_number = new_number
                m_name = ToolStripLabel3.Text.Trim
                m_date = datese
                m_date1 = new_date

                dis = 0
                ' Label17 holds the invoice-level amount that is later posted to m_count2 and
                ' subtracted from profit. An empty label counts as 0, while non-numeric text fails
                ' the implicit conversion and ends the save in the Catch.
                If Label17.Text = "" Then
                    desc = 0
                Else
                    desc = Label17.Text
                End If
                ' Commission applies only when ButtonX1 shows this label: Label54 times the
                ' Label67 percentage. With 200 and 15 that is 200 * 15 / 100 = 30. Val turns
                ' non-numeric text into 0, and the result is rounded through the countn format
                ' string.
                If ButtonX1.Text = "تطبيقات" Then
                    com_er = Val(Label54.Text) * Val(Label67.Text) / 100
                    com_er = CDbl(com_er.ToString(countn))
                End If
                ' get_number renews new_number for bill2 before anything is written, so every row,
                ' ledger entry and history record below carries the same bill number.
                Call get_number("bill2")
                bill_num1 = Modify_num(new_number)

                ' Pads order67 to three digits: "7" becomes "007" and "42" becomes "042", while
                ' values of 100 or more stay as they are. An empty value has Val 0 and becomes
                ' "00".
                If Val(order67) <= 9 Then
                    order67 = "00" & order67
                ElseIf Val(order67) <= 99 Then

                    order67 = "0" & order67
                End If

                TextBox4.Text = new_number

                ' dis1 gathers profit across every row whose unit matched. After the loop it is
                ' written to each bill2 row as gprof and used for net1.
                dis1 = 0

                For w = 0 To cr11
                    ' raes is 1 for grid row 0 and 0 for every other row. It is passed to
                    ' Insert_record170 so the first bill2 row of the invoice can be told apart.
                    If w = 0 Then
                        raes = 1
                    Else
                        raes = 0
                    End If

                    ' A row is skipped (pio = 1) when Column2 is empty or reading its cells
                    ' throws, for example when the value is Nothing and ToString fails. A skipped
                    ' row 0 also means no history row is written for this save.
                    Try
                        n_0 = DataGridView1.Rows(w).Cells("Column1").Value
                        n_1 = DataGridView1.Rows(w).Cells("Column2").Value.ToString
                        If n_1 = "" Then
                            pio = 1
                        Else
                            pio = 0
                        End If
                    Catch ex As Exception
                        pio = 1
                    End Try

                    If pio <> 1 Then
                        ' The item is matched on mnumber or either alternate code (trem10,
                        ' trem11). Values are loaded only when exactly one row matches. For the
                        ' first row, no single match leaves mchek at 0, so none of the 1, 4 or 5
                        ' branches writes anything for it.
                        query3 = "select * from treetable1 where mnumber = @code or  trem10 = @code or trem11 = @code"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@code", n_0 & "")
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 = 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)

                            mchek = data_row3.Item("mchek")
                            mcom = data_row3.Item("mcom")


                            m_sub1 = data_row3.Item("sub1")
                            m_sub2 = data_row3.Item("sub2")

                            mmu1 = data_row3.Item("unite1")
                            mmu2 = data_row3.Item("unite2")
                            mmu3 = data_row3.Item("unite3")


                            ' tt_flow keeps the trem9 account for the daily entry. zzp starts from
                            ' the same trem9 value, is stored in bill2 and is then changed by
                            ' Modify_table for mchek = 5. It is reloaded from trem9 only when a
                            ' later lookup finds a single match.
                            tt_flow = data_row3.Item("trem9")
                            zzp = data_row3.Item("trem9")


                        End If


                        ' Get_t is called with mode 1 for the sold item. Its result is the first
                        ' argument of insert_record for this row; recipe parts use mode 2 instead.
                        name2 = Get_t(DataGridView1.Rows(w).Cells("Column1").Value, 1)



                        ' mmed is taken per base unit. Each unit branch below scales it by the
                        ' same factor as the quantity before subtracting it from the Column9
                        ' price.
                        mmed = get_mmed(DataGridView1.Rows(w).Cells("Column1").Value, datese, 2)

                        ' The grid unit picks the factor: 1, m_sub1 or m_sub2. Example for the
                        ' second unit with m_sub1 = 12, Column3 = 2, Column7 = 60, Column9 = 54
                        ' and mmed = 4: q1 = 24, price22 = 5, mmed1 = 48, prof = (54 - 48) * 2 =
                        ' 12 and per1 = 6 * 100 / 60 = 10. If the unit matches none of the three,
                        ' q1, price22, prof and per1 keep the previous row's values, and dis1 is
                        ' not increased.
                        If DataGridView1.Rows(w).Cells("Column4").Value = mmu1 Then
                            q1 = Val(DataGridView1.Rows(w).Cells("Column3").Value) * 1
                            price22 = DataGridView1.Rows(w).Cells("Column7").Value / 1
                            mon1 = DataGridView1.Rows(w).Cells("Column9").Value
                            mmed1 = mmed * 1
                            prof = (mon1 - mmed1) * DataGridView1.Rows(w).Cells("Column3").Value
                            dis1 = dis1 + prof

                            dp = mon1 - mmed1
                            ' per1 is 100 when mmed is zero and 0 when the price equals the scaled
                            ' mmed. Otherwise the margin is measured against the Column7 price,
                            ' not against mmed.
                            If mmed = 0 Then
                                per1 = 100
                            ElseIf dp = 0 Then
                                per1 = 0
                            Else
                                per1 = dp * 100 / Val(DataGridView1.Rows(w).Cells("Column7").Value)
                            End If

                        ElseIf DataGridView1.Rows(w).Cells("Column4").Value = mmu2 Then
                            q1 = Val(DataGridView1.Rows(w).Cells("Column3").Value) * m_sub1

                            price22 = DataGridView1.Rows(w).Cells("Column7").Value / m_sub1
                            mon1 = DataGridView1.Rows(w).Cells("Column9").Value
                            mmed1 = mmed * m_sub1
                            prof = (mon1 - mmed1) * DataGridView1.Rows(w).Cells("Column3").Value
                            dis1 = dis1 + prof

                            dp = mon1 - mmed1
                            If mmed = 0 Then
                                per1 = 100
                            ElseIf dp = 0 Then
                                per1 = 0
                            Else
                                per1 = dp * 100 / Val(DataGridView1.Rows(w).Cells("Column7").Value)
                            End If
                        ElseIf DataGridView1.Rows(w).Cells("Column4").Value = mmu3 Then
                            q1 = Val(DataGridView1.Rows(w).Cells("Column3").Value) * m_sub2

                            price22 = DataGridView1.Rows(w).Cells("Column7").Value / m_sub2
                            mon1 = DataGridView1.Rows(w).Cells("Column9").Value
                            mmed1 = mmed * m_sub2
                            prof = (mon1 - mmed1) * DataGridView1.Rows(w).Cells("Column3").Value
                            dis1 = dis1 + prof

                            dp = mon1 - mmed1
                            If mmed = 0 Then
                                per1 = 100
                            ElseIf dp = 0 Then
                                per1 = 0
                            Else
                                per1 = dp * 100 / Val(DataGridView1.Rows(w).Cells("Column7").Value)
                            End If

                        End If

                        ' Values are rounded by formatting with counts4 and parsing the text back.
                        ' per1 is fixed at two decimals.
                        price22 = CDbl(price22.ToString(counts4))
                        prof = CDbl(prof.ToString(counts4))
                        dis1 = CDbl(dis1.ToString(counts4))
                        per1 = CDbl(per1.ToString("N2"))

                        ' total4 is not set in this method. sum2_2 is that value minus this row's
                        ' base-unit quantity, so 100 - 24 gives 76.
                        sum2_2 = total4 - q1

                        sum2_2 = CDbl(sum2_2.ToString(counts4))

                        ' dis is the per-unit gap between Column7 and Column9 times the quantity,
                        ' and ss is the same gap for a single unit. With 60, 54 and 2 that gives
                        ' 12 and 6.
                        dis = (DataGridView1.Rows(w).Cells("Column7").Value - DataGridView1.Rows(w).Cells("Column9").Value) * DataGridView1.Rows(w).Cells("Column3").Value


                        dis = CDbl(dis.ToString(counts4))

                        ss = DataGridView1.Rows(w).Cells("Column7").Value - DataGridView1.Rows(w).Cells("Column9").Value


                        ss = CDbl(ss.ToString(counts4))

                        ' Both are reset for each row so Insert_record170 receives 0 in these
                        ' positions.
                        defaa = 0
                        defaa1 = 0

                        If ToolStripComboBox1.Text.Trim = "" Or ToolStripComboBox2.Text.Trim = "" Then
                            MsgBox("لا يوجد لديك فرع افتراضي الرجاء ضبط خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Me.Close()
                        End If

                        ' mchek 1 writes the bill2 row and the item row. mchek 4 adds one row per
                        ' recipe part. mchek 5 writes the same pair but passes q1 a second time to
                        ' insert_record, and its ledger entries use the zzp and tt_flow accounts.
                        If mchek = 1 Then


                            ' Label53, Label13, TextBox5 and TextBox22 go through CDbl. Empty or
                            ' non-numeric text throws here and ends the save in the Catch, after
                            ' any earlier rows were already written. The bill2 rows carry bnumber,
                            ' branch and orderz, which the later profit update selects on.
                            Call Insert_record170("bill2", Modify_num(new_number), "", mcom, DataGridView1.Rows(w).Cells("Column1").Value, DataGridView1.Rows(w).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, DataGridView1.Rows(w).Cells("Column12").Value, DataGridView1.Rows(w).Cells("Column13").Value, "0", DataGridView1.Rows(w).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(w).Cells("Column16").Value, CDbl(Label53.Text), Label17.Text, 0, dis, ss, mchek, zzp, q1, 0, DataGridView1.Rows(w).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column8").Value, sum2_2, datese, KIND_BA, KIND_A, CDbl(Label13.Text.Trim), mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(w).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column3").Value, DataGridView1.Rows(w).Cells("Column4").Value, ToolStripLabel3.Text, 1, 0, 0, price22, mmed, 0, ComboBox18.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(w).Cells("Column17").Value, orderz, Label3.Text, DataGridView1.Rows(w).Cells("Column21").Value, Label18.Text, tt_time, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(w).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(w).Cells("Column19").Value, "", 0, 0, 2, CDbl(TextBox5.Text.Trim), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", Val(CDbl(TextBox22.Text.Trim)), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(w).Cells("Column5").Value, DataGridView1.Rows(w).Cells("Column6").Value, DataGridView1.Rows(w).Cells("Column11").Value, order67, ButtonX1.Text, "1", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, "", Label42.Text, bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(w).Cells("Column20").Value, DataGridView1.Rows(w).Cells("Column22").Value, DataGridView1.Rows(w).Cells("Column23").Value, "", "", "", tot_af_d, tot_af_Vat, "", "", "", "", "", "", Val(Label49.Text), "", "", "", "", "", Label63.Text, Label65.Text, Label67.Text, Label66.Text, Label74.Text, com_er, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column24").Value, DataGridView1.Rows(w).Cells("Column29").Value, Label98.Text, "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column60").Value, "", "", "", "", "", "", "", "")

                            ' new_number is passed without Modify_num here, unlike the bill2 call
                            ' above. The row also receives per1 and the mode value 3.
                            Call insert_record(name2, new_number, "", mcom, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(w).Cells("Column12").Value, DataGridView1.Rows(w).Cells("Column13").Value, 0, DataGridView1.Rows(w).Cells("Column9").Value, 0, 0, DataGridView1.Rows(w).Cells("Column16").Value, 0, 0, 0, dis, ss, 0, 0, q1, 0, DataGridView1.Rows(w).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column8").Value, sum2_2, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 3, bas161, DataGridView1.Rows(w).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column3").Value, DataGridView1.Rows(w).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, price22, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(w).Cells("Column17").Value, orderz, Label3.Text, ButtonX1.Text, order67, 0, 0, "", "", DataGridView1.Rows(w).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(w).Cells("Column19").Value, "", DataGridView1.Rows(w).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)

                        ElseIf mchek = 4 Then

                            Call Insert_record170("bill2", Modify_num(new_number), "", mcom, DataGridView1.Rows(w).Cells("Column1").Value, DataGridView1.Rows(w).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, DataGridView1.Rows(w).Cells("Column12").Value, DataGridView1.Rows(w).Cells("Column13").Value, "0", DataGridView1.Rows(w).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(w).Cells("Column16").Value, CDbl(Label53.Text), Label17.Text, 0, dis, ss, mchek, zzp, q1, 0, DataGridView1.Rows(w).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column8").Value, sum2_2, datese, KIND_BA, KIND_A, CDbl(Label13.Text.Trim), mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(w).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column3").Value, DataGridView1.Rows(w).Cells("Column4").Value, ToolStripLabel3.Text, 1, 0, 0, price22, mmed, 0, ComboBox18.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(w).Cells("Column17").Value, orderz, Label3.Text, DataGridView1.Rows(w).Cells("Column21").Value, Label18.Text, tt_time, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(w).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(w).Cells("Column19").Value, "", 0, 0, 2, CDbl(TextBox5.Text.Trim), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", Val(CDbl(TextBox22.Text.Trim)), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(w).Cells("Column5").Value, DataGridView1.Rows(w).Cells("Column6").Value, DataGridView1.Rows(w).Cells("Column11").Value, order67, ButtonX1.Text, "1", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, "", Label42.Text, bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(w).Cells("Column20").Value, DataGridView1.Rows(w).Cells("Column22").Value, DataGridView1.Rows(w).Cells("Column23").Value, "", "", "", tot_af_d, tot_af_Vat, "", "", "", "", "", "", Val(Label49.Text), "", "", "", "", "", Label63.Text, Label65.Text, Label67.Text, Label66.Text, Label74.Text, com_er, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column24").Value, DataGridView1.Rows(w).Cells("Column29").Value, Label98.Text, "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column60").Value, "", "", "", "", "", "", "", "")

                            Call insert_record(name2, new_number, "", mcom, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(w).Cells("Column12").Value, DataGridView1.Rows(w).Cells("Column13").Value, 0, DataGridView1.Rows(w).Cells("Column9").Value, 0, 0, DataGridView1.Rows(w).Cells("Column16").Value, 0, 0, 0, dis, ss, 0, 0, q1, 0, DataGridView1.Rows(w).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column8").Value, sum2_2, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 3, bas161, DataGridView1.Rows(w).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column3").Value, DataGridView1.Rows(w).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, price22, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(w).Cells("Column17").Value, orderz, Label3.Text, ButtonX1.Text, order67, 0, 0, "", "", DataGridView1.Rows(w).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(w).Cells("Column19").Value, "", DataGridView1.Rows(w).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)

                            ' Recipe parts of a composite item are the drarador009 rows whose taa03
                            ' equals the item code. An item with no parts writes nothing more
                            ' here.
                            query3 = "select * from drarador009 where taa03 = @code"
                            ' The query3/data_adapter3/data_set3/kk3/data_row3 variables used for
                            ' the item lookup are reused here. The item's own values are already
                            ' copied into locals, so overwriting them is harmless for this row.
                            data_adapter3 = New SqlDataAdapter(query3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@code", DataGridView1.Rows(w).Cells("Column1").Value & "")
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            For i = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(i)
                                ' Each recipe row supplies the part name (taa05), its quantity per
                                ' sold unit (taa06), its unit (taa07) and its price (taa08).
                                comp_name = data_row3.Item("taa05")
                                comp_qty = data_row3.Item("taa06")
                                comp_unit = data_row3.Item("taa07")
                                comp_price = data_row3.Item("taa08")

                                ' The part is looked up by name, not by code. Only a single match
                                ' refreshes the unit names and factors; otherwise the previous
                                ' part's values, or empty defaults for the first part, stay in
                                ' use.
                                strSQL14 = "select * from treetable1 where mname = @name"
                                data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
                                data_adapter14.SelectCommand.Parameters.AddWithValue("@name", comp_name & "")
                                data_set14 = New DataSet
                                data_adapter14.Fill(data_set14)
                                kk14 = data_set14.Tables(0).Rows.Count - 1
                                If kk14 = 0 Then
                                    data_row14 = data_set14.Tables(0).Rows(kk14)
                                    comp_sub1 = data_row14.Item("sub1")
                                    comp_sub2 = data_row14.Item("sub2")
                                    comp_u1 = data_row14.Item("unite1")
                                    comp_u2 = data_row14.Item("unite2")
                                    comp_u3 = data_row14.Item("unite3")
                                End If

                                ' get_mmed for the part is keyed by taa04, while the unit lookup
                                ' above used the taa05 name.
                                comp_mmed = get_mmed(data_row3.Item("taa04"), datese, 2)
                                ' The part total is part price times part quantity times sold
                                ' quantity. With 3, 0.5 and 4 that gives 6, rounded with countn.
                                comp_total = comp_price * comp_qty * DataGridView1.Rows(w).Cells("Column3").Value
                                comp_total = CDbl(Format(comp_total, countn))

                                ' comp_count is the part quantity times the sold quantity in the
                                ' recipe's own unit, whichever unit matches. The unit factor
                                ' changes only comp_base and comp_mmed1.
                                If comp_unit = comp_u1 Then
                                    comp_count = comp_qty * DataGridView1.Rows(w).Cells("Column3").Value
                                    comp_base = comp_qty * DataGridView1.Rows(w).Cells("Column3").Value * 1
                                    comp_mmed1 = comp_mmed * 1
                                    comp_value = DataGridView1.Rows(w).Cells("Column3").Value * comp_base
                                ElseIf comp_unit = comp_u2 Then
                                    comp_count = comp_qty * DataGridView1.Rows(w).Cells("Column3").Value
                                    comp_base = comp_qty * DataGridView1.Rows(w).Cells("Column3").Value * comp_sub1
                                    comp_mmed1 = comp_mmed * comp_sub1
                                    comp_value = DataGridView1.Rows(w).Cells("Column3").Value * comp_base
                                ElseIf comp_unit = comp_u3 Then
                                    comp_count = comp_qty * DataGridView1.Rows(w).Cells("Column3").Value
                                    comp_base = comp_qty * DataGridView1.Rows(w).Cells("Column3").Value * comp_sub2
                                    comp_mmed1 = comp_mmed * comp_sub2
                                    comp_value = DataGridView1.Rows(w).Cells("Column3").Value * comp_base
                                End If

                                ' From here comp_name holds the Get_t mode-2 result rather than
                                ' the part name, and it becomes the first argument of the part's
                                ' insert_record.
                                comp_name = Get_t(comp_name, 2)

                                ' Only price, total, count and unit belong to the part. The
                                ' discount, quantity, profit, margin and mmed values are the
                                ' parent row's, and Column1 still carries the parent item code.
                                Call insert_record(comp_name, new_number, "", mcom, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(w).Cells("Column12").Value, DataGridView1.Rows(w).Cells("Column13").Value, 0, comp_price, 0, 0, DataGridView1.Rows(w).Cells("Column16").Value, 0, 0, 0, dis, ss, 0, 0, q1, 0, comp_price, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column8").Value, sum2_2, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 3, bas161, comp_total, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, comp_count, comp_unit, ToolStripLabel3.Text, 1, per1, 0, price22, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(w).Cells("Column17").Value, orderz, Label3.Text, ButtonX1.Text, order67, 0, 0, "", "", DataGridView1.Rows(w).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(w).Cells("Column19").Value, "", DataGridView1.Rows(w).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)
                            Next
                        ElseIf mchek = 5 Then

                            Call Insert_record170("bill2", Modify_num(new_number), "", mcom, DataGridView1.Rows(w).Cells("Column1").Value, DataGridView1.Rows(w).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, DataGridView1.Rows(w).Cells("Column12").Value, DataGridView1.Rows(w).Cells("Column13").Value, "0", DataGridView1.Rows(w).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(w).Cells("Column16").Value, CDbl(Label53.Text), Label17.Text, 0, dis, ss, mchek, zzp, q1, 0, DataGridView1.Rows(w).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column8").Value, sum2_2, datese, KIND_BA, KIND_A, CDbl(Label13.Text.Trim), mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(w).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column3").Value, DataGridView1.Rows(w).Cells("Column4").Value, ToolStripLabel3.Text, 1, 0, 0, price22, mmed, 0, ComboBox18.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(w).Cells("Column17").Value, orderz, Label3.Text, DataGridView1.Rows(w).Cells("Column21").Value, Label18.Text, tt_time, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(w).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(w).Cells("Column19").Value, "", 0, 0, 2, CDbl(TextBox5.Text.Trim), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", Val(CDbl(TextBox22.Text.Trim)), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text, Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(w).Cells("Column5").Value, DataGridView1.Rows(w).Cells("Column6").Value, DataGridView1.Rows(w).Cells("Column11").Value, order67, ButtonX1.Text, "1", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, "", Label42.Text, bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(w).Cells("Column20").Value, DataGridView1.Rows(w).Cells("Column22").Value, DataGridView1.Rows(w).Cells("Column23").Value, "", "", "", tot_af_d, tot_af_Vat, "", "", "", "", "", "", Val(Label49.Text), "", "", "", "", "", Label63.Text, Label65.Text, Label67.Text, Label66.Text, Label74.Text, com_er, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column24").Value, DataGridView1.Rows(w).Cells("Column29").Value, Label98.Text, "", "", "", "", "", "", DataGridView1.Rows(w).Cells("Column60").Value, "", "", "", "", "", "", "", "")

                            Call insert_record(name2, new_number, "", mcom, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(w).Cells("Column12").Value, DataGridView1.Rows(w).Cells("Column13").Value, 0, DataGridView1.Rows(w).Cells("Column9").Value, 0, 0, DataGridView1.Rows(w).Cells("Column16").Value, 0, 0, 0, dis, ss, 0, 0, q1, q1, DataGridView1.Rows(w).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column8").Value, sum2_2, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 3, bas161, DataGridView1.Rows(w).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(w).Cells("Column3").Value, DataGridView1.Rows(w).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, price22, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(w).Cells("Column17").Value, orderz, Label3.Text, ButtonX1.Text, order67, 0, 0, "", "", DataGridView1.Rows(w).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(w).Cells("Column19").Value, "", DataGridView1.Rows(w).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)

                        End If

                        ' The history row is written once, while handling grid row 0, using the
                        ' serial found before the loop.
                        If w = 0 Then

                            Call Insert_record69("history", orderz, name, m_number, m_name, m_date, m_date1, namze, kind_m, "", "")

                        End If


                        ' When ComboBox3 equals bas42, pr_total is quantity times price and ff is
                        ' 0. Otherwise pr_total is multiplied by the TextBox3 factor and ff keeps
                        ' the unconverted amount. Example: 2 * 60 at a factor of 3.75 gives
                        ' pr_total = 450 and ff = 120.
                        If bas42 = ComboBox3.Text Then
                            pr_total = DataGridView1.Rows(w).Cells("Column3").Value * DataGridView1.Rows(w).Cells("Column7").Value
                            ff = 0
                        Else
                            pr_total = DataGridView1.Rows(w).Cells("Column3").Value * DataGridView1.Rows(w).Cells("Column7").Value * TextBox3.Text.Trim
                            ff = DataGridView1.Rows(w).Cells("Column3").Value * DataGridView1.Rows(w).Cells("Column7").Value
                        End If
                        ' mchek 1 and 4 put pr_total against m_count1 for each row, in the third
                        ' amount position. Rows with any other mchek value post nothing here.
                        If mchek = 1 Or mchek = 4 Then
                            Call insert_record1(m_count1, "0", pr_total, name25, mcom, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, ff, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")

                        ElseIf mchek = 5 Then


                            ' zzp is passed through Modify_table three times in a row. Each call
                            ' works on the previous result, so the account used below is the third
                            ' result, not the stored trem9 value.
                            zzp = Modify_table(zzp)
                            zzp = Modify_table(zzp)
                            zzp = Modify_table(zzp)

                            Call insert_record1(zzp, "0", pr_total, name25, mcom, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, ff, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")

                            ' The daily entry for an mchek = 5 row goes to the tt_flow account.
                            ' Its amount is added to total_xyz so the closing entry posts only the
                            ' part of the invoice total not already covered.
                            Call insert_record9("daily", "0", pr_total, tt_flow, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
                            total_xyz = total_xyz + pr_total

                        End If
                    End If
55:
                Next


                ' A table being closed (opeen_table = "close") has its pending drarador47 rows,
                ' keyed by taa24 = Label42, removed once the sale has been posted.
                If opeen_table = "close" And ButtonX1.Text = "طاولة" Or opeen_table = "close" And ButtonX1.Text = "Table" Then
                    delet_record92("drarador47", "taa24", Label42.Text)
                    opeen_table1 = "close"

                End If

                ' Rereads the bill2 rows written by this save: same bill number, branch and
                ' history serial, with bill31 = '2'.
                strSQL19 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and orderz = @orderz and bill31='2'"
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(new_number) & "")
                data_adapter19.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@orderz", CStr(orderz))
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                For p = 0 To kk19
                    data_row19 = data_set19.Tables(0).Rows(p)

                    ' Every matching row gets the same invoice-wide values. gprof is the total
                    ' profit dis1, and perprof is dis1 as a percentage of Label13. With 12 and 240
                    ' that is 5.00; if Label13 is not above 0, perprof is 0.
                    If Label13.Text > 0 Then
                        pre_invoce = (dis1 * 100) / Label13.Text
                        pre_invoce = CDbl(pre_invoce.ToString("N2"))
                    Else
                        pre_invoce = 0
                    End If
                    Call update_record9("bill2", "gprof", dis1, "perprof", pre_invoce, "serial", data_row19.Item("serial"))

                Next

                ' Each label total is multiplied by the TextBox3 factor. At a factor of 1 the
                ' values pass through unchanged.
                app_t1999 = Label13.Text * TextBox3.Text.Trim
                per67_t = Label17.Text * TextBox3.Text.Trim
                Lab_take12 = Label53.Text * TextBox3.Text.Trim
                tot11111 = Label3.Text * TextBox3.Text.Trim
                tot_dr400 = Label49.Text * TextBox3.Text.Trim


                ' bas163 receives the converted invoice total minus what the mchek = 5 rows
                ' already posted. With 500 and 450 it gets 50; if nothing was posted it gets the
                ' full 500. Equal sums post nothing, and a negative total_xyz posts nothing.
                If total_xyz <> tot11111 Then
                    If total_xyz > 0 Then
                        Call insert_record9("daily", "0", tot11111 - total_xyz, bas163, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

                    ElseIf total_xyz = 0 Then

                        Call insert_record9("daily", "0", tot11111, bas163, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
                    End If
                End If


                ' Each flag adds a pair of entries for one converted total: bas618 posts Label49
                ' to smok_VAT and bas631, and bas653 posts Label53 to Acc_VAT and lod_acc_vat.
                If bas618 = "1" Then

                    Call insert_record1(smok_VAT, "0", tot_dr400, "", "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                    Call insert_record9("daily", "0", tot_dr400, bas631, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

                End If
                If bas653 = "1" Then
                    Call insert_record1(Acc_VAT, "0", Lab_take12, "", "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                    Call insert_record9("daily", "0", Lab_take12, lod_acc_vat, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

                End If
                ' KIND_R decides how payment is posted. "i1" puts the converted Label13 total on
                ' App_Acc and the Label65 account. "i2" with depk = 0 puts it on box_N and the
                ' ToolStripComboBox6 account. "i18" splits it across the payment text boxes. Any
                ' other value, or "i2" with depk not 0, posts no payment entry here.
                If KIND_R = "i1" Then
                    Call insert_record1(App_Acc, app_t1999, "0", "", "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                    Call insert_record9("daily", app_t1999, "0", Label65.Text, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

                ElseIf KIND_R = "i2" And depk = 0 Then
                    Call insert_record1(box_N, app_t1999, "0", "", "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                    Call insert_record9("daily", app_t1999, "0", ToolStripComboBox6.Text, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
                ElseIf KIND_R = "i18" Then

                    ' Each split amount is its text box times the TextBox3 factor. Val turns empty
                    ' text into 0, so that part is skipped, while TextBox22 also goes through CDbl
                    ' and needs a number.
                    tqm22 = Val(CDbl(TextBox22.Text.Trim)) * Val(TextBox3.Text.Trim) ' بنك 1
                    tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox3.Text.Trim) ' بنك 2
                    tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox3.Text.Trim) ' بنك 3
                    tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox3.Text.Trim)

                    If tqm22 <> 0 Then

                        ' Both descriptions embed the TextBox9 authorisation text. The first
                        ' labels the payment lines and the second labels the commission lines.
                        cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                        cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"
                        decl = cus_card1

                        Call insert_record1(bank1_acc, tqm22, "0", Label40.Text, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Val(CDbl(TextBox22.Text.Trim)), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Call insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(CDbl(TextBox22.Text.Trim)), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                        ' per_bank1 is multiplied directly, so it is a fraction. Top_acc1 above 0
                        ' caps the amount it applies to. Example at 0.02 with a cap of 1000: 1500
                        ' gives 20, 500 gives 10, and with no cap 1500 gives 30.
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
                        ' A positive commission adds four entries. It is taken off bank1_acc and
                        ' put on bank1_Commission, and the daily lines mirror this between
                        ' per_acc1 and card_acc1.
                        If per_ss > 0 Then
                            Call insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                            Call insert_record1(bank1_Commission, per_ss, "0", cus_card2, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                            Call insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                            Call insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        End If
                    End If

                    ' The second card follows the same steps with TextBox24 as the authorisation
                    ' text and TextBox25 as the amount, capped by Top_acc2 and charged at
                    ' per_bank2.
                    If tqm25 <> 0 Then

                        cus_card1 = " رقم التفويض(" & TextBox24.Text.Trim & ")"
                        cus_card2 = " عمولة رقم التفويض(" & TextBox24.Text.Trim & ")"
                        decl = cus_card2

                        Call insert_record1(bank2_acc, tqm25, "0", Label40.Text, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox25.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Call insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox25.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        ' Same cap rule as the first card. With per_bank2 = 0.01 and Top_acc2 =
                        ' 2000, an amount of 2500 gives 20 and 800 gives 8.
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
                        If per_ss > 0 Then
                            Call insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                            Call insert_record1(bank2_Commission, per_ss, "0", cus_card2, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                            Call insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                            Call insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        End If
                    End If
                    ' The third card uses TextBox26 and TextBox27, and its commission goes through
                    ' bank3_acc, bank3_Commission, per_acc3 and card_acc3.
                    If tqm27 <> 0 Then


                        cus_card1 = " رقم التفويض(" & TextBox26.Text.Trim & ")"
                        cus_card2 = " عمولة رقم التفويض(" & TextBox26.Text.Trim & ")"
                        decl = cus_card2

                        Call insert_record1(bank3_acc, tqm27, "0", Label40.Text, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox27.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")

                        Call insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox27.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")


                        ' With no rate, or a zero result after formatting, per_ss stays at or
                        ' falls to zero and no commission entry is written for this card.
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
                        If per_ss > 0 Then
                            Call insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                            Call insert_record1(bank3_Commission, per_ss, "0", cus_card2, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                            Call insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                            Call insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        End If

                    End If
                    ' The TextBox29 share goes to box_N, with the ComboBox18 text used as both
                    ' description and daily account. It has no commission step.
                    If tqm29 <> 0 Then

                        cus_card1 = ComboBox18.Text

                        Call insert_record1(box_N, tqm29, "0", Label40.Text, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox29.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Call insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox29.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "3", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    End If

                End If


                ' A non-zero Label17 amount, multiplied by the TextBox3 factor, is posted to
                ' m_count2 with the name29 description and to the bas183 daily account.
                If Val(Label17.Text) <> "0" Then
                    Call insert_record1(m_count2, per67_t, "0", "", name29 & " " & "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", per67_t, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                    Call insert_record9("daily", per67_t, "0", bas183, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
                End If

                ' net1 is the invoice profit minus the Label17 amount, and per is net1 as a
                ' percentage of Label13. With 12, 2 and 240 that gives 10 and 4.17; a Label13 of
                ' zero gives 0.
                net1 = dis1 - Label17.Text

                If Label13.Text = 0 Then
                    per = 0
                Else
                    per = (net1 * 100) / Label13.Text.Trim
                End If

                per = CDbl(per.ToString("N2"))

            End If


            ' The open-table path requires the table label on ButtonX1, so these entries come only
            ' from a completed sale. com_er is posted twice in each amount position: App_com and
            ' the Label66 account on one side, App_Acc and the Label65 account on the other. For
            ' example, 30 appears four times.
            If ButtonX1.Text = "تطبيقات" Then

                Call insert_record1(App_com, com_er, "0", "", "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                Call insert_record9("daily", com_er, "0", Label66.Text, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

                Call insert_record1(App_Acc, "0", com_er, "", "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                Call insert_record9("daily", "0", com_er, Label65.Text, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "3", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

            End If


        Catch ex As Exception
            ' Shows the exception text, whether it came from a query, a conversion or an insert
            ' call. The save is not retried.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3067")
        End Try

    End Sub
End Class
