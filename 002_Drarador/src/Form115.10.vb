' Saves the purchase invoice held on Form115 to the database. It first writes a user-action row
' and a new history entry. It then walks the item grid and, for each line with a Column2 value,
' writes a bill row and an item-table row according to the item's mchek type, posts the line's
' ledger entries and updates the material. After the loop it posts invoice-level entries to the
' ledgers and the "daily" journal: the purchase balance, VAT, the supplier or cash box, discount
' and transport. Every row written in one save carries the same orderz, taken from the newest
' history row, except the box1 postings, which use old_orderz. Many inputs come from state held
' outside the method, such as new_number, datese, total4, bas42 and the bas-prefixed switches.
Imports System.Data.SqlClient

Partial Public Class Form115
    Inherits Form

    ''' <summary>
    ''' Two error layers apply here. A failure in one grid row shows the A5412 message and the loop
    ''' moves on to the next row. Any other failure ends the save with the R1121 message. Nothing in
    ''' this method removes rows that were already written before the failure.
    ''' </summary>
    Sub Sa()
        Try
            ' The Finally block puts the default cursor back on every exit path, including Exit
            ' Sub and the outer Catch.
            Me.Cursor = Cursors.WaitCursor

            Dim bill5 As New DataSet

            ' Collects mcur3 for msh 5 lines only. After the loop it is compared with the
            ' converted Label22 total to decide the balancing journal line.
            Dim total5 As Decimal = 0

            ' These locals are declared once, outside the row loop. A value set for one grid row
            ' therefore stays in place for later rows until something overwrites it.
            Dim mnth1 As Decimal
            Dim mymax As String
            Dim mmed As Decimal
            Dim msh As Integer
            Dim gt3 As Decimal
            Dim mcurte As Decimal
            Dim mcurte0 As Decimal
            Dim v4 As Decimal
            Dim c4 As Decimal
            Dim u1 As String
            Dim u2 As String
            Dim u3 As String
            Dim var4 As String
            Dim total_v As Decimal
            Dim net_cost As Decimal
            Dim net_per As Decimal
            ' These two calls run before anything is written. new_number, read from here on, is
            ' never assigned in this method.
            Lap_datagridveiw1()
            Get_number("bill")
            ' The user-action row goes into libraa21 before any invoice data. It passes the date
            ' as yyyy/MM/dd and the time in both 12-hour and 24-hour form, so the row exists even
            ' if the save fails later.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "اضافة", "Save", "فواتير المشتريات", "Purchase invoice", reselw, rsbar, new_number, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' orderz is one more than the bar of the newest history row, for example 41 gives 42,
            ' and an empty table gives 1. Because of top 1, count4 can only be 0 or -1.
            Dim sql2 As String = "select top 1 * from history order by bar DESC"
            Dim data_adapter4 As New SqlDataAdapter(sql2, CSUD)
            Dim data_set4 As New DataSet

            data_adapter4.Fill(data_set4)
            Dim count4 As Integer = data_set4.Tables(0).Rows.Count - 1
            If count4 >= 0 Then
                orderz = data_set4.Tables(0).Rows(count4)("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            Dim bas8 As String
            Dim bas71 As Integer, bas1, bas7 As String

            ' Only the two payment types set these values. Any other ComboBox1 text leaves bas8 as
            ' Nothing, and namze and kind_m keep whatever values they held before.
            If ComboBox1.Text = "آجل" Then
                bas8 = "فاتورة شراء آجل"
                namze = "Futures purchase"
                kind_m = "i5"
            ElseIf ComboBox1.Text = "نقدي" Then
                bas8 = "فاتورة شراء نقدي"
                namze = "Cash purchase"
                kind_m = "i6"
            End If

            bas71 = new_number
            bas1 = ToolStripLabel3.Text.Trim
            bas7 = datese
            Dim bas6 As String = new_date
            ' This history row and every bill, item and ledger row below share orderz, which links
            ' them to one save.
            Insert_record69("history", orderz, bas8, bas71, bas1, bas7, bas6, namze, kind_m, "", "")
            scub = TextBox7.Text.Trim
            ' Each account name goes through Modify_table three times, and each pass takes the
            ' previous result. The final strings name the ledgers passed to Insert_record1 after
            ' the loop.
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
            m_count11 = Modify_table(bas64)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)
            ' Reset here, then recomputed for each grid row.
            dis = 0

            ' Empty inputs become zero. desc and tran later give the discount and transport
            ' amounts.
            If TextBox6.Text = "" Then TextBox6.Text = "0"
            If Label2.Text = "" Then
                desc = 0

            Else
                desc = Label2.Text
            End If
            If TextBox8.Text = "" Then
                tran = 0
            Else
                tran = TextBox8.Text.Trim
            End If

            ' When bnscub is 1, the document number is appended to the description. For example,
            ' TextBox3 "note" and TextBox7 "77" give "note المستند 77".
            If bnscub = 1 Then
                decl = TextBox3.Text.Trim & " المستند " & TextBox7.Text.Trim
            Else
                decl = TextBox3.Text.Trim
            End If


            ' drawer runs only for cash invoices, and it runs before any line or ledger row is
            ' written.
            If ComboBox1.Text = "نقدي" Then
                drawer()
            End If


            ' If ComboBox1 holds neither option, type_fat stays Nothing, and none of the supplier
            ' or box branches after the loop match.
            Dim type_fat, type_r As String

            If ComboBox1.Text = "آجل" Then
                type_fat = "شراء آجل"
            ElseIf ComboBox1.Text = "نقدي" Then
                type_fat = "شراء نقدي"
            End If
            mnth1 = 0
            ' The bound cr11 is inclusive. A row index with no grid row throws inside the inner
            ' Try, which marks the line as skipped.
            For i = 0 To cr11

                Try

                    ' raes is "1" only for the first grid row. It is passed to each bill row, so
                    ' only that row is flagged.
                    If i = "0" Then
                        raes = "1"
                    Else
                        raes = "0"
                    End If
                    ' A line is skipped (pio = 1) when Column2 is empty or when reading the cells
                    ' throws.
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

                    ' Skipped lines write nothing and update no material, but they still advance
                    ' the progress bar at label 55.
                    If pio = 1 Then
                        GoTo 55
                    End If

                    Sppr(i, cr11)
                    ProgressBar1.Value = ppr

                    ' The item can match on any of three code columns. The code is passed as a
                    ' parameter, and Nothing becomes an empty string.
                    query3 = "select * from treetable1 where mnumber = @n0 or  trem10 = @n0 or trem11 = @n0"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@n0", If(n_0, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' Item data is loaded only when the lookup returns exactly one row. With none
                    ' or several rows, msh, type_r, the unit names, the two factors and var4 keep
                    ' the previous row's values, or their defaults on the first row.
                    If kk3 = 0 Then

                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        msh = data_row3.Item("mchek")
                        type_r = data_row3.Item("mcom")

                        net_cost = data_row3.Item("sub1")
                        net_per = data_row3.Item("sub2")

                        u1 = data_row3.Item("unite1")
                        u2 = data_row3.Item("unite2")
                        u3 = data_row3.Item("unite3")
                        var4 = data_row3.Item("trem4")

                    End If

                    ' name2 is the table that Insert_record writes the line into. mmed is the
                    ' earlier unit cost used in the weighted average below.
                    name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                    mmed = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 1)

                    ' The line's unit picks the factor to base units: 1 for unite1, sub1 for
                    ' unite2, sub2 for unite3. For example, unit u2 with sub1 12, quantity 5 and
                    ' gift 1 gives gt3 = (5 + 1) × 12 = 72, and a price of 60 gives mcurte = 60 /
                    ' 12 = 5. A unit matching none of the three leaves gt3, mcurte and mcurte0
                    ' from the previous row.
                    If DataGridView1.Rows(i).Cells("Column4").Value = u1 Then
                        gt3 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                        mcurte = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        If total4 > 0 Then
                            ' Weighted average of the stock on hand and the incoming quantity.
                            ' With total4 100 and mmed 4.5, this gives (72 × 5 + 100 × 4.5) / 172
                            ' = 810 / 172 ≈ 4.71. When total4 is 0 or less, the new price per base
                            ' unit is used alone. total4 is not set in this method.
                            mcurte0 = ((gt3 * mcurte) + (total4 * mmed)) / (total4 + gt3)
                        Else
                            mcurte0 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        End If
                        prof = 0
                        mnth1 = 0
                        per1 = 0
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = u2 Then
                        gt3 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * net_cost
                        mcurte = DataGridView1.Rows(i).Cells("Column7").Value / net_cost
                        If total4 > 0 Then
                            mcurte0 = ((gt3 * mcurte) + (total4 * mmed)) / (total4 + gt3)
                        Else
                            mcurte0 = DataGridView1.Rows(i).Cells("Column7").Value / net_cost
                        End If
                        prof = 0
                        mnth1 = 0
                        per1 = 0
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = u3 Then
                        gt3 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * net_per
                        mcurte = DataGridView1.Rows(i).Cells("Column7").Value / net_per
                        If total4 > 0 Then
                            mcurte0 = ((gt3 * mcurte) + (total4 * mmed)) / (total4 + gt3)
                        Else
                            mcurte0 = DataGridView1.Rows(i).Cells("Column7").Value / net_per
                        End If

                        prof = 0
                        mnth1 = 0
                        per1 = 0
                    End If
                    ' Each value is formatted with counts4, or N2 for per1, and converted back to
                    ' Decimal. This rounds it to that format's decimal places before storage.
                    mcurte0 = mcurte0.ToString(counts4)
                    mcurte = mcurte.ToString(counts4)
                    prof = prof.ToString(counts4)
                    mnth1 = mnth1.ToString(counts4)
                    per1 = per1.ToString("N2")
                    ' total4 minus the incoming base quantity, for example 100 − 72 = 28. It is
                    ' stored with the bill row.
                    v4 = total4 - gt3
                    v4 = v4.ToString(counts4)
                    Dim den As Integer
                    ' 0, 1 or 2 from the three radio buttons. If none is checked, den keeps its
                    ' earlier value, which starts at 0.
                    If RadioButton1.Checked = True Then
                        den = 0
                    ElseIf RadioButton3.Checked = True Then
                        den = 1
                    ElseIf RadioButton4.Checked = True Then
                        den = 2
                    End If

                    ' The Column7 − Column9 difference is kept per unit in total_v and times the
                    ' quantity in dis. For example, 60 and 55 with quantity 5 give total_v 5 and
                    ' dis 25.
                    dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                    dis = dis.ToString(counts4)
                    total_v = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                    total_v = total_v.ToString(counts4)
                    ' A cash invoice with depk other than 0 leaves defaa, defaa1 and code_m
                    ' unchanged from before.
                    If ComboBox1.Text = "آجل" Then
                        defaa = 0
                        defaa1 = 0
                        code_m = "i5"
                    ElseIf ComboBox1.Text = "نقدي" And depk = 0 Then
                        defaa = 0
                        defaa1 = 0
                        code_m = "i6"

                    End If
                    ' Item types 1 and 6 take one path and type 5 takes another. Any other mchek
                    ' value writes no bill or item row and posts no line entries, yet the material
                    ' update below still runs.
                    If msh = "1" Or msh = 6 Then

                        Insert_record11("bill", Modify_num(new_number), TextBox2.Text.Trim, _
                                      type_r, DataGridView1.Rows(i).Cells("Column1").Value, _
                                       DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, _
                                       ComboBox6.Text, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, _
                                       DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, _
                                       ComboBox10.Text, TextBox18.Text.Trim, 0, 0, Label2.Text, Label47.Text, _
                                       dis, total_v, msh, var4, 0, gt3, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, _
                                       DataGridView1.Rows(i).Cells("Column8").Value, v4, datese, ComboBox1.Text, type_fat, TextBox17.Text.Trim(), mcurte0, TextBox3.Text.Trim, _
                                        TextBox7.Text.Trim, TextBox6.Text.Trim, den, DataGridView1.Rows(i).Cells("Column10").Value, _
                                       prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, _
                                       ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, mcurte, Val(Label29.Text), ComboBox4.Text, 0, 0, _
                                       ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, _
                                       DataGridView1.Rows(i).Cells("Column20").Value, orderz, Label22.Text, 0, Label23.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, _
                                     ComboBox19.Text.Trim, "0", bas64, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column20").Value, _
                                    code_m, Label16.Text, ComboBox11.Text, TextBox4.Text.Trim, "0",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", ToolStripComboBox2.Text, "", "", "", "", raes,
                                    "", "", "", "", "", "", "", "", "", "", ToolStripComboBox4.Text,
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, _
                                       DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column25").Value, DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, "", "", "", "", "", "", "", "", "")

                        ' Writes the line into the item's own table, named by Get_t, using the
                        ' same computed cost, average and quantities as the bill row.
                        Insert_record(name2, new_number, TextBox2.Text.Trim, _
                                     type_r, 0, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, _
                                       "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, _
                                       DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, 0, 0, _
                                     0, 0, dis, total_v, 0, 0, _
                                     0, gt3, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, _
                                     DataGridView1.Rows(i).Cells("Column10").Value, datese, ComboBox1.Text, type_fat, TextBox17.Text, _
                                      mcurte0, TextBox3.Text, TextBox7.Text, 0, den, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value.ToString, _
                                       DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, _
                                       ToolStripLabel3.Text, DomainUpDown1.Text, _
                                       per1, DataGridView1.Rows(i).Cells("Column27").Value, _
                                       0, mcurte, Val(Label29.Text), ComboBox4.Text, 0, DataGridView1.Rows(i).Cells("Column20").Value, orderz, Label22.Text, 0, 0, _
                                        0, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas64, 0, code_m, 0, 0, 0, 0, 0, _
                                        0, 0, ToolStripComboBox2.Text, 0)

                    ElseIf msh = 5 Then

                        ' Same bill-row argument list as the type 1 or 6 path.
                        Insert_record11("bill", Modify_num(new_number), TextBox2.Text.Trim, _
                                     type_r, DataGridView1.Rows(i).Cells("Column1").Value, _
                                       DataGridView1.Rows(i).Cells("Column2").Value, _
                                        ComboBox3.Text, TextBox1.Text.Trim, _
                                       ComboBox6.Text, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, _
                                       DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, _
                                       ComboBox10.Text, TextBox18.Text.Trim, 0, 0, Label2.Text, Label47.Text, _
                                       dis, total_v, msh, var4, 0, gt3, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, _
                                           DataGridView1.Rows(i).Cells("Column8").Value, v4, datese, ComboBox1.Text, type_fat, TextBox17.Text.Trim, mcurte0, TextBox3.Text.Trim, _
                                         TextBox7.Text.Trim, TextBox6.Text.Trim, den, DataGridView1.Rows(i).Cells("Column10").Value, _
                                       prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, _
                                       ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, mcurte, Val(Label29.Text), ComboBox4.Text, 0, 0, _
                                       ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, _
                                       DataGridView1.Rows(i).Cells("Column20").Value, orderz, Label22.Text, 0, Label23.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, _
                                     ComboBox19.Text.Trim, "0", bas64, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column20").Value, _
                                    code_m, Label16.Text, ComboBox11.Text, TextBox4.Text.Trim, "0",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", ToolStripComboBox2.Text, "", "", "", "", raes,
                                    "", "", "", "", "", "", "", "", "", "", ToolStripComboBox4.Text,
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, _
                                       DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column25").Value, DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, "", "", "", "", "", "", "", "", "")

                        ' Differs from the type 1 or 6 item-table call only in the slot just
                        ' before gt3, which receives gt3 here instead of 0.
                        Insert_record(name2, new_number, TextBox2.Text.Trim, _
                                     type_r, 0, ComboBox8.Text, _
                                        ComboBox3.Text, TextBox1.Text.Trim, _
                                       "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, _
                                       DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, 0, 0, _
                                     0, 0, dis, total_v, 0, 0, _
                                     gt3, gt3, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, _
                                     DataGridView1.Rows(i).Cells("Column10").Value, datese, ComboBox1.Text, type_fat, TextBox17.Text, _
                                      mcurte0, TextBox3.Text, TextBox7.Text, 0, den, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value.ToString, _
                                       DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, _
                                       ToolStripLabel3.Text, DomainUpDown1.Text, _
                                       per1, DataGridView1.Rows(i).Cells("Column27").Value, _
                                       0, mcurte, Val(Label29.Text), ComboBox4.Text, 0, DataGridView1.Rows(i).Cells("Column20").Value, orderz, Label22.Text, 0, 0, _
                                        0, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas64, 0, code_m, 0, 0, 0, 0, 0, _
                                        0, 0, ToolStripComboBox2.Text, 0)

                    End If
                    ' When bas166 is "1", each processed line also writes a libraa19 row with the
                    ' item code and its Column27 value.
                    If bas166 = "1" Then


                        Insert_record3("libraa19", new_number, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column27").Value, _
                                       ToolStripComboBox2.Text, datese, user_name, "Purchases", "1", "", "")

                    End If
                    Dim mcur3, mcur14, mcur15, mcurr As Decimal
                    ' When the invoice currency equals bas42, amounts stay as they are and no
                    ' foreign amount is kept. Otherwise, quantity times price is multiplied by the
                    ' TextBox1 rate, and the unconverted figure goes to mcurr. Example: 3 × 12 at
                    ' rate 3.75 gives mcur3 135 and mcurr 36. The gift quantity in Column14 is
                    ' valued at the line's price (c4), as gt3 counts it in the average cost.
                    c4 = DataGridView1.Rows(i).Cells("Column7").Value
                    If bas42 = ComboBox3.Text Then
                        mcur3 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        mcurr = 0
                        mcur14 = DataGridView1.Rows(i).Cells("Column14").Value * c4
                        mcur15 = 0
                    Else
                        mcur3 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                        mcurr = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        mcur14 = DataGridView1.Rows(i).Cells("Column14").Value * c4 * TextBox1.Text.Trim
                        mcur15 = DataGridView1.Rows(i).Cells("Column14").Value * c4
                    End If


                    ' Rounds the ledger amounts to the countn format, in the same way counts4 is
                    ' used above.
                    mcur3 = mcur3.ToString(countn)
                    mcurr = mcurr.ToString(countn)
                    mcur14 = mcur14.ToString(countn)
                    mcur15 = mcur15.ToString(countn)

                    ' For types 1 and 6, the converted line value goes into the first amount slot
                    ' of the m_count1 ledger. The gift value goes into the opposite slot of the
                    ' m_count11 ledger, and only when it is above zero.
                    If msh = "1" Or msh = 6 Then

                        Insert_record1(m_count1, mcur3, "0", "فاتورة شراء", type_r, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, mcurr, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                       , ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                        If mcur14 > 0 Then
                            ' m_count11 comes from bas64, not from a combo box on the form.
                            Insert_record1(m_count11, "0", mcur14, "فاتورة شراء", type_r, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, c_mklfa, 0, mcur15, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                        , ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                        End If
                    ElseIf msh = 5 Then
                        ' Type 5 lines post to the account named by the item's trem4, after three
                        ' Modify_table passes, instead of m_count1. They also get a daily line on
                        ' var4, and the gift value is not posted. Their mcur3 adds to total5.
                        mymax = Modify_table(var4)
                        mymax = Modify_table(mymax)
                        mymax = Modify_table(mymax)

                        Insert_record1(mymax, mcur3, "0", "فاتورة شراء", decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, mcurr, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                       , ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                        Insert_record9("daily", mcur3, "0", var4, decl, datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
                         , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                        total5 = total5 + mcur3
                    End If

                    ' Runs for every line that passed the Column2 check, whatever its mchek type.
                    Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                    ' After the loop, u_name1 holds the code of the last line that reached this
                    ' point.
                    u_name1 = DataGridView1.Rows(i).Cells("Column1").Value

55:
                    ' DoEvents lets the form repaint the progress bar during the long loop.
                    Sppr(i, cr11)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Catch ex As Exception
                    ' A failing line reports here, and the loop continues. Inserts already made
                    ' for that line stay.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5412")
                End Try
            Next

            Dim mcur5, mcur6, mcur7, mcur8, mcur9, mcur10 As Decimal

            ' These totals are always multiplied by the TextBox1 rate, whatever the currency, and
            ' they are not rounded. mcur5 converts Label22 directly and throws on non-numeric
            ' text. mcur9 uses Val, which reads only the leading number.
            mcur5 = Label22.Text * TextBox1.Text.Trim
            mcur6 = TextBox17.Text.Trim * TextBox1.Text.Trim
            mcur7 = desc * TextBox1.Text.Trim
            mcur8 = tran * TextBox1.Text.Trim
            mcur9 = Val(Label22.Text) * TextBox1.Text.Trim
            mcur10 = Label16.Text * TextBox1.Text.Trim

            ' The journal account for the invoice total is the supplier name, or the ComboBox4
            ' account when no supplier is entered.
            If TextBox2.Text.Trim = "" Then
                mtpx = ComboBox4.Text
            Else
                mtpx = TextBox2.Text.Trim
            End If

            ' Balances the journal against type 5 lines. For example, Label22 1000 at rate 1 with
            ' type 5 lines totalling 300 posts 700 on ComboBox7, and with no type 5 lines it posts
            ' the full 1000. Equal totals post nothing. A total5 above mcur9 gives a negative
            ' amount.
            If total5 <> mcur9 Then
                If total5 > 0 Then
                    Insert_record9("daily", mcur9 - total5, "0", ComboBox7.Text, decl, datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
               , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Else
                    Insert_record9("daily", mcur5, "0", ComboBox7.Text, decl, datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
                     , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If
            End If

            ' VAT is posted only when bas653 is "1" and the converted Label16 amount is not zero.
            ' It goes to the ACC_VAT ledger and to the ComboBox11 journal line.
            If bas653 = "1" And mcur10 <> 0 Then
                Insert_record1(ACC_VAT, mcur10, "0", "", decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, "", 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                      , ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", mcur10, "0", ComboBox11.Text, decl, datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
                      , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If


            ' The converted invoice total always goes into the second amount slot of the daily
            ' journal, on mtpx.
            Insert_record9("daily", "0", mcur6, mtpx, decl, datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
                     , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ' A credit invoice posts its total into the supplier ledger's second amount slot and
            ' stays open there.
            If type_fat = "شراء آجل" Then
                Insert_record1(name1, "0", mcur6, TextBox2.Text.Trim, decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                , ToolStripComboBox4.Text, "", "", "", "", "", "", "")
            ElseIf type_fat = "شراء نقدي" And TextBox2.Text.Trim <> "" Then

                ' A cash invoice with a supplier posts the total into both slots of the supplier
                ' ledger, so that ledger nets to zero. The daily journal debits the supplier,
                ' offsetting the common journal line, and credits ComboBox4. The box1 ledger takes
                ' the total in its second slot.
                Insert_record1(name1, "0", mcur6, TextBox2.Text, decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
              , ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record1(name1, mcur6, "0", TextBox2.Text, "سداد قيمة فاتورة نقدية المستند", datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, "", TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                 , ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", mcur6, "0", mtpx, "سداد قيمة فاتورة نقدية المستند", datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
                      , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                ' The box1 postings carry old_orderz rather than the orderz of this save.
                Insert_record1(box1, "0", mcur6, TextBox2.Text, decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, "", 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                 , ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", "0", mcur6, ComboBox4.Text, "سداد قيمة فاتورة نقدية المستند", datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
                      , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf type_fat = "شراء نقدي" And TextBox2.Text.Trim = "" Then
                ' With no supplier, mtpx is already the ComboBox4 account, so the common journal
                ' line covers the box. Only the box1 ledger row is added.
                Insert_record1(box1, "0", mcur6, TextBox2.Text, decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                 , ToolStripComboBox4.Text, "", "", "", "", "", "", "")

            End If

            ' An empty Label2 also passes this test and posts zero, because desc was set to 0.
            If Label2.Text <> "0" Then
                Insert_record1(m_count2, "0", mcur7, TextBox2.Text.Trim, "خصم مكتسب فاتورة شراء " & decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, "", 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
               , ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", "0", mcur7, ComboBox8.Text, decl, datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
                      , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            ' Transport posts the same converted amount into opposite slots of two ledgers,
            ' m_count3 and box3, and into the ComboBox9 and ComboBox10 journal lines. An empty
            ' TextBox8 also passes this test with tran 0.
            If TextBox8.Text.Trim <> "0" Then
                Insert_record1(m_count3, mcur8, "0", ComboBox9.Text, "مصاريف نقل فاتورة مشتريات " & decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
                  , ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Insert_record1(box3, "0", mcur8, ComboBox10.Text, "مصاريف نقل فاتورة مشتريات " & decl, datese, new_number, type_fat, TextBox7.Text.Trim, 0, orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, "", "", "", ToolStripComboBox2.Text.Trim, "" _
            , ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", mcur8, "0", ComboBox9.Text, decl, datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, TextBox17.Text.Trim, 0, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
            , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                Insert_record9("daily", "0", mcur8, ComboBox10.Text, decl, datese, type_fat & " " & new_number, type_fat, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, "", code_m, new_number, "", ToolStripComboBox2.Text.Trim, "" _
                      , ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If

            ' The Finally block still runs after Exit Sub, so the cursor is reset on this path
            ' too.
            Exit Sub
        Catch ex As Exception
            ' Reached for any failure outside the per-line handler. Rows written before the
            ' failure stay.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1121")
        Finally

            ' Restores the cursor whether the save completed or failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
