' Saves a purchase-return invoice shown on the form and posts its accounting entries. It takes an
' invoice number, logs the user action, and reserves the next history sequence value (orderz).
' Then, for each filled grid row, it looks up the item's unit data, converts the returned quantity
' to base units and computes a weighted average cost. For that row it writes a bill4 detail row, a
' per-item record and ledger rows. Invoice-level entries for totals, VAT, supplier or cash box,
' discount and transport go to "daily" and to account tables. The same orderz and new_number tag
' every row of one save, and ComboBox1's payment type decides which postings run.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Management
Imports DevComponents.DotNetBar.Rendering
Imports System.Drawing.Drawing2D

Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole save runs inside one Try block, so the first exception stops every later insert.
    ''' It relies on fields set elsewhere: cr11 as the last grid row index, total4, the format
    ''' strings counts4 and countn, and the switches bas41, bas42, bas166, bas653 and depk.
    ''' </summary>
    Public Sub Sa()
        Try
            Dim ds As DataSet
            Dim query As String
            Dim kd As Integer
            ds = New DataSet
            Lap_datagridveiw1()
            ' Every later insert uses new_number as the invoice number, and this call comes before
            ' its first use.
            Call Get_number("bill4")
            ' Logs the save with the date as yyyy/MM/dd and the time twice, once as 12-hour text
            ' and once as 24-hour text. For example, 14:05 is logged as "02:05 PM" and as "14:05".
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "اضافة", "Save", "فواتير مرتجع المشتريات", "Purchases Returns Invoice", reselw, rsbar, new_number, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' Takes the next sequence value from the highest history.bar. A top bar of 57 gives
            ' orderz 58, and an empty table gives 1. Because of "top 1", kd is 0 whenever a row
            ' exists.
            query = "select top 1 * from history order by bar DESC"
            Dim ad01 As SqlDataAdapter = New SqlDataAdapter(query, CSUD)
            ds = New DataSet()
            ad01.Fill(ds)
            kd = ds.Tables(0).Rows.Count - 1
            If (kd >= 0) Then
                orderz = ds.Tables(0).Rows(kd)("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            Dim d1, d2, name1A As String

            ' The payment type sets the Arabic history description, the English label and the kind
            ' code: i7 for the credit option and i8 for the cash option. For any other text, d1
            ' stays Nothing and namze and kind_m keep their earlier values.
            If ComboBox1.Text = "آجل" Then
                d1 = "فاتورة مرتجع شراء آجل"
                namze = "Futures purchase"
                kind_m = "i7"
            ElseIf ComboBox1.Text = "نقدي" Then
                d1 = "فاتورة مرتجع شراء نقدي"
                namze = "Cash purchase"
                kind_m = "i8"
            End If
            d2 = new_number
            name1A = ToolStripLabel3.Text.Trim()
            ' This history row links the reserved orderz to the invoice number. Every later
            ' detail, ledger and daily row carries the same orderz.
            Call Insert_record69("history", orderz, d1, d2, name1A, datese, new_date, namze, kind_m, "", "")
            scub = TextBox7.Text.Trim()
            ' Each account name is passed through Modify_table three times, each pass taking the
            ' previous result. The results go into the first argument of Insert_record1, the
            ' position where Insert_record9 and Insert_record11 receive a table name.
            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)
            name1 = Modify_table(TextBox2.Text.Trim())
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

            ' Unlike the others, this name comes from the field bas41 rather than from a control.
            m_count11 = Modify_table(bas41)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)
            dis = 0
            ' Empty inputs are given defaults. TextBox6 is set to "0" on screen, while an empty
            ' discount label or transport box sets desc or tran to 0. Both values are multiplied
            ' by the rate after the loop.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If
            If Label2.Text = "" Then
                desc = 0
            Else
                desc = Label2.Text
            End If
            If TextBox8.Text = "" Then
                tran = 0
            Else
                tran = TextBox8.Text.Trim()
            End If
            ' When bnscub is 1, the journal description also carries the invoice number and the
            ' document number from TextBox7.
            If bnscub = 1 Then

                decl = TextBox3.Text.Trim() & " رقمها " & new_number & " المستند " & TextBox7.Text.Trim()

            Else
                decl = TextBox3.Text.Trim()
            End If
            ' Only a cash return calls drawer(), and it does so before any row is written.
            If ComboBox1.Text = "نقدي" Then
                drawer()
            End If
            Dim namef As String
            ' namef is written into every ledger row. At the end it also chooses which supplier
            ' and cash-box postings are made.
            If ComboBox1.Text = "آجل" Then
                namef = "مرتجع شراء آجل"
            ElseIf ComboBox1.Text = "نقدي" Then
                namef = "مرتجع شراء نقدي"
            End If
            Dim i5, raes1 As Integer
            Dim per, Cost, total1, pppp, Cost_dis1, avg_cost As Decimal
            Dim py As Integer
            Dim mchek As Integer
            Dim mcom, unite1, unite2, unite3, trem9 As String
            Dim sub1, sub2 As Decimal
            Cost = 0
            ' The loop runs from 0 through cr11 inclusive. A row that cannot be read, for example
            ' one past the end, is caught below and skipped instead of stopping the save.
            For py = 0 To cr11
                ' raes is "1" only for grid row 0 and is passed to Insert_record11. If row 0 is
                ' empty and skipped, no saved row gets "1".
                If (py = "0") Then
                    raes = "1"
                Else
                    raes = "0"
                End If

                ' A row is skipped (pio = 1) when its name cell is empty or Nothing, since Nothing
                ' = "" is True in VB, or when reading the cells throws.
                Try
                    n_0 = DataGridView1.Rows(py).Cells("Column1").Value
                    n_1 = DataGridView1.Rows(py).Cells("Column2").Value
                    If (n_1 = "") Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch ex As Exception
                    pio = 1
                End Try
                If pio <> 1 Then
                    ' The progress bar takes ppr after Sppr is called, once before a row is
                    ' processed and again after it.
                    Sppr(py, cr11)
                    ProgressBar1.Value = ppr
                    ' The item code is matched against mnumber, trem10 and trem11 through one
                    ' parameter. A null code is sent as "".
                    query3 = "select * from treetable1 where mnumber = @n_0 or  trem10 = @n_0 or trem11 = @n_0"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@n_0", If(n_0, ""))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' Unit data is loaded only when exactly one item matches. These variables are
                    ' declared outside the loop, so with zero or several matches they keep the
                    ' previous row's values, or their defaults on the first row.
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        mchek = data_row3("mchek")
                        mcom = data_row3("mcom")
                        sub1 = data_row3("sub1")
                        sub2 = data_row3("sub2")
                        unite1 = data_row3("unite1")
                        unite2 = data_row3("unite2")
                        unite3 = data_row3("unite3")
                        trem9 = data_row3("trem9")
                    End If
                    name2 = Get_t(DataGridView1.Rows(py).Cells("Column1").Value, 1)
                    Dim med, totalq As Decimal
                    ' med is passed as the cost of the existing total4 quantity in the weighted
                    ' average below.
                    med = get_mmed(DataGridView1.Rows(py).Cells("Column1").Value, datese, 1)
                    ' The chosen unit sets the conversion factor: 1 for unite1, sub1 for unite2
                    ' and sub2 for unite3. The factor is applied to the quantity plus Column14 and
                    ' divides the unit price. Example: unite2 with sub1 = 12, Column3 = 2,
                    ' Column14 = 1 and Column7 = 120 gives totalq 36 and per 10. With total4 = 64
                    ' and med = 9, avg_cost = (360 + 576) / 100 = 9.36. When total4 ≤ 0, avg_cost
                    ' is the unconverted Column7. If no unit matches, none of these values is
                    ' assigned for the row.
                    If DataGridView1.Rows(py).Cells("Column4").Value = unite1 Then
                        totalq = (Val(DataGridView1.Rows(py).Cells("Column3").Value) + Val(DataGridView1.Rows(py).Cells("Column14").Value)) * 1
                        If total4 > 0 Then
                            avg_cost = ((totalq * DataGridView1.Rows(py).Cells("Column7").Value) + (total4 * med)) / (total4 + totalq)
                        Else
                            avg_cost = DataGridView1.Rows(py).Cells("Column7").Value
                        End If
                        per = DataGridView1.Rows(py).Cells("Column7").Value / 1
                        prof = 0
                        Cost = 0
                        per1 = 0
                    ElseIf DataGridView1.Rows(py).Cells("Column4").Value = unite2 Then
                        totalq = (Val(DataGridView1.Rows(py).Cells("Column3").Value) + Val(DataGridView1.Rows(py).Cells("Column14").Value)) * sub1
                        If total4 > 0 Then
                            avg_cost = ((totalq * (DataGridView1.Rows(py).Cells("Column7").Value / sub1)) + (total4 * med)) / (total4 + totalq)
                        Else
                            avg_cost = DataGridView1.Rows(py).Cells("Column7").Value
                        End If
                        per = DataGridView1.Rows(py).Cells("Column7").Value / sub1

                        prof = 0
                        Cost = 0
                        per1 = 0
                    ElseIf DataGridView1.Rows(py).Cells("Column4").Value = unite3 Then
                        totalq = (Val(DataGridView1.Rows(py).Cells("Column3").Value) + Val(DataGridView1.Rows(py).Cells("Column14").Value)) * sub2
                        If total4 > 0 Then
                            avg_cost = ((totalq * (DataGridView1.Rows(py).Cells("Column7").Value / sub2)) + (total4 * med)) / (total4 + totalq)
                        Else
                            avg_cost = DataGridView1.Rows(py).Cells("Column7").Value
                        End If
                        per = DataGridView1.Rows(py).Cells("Column7").Value / sub2

                        prof = 0
                        Cost = 0
                        per1 = 0
                    End If
                    ' Each value is rounded by formatting it with counts4, or with "N2" for per1,
                    ' and converting the text back into a Decimal.
                    per = per.ToString(counts4)
                    prof = prof.ToString(counts4)
                    Cost = Cost.ToString(counts4)
                    per1 = per1.ToString("N2")
                    ' total1 is total4 minus the returned base-unit quantity; with the numbers
                    ' above, 64 − 36 = 28.
                    total1 = (total4 - totalq)
                    total1 = total1.ToString(counts4)
                    ' If neither radio button is checked, raes1 keeps its value from the previous
                    ' row, which starts at 0.
                    If (RadioButton1.Checked = True) Then
                        raes1 = 0
                    ElseIf (RadioButton3.Checked = True) Then
                        raes1 = 1
                    End If
                    ' dis is the price gap between Column7 and Column9 times Column3, and
                    ' Cost_dis1 is the gap per unit. For example, 120, 110 and 2 give dis 20 and
                    ' Cost_dis1 10. Column14 does not enter this calculation.
                    dis = (DataGridView1.Rows(py).Cells("Column7").Value - DataGridView1.Rows(py).Cells("Column9").Value) * DataGridView1.Rows(py).Cells("Column3").Value
                    dis = dis.ToString(counts4)
                    Cost_dis1 = (DataGridView1.Rows(py).Cells("Column7").Value - DataGridView1.Rows(py).Cells("Column9").Value)
                    Cost_dis1 = Cost_dis1.ToString(counts4)
                    ' The cash code applies only while depk is 0. Otherwise defaa, defaa1 and
                    ' code_m keep their earlier values.
                    If ComboBox1.Text = "آجل" Then
                        defaa = 0
                        defaa1 = 0
                        code_m = "i7"
                    ElseIf ComboBox1.Text = "نقدي" And depk = 0 Then
                        defaa = 0
                        defaa1 = 0
                        code_m = "i8"
                    End If
                    ' Writes the bill4 detail row. It carries the unit-converted quantity, the
                    ' average cost, total1, orderz and the first-row flag raes together with the
                    ' grid and header values.
                    Call Insert_record11("bill4", Modify_num(new_number), TextBox2.Text.Trim(), mcom, DataGridView1.Rows(py).Cells("Column1").Value, DataGridView1.Rows(py).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim(), ComboBox6.Text, DataGridView1.Rows(py).Cells("Column12").Value, DataGridView1.Rows(py).Cells("Column13").Value, DataGridView1.Rows(py).Cells("Column14").Value, DataGridView1.Rows(py).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim(), 0, 0, Label2.Text, Label47.Text, dis, Cost_dis1, mchek, trem9, totalq, 0, DataGridView1.Rows(py).Cells("Column7").Value, DataGridView1.Rows(py).Cells("Column11").Value, DataGridView1.Rows(py).Cells("Column8").Value, total1, datese, ComboBox1.Text, namef, TextBox17.Text.Trim(), avg_cost, TextBox3.Text.Trim(), TextBox7.Text.Trim(), TextBox6.Text.Trim(), raes1, DataGridView1.Rows(py).Cells("Column10").Value, prof, TextBox8.Text.Trim(), ComboBox2.Text, DataGridView1.Rows(py).Cells("Column3").Value, DataGridView1.Rows(py).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, per, Val(Label29.Text), ComboBox4.Text, 0, 0, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(py).Cells("Column20").Value, orderz, Label22.Text, 0, Label23.Text, tt_time, DataGridView1.Rows(py).Cells("Column5").Value, DataGridView1.Rows(py).Cells("Column6").Value, ComboBox19.Text.Trim(), 0, bas41, defaa, defaa1, DataGridView1.Rows(py).Cells("Column15").Value, DataGridView1.Rows(py).Cells("Column18").Value, DataGridView1.Rows(py).Cells("Column21").Value, DataGridView1.Rows(py).Cells("Column20").Value, code_m, Label16.Text, ComboBox11.Text, TextBox4.Text.Trim(), 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ToolStripComboBox2.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(py).Cells("Column22").Value, DataGridView1.Rows(py).Cells("Column23").Value, DataGridView1.Rows(py).Cells("Column24").Value, DataGridView1.Rows(py).Cells("Column25").Value, DataGridView1.Rows(py).Cells("Column26").Value, DataGridView1.Rows(py).Cells("Column27").Value, "", "", "", "", "", "", "", "", "")

                    ' Writes the same line into the target named by Get_t for this item. Here per1
                    ' and the item code are passed where the bill4 call passes other fields.
                    Call Insert_record(name2, new_number, TextBox2.Text.Trim(), mcom, 0, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim(), "", DataGridView1.Rows(py).Cells("Column12").Value, DataGridView1.Rows(py).Cells("Column13").Value, DataGridView1.Rows(py).Cells("Column14").Value, DataGridView1.Rows(py).Cells("Column9").Value, 0, 0, 0, 0, 0, 0, dis, Cost_dis1, 0, 0, totalq, 0, DataGridView1.Rows(py).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(py).Cells("Column8").Value, DataGridView1.Rows(py).Cells("Column10").Value, datese, ComboBox1.Text, namef, TextBox17.Text, avg_cost, TextBox3.Text, TextBox7.Text, 0, raes1, DataGridView1.Rows(py).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(py).Cells("Column11").Value.ToString(), DataGridView1.Rows(py).Cells("Column3").Value, DataGridView1.Rows(py).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(py).Cells("Column27").Value, 0, per, Val(Label29.Text), ComboBox4.Text, 0, DataGridView1.Rows(py).Cells("Column20").Value, orderz, Label22.Text, 0, 0, 0, DataGridView1.Rows(py).Cells("Column5").Value, DataGridView1.Rows(py).Cells("Column7").Value, ComboBox19.Text, DataGridView1.Rows(py).Cells("Column1").Value, bas41, 0, code_m, 0, 0, 0, 0, 0, 0, 0, ToolStripComboBox2.Text, 0)

                    ' The libraa19 row is written only when bas166 is "1".
                    If bas166 = "1" Then
                        Call Insert_record3("libraa19", new_number, DataGridView1.Rows(py).Cells("Column1").Value, DataGridView1.Rows(py).Cells("Column27").Value, ToolStripComboBox2.Text, datese, user_name, "Purchases", "1", "", "")

                    End If
                    Dim med2, dis2, per2, per3 As Decimal
                    ' When the invoice currency (ComboBox3) equals bas42, med2 is the line amount
                    ' and dis2 is 0. Otherwise med2 is the amount times the rate in TextBox1 and
                    ' dis2 keeps the foreign amount. Example: 2 × 120 at rate 3.75 gives med2 900
                    ' and dis2 240. Non-numeric rate text throws into the outer Catch.
                    If bas42 = ComboBox3.Text Then
                        med2 = DataGridView1.Rows(py).Cells("Column3").Value * DataGridView1.Rows(py).Cells("Column7").Value
                        dis2 = 0
                        per2 = DataGridView1.Rows(py).Cells("Column14").Value * pppp
                        per3 = 0
                    Else
                        med2 = (DataGridView1.Rows(py).Cells("Column3").Value * DataGridView1.Rows(py).Cells("Column7").Value) * TextBox1.Text.Trim()
                        dis2 = DataGridView1.Rows(py).Cells("Column3").Value * DataGridView1.Rows(py).Cells("Column7").Value
                        per2 = (DataGridView1.Rows(py).Cells("Column14").Value * pppp) * TextBox1.Text.Trim()
                        per3 = DataGridView1.Rows(py).Cells("Column14").Value * pppp
                    End If
                    ' The ledger amounts are rounded with countn, the same format-and-convert-back
                    ' way as above.
                    med2 = med2.ToString(countn)
                    dis2 = dis2.ToString(countn)
                    per2 = per2.ToString(countn)
                    per3 = per3.ToString(countn)
                    ' Posts the line amount to the m_count1 table with d_mklfa. The foreign amount
                    ' in dis2 is passed alongside the currency and the rate.
                    Call Insert_record1(m_count1, 0, med2, "فاتورة مرتجع شراء", mcom, datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, d_mklfa, dis2, 0, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                    If per2 > 0 Then
                        Call Insert_record1(m_count11, 0, per2, "فاتورة مرتجع شراء", mcom, datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, c_mklfa, 0, per3, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                    End If
                    ' Item updates run only after the line's detail and ledger rows have been
                    ' written.
                    Call Up_date_mat(DataGridView1.Rows(py).Cells("Column1").Value, 1)
                    u_name1 = DataGridView1.Rows(py).Cells("Column1").Value
                    update_mat(u_name1)
                End If
                i5 = 55
                Sppr(py, cr11)
                ProgressBar1.Value = ppr
            Next
            ' Invoice totals are converted by the rate in TextBox1. Example: TextBox17 = 1000 at
            ' rate 3.75 gives prof1 3750. Label22, desc, tran and Label16 are converted the same
            ' way.
            Dim cost1, prof1, cost2, tran1, Cost3 As Decimal
            Cost3 = Label22.Text * TextBox1.Text.Trim()
            prof1 = TextBox17.Text.Trim() * TextBox1.Text.Trim()
            cost2 = desc * TextBox1.Text.Trim()
            tran1 = tran * TextBox1.Text.Trim()
            cost1 = Label16.Text * TextBox1.Text.Trim()

            ' The counterparty is the supplier in TextBox2. If that box is empty, the account
            ' chosen in ComboBox4 is used instead.
            If TextBox2.Text.Trim() = "" Then
                mtpx = ComboBox4.Text
            Else
                mtpx = TextBox2.Text.Trim()
            End If
            ' In Insert_record9 and Insert_record1 the two amounts after the table name are the
            ' two sides of an entry. Cost3 goes in the second position here against ComboBox7, and
            ' prof1 goes in the first position against mtpx below.
            Call Insert_record9("daily", 0, Cost3, ComboBox7.Text, decl, datese, namef & " " & new_number, namef, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim(), TextBox17.Text.Trim(), 0, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, new_number, "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ' VAT is posted only when bas653 is "1" and the converted VAT is nonzero. It writes
            ' one ledger row to ACC_VAT and one daily row against ComboBox11.
            If bas653 = "1" And cost1 <> 0 Then
                Call Insert_record1(ACC_VAT, 0, cost1, "", decl, datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Call Insert_record9("daily", 0, cost1, ComboBox11.Text, decl, datese, namef & " " & new_number, namef, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim(), TextBox17.Text.Trim(), 0, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, new_number, "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

            Call Insert_record9("daily", prof1, 0, mtpx, decl, datese, namef & " " & new_number, namef, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim(), 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, new_number, "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ' A credit return writes one supplier row. A cash return with a supplier writes the
            ' supplier row twice on opposite sides, the second with d_mklfa, so it nets to zero;
            ' the cash box then takes prof1. A cash return without a supplier posts only to the
            ' cash box. The cash-box rows carry old_orderz, not orderz.
            If namef = "مرتجع شراء آجل" Then
                Call Insert_record1(name1, prof1, 0, TextBox2.Text.Trim(), decl, datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, c_mklfa, TextBox17.Text.Trim(), 0, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
            ElseIf namef = "مرتجع شراء نقدي" And TextBox2.Text.Trim() <> "" Then
                Call Insert_record1(name1, prof1, 0, TextBox2.Text, decl, datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, c_mklfa, TextBox17.Text.Trim(), 0, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Call Insert_record1(name1, 0, prof1, TextBox2.Text, "سداد قيمة فاتورة نقدية المستند", datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim(), 0, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Call Insert_record9("daily", 0, prof1, mtpx, "سداد قيمة فاتورة نقدية المستند", datese, namef & " " & new_number, namef, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim(), 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, new_number, "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Call Insert_record1(box1, prof1, 0, TextBox2.Text, decl, datese, new_number, namef, TextBox7.Text.Trim(), 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Call Insert_record9("daily", prof1, 0, ComboBox4.Text, "سداد قيمة فاتورة نقدية المستند", datese, namef & " " & new_number, namef, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim(), 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, new_number, "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf namef = "مرتجع شراء نقدي" And TextBox2.Text.Trim() = "" Then
                Call Insert_record1(box1, prof1, 0, TextBox2.Text, decl, datese, new_number, namef, TextBox7.Text.Trim(), 0, old_orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
            End If

            ' The test compares the label text with "0", so an empty label still posts, with cost2
            ' equal to 0.
            If Label2.Text <> "0" Then
                Call Insert_record1(m_count2, cost2, 0, TextBox2.Text.Trim(), "خصم مكتسب فاتورة مرتجع شراء " & decl, datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, "", 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Call Insert_record9("daily", cost2, 0, ComboBox8.Text, decl, datese, namef & " " & new_number, namef, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim(), 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, new_number, "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If
            ' Transport writes a pair of opposite ledger rows, to m_count3 and box3, and a
            ' matching pair of daily rows. An empty TextBox8 also passes this test, with tran1
            ' equal to 0.
            If TextBox8.Text.Trim() <> "0" Then
                Call Insert_record1(m_count3, tran1, 0, ComboBox9.Text, "مصاريف نقل فاتورة مرتجع مرتجع مشتريات " & decl, datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, d_mklfa, TextBox17.Text.Trim(), 0, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Call Insert_record1(box3, 0, tran1, ComboBox10.Text, "مصاريف نقل فاتورة مرتجع مرتجع مشتريات " & decl, datese, new_number, namef, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, c_mklfa, 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, "", "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")
                Call Insert_record9("daily", tran1, 0, ComboBox9.Text, decl, datese, namef & " " & new_number, namef, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim(), TextBox17.Text.Trim(), 0, ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, new_number, "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Call Insert_record9("daily", 0, tran1, ComboBox10.Text, decl, datese, namef & " " & new_number, namef, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, ComboBox19.Text.Trim(), 0, TextBox17.Text.Trim(), ComboBox3.Text, TextBox1.Text.Trim(), "", code_m, new_number, "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If


        Catch ex As Exception
            ' Any failure shows only the exception message with a fixed caption, and the steps
            ' after the failing one do not run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5276")
        End Try

    End Sub


End Class
