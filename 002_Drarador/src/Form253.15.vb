' Sales invoices entered on this form become database rows and ledger postings through Sa, which
' reads the header controls and the rows of DataGridView1. The work runs in three phases. First
' the header values are normalised and a history number is reserved. Then the grid rows are walked
' to write line rows, stock rows and per-line sales entries. Last, the invoice totals are posted
' according to the payment kind. Much of the state lives in variables declared outside Sa, such as
' orderz, gold_mmed1, defaa and the account names built with Modify_table, so the closing postings
' depend on what the row loop left in them and the steps must keep their order.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sa saves the invoice shown on the form. It writes one bill2 row per grid line and the stock
    ''' rows for each line. It then posts the invoice-level journal entries through Insert_record1
    ''' and their "daily" counterparts through Insert_record9. Last, it logs the user action. Sa
    ''' opens no transaction itself. An exception anywhere only shows its message, and nothing
    ''' written before it is undone here.
    ''' </summary>
    Sub Sa()
        ' Inside this Try, the nested Try around the row reads is the one place where an exception
        ' is handled without ending the save. Any other failure jumps straight to the catch at the
        ' end.
        Try
            ' check2 holds the item's mchek code. The values 1, 4, 5 and 6 select a storage branch
            ' and the sales postings below. Any other value writes no bill2 or stock row and posts
            ' no sales credit for the line, though the row-0 history row, the libraa19 row and
            ' Up_date_mat still run.
            Dim check2 As Integer

            Dim dd2 As New DataSet
            Dim na, full_name As String
            ' These locals are Decimal, so each value assigned as text, such as aw = "0" or c4 =
            ' c4.ToString(counts4), is converted back to a number. The variable then keeps the
            ' rounded value that the format produced.
            Dim c4, sub9, sub10, c9, s1, c999, c7, c14, aq, aw, ue, tr, mmed, mmed3, net2, tot As Decimal
            ' mult and mul hold the line's sales amount in local and invoice currency, and mult1
            ' and mul1 hold the Column14 quantity valued at tot. mulc, multc, mul1c, mul2 and mul3
            ' describe a bundle component. None of them is reset per row, so a branch that skips
            ' an assignment leaves the previous row's value.
            Dim mult, mul, mult1, mul1, mulc, multc, mul1c, mul2, mul3 As Decimal
            ' unit2 to unit4 are the item's three unit names and unit5 to unit7 those of a bundle
            ' component. A Column4 that matches none of unit2 to unit4 leaves aq, c4, c999, mmed3,
            ' prof, net2 and per1 as the previous line set them, and adds nothing to aw or
            ' gold_mmed1.
            Dim unit1, unit2, unit3, unit4, unit5, unit6, unit7, int_mm1, int_mm, name3 As String
            Dim rt As Integer
            ' See, Hum, scds and newdate, together with say, namze and kind_m, are filled before
            ' the loop and written together as the history row when row 0 is processed.
            Dim See, Hum, scds, newdate As String
            ' say is an Integer, so the assignment from new_number below needs a value that
            ' converts to a whole number.
            Dim say As Integer
            ' mm4 collects the check2 5 sales credits of this invoice in local currency, after
            ' each has been rounded with countn.
            Dim mm4 As Decimal = 0
            ' Every account name passed to Insert_record1 in Sa goes through Modify_table three
            ' times. m_count1 is the account credited with each line's sales amount.
            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)

            ' Lap_datagridveiw1 is called before any header field is normalised or any grid row is
            ' read. cr11, the last index of the row loop, is not assigned within Sa.
            Call Lap_datagridveiw1()

            ' An empty TextBox6 becomes "0" before it is stored. desc and tran default to "0" the
            ' same way, but TextBox8 itself is left as typed.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If
            ' desc takes Label2 as displayed and becomes tqm2, the converted discount posted near
            ' the end.
            If Label2.Text = "" Then
                desc = "0"
            Else
                desc = Label2.Text
            End If
            If TextBox8.Text = "" Then
                tran = "0"
            Else
                ' tran is the trimmed TextBox8 text. Multiplied by the rate, it becomes tqm3, the
                ' transport amount posted to m_count3 and box3.
                tran = TextBox8.Text.Trim
            End If
            ' aw and gold_mmed1 are running totals over all lines of this invoice and start at 0
            ' on each save.
            aw = "0"
            gold_mmed1 = 0
            ' defaa and defaa1 are stored on every bill2 row. A card sale with saveeee 2, or a
            ' cash sale with depk "1", stores the down payment formatted with countn and sets
            ' defaa1 to "1". Credit sales store "0" for both.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                ' saveeee is tested against the text "1" here and the number 2 below. A card sale
                ' with any other saveeee value assigns neither defaa nor defaa1, so both keep what
                ' an earlier save left in them.
                If saveeee = "1" Then
                    defaa = "0"
                    defaa1 = "0"

                ElseIf saveeee = 2 Then
                    ' For the two-payment card case, the stored down payment comes from Label91.
                    ' The same label is passed with the remaining-balance posting in the i18
                    ' closing branch.
                    defaa = Label91.Text
                    defaa = defaa.ToString(countn)
                    defaa1 = "1"

                End If

            ElseIf ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                defaa = "0"
                defaa1 = "0"

            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ' depk is tested against "0" and "1". A cash sale with another depk value keeps
                ' the defaa and defaa1 of an earlier save. The later i2 postings also test depk
                ' for 2.
                If depk = "0" Then
                    defaa = "0"
                    defaa1 = "0"
                ElseIf depk = "1" Then
                    ' The cash down payment is TextBox16, which the i2, depk "1" postings later
                    ' debit to the cash box account box1.
                    defaa = TextBox16.Text.Trim
                    defaa = defaa.ToString(countn)
                    defaa1 = "1"

                End If
            End If
            ' new_number is not changed in Sa, so the bill2 rows, stock rows, history row and
            ' journal entries of this save share one number.
            ToolStripTextBox1.Text = new_number
            invoice_id = new_number
            Dim loop15 As String
            Dim data_adapter15 As SqlDataAdapter
            Dim data_set15 As DataSet
            Dim kk15 As Integer

            ' The next history number is the highest bar plus one, or 1 when history is empty. For
            ' example, a top bar of 41 gives orderz = 42. orderz tags every row and entry written
            ' for this invoice.
            loop15 = "select top 1 * from history order by bar DESC"

            ' Like the other lookups in Sa, this builds a fresh adapter and DataSet on CSUD and
            ' reads the result from Tables(0).
            data_adapter15 = New SqlDataAdapter(loop15, CSUD)
            data_set15 = New DataSet
            data_adapter15.Fill(data_set15)
            ' With top 1 the result has at most one row, so kk15 is 0 when history has any row and
            ' -1 when it is empty.
            kk15 = data_set15.Tables(0).Rows.Count - 1
            If kk15 >= 0 Then
                orderz = data_set15.Tables(0).Rows(kk15)("bar")
                orderz = orderz + 1
            Else
                orderz = "1"
            End If

            ' KIND_A, KIND_E and KIND_R are copied into See, namze and kind_m for the history row.
            ' The same KIND values are also passed directly to the line inserts and journal
            ' inserts.
            See = KIND_A
            namze = KIND_E
            kind_m = KIND_R
            say = new_number
            Hum = ToolStripLabel3.Text.Trim
            scds = datese
            newdate = new_date
            scub = TextBox7.Text.Trim
            ' dis starts at "0" here and is recomputed from Column7, Column9 and Column3 on each
            ' readable line before it is stored.
            dis = "0"
            Call Get_number("bill2")
            mm4 = 0
            ' The loop runs from 0 to cr11 inclusive, so cr11 is the last grid row index. raes is
            ' "1" only for row 0, and every bill2 row carries it.
            For i = 0 To cr11
                ' tot is reset on every row, and only a bundle component sets it, to that
                ' component's s1. A check2 1 or 6 line therefore values Column14 at 0, so its
                ' mult1 is 0 and no m_count11 entry is posted. For a bundle delivered directly,
                ' Column14 is valued at the s1 last set in its component loop.
                tot = 0
                If i = "0" Then
                    raes = "1"
                Else
                    raes = "0"
                End If
                ' A row whose Column2 is empty, or whose cells cannot be read, sets pio to "1" and
                ' is left out of the line inserts and postings.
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
                    ' ppr, read right after Sppr(i, cr11), is shown on ProgressBar1. DoEvents then
                    ' processes pending window messages, so the form repaints between the per-row
                    ' database calls.
                    Sppr(i, cr11)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                    ' The item code may match mnumber, trem10 or trem11. The fields below are read
                    ' only when exactly one row matches (kk3 = 0). With no match or several
                    ' matches, check2, na, sub9, sub10, the unit names and trem9 keep their values
                    ' from the previous grid line. On the first line check2 starts at 0, so no
                    ' insert branch below fires.
                    query3 = "select * from treetable1 where mnumber = @n0 or trem10 = @n0 or trem11 = @n0"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    ' If(n_0, "") sends an empty string when the cell holds Nothing. A Nothing
                    ' value would leave the parameter without a value, and SqlClient rejects such
                    ' a command.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@n0", If(n_0, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = "0" Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Each field is converted as it is assigned, so a DBNull in mchek, mcom,
                        ' sub1, sub2, the unite columns or trem9 throws and ends the whole save in
                        ' the outer catch.
                        check2 = data_row3("mchek")
                        na = data_row3("mcom")
                        ' full_name is the TextBox3 text, a space and the item's mcom. It is the
                        ' description on this line's stock rows and sales entries, and a bundle's
                        ' component rows reuse the bundle's full_name.
                        full_name = TextBox3.Text.Trim & " " & data_row3("mcom")
                        sub9 = data_row3("sub1")
                        sub10 = data_row3("sub2")
                        unit2 = data_row3("unite1")
                        unit3 = data_row3("unite2")
                        unit4 = data_row3("unite3")
                        int_mm = data_row3("trem9")
                        int_mm1 = data_row3("trem9")
                    End If

                    ' mmed is fetched for every readable row, even when the item lookup found no
                    ' single match. It is the cost per first unit, and it is stored as is on the
                    ' stock row for check2 1, 5 and 6 and on the bundle row for check2 4. A
                    ' bundle's component loop then overwrites it.
                    mmed = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, "2")
                    ' Column4 holds the line's unit. Which of unit2, unit3 or unit4 it matches
                    ' picks the factor 1, sub9 or sub10 used to express the line in the first
                    ' unit. For example, with unit3, sub9 = 12, Column3 = 2, Column14 = 1 and
                    ' Column7 = 60: aq = (2 + 1) * 12 = 36 and c4 = 60 / 12 = 5.
                    If DataGridView1.Rows(i).Cells("Column4").Value = unit2 Then
                        ' Val reads the two quantities leniently, giving 0 for empty or
                        ' non-numeric cells, while Column7 and Column9 go through implicit
                        ' conversion. In the first unit, Column3 = 2 and Column14 = 1 give aq = 3.
                        aq = ((Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1)
                        ' c4 is the price before discount, expressed per first unit. In the first
                        ' unit the factor is 1, so c4 equals Column7.
                        c4 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        c999 = DataGridView1.Rows(i).Cells("Column9").Value
                        ' mmed is the cost per first unit, so it is scaled by the same factor as
                        ' the quantity. Profit uses Column9 and only Column3; the Column14
                        ' quantity adds nothing to prof. With mmed = 4, sub9 = 12 and Column9 =
                        ' 55: mmed3 = 48, net2 = 7 and prof = 7 * 2 = 14.
                        mmed3 = mmed * 1
                        ' gold_mmed1 adds the unit cost mmed3 once per line, not cost times
                        ' quantity. Lines costing 48 and 4 raise it by 52, whatever their
                        ' quantities.
                        gold_mmed1 = gold_mmed1 + mmed3
                        prof = (c999 - mmed3) * DataGridView1.Rows(i).Cells("Column3").Value

                        aw = aw + prof
                        net2 = c999 - mmed3
                        ' When mmed is 0 the margin is fixed at 100. Otherwise it is net2 as a
                        ' percentage of Column7, the price before the line discount, and a zero
                        ' Column7 gives 0 instead of dividing by zero. Example: 7 * 100 / 60 =
                        ' 11.67.
                        If mmed = "0" Then
                            per1 = 100
                        ElseIf net2 = "0" Then
                            per1 = "0"
                        ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                            per1 = 0
                        Else
                            per1 = (net2 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)

                        End If

                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unit3 Then
                        ' These are the same steps as the first-unit branch, with sub9 as the
                        ' factor. A line in this unit with sub9 = 12 adds 12 times mmed to
                        ' gold_mmed1.
                        aq = ((Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub9)
                        c4 = DataGridView1.Rows(i).Cells("Column7").Value / sub9
                        c999 = DataGridView1.Rows(i).Cells("Column9").Value
                        mmed3 = mmed * sub9
                        gold_mmed1 = gold_mmed1 + mmed3
                        prof = (c999 - mmed3) * DataGridView1.Rows(i).Cells("Column3").Value

                        aw = aw + prof
                        net2 = c999 - mmed3
                        If mmed = "0" Then
                            per1 = 100
                        ElseIf net2 = "0" Then
                            per1 = "0"
                        ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                            per1 = 0
                        Else
                            per1 = (net2 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                        End If
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unit4 Then
                        ' Third-unit branch: sub10 replaces sub9. With sub10 = 24, Column3 = 1 and
                        ' an empty Column14, aq = 24 and c4 is Column7 divided by 24.
                        aq = ((Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub10)
                        c4 = DataGridView1.Rows(i).Cells("Column7").Value / sub10
                        c999 = DataGridView1.Rows(i).Cells("Column9").Value
                        mmed3 = mmed * sub10
                        gold_mmed1 = gold_mmed1 + mmed3
                        prof = (c999 - mmed3) * DataGridView1.Rows(i).Cells("Column3").Value
                        aw = aw + prof
                        net2 = c999 - mmed3
                        If mmed = "0" Then
                            per1 = 100
                        ElseIf net2 = "0" Then
                            per1 = "0"
                        ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                            per1 = 0
                        Else
                            per1 = (net2 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)

                        End If
                    End If
                    ' Each value passes through its counts4 text form, which rounds it. aw is
                    ' rounded after every line, so the final profit is a sum of rounded steps, not
                    ' one rounding of the exact total.
                    c4 = c4.ToString(counts4)
                    prof = prof.ToString(counts4)
                    aw = aw.ToString(counts4)
                    per1 = per1.ToString("N2")
                    ' ue is total4 less this line's first-unit quantity. total4 is read here but
                    ' not assigned in Sa.
                    ue = total4 - aq
                    ue = ue.ToString(counts4)
                    ' If no radio button is checked, rt keeps its earlier value, which is 0 on the
                    ' first line.
                    If RadioButton1.Checked = True Then
                        rt = "0"
                    ElseIf RadioButton3.Checked = True Then
                        rt = "1"
                    ElseIf RadioButton4.Checked = True Then
                        rt = 2
                    End If
                    ' dis is the line discount, (Column7 - Column9) * Column3, and tr is the same
                    ' per unit. Example: (60 - 55) * 2 = 10, with tr = 5.
                    dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                    dis = dis.ToString(counts4)
                    ' tr is Column7 less Column9 for one unit. It is stored next to dis on the
                    ' bill2 row and the stock row.
                    tr = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                    tr = tr.ToString(counts4)

                    ' check2 selects how the line is stored. With 1 or 6, a stock row is written
                    ' only for the direct delivery value. With 4, the bundle row and one row per
                    ' drarador009 component are written. With 5, a stock row is always written and
                    ' the sale is credited to the item's own trem9 account further down.
                    If check2 = "1" Or check2 = 6 Then
                        ' The three Insert_record170 calls take the same positional list. They
                        ' differ only in the Column28 argument, which 1 and 6 pass and 4 and 5
                        ' leave as "". An argument added to one call has to be added in the same
                        ' place in the other two.
                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, na, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, tr, check2, int_mm, aq, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, CStr(ue), datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, CStr(rt), DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", aw, c4, mmed3, CStr(Val(Label29.Text)), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, CStr(orderz), Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, CStr(defaa), CStr(defaa1), DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, CStr(Val(TextBox22.Text.Trim)), CStr(Val(TextBox25.Text.Trim)), ar_card2, en_card2, TextBox24.Text.Trim, CStr(Val(TextBox27.Text.Trim)), ar_card3, en_card3, TextBox26.Text.Trim, CStr(Val(TextBox29.Text.Trim)), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, DataGridView1.Rows(i).Cells("Column28").Value, "", "", "", "", "", ComboBox15.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", CStr(gold_mmed1), TextBox43.Text.Trim, TextBox44.Text.Trim, CStr(Val(TextBox46.Text.Trim)), CStr(Val(Label61.Text.Trim)), CStr(Val(Label34.Text.Trim)), ComboBox22.Text, Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", "", "", "", "", "", "", "")

                        If Delivery_inv = "مباشر" Then
                            name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, "1")
                            ' Compared with the bill2 row, this stock row carries per1, the line
                            ' margin, and mmed, the cost per first unit. In those places the bill2
                            ' row carries "0" and mmed3, the cost in the line's own unit. The
                            ' first argument is the table name returned by Get_t, not a fixed
                            ' table.
                            Insert_record(name2, new_number, TextBox2.Text.Trim, full_name, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", CStr(dis), CStr(tr), "0", "0", aq, "0", DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, CStr(ue), datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", rt, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, c4, mmed, CStr(Val(Label29.Text)), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, CStr(orderz), Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")

                            ' For check2 6, every drarador43 row whose taa03 equals the line's
                            ' item code is copied into drarador31. The copy is tagged with orderz,
                            ' the invoice number and the line's Column11 and Column18 values. When
                            ' no rows match, nothing is copied.
                            If check2 = 6 Then
                                strsql16 = "select * from drarador43 where taa03 = @taa03"
                                data_adapter16 = New SqlDataAdapter(strsql16, CSUD)
                                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa03", If(CStr(DataGridView1.Rows(i).Cells("Column1").Value), ""))
                                data_set16 = New DataSet
                                data_adapter16.Fill(data_set16)
                                kk16 = data_set16.Tables(0).Rows.Count - 1
                                For y1 = 0 To kk16
                                    data_row16 = data_set16.Tables(0).Rows(y1)

                                    ' Each copied row keeps taa01 to taa07 of its drarador43
                                    ' source in order. Delivery_inv is passed twice, once with the
                                    ' invoice fields and once after Column18.
                                    Insert_record003("drarador31", CStr(orderz), datese, KIND_A, KIND_E, CStr(new_number), DataGridView1.Rows(i).Cells("Column11").Value, TextBox2.Text.Trim, Delivery_inv, KIND_BA, KIND_BE, data_row16("taa01"), data_row16("taa02"), data_row16("taa03"), data_row16("taa04"), data_row16("taa05"), data_row16("taa06"), data_row16("taa07"), DataGridView1.Rows(i).Cells("Column18").Value, Delivery_inv, ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                                Next
                            End If
                        End If

                    ElseIf check2 = 4 Then
                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, na, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, tr, check2, int_mm, aq, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, CStr(ue), datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, CStr(rt), DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", aw, c4, mmed3, CStr(Val(Label29.Text)), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, CStr(orderz), Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, CStr(defaa), CStr(defaa1), DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, CStr(Val(TextBox22.Text.Trim)), CStr(Val(TextBox25.Text.Trim)), ar_card2, en_card2, TextBox24.Text.Trim, CStr(Val(TextBox27.Text.Trim)), ar_card3, en_card3, TextBox26.Text.Trim, CStr(Val(TextBox29.Text.Trim)), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", "", "", "", "", "", ComboBox15.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", CStr(gold_mmed1), TextBox43.Text.Trim, TextBox44.Text.Trim, CStr(Val(TextBox46.Text.Trim)), CStr(Val(Label61.Text.Trim)), CStr(Val(Label34.Text.Trim)), ComboBox22.Text, Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", "", "", "", "", "", "", "")
                        If Delivery_inv = "مباشر" Then
                            name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, "1")
                            ' Unlike the call for check2 1 and 6, this one passes aq twice and "0"
                            ' where the others pass ue. The component rows written in the loop
                            ' below carry the stock movement for the bundle.
                            Insert_record(name2, new_number, TextBox2.Text.Trim, full_name, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", CStr(dis), CStr(tr), "0", "0", aq, aq, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, "0", datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", rt, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, c4, mmed, CStr(Val(Label29.Text)), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, CStr(orderz), Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                            ' Each drarador009 row whose taa03 is the bundle code is one
                            ' component. taa05 is its name, taa06 its quantity per bundle unit,
                            ' taa07 its unit and taa04 the code passed to get_mmed.
                            query3 = "select * from drarador009 where taa03 = @taa03"
                            data_adapter3 = New SqlDataAdapter(query3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", If(CStr(DataGridView1.Rows(i).Cells("Column1").Value), ""))
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            ' data_set3, data_row3 and kk3 are reused from the item lookup and now
                            ' describe the components. The lookup at the top of the next row
                            ' reassigns them, and nothing after this loop reads the earlier item
                            ' row.
                            kk3 = data_set3.Tables(0).Rows.Count - 1

                            For y1 = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(y1)
                                name3 = data_row3("taa05")
                                ' c999 is reused for taa06, replacing the line's Column9 price.
                                ' The line's prices and rows were already written above, and
                                ' nothing later in this row reads c999 again.
                                c999 = data_row3("taa06")
                                unit1 = data_row3("taa07")
                                ' The component's unit factors are looked up by name and read only
                                ' on a single match. Otherwise c9, c14 and unit5 to unit7 keep the
                                ' values of the previous component or line.
                                strsql14 = "select * from treetable1 where mname = @mname"
                                data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                                data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", If(name3, ""))
                                data_set14 = New DataSet
                                data_adapter14.Fill(data_set14)
                                kk14 = data_set14.Tables(0).Rows.Count - 1
                                If kk14 = "0" Then
                                    data_row14 = data_set14.Tables(0).Rows(kk14)
                                    c9 = data_row14("sub1")
                                    c14 = data_row14("sub2")
                                    unit5 = data_row14("unite1")
                                    unit6 = data_row14("unite2")
                                    unit7 = data_row14("unite3")
                                End If
                                ' mul3 is the component's taa06 times the bundle quantity in
                                ' Column3, before any unit factor.
                                mul3 = c999 * DataGridView1.Rows(i).Cells("Column3").Value
                                ' mmed is overwritten with the component's cost per first unit and
                                ' keeps it for the rest of the row. The bundle row above already
                                ' received the bundle's own mmed.
                                mmed = get_mmed(data_row3("taa04"), datese, "2")
                                ' c7 is the component quantity in its first unit per bundle unit,
                                ' and mulc is that times the bundle's first-unit quantity.
                                ' Example: taa06 = 2 in unit6 with c9 = 6 gives c7 = 12; with aq =
                                ' 36, mulc = 432.
                                If unit1 = unit5 Then
                                    c7 = c999 * 1
                                    s1 = mmed * 1
                                    tot = s1
                                    mulc = aq * c7
                                    ' multc counts component first units for the Column3 quantity
                                    ' only, and mul1c for Column14 only. mulc covers both because
                                    ' aq already includes Column14. When taa07 matches none of
                                    ' unit5 to unit7, c7, s1, tot, mulc, multc and mul1c keep
                                    ' their previous values.
                                    multc = DataGridView1.Rows(i).Cells("Column3").Value * c7
                                    mul1c = DataGridView1.Rows(i).Cells("Column14").Value * c7
                                ElseIf unit1 = unit6 Then
                                    c7 = c999 * c9
                                    s1 = mmed * c9
                                    tot = s1
                                    mulc = aq * c7
                                    multc = DataGridView1.Rows(i).Cells("Column3").Value * c7
                                    mul1c = DataGridView1.Rows(i).Cells("Column14").Value * c7
                                ElseIf unit1 = unit7 Then
                                    c7 = c999 * c14
                                    s1 = mmed * c14
                                    tot = s1
                                    mulc = aq * c7
                                    multc = DataGridView1.Rows(i).Cells("Column3").Value * c7
                                    mul1c = DataGridView1.Rows(i).Cells("Column14").Value * c7
                                End If
                                ' The component's stock table comes from Get_t with its name and
                                ' mode "2", while the bundle row used its code with mode "1".
                                name3 = Get_t(name3, "2")
                                ' mul2 is the component's cost for the Column3 quantity alone.
                                ' With mmed = 3 and multc = 24, mul2 = 72.
                                mul2 = mmed * multc

                                ' Compared with the bundle row above, this row passes mul1c for
                                ' Column14, mmed for Column9, mulc for aq, s1 for Column7, mul3
                                ' and unit1 for Column3 and Column4, and dis for Column8. It
                                ' passes ue where the bundle row passes "0", and the component's
                                ' taa02 replaces the item code.
                                Insert_record(name3, new_number, TextBox2.Text.Trim, full_name, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "0", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, mul1c, mmed, "0", "0", "", "0", "0", "0", "0", "0", "0", "0", mulc, "0", s1, ComboBox2.Text, dis, CStr(ue), datese, KIND_BA, KIND_A, TextBox17.Text, mmed, TextBox3.Text, TextBox7.Text, "", "0", mul2, "0", ToolStripComboBox4.Text, ComboBox2.Text, mul3, unit1, ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0", mmed, mmed, CStr(Val(Label29.Text)), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column9").Value, CStr(orderz), Label22.Text, "0", "0", "0", "0", "0", ComboBox19.Text, data_row3("taa02"), "0", KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column17").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                            Next
                        End If
                    ElseIf check2 = 5 Then
                        Insert_record170("bill2", Modify_num(new_number), TextBox2.Text.Trim, na, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, tr, check2, int_mm, aq, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, CStr(ue), datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, CStr(rt), DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", aw, c4, mmed3, CStr(Val(Label29.Text)), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, CStr(orderz), Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, CStr(defaa), CStr(defaa1), DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, CStr(Val(TextBox22.Text.Trim)), CStr(Val(TextBox25.Text.Trim)), ar_card2, en_card2, TextBox24.Text.Trim, CStr(Val(TextBox27.Text.Trim)), ar_card3, en_card3, TextBox26.Text.Trim, CStr(Val(TextBox29.Text.Trim)), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", "", "", "", "", "", ComboBox15.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", CStr(gold_mmed1), TextBox43.Text.Trim, TextBox44.Text.Trim, CStr(Val(TextBox46.Text.Trim)), CStr(Val(Label61.Text.Trim)), CStr(Val(Label34.Text.Trim)), ComboBox22.Text, Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", "", "", "", "", "", "", "")
                        ' For check2 5 the stock row is written whatever Delivery_inv holds.
                        name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, "1")
                        ' This row passes aq twice, as the bundle row does. It keeps ue where the
                        ' bundle row passes "0", and it passes Column11 where the bundle row
                        ' passes ComboBox2.Text.
                        Insert_record(name2, new_number, TextBox2.Text.Trim, full_name, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", CStr(dis), CStr(tr), "0", "0", aq, aq, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, CStr(ue), datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", rt, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, c4, mmed, CStr(Val(Label29.Text)), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, CStr(orderz), Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                    End If

                    ' The history row and the cash drawer call happen once, on row 0. They sit
                    ' inside the pio check, so if the first grid row is skipped for an empty
                    ' Column2, neither runs for this invoice.
                    If i = "0" Then
                        ' The history row takes orderz and the values captured before the loop. It
                        ' is written after row 0's bill2 and stock rows have been inserted.
                        Insert_record69("history", orderz, See, say, Hum, scds, newdate, namze, kind_m, "", "")
                        If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                            Call drawer()
                        End If

                    End If

                    ' When the invoice currency in ComboBox3 equals bas42, mult is the local
                    ' amount and mul is "0". Otherwise mult is converted with the rate in
                    ' TextBox1, and mul keeps the amount in the invoice currency. Example: Column3
                    ' = 2, Column7 = 60, rate 3.75 gives mult = 450 and mul = 120.
                    If bas42 = ComboBox3.Text Then
                        ' mult is Column3 times Column7, the price before the line discount.
                        ' Neither Column14 nor the discount is part of this sales amount; Column14
                        ' is valued separately in mult1.
                        mult = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        ' mul is "0" for a local-currency invoice, so in that case only mult
                        ' carries an amount into the postings.
                        mul = "0"
                        mult1 = DataGridView1.Rows(i).Cells("Column14").Value * tot
                        mul1 = "0"
                    Else
                        ' TextBox1 text is converted implicitly. Empty or non-numeric text throws
                        ' here, and the catch then skips every remaining line and all
                        ' invoice-level entries.
                        mult = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                        mul = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        mult1 = DataGridView1.Rows(i).Cells("Column14").Value * tot * TextBox1.Text.Trim
                        mul1 = DataGridView1.Rows(i).Cells("Column14").Value * tot
                    End If
                    ' The four amounts are rounded through their countn text before posting. The
                    ' per-line credits, and mm4 built from them, can therefore differ by rounding
                    ' from the invoice totals converted after the loop.
                    mult = mult.ToString(countn)
                    mul = mul.ToString(countn)
                    mult1 = mult1.ToString(countn)
                    mul1 = mul1.ToString(countn)

                    ' For check2 1, 4 and 6, the line's sales amount is credited to m_count1, the
                    ' account built from ComboBox7 at the top. The mult1 entry goes to m_count11
                    ' only when it is positive. m_count11 is assigned from bas41 only after this
                    ' loop.
                    If check2 = "1" Or check2 = 4 Or check2 = 6 Then
                        ' In Insert_record1 the second argument is the debit and the third the
                        ' credit. In the same argument place, every debit entry in Sa passes
                        ' d_mklfa, and every credit entry passes C_mklfa or an empty string.
                        Insert_record1(m_count1, "0", mult, name25, full_name, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", mul, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                        If mult1 > 0 Then
                            Insert_record1(m_count11, "0", mult1, name25, full_name, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", mul1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        End If
                    ElseIf check2 = 5 Then
                        ' For check2 5, the credit goes to the item's own trem9 account. int_mm is
                        ' passed through Modify_table for Insert_record1. int_mm1 keeps the
                        ' untransformed name for the daily entry, which is why trem9 was read into
                        ' both.
                        int_mm = Modify_table(int_mm)
                        int_mm = Modify_table(int_mm)
                        int_mm = Modify_table(int_mm)
                        Insert_record1(int_mm, "0", mult, name25, full_name, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", mul, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        ' Only check2 5 lines post a daily entry inside the loop. The daily
                        ' counterpart of the m_count1 credits is the single ComboBox7 credit after
                        ' the loop, which is why mm4 is subtracted there.
                        Insert_record9("daily", "0", mult, int_mm1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        ' mm4 totals the credits posted to item accounts for check2 5 lines. After
                        ' the loop it is set against tqm4 so the ComboBox7 daily credit is not
                        ' posted twice for those amounts.
                        mm4 = mm4 + mult
                    End If

                    ' For the delivery-order value, the cost of Column3 * mmed4 is debited to
                    ' m_count4 in place of a stock row. mmed4 is not assigned in Sa, and m_count4
                    ' is rebuilt from bas249 only after the loop.
                    If Delivery_inv = "أمر تسليم" Then
                        If check2 = "1" Or check2 = 4 Or check2 = 6 Then
                            If bas42 = ComboBox3.Text Then
                                ' mult and mul are reused here for the cost amount. The sales
                                ' amounts were posted above and nothing later in the row reads
                                ' them. Unlike those amounts, this cost is not rounded through
                                ' countn.
                                mult = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                                mul = "0"
                                Insert_record1(m_count4, mult, "0", name25, full_name, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", mul, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                            Else
                                mult = DataGridView1.Rows(i).Cells("Column3").Value * mmed4 * TextBox1.Text.Trim
                                mul = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                                Insert_record1(m_count4, mult, "0", name25, full_name, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", mul, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                            End If
                        End If
                    End If
                End If

55:
                ' This block is outside the pio check. It runs for every grid index, including
                ' rows skipped above for an empty Column2, and Up_date_mat is called for each of
                ' them.
                If bas166 = "1" Then
                    ' The libraa19 row stores the row's Column1 and Column56 cells together with
                    ' the fixed values "sales" and "-1".
                    Insert_record3("libraa19", new_number, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column56").Value, ToolStripComboBox2.Text, datese, user_name, "sales", "-1", "", "")
                End If
                ' Up_date_mat is called with the row's Column1 code and 1, after any inserts for
                ' that row.
                Call Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                Application.DoEvents()
            Next

            ' The invoice totals go back onto the bill2 rows, keyed by the same
            ' Modify_num(new_number) that Insert_record170 used. These totals are the accumulated
            ' profit aw, pre_invoce and the summed cost gold_mmed1.
            Call Update_record10("bill2", "gprof", aw, "perprof", pre_invoce, "bill125", gold_mmed1, "bnumber", Modify_num(new_number))

            ' box1 is built from the ComboBox4 cash box, paypay from d_payment and name1 from the
            ' customer name in TextBox2. All three are used only in the postings after the loop.
            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)

            paypay = Modify_table(d_payment)
            paypay = Modify_table(paypay)
            paypay = Modify_table(paypay)

            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            m_count4 = Modify_table(bas249)
            m_count4 = Modify_table(m_count4)
            m_count4 = Modify_table(m_count4)

            ' m_count2, m_count3, box3 and ACC_VAT are read only in the closing postings. m_count2
            ' takes the discount debit, m_count3 and box3 the transport pair, and ACC_VAT the VAT
            ' credit.
            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)

            m_count3 = Modify_table(ComboBox9.Text)
            m_count3 = Modify_table(m_count3)
            m_count3 = Modify_table(m_count3)

            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)

            ACC_VAT = Modify_table(ComboBox15.Text)
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)

            m_count11 = Modify_table(bas41)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)

            Dim tqm, tqm2, tqm3, tqm4, tqm5, tax1 As Decimal
            ' Each invoice total is converted with the rate: tqm from TextBox17, tqm2 from desc
            ' (Label2), tqm3 from tran (TextBox8), tqm4 from Label22 and tqm5 from Label25. desc
            ' and tran are "0" for an empty box; the others are text-to-number conversions and
            ' throw on empty or non-numeric text.
            tqm = TextBox17.Text.Trim * TextBox1.Text.Trim
            tqm2 = desc * TextBox1.Text.Trim
            tqm3 = tran * TextBox1.Text.Trim
            ' tqm4 is the converted Label22 amount, set against mm4 for the ComboBox7 daily
            ' credit. Label22 is also stored on every bill2 row and stock row.
            tqm4 = Label22.Text.Trim * TextBox1.Text.Trim
            ' tqm5 converts the Label25 amount, which every bill2 row also stores, for the VAT
            ' credit.
            tqm5 = Label25.Text.Trim * TextBox1.Text.Trim
            ' mtpx is the name on the main daily entry: the customer for i1, and for i2 the
            ' customer or, with none given, the ComboBox4 cash box. For i18 it keeps its previous
            ' value.
            If KIND_R = "i1" Then
                mtpx = TextBox2.Text.Trim
            ElseIf KIND_R = "i2" Then
                If TextBox2.Text.Trim <> "" Then
                    mtpx = TextBox2.Text.Trim
                Else
                    mtpx = ComboBox4.Text
                End If

            ElseIf KIND_R = "i18" Then
            End If

            ' This chain picks the settlement entries by KIND_R together with depk or saveeee.
            ' Nothing in it is posted for an i2 save without a customer and with depk other than
            ' "0" or "1", for an i18 save with saveeee other than "1" or 2, or for any other
            ' KIND_R.
            If KIND_R = "i1" Then
                ' For i1 the whole converted total is debited to the customer account name1, with
                ' a matching daily debit under the customer name in mtpx. No cash box entry is
                ' made for i1.
                Insert_record1(name1, CStr(tqm), "0", TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", CStr(tqm), "0", mtpx, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And TextBox2.Text.Trim <> "" Then

                ' With a customer, the customer is debited and then credited the same tqm, and the
                ' cash box box1 is debited tqm. In daily this becomes a ComboBox4 debit, a
                ' customer credit with name26 as its text, and a customer debit through mtpx,
                ' which holds the customer name here.
                Insert_record1(name1, CStr(tqm), "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(name1, "0", CStr(tqm), TextBox2.Text, name26, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(box1, CStr(tqm), "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", CStr(tqm), "0", ComboBox4.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", CStr(tqm), TextBox2.Text, name26, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", CStr(tqm), "0", mtpx, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            ElseIf KIND_R = "i2" And depk = "0" Then
                ' This branch is reached only when TextBox2 is empty, because the branch above
                ' takes every i2 save with a customer. mtpx is then the ComboBox4 text, so the
                ' daily debit names the cash box.
                Insert_record1(box1, CStr(tqm), "0", TextBox2.Text, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", CStr(tqm), "0", mtpx, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = "1" Then
                ' Here tqm is replaced by the converted TextBox16 down payment. The box1 debit
                ' itself is the unconverted TextBox16 amount, with tqm passed after d_mklfa, while
                ' the daily debit uses tqm. declL1 and declL2 put name27 and name28 before the
                ' TextBox7 text.
                declL = TextBox7.Text
                declL1 = name27 & " " & TextBox7.Text.Trim
                declL2 = name28 & " " & TextBox7.Text.Trim
                tqm = TextBox16.Text.Trim * TextBox1.Text.Trim
                Insert_record1(box1, CStr(CDbl(TextBox16.Text.Trim)), "0", TextBox2.Text.Trim, declL1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "z", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", CStr(tqm), "0", mtpx, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                ' The Label102 amount is debited to paypay as CDbl reads it, with the user name as
                ' the counterpart and TextBox16 passed as a number. The daily entry below records
                ' its absolute value, read with Val.
                Insert_record1(paypay, CStr(CDbl(Label102.Text.Trim)), "0", user_name, declL2, datese, new_number, KIND_A, TextBox17.Text, TextBox7.Text.Trim, orderz, Val(TextBox16.Text), ComboBox4.Text, "z", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", Math.Abs(Val(Label102.Text)), "0", d_payment, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = 2 Then

            ElseIf KIND_R = "i18" And saveeee = "1" Then

                ' Val is used for the card amounts, so empty or non-numeric fields count as 0
                ' instead of throwing. A slot whose converted amount is 0 posts nothing.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                ' The four slots are three card payments and one cash payment. Each card payment
                ' is debited to its own bank account, with card_acc1 to card_acc3 as the daily
                ' name, and the cash payment in TextBox29 is debited to box1. Every slot posts
                ' with the ComboBox7 text as the counterpart name.
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                ' cus_card1 and cus_card2 are entry texts built around the TextBox9 number. They
                ' are set again inside the first slot's block, and the second and third slots
                ' replace them with texts built from TextBox24 and TextBox26.
                cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"

                ' The customer is debited and credited the same tqm only when a customer name is
                ' given. With no name, only the card and cash slots post.
                If TextBox2.Text.Trim <> "" Then
                    Insert_record1(name1, CStr(tqm), "0", TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm), "0", TextBox2.Text.Trim, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    Insert_record1(name1, "0", CStr(tqm), TextBox2.Text.Trim, name31, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", CStr(tqm), TextBox2.Text.Trim, name31, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If
                If tqm22 <> 0 Then
                    cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"
                    ' The first card amount is debited to bank1_acc with cus_card1 as its text.
                    ' Its daily debit names card_acc1 and uses decl as the text.
                    Insert_record1(bank1_acc, CStr(tqm22), "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm22), "0", card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' The bank fee is amount times per_bank1. When Top_acc1 is positive, the fee
                    ' is capped at Top_acc1 times per_bank1. Example: per_bank1 = 0.02 and
                    ' Top_acc1 = 5000 give 100 for 8000 and 60 for 3000. A per_bank1 of 0 or less
                    ' gives no fee.
                    If per_bank1 > 0 Then

                        If Top_acc1 > 0 Then
                            If tqm22 >= Top_acc1 Then
                                per_ss = (Top_acc1 * per_bank1)
                                per_ss = Format(per_ss, countn)

                            Else
                                per_ss = (tqm22 * per_bank1)
                                per_ss = Format(per_ss, countn)

                            End If
                        Else
                            per_ss = (tqm22 * per_bank1)
                            per_ss = Format(per_ss, countn)

                        End If
                    Else
                        per_ss = "0"
                    End If
                    ' The fee, already rounded with countn, is multiplied by the rate after the
                    ' cap is applied. Fee entries are posted only when the result is positive.
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        ' The fee is credited to the bank account and debited to its commission
                        ' account, with a matching daily debit and credit pair.
                        Insert_record1(bank1_acc, "0", CStr(per_ss), per_acc1, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", CStr(tqm), ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, CStr(per_ss), "0", card_acc1, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", CStr(per_ss), "0", per_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", CStr(per_ss), card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If
                End If
                If tqm25 <> 0 Then
                    If saveeee = "1" Then
                        cus_card1 = " رقم التفويض(" & TextBox24.Text.Trim & ")"
                        cus_card2 = " عمولة رقم التفويض(" & TextBox24.Text.Trim & ")"
                    ElseIf saveeee = 2 Then
                        cus_card1 = " دفعة مقدمة للفاتورة  رقم التفويض(" & TextBox24.Text.Trim & ")"
                        cus_card2 = " عمولة دفعة مقدمة للفاتورة رقم التفويض(" & TextBox24.Text.Trim & ")"
                        decl = cus_card1
                    End If
                    Insert_record1(bank2_acc, CStr(tqm25), "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm25), "0", card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    ' The second slot uses the same capped fee rule with per_bank2 and Top_acc2.
                    ' per_bank2 = 0.015 and Top_acc2 = 4000 give 60 for any amount of 4000 or
                    ' more.
                    If per_bank2 > 0 Then

                        If Top_acc2 > 0 Then
                            If tqm25 >= Top_acc2 Then
                                per_ss = (Top_acc2 * per_bank2)
                                per_ss = Format(per_ss, countn)

                            Else
                                per_ss = (tqm25 * per_bank2)
                                per_ss = Format(per_ss, countn)

                            End If
                        Else
                            per_ss = (tqm25 * per_bank2)
                            per_ss = Format(per_ss, countn)

                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", CStr(per_ss), per_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", CStr(tqm), ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, CStr(per_ss), "0", card_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", CStr(per_ss), "0", per_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", CStr(per_ss), card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If
                End If
                If tqm27 <> 0 Then
                    cus_card1 = " رقم التفويض(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, CStr(tqm27), "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm27), "0", card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' The third slot's fee follows the same rule with per_bank3 and Top_acc3,
                    ' followed by the rate multiplication and the positive check below.
                    If per_bank3 > 0 Then
                        If Top_acc3 > 0 Then
                            If tqm27 >= Top_acc3 Then
                                per_ss = (Top_acc3 * per_bank3)
                                per_ss = Format(per_ss, countn)

                            Else
                                per_ss = (tqm27 * per_bank3)
                                per_ss = Format(per_ss, countn)

                            End If
                        Else

                            per_ss = (tqm27 * per_bank3)
                            per_ss = Format(per_ss, countn)

                        End If
                    Else
                        per_ss = "0"
                    End If

                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", CStr(per_ss), per_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", CStr(tqm), ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, CStr(per_ss), "0", card_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", CStr(per_ss), "0", per_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", CStr(per_ss), card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If
                End If
                ' The fourth payment slot, TextBox29, goes to the cash box box1 with ComboBox18 as
                ' its text and never carries a bank fee.
                If tqm29 <> 0 Then
                    ' ComboBox18 names the cash slot in both entries. Its text is the description
                    ' of the box1 debit and the account name of the daily debit.
                    cus_card1 = ComboBox18.Text
                    Insert_record1(box1, CStr(tqm29), "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm29), "0", ComboBox18.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If

            ElseIf KIND_R = "i18" And saveeee = 2 Then
                ' The two-payment case posts the four slots with their own texts but no customer
                ' entries. It charges bank fees without the Top_acc caps and ends with a paypay
                ' debit of the remaining balance in Label92.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                ' cus_card3 and cus_card4 are fixed texts. The cash slot's box1 debit and the
                ' closing remaining-balance entry of this case use them.
                cus_card3 = "دفعة مقدمة لفاتورة على دفعتين"
                cus_card4 = "المبلغ المتبقي على فاتورة على دفعتين"
                If tqm22 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox9.Text.Trim & ")"
                    Insert_record1(bank1_acc, CStr(tqm22), "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm22), "0", card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    ' No cap applies here. per_bank1 = 0.02 on 8000 gives a fee of 160, where the
                    ' capped rule above with Top_acc1 = 5000 would give 100.
                    If per_bank1 > 0 Then
                        per_ss = (tqm22 * per_bank1)
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If

                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank1_acc, "0", CStr(per_ss), per_acc1, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", CStr(tqm), ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, CStr(per_ss), "0", card_acc1, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", CStr(per_ss), "0", per_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", CStr(per_ss), card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    End If
                End If

                If tqm25 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox24.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox24.Text.Trim & ")"
                    Insert_record1(bank2_acc, CStr(tqm25), "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm25), "0", card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    If per_bank2 > 0 Then
                        per_ss = (tqm25 * per_bank2)
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If

                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", CStr(per_ss), per_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", CStr(tqm), ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, CStr(per_ss), "0", card_acc2, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", CStr(per_ss), "0", per_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", CStr(per_ss), card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm27 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, CStr(tqm27), "0", ComboBox7.Text, cus_card1, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm27), "0", card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    If per_bank3 > 0 Then
                        per_ss = (tqm27 * per_bank3)
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If

                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", CStr(per_ss), per_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", CStr(tqm), ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, CStr(per_ss), "0", card_acc3, cus_card2, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", CStr(per_ss), "0", per_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", CStr(per_ss), card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm29 <> 0 Then
                    ' The cash slot uses cus_card3 as the description of the box1 debit here,
                    ' while the daily debit still names ComboBox18.
                    Insert_record1(box1, CStr(tqm29), "0", ComboBox7.Text, cus_card3, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tqm29), "0", ComboBox18.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If

                ' The remaining balance in Label92 is debited to paypay as an absolute value, read
                ' with Val, so empty text gives 0. Label91, the down payment stored as defaa, goes
                ' where the depk "1" posting passes TextBox16.
                Insert_record1(paypay, CStr(Math.Abs(Val(Label92.Text))), "0", user_name, cus_card4, datese, new_number, KIND_A, TextBox17.Text, TextBox7.Text.Trim, orderz, Val(Label91.Text), ComboBox4.Text, "z", d_mklfa, CStr(tqm), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", CStr(Math.Abs(Val(Label92.Text))), "0", d_payment, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            ' This compares text. Only the exact text "0" skips the discount entry, so "0.00"
            ' still posts a zero amount.
            If Label2.Text <> "0" Then
                ' The discount tqm2 is debited to the ComboBox8 account, with name29 before decl
                ' as its text. The same amount is also passed after d_mklfa.
                Insert_record1(m_count2, CStr(tqm2), "0", TextBox2.Text.Trim, name29 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm2), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", CStr(tqm2), "0", ComboBox8.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If
            ' When mm4 is positive, only the part of tqm4 not already credited line by line is
            ' posted: tqm4 = 1000 and mm4 = 300 post 700. When mm4 is 0 the whole tqm4 is posted.
            ' A negative mm4 posts nothing. This entry goes to "daily" only.
            If mm4 <> tqm4 Then
                If mm4 > 0 Then
                    Insert_record9("daily", "0", CStr(tqm4 - mm4), ComboBox7.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                ElseIf mm4 = 0 Then
                    Insert_record9("daily", "0", CStr(tqm4), ComboBox7.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
            End If
            ' VAT is credited to the ComboBox15 account only when bas653 is "1" and the converted
            ' amount is positive.
            If bas653 = "1" AndAlso tqm5 > 0 Then
                Insert_record1(ACC_VAT, "0", CStr(tqm5), TextBox2.Text.Trim, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", "", TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", "0", CStr(tqm5), ComboBox15.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If
            ' Transport is debited to the ComboBox9 account and credited to the ComboBox10
            ' account, in equal converted amounts. Only the exact text "0" skips it.
            If TextBox8.Text.Trim <> "0" Then
                ' Both ledger entries carry name30 before decl as their text. The daily pair
                ' mirrors them under the plain ComboBox9 and ComboBox10 names, and tqm3 is passed
                ' a second time in each.
                Insert_record1(m_count3, CStr(tqm3), "0", ComboBox9.Text, name30 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, CStr(tqm3), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(box3, "0", CStr(tqm3), ComboBox10.Text, name30 & " " & decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", CStr(tqm3), ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", CStr(tqm3), "0", ComboBox9.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, CStr(tqm3), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", CStr(tqm3), ComboBox10.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", CStr(tqm3), ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

            ' When bas750 is "1" and Label61 is positive, the tax converted by the rate is debited
            ' to the ComboBox22 account. It is credited to the customer for i1 or to box1 for i2.
            If bas750 = "1" AndAlso Val(Label61.Text.Trim) > 0 Then
                ' Tax_dec1 is rebuilt from ComboBox22 only when this block runs. A save that skips
                ' the tax leaves it as an earlier save built it.
                Tax_dec1 = Modify_table(ComboBox22.Text)
                Tax_dec1 = Modify_table(Tax_dec1)
                Tax_dec1 = Modify_table(Tax_dec1)
                ' tax1 is the Label61 amount times the rate, so 15 at rate 3.75 gives 56.25.
                tax1 = Label61.Text.Trim * TextBox1.Text.Trim
                ' For i1 the tax is credited to the customer account name1. An i2 save with a
                ' customer posts no tax entries, one without a customer posts the credit to box1
                ' and to mtpx in daily, and i18 saves post none.
                If KIND_R = "i1" Then
                    Insert_record1(Tax_dec1, CStr(tax1), "0", TextBox2.Text.Trim, bas751, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tax1), "0", ComboBox22.Text, bas751, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    Insert_record1(name1, "0", CStr(tax1), TextBox2.Text, bas751, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", CStr(tax1), TextBox2.Text, bas751, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                ElseIf KIND_R = "i2" And TextBox2.Text.Trim <> "" Then
                ElseIf KIND_R = "i2" Then
                    Insert_record1(Tax_dec1, CStr(tax1), "0", TextBox2.Text.Trim, bas751, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", CStr(tax1), "0", ComboBox22.Text, bas751, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    Insert_record1(box1, "0", CStr(tax1), TextBox2.Text, bas751, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", CStr(tax1), mtpx, bas751, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If


            End If
            ' The invoice margin is profit less discount and transport, as a percentage of the
            ' total. Example: aw = 150, discount 10, transport 20, total 1000 give 12.00. A total
            ' of 0 gives 0.
            net1 = aw - Label2.Text - TextBox8.Text.Trim
            If CDbl(TextBox17.Text.Trim) = "0" Then
                per = "0"
            Else
                per = (net1 * 100) / TextBox17.Text.Trim
            End If
            per = per.ToString("N2")
            Dim tqm6x As Decimal
            ' When per_dou is 1, the Label69 amount converted by the rate is debited to the
            ' account built from per_accc1 and credited to the one built from per_accc2.
            If per_dou = 1 Then
                ' per_accc1 and per_accc2 go through Modify_table three times for the ledger
                ' entries. The daily entries use the plain names, as with the other accounts.
                per_accc1x = Modify_table(per_accc1)
                per_accc1x = Modify_table(per_accc1x)
                per_accc1x = Modify_table(per_accc1x)
                per_accc2x = Modify_table(per_accc2)
                per_accc2x = Modify_table(per_accc2x)
                per_accc2x = Modify_table(per_accc2x)
                ' tqm6x is Label69 times the rate. Label69 and Label72 are also stored on every
                ' bill2 row.
                tqm6x = Label69.Text.Trim * TextBox1.Text.Trim
                ' Each side names the other. The per_accc1x debit lists per_accc2 as its
                ' counterpart, and the per_accc2x credit lists per_accc1.
                Insert_record1(per_accc1x, CStr(tqm6x), "0", per_accc2, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", CStr(tqm6x), "0", per_accc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record1(per_accc2x, "0", CStr(tqm6x), per_accc1, decl, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", "0", CStr(tqm6x), per_accc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If
            ' The user action is logged only when everything above completed without an exception.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "اضافة", "ٍSave", "فواتير المبيعات", "Sales invoices", reselw, rsbar, new_number, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

        Catch ex As Exception

            ' Any exception ends the save here with only a message. Entries already inserted for
            ' earlier lines or steps stay inserted.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2444")


        End Try


    End Sub

End Class
