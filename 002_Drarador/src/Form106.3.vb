' Builds an inventory report on Form106 when ToolStripButton1 is clicked, taking one of several
' paths chosen by n_press. The summary paths look each item up in treetable1, resolve its movement
' table through Modify_table and item_table, total incoming and outgoing quantities, compare them
' with bill12 quantities, and add one row per item to DataGridView2. The single-item paths write
' each movement into drarador016 with insert_record003, read it back into DataGridView1 and add
' running totals. Both grids share the row counter w1, and Finally restores the cursor.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class Form106
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the report for the current n_press mode. DateTimePicker1 and DateTimePicker2 bound the
    ''' period, ComboBox5 picks the warehouse or the all-warehouses entry, CheckBox2 adds the
    ''' balance carried from before the period, CheckBox1 hides items with no shortfall, and
    ''' ComboBox3 picks which of the three units the summaries use. Any exception in the body,
    ''' including one from item_table or from a division by a zero unit factor, lands in the Catch
    ''' at the end, so a run can stop midway with part of its rows already added.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' The wait cursor is undone in Finally, which runs on every Exit Sub inside this Try
            ' as well as after an exception, so each early return below still restores the normal
            ' cursor.
            Cursor = Cursors.WaitCursor

            ' w1 is the index of the last row written. Starting at -1 makes the first Rows.Add
            ' followed by w1 + 1 address row 0. The same counter serves both DataGridView1 and
            ' DataGridView2, and both grids are cleared just below, so each path starts writing at
            ' row 0.
            Dim w1 As Int32 = -1

            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()

            ' lod_rnt and delet_llib run before any mode, and delet_llib is given drarador016, the
            ' table that the single-item paths fill with insert_record003 and then read back into
            ' DataGridView1.
            Call lod_rnt()
            Call delet_llib("drarador016")
            ' DataGridView1 is cleared a second time after those two calls, so the movement list
            ' always starts empty before any mode adds its rows.
            DataGridView1.Rows.Clear()

            Dim e01 As String

            ' Both bounds become yyyy/MM/dd text and are pasted into the SQL strings as quoted
            ' literals, so every date filter below compares bdate with these strings. ddate1 is
            ' the start and ddate2 the inclusive end; mode 1 uses only ddate2 and takes each
            ' bill's own date as the start.
            Dim ddate1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim ddate2 As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' The e-variables are reused across items and paths: the same name can hold a code
            ' from one query and a name from the next, so each path sets what it reads before
            ' reading it.
            Dim e00100, e001, e002, e003, e004, e005, e006, e007, e008 As String
            Dim e009, e010, e011, e013, e014, e005500, e005504, e005505 As String
            Dim e013p, e003p, UBBCODE As String
            ' ub01 and salary1 hold the sub1 and sub2 factors that convert to the second and third
            ' unit, ub13 the balance carried from before the period, ubb01 that balance plus
            ' incoming quantities, and ubb02 the shortfall. Declared without initializers, they
            ' start at 0 and keep their values from item to item until reassigned.
            Dim ub01, salary1, ub13, ubb01, ubb02 As Decimal
            Dim t1 As String
            ' tt1 totals a_in of the incoming movement kinds, tt4 totals a_out of the outgoing
            ' kinds, and tt5 totals a_in of the matching bill12 lines.
            Dim tt1, tt4, tt5 As Decimal
            Dim bay As String
            Dim kk21 As Integer

            ' Re-enabled on every click; mode 2 disables them again, and their Checked and Text
            ' values are still read there while disabled.
            CheckBox1.Enabled = True
            ComboBox3.Enabled = True

            ' Mode 1 works from one bill in bill12: ComboBox1 gives the bill number, and each line
            ' of that bill names an item whose stock is summarised from the bill's date to ddate2.
            If n_press = 1 Then
                e01 = ComboBox1.Text.Trim
                ' An empty ComboBox1 ends the click here with both grids already cleared; Finally
                ' still resets the cursor.
                If e01 = "" Then
                    Exit Sub
                End If
                ' Val takes the leading number of the combo text and gives 0 for text that does
                ' not start with one; the result of Modify_num on that number is what @bno is
                ' matched against.
                e001 = Modify_num(Val(e01))

                strSQL3 = "select * from bill12 WHERE bnumber = @bno "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                ' The bill number goes in as a parameter while the dates further down are
                ' concatenated into the text; both forms end up in the same kind of SqlDataAdapter
                ' query.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@bno", e001)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so an empty result gives -1 and the For loop runs
                ' zero times, leaving DataGridView2 empty. Every query in this method uses the
                ' same Count - 1 pattern.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For ix As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(ix)
                    ' e010 first holds the bill line's amo1 code for the lookup below and is later
                    ' overwritten with the item's mname. e005 is the bill date that starts this
                    ' line's period, and e014 is the line's warehouse, which takes the place of
                    ' ComboBox5 in this mode.
                    e010 = data_row3.Item("amo1")
                    e005 = data_row3.Item("bdate")
                    e014 = data_row3.Item("s_house")
                    ' The line's code can match an item's main number or either alternate code,
                    ' trem10 or trem11, so a bill line recorded under an alternate still finds its
                    ' item.
                    query33 = "select * from treetable1 where mnumber = @mat or  trem10 = @mat or trem11 = @mat"
                    data_adapter33 = New SqlDataAdapter(query33, CSUD)
                    data_adapter33.SelectCommand.Parameters.AddWithValue("@mat", e010)
                    data_set33 = New DataSet
                    data_adapter33.Fill(data_set33)
                    kk33 = data_set33.Tables(0).Rows.Count - 1
                    ' A code with no match in treetable1 adds no row and gives no message. With
                    ' several matches, the last row returned, index kk33, supplies the item.
                    If kk33 >= 0 Then
                        data_row33 = data_set33.Tables(0).Rows(kk33)
                        e001 = data_row33.Item("unite1")
                        ' e002, e007 and e00100 are the Arabic words for first, second and third;
                        ' ComboBox3.Text is compared with them further down to pick the unit, so
                        ' they must equal the combo's entries exactly.
                        e002 = "الاولى"
                        e004 = data_row33.Item("unite2")
                        e007 = "الثانية"
                        e006 = data_row33.Item("unite3")
                        e00100 = "الثالثة"
                        ' sub1 and sub2 are read into Decimal variables; they become the divisors
                        ' for the second and third unit below.
                        ub01 = data_row33.Item("sub1")
                        salary1 = data_row33.Item("sub2")
                        e003 = data_row33.Item("mnumber")
                        e008 = data_row33.Item("trem10")
                        e009 = data_row33.Item("trem11")
                        e010 = data_row33.Item("mname")
                        e011 = data_row33.Item("trem1")
                        e005500 = data_row33.Item("mcom")
                        ' The mcom name passes three times through Modify_table and then through
                        ' item_table, which asks SQL Server for OBJECT_ID of the result and throws
                        ' when no such object exists. The returned name is pasted into the FROM
                        ' clauses below. Mode 1 has no local Try here, so a missing table ends the
                        ' whole report in the outer Catch.
                        e005500 = Modify_table(e005500)
                        e005500 = Modify_table(e005500)
                        e005500 = Modify_table(e005500)
                        e005500 = item_table(e005500)
                        ' With CheckBox2 checked, the carried balance is a_in minus a_out over all
                        ' rows dated before the period start; unchecked, ub13 is never assigned in
                        ' this mode and stays 0 for every item.
                        If CheckBox2.Checked = True Then
                            If e014 = "كل المستودعات" Then
                                ' Choosing the all-warehouses entry drops the place condition.
                                ' @place is still added to the command below, and SQL Server
                                ' accepts a declared parameter that the text never references.
                                strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & e005 & "' order by bdate "
                            Else
                                strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & e005 & "' and place = @place  order by bdate "
                            End If
                            data_adapter101 = New SqlDataAdapter(strSQL101, CSUD)
                            data_adapter101.SelectCommand.Parameters.AddWithValue("@place", e014)
                            data_set101 = New DataSet
                            data_adapter101.Fill(data_set101)
                            kk101 = data_set101.Tables(0).Rows.Count - 1
                            If kk101 < 0 Then                                   ' الرصيد السابق لاول مرة
                                ub13 = 0
                            ElseIf kk101 >= 0 Then                              ' الرصيد السابق ليس اول مرة
                                ub13 = 0
                                For i = 0 To kk101
                                    data_row101 = data_set101.Tables(0).Rows(i)
                                    ' Example: earlier rows with (a_in, a_out) of (40, 0), (0, 15)
                                    ' and (10, 5) give ub13 = 40 - 15 + 5 = 30.
                                    ub13 = ub13 + data_row101.Item("a_in") - data_row101.Item("a_out")
                                Next
                                ' The total is formatted with countn and parsed back with CDbl, so
                                ' the carried balance keeps only what that format shows before it
                                ' is stored again as Decimal.
                                ub13 = CDbl(ub13.ToString(countn))
                            End If
                        End If

                        ' AND binds tighter than OR, so each OR branch repeats the date range and
                        ' the place next to one bkind. The query therefore returns rows of the
                        ' seven incoming kinds (cash and credit purchase, manufacturing input,
                        ' import invoice, transfer in, cash and credit sale return) from the bill
                        ' date to ddate2 in this warehouse. Leaving the repeated conditions out of
                        ' any branch would let that kind through for every date and place.
                        strSQL12 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إدخال' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع آجل' and place = @place order by bdate ,orderz "
                        data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                        data_adapter12.SelectCommand.Parameters.AddWithValue("@place", e014)
                        data_set12 = New DataSet
                        data_adapter12.Fill(data_set12)
                        kk12 = data_set12.Tables(0).Rows.Count - 1
                        tt1 = 0
                        ' Example: incoming a_in of 20 and 15 with ub13 = 30 give tt1 = 35 and
                        ' ubb01 = 65.
                        For x = 0 To kk12
                            data_row12 = data_set12.Tables(0).Rows(x)
                            tt1 = tt1 + data_row12.Item("a_in")
                        Next
                        ubb01 = ub13 + tt1

                        ' The outgoing counterpart covers cash and credit sale, manufacturing
                        ' output, transfer out, and cash and credit purchase return, summed over
                        ' a_out into tt4. tt4 is only displayed and takes no part in the
                        ' shortfall.
                        query200 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع آجل' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إخراج' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إخراج' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء آجل' and place = @place order by bdate ,orderz "
                        data_adapter200 = New SqlDataAdapter(query200, CSUD)
                        data_adapter200.SelectCommand.Parameters.AddWithValue("@place", e014)
                        data_set200 = New DataSet
                        data_adapter200.Fill(data_set200)
                        kk200 = data_set200.Tables(0).Rows.Count - 1
                        tt4 = 0
                        For x = 0 To kk200
                            data_row200 = data_set200.Tables(0).Rows(x)
                            tt4 = tt4 + data_row200.Item("a_out")
                        Next

                        ' حالة وجود بديل او بديلين
                        If e008 = "" And e009 = "" Then
                            ' The four branches cover every combination of empty and non-empty
                            ' trem10 and trem11, so strSQL102 is set in each case. Each non-empty
                            ' alternate adds an OR branch that matches bill12 lines recorded under
                            ' that code, with the same dates and warehouse.
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                        ElseIf e008 <> "" And e009 = "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                        ElseIf e008 <> "" And e009 <> "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place "
                        ElseIf e008 = "" And e009 <> "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                        End If

                        ' All of @code, @alt1, @alt2 and @place are added whatever branch built
                        ' the text; a parameter the chosen text does not use has no effect on the
                        ' result.
                        data_adapter102 = New SqlDataAdapter(strSQL102, CSUD)
                        data_adapter102.SelectCommand.Parameters.AddWithValue("@code", e003)
                        data_adapter102.SelectCommand.Parameters.AddWithValue("@alt1", e008)
                        data_adapter102.SelectCommand.Parameters.AddWithValue("@alt2", e009)
                        data_adapter102.SelectCommand.Parameters.AddWithValue("@place", e014)
                        data_set102 = New DataSet
                        data_adapter102.Fill(data_set102)
                        kk102 = data_set102.Tables(0).Rows.Count - 1
                        ' tt5 totals a_in of bill12 lines for the item and its alternates from the
                        ' bill date to ddate2, the quantity the shortfall is measured against.
                        tt5 = 0
                        For x = 0 To kk102
                            data_row102 = data_set102.Tables(0).Rows(x)
                            tt5 = tt5 + data_row102.Item("a_in")
                        Next

                        ' ComboBox3 chooses the unit. The first unit keeps the raw quantities; the
                        ' second divides ubb01, tt4 and tt5 by sub1 and the third by sub2. Example
                        ' with sub1 = 12: ubb01 = 120 and tt5 = 150 become 10 and 12.5, so ubb02 =
                        ' -2.5. A zero factor makes the Decimal division throw
                        ' DivideByZeroException, which ends the report in the outer Catch.
                        If ComboBox3.Text = e002 Then
                            bay = e001
                            ubb01 = ubb01
                            tt4 = tt4
                            tt5 = tt5
                            ' ubb02 is the bill quantity beyond the available stock, kept
                            ' negative, or 0 when stock covers it. Example: ubb01 = 65 and tt5 =
                            ' 80 give -15; ubb01 = 90 gives 10, which is clamped to 0.
                            ubb02 = ubb01 - tt5
                            If ubb02 > 0 Then ubb02 = 0
                            UBBCODE = e003
                            t1 = e001
                        ElseIf ComboBox3.Text = e007 Then
                            ' The stock, the issues and the bill quantity are all divided by the
                            ' same factor, so the shortfall computed from them is in the same unit
                            ' as the figures displayed.
                            ubb01 = ubb01 / ub01
                            tt4 = tt4 / ub01
                            tt5 = tt5 / ub01
                            ubb02 = ubb01 - tt5
                            If ubb02 > 0 Then ubb02 = 0
                            bay = e004

                            ' In the second unit the row shows trem10 as its code and unite2 as
                            ' its unit name when the item has that alternate; with no alternate it
                            ' falls back to the main number and unite1.
                            If e008 = "" Then
                                UBBCODE = e003
                                t1 = e001
                            Else
                                UBBCODE = e008
                                t1 = e004
                            End If

                        ElseIf ComboBox3.Text = e00100 Then
                            ubb01 = ubb01 / salary1
                            tt4 = tt4 / salary1
                            tt5 = tt5 / salary1
                            ubb02 = ubb01 - tt5
                            If ubb02 > 0 Then ubb02 = 0
                            bay = e006

                            ' The third unit follows the same rule with trem11 and unite3, falling
                            ' back to the main number and unite1 when trem11 is empty.
                            If e009 = "" Then
                                UBBCODE = e003
                                t1 = e001
                            Else
                                UBBCODE = e009
                                t1 = e006
                            End If
                        End If

                        ' Because ubb02 is never positive, the test means that with CheckBox1
                        ' checked only items with a shortfall, ubb02 below 0, get a row, while
                        ' unchecked every item does. The empty Then block is the skip.
                        If CheckBox1.Checked = True And ubb02 >= 0 Then                      ' عدم اظهار المواد الغير متوفرة
                        Else
                            DataGridView2.Rows.Add()
                            w1 = w1 + 1
                            ' Columns hold code, mname, trem1, stock, issues, bill quantity, unit
                            ' name, shortfall, warehouse and a sort key, which stays empty in this
                            ' mode.
                            DataGridView2.Item(0, w1).Value = UBBCODE
                            DataGridView2.Item(1, w1).Value = e010
                            DataGridView2.Item(2, w1).Value = e011
                            DataGridView2.Item(3, w1).Value = ubb01
                            DataGridView2.Item(4, w1).Value = tt4
                            DataGridView2.Item(5, w1).Value = tt5
                            DataGridView2.Item(6, w1).Value = t1            ' باكيت او كرتونة او وحدة 
                            DataGridView2.Item(7, w1).Value = ubb02
                            DataGridView2.Item(8, w1).Value = e014
                            DataGridView2.Item(9, w1).Value = ""
                        End If

                    End If
12:
                Next

                DataGridView1.Visible = False
                DataGridView2.Visible = True
                ' Mode 1 shows only the summary grid and hides the movement list.
                DataGridView2.BringToFront()

                ' ***************************************** ظهور جميع المواد  ************************************************************
            ElseIf n_press = 2 Then

                CheckBox1.Enabled = False
                ComboBox3.Enabled = False
                ' In mode 2 every item takes its warehouse from ComboBox5, unlike mode 1 where
                ' each bill line supplies its own.
                e014 = ComboBox5.Text

                ' ***   ************************
                Dim e5, e6, e7 As String

                ' The sub-path depends on which text box is filled: TextBox3 alone is matched
                ' against mcom, TextBox4 alone against trem1, and any other combination, both
                ' filled or both empty, summarises every item that appears in bill12 during the
                ' period.
                e5 = TextBox3.Text.Trim
                e6 = TextBox4.Text.Trim

                ' *******************************************         في حالة ادخال اسم المادة الآن ولم يدخل رقم العنصر بعد
                If e5 <> "" And e6 = "" Then

                    ' The name branch builds the movement list for one item in DataGridView1; only
                    ' items with mchek = 1 can match.
                    strSQL102 = "select * from treetable1 where mcom = @name AND mchek = 1 "
                    data_adapter102 = New SqlDataAdapter(strSQL102, CSUD)
                    data_adapter102.SelectCommand.Parameters.AddWithValue("@name", e5)
                    data_set102 = New DataSet
                    data_adapter102.Fill(data_set102)
                    kk102 = data_set102.Tables(0).Rows.Count - 1
                    ' When several active items carry this name, the last row returned is used.
                    ' None shows a message, returns focus to TextBox3 and stops.
                    If kk102 >= 0 Then
                        data_row102 = data_set102.Tables(0).Rows(kk102)
                        ' In this path e002 and e004 receive unite2 and unite3 rather than the
                        ' unit words, e001 (unite1) is the unit passed to insert_record003 for
                        ' every row, and ComboBox3 is not consulted.
                        e001 = data_row102.Item("unite1")
                        e002 = data_row102.Item("unite2")
                        e004 = data_row102.Item("unite3")
                        e005504 = data_row102.Item("sub1")
                        e005505 = data_row102.Item("sub2")
                        e003 = data_row102.Item("mnumber")
                    ElseIf kk102 < 0 Then
                        MsgBox("اسم المادة المطلوب غير موجود في هذا الملف الرجاء التحقق من الاسم", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        ' Select and Focus put the cursor back in the name box so the entry can be
                        ' corrected before the next click.
                        Me.TextBox3.Select()
                        Me.TextBox3.Focus()
                        Exit Sub
                    End If

                    ' ****************************************************************************
                    e7 = TextBox3.Text.Trim
                    ' e7 comes from the TextBox3 text rather than from the matched row's mcom, but
                    ' the row was matched by mcom equal to that same trimmed text, so both name
                    ' the same item.
                    e7 = Modify_table(e7)
                    e7 = Modify_table(e7)
                    e7 = Modify_table(e7)
                    Try
                        ' Inside this local Try, a failure either in item_table or in the trial
                        ' select that reads the table shows message 440 and stops the click
                        ' instead of reaching the outer Catch.
                        e7 = item_table(e7)
                        strSQL101 = "select * from " & e7 & " "
                        data_adapter101 = New SqlDataAdapter(strSQL101, CSUD)
                        data_set101 = New DataSet
                        data_adapter101.Fill(data_set101)
                        kk101 = data_set101.Tables(0).Rows.Count - 1
                    Catch ex As Exception
                        MsgBox("عذراً هذه المادة غير موجودة الرجاء التاكد خطا رقم 440", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        Exit Sub
                    End Try

                    ' ******************************************************
                    If CheckBox2.Checked = True Then
                        If e014 = "كل المستودعات" Then

                            ' The opening balance for the list is built the same way as in the
                            ' summaries, from every row dated before ddate1, with or without the
                            ' place condition.
                            strSQL101 = "select * from " & e7 & " WHERE bdate < '" & ddate1 & "' order by bdate "
                        Else
                            strSQL101 = "select * from " & e7 & " WHERE bdate < '" & ddate1 & "' and place = @place order by bdate "
                        End If
                        data_adapter101 = New SqlDataAdapter(strSQL101, CSUD)
                        data_adapter101.SelectCommand.Parameters.AddWithValue("@place", e014)
                        data_set101 = New DataSet
                        data_adapter101.Fill(data_set101)
                        kk101 = data_set101.Tables(0).Rows.Count - 1
                        If kk101 < 0 Then                    ' الرصيد السابق لاول مرة
                            ub13 = 0
                        ElseIf kk101 >= 0 Then               ' الرصيد السابق ليس اول مرة
                            ub13 = 0
                            For i = 0 To kk101
                                data_row101 = data_set101.Tables(0).Rows(i)
                                ub13 = ub13 + data_row101.Item("a_in") - data_row101.Item("a_out")
                            Next
                            ub13 = CDbl(ub13.ToString(countn))
                        End If
                        ' The carried balance is also written as the first row of the list, dated
                        ' ddate1, with ub13 in column 9 and every other value cell blank; the list
                        ' then opens with it.
                        DataGridView1.Rows.Add()                            ' *******************       الرصيد السابق 
                        w1 = w1 + 1                                         ' *******************       الرصيد السابق 
                        DataGridView1.Item(0, w1).Value = ddate1
                        DataGridView1.Item(1, w1).Value = "رصيد سابق"
                        DataGridView1.Item(2, w1).Value = ""
                        DataGridView1.Item(3, w1).Value = ""
                        DataGridView1.Item(4, w1).Value = ""
                        DataGridView1.Item(5, w1).Value = ""
                        DataGridView1.Item(6, w1).Value = ""
                        DataGridView1.Item(7, w1).Value = ""
                        DataGridView1.Item(8, w1).Value = ""
                        DataGridView1.Item(9, w1).Value = ub13
                        DataGridView1.Item(10, w1).Value = ""
                        DataGridView1.Item(11, w1).Value = ""
                        DataGridView1.Item(12, w1).Value = ""
                    End If
                    ' *****************************************************************
                    If e014 = "كل المستودعات" Then
                        ' The list takes incoming rows of four kinds only: cash and credit
                        ' purchase, manufacturing input and import invoice. The all-warehouses
                        ' entry again drops the place condition from each OR branch.
                        strSQL3 = "select * from " & e7 & " WHERE bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال'  or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' order by bdate ,orderz "
                    Else
                        strSQL3 = "select * from " & e7 & " WHERE bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' and place = @place or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' and place = @place or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال' and place = @place or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' and place = @place order by bdate ,orderz "
                    End If
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@place", e014)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For ix As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(ix)
                        ' Purchase rows pass a_in in the slot after ppu and 0 in the next; the
                        ' bill12 rows below swap these, so each stored row carries its quantity in
                        ' only one of the two. The amount is amo plus ppu3 after Val, which turns
                        ' a blank or non-numeric value into 0. The trailing empty strings fill the
                        ' remaining parameters of insert_record003.
                        insert_record003("drarador016", data_row3.Item("bdate"), data_row3.Item("bkind"), Val(data_row3.Item("bnumber")), Val(data_row3.Item("amo")) + Val(data_row3.Item("ppu3")), data_row3.Item("unite"), data_row3.Item("ppu"), data_row3.Item("a_in"), 0, e001, 0, 0, 0, data_row3.Item("place"), data_row3.Item("orderz"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Next

                    ' **************************************************
                    If e014 = "كل المستودعات" Then
                        ' Only bill12 lines under the item's main number are listed here,
                        ' alternates not included, and s_house takes the place of the movement
                        ' table's place column.
                        strSQL3 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' order by bdate ,orderz "
                    Else
                        strSQL3 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and s_house = @place order by bdate ,orderz "
                    End If
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@code", e003)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@place", e014)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    ' Each bill12 line is stored with its a_in in the second quantity slot, so in
                    ' the list it sits in the column opposite the purchase quantities.
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For ix As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(ix)
                        insert_record003("drarador016", data_row3.Item("bdate"), data_row3.Item("bkind"), Val(data_row3.Item("bnumber")), Val(data_row3.Item("amo")) + Val(data_row3.Item("ppu3")), data_row3.Item("unite"), data_row3.Item("ppu"), 0, data_row3.Item("a_in"), e001, 0, 0, 0, data_row3.Item("s_house"), data_row3.Item("orderz"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Next

                    ' DataGridView1 is brought to the front before it is filled; the rows read
                    ' back here follow the opening-balance row, if one was added.
                    DataGridView1.Visible = True
                    DataGridView1.BringToFront()
                    DataGridView2.Visible = False
                    ' Reading drarador016 ordered by taa01 and then taa14 merges the purchase rows
                    ' and the bill12 rows into one sequence; taa01 to taa13 go to grid columns 0
                    ' to 12.
                    strSQL3 = "select * from drarador016 order by taa01,taa14 asc "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For ix As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(ix)
                        DataGridView1.Rows.Add()
                        w1 = w1 + 1
                        DataGridView1.Item(0, w1).Value = data_row3.Item("taa01")
                        DataGridView1.Item(1, w1).Value = data_row3.Item("taa02")
                        DataGridView1.Item(2, w1).Value = data_row3.Item("taa03")
                        DataGridView1.Item(3, w1).Value = data_row3.Item("taa04")
                        DataGridView1.Item(4, w1).Value = data_row3.Item("taa05")
                        DataGridView1.Item(5, w1).Value = data_row3.Item("taa06")
                        DataGridView1.Item(6, w1).Value = data_row3.Item("taa07")
                        DataGridView1.Item(7, w1).Value = data_row3.Item("taa08")
                        DataGridView1.Item(8, w1).Value = data_row3.Item("taa09")
                        DataGridView1.Item(9, w1).Value = data_row3.Item("taa10")
                        DataGridView1.Item(10, w1).Value = data_row3.Item("taa11")
                        DataGridView1.Item(11, w1).Value = data_row3.Item("taa12")
                        DataGridView1.Item(12, w1).Value = data_row3.Item("taa13")
                    Next
                    ' lap_datagridveiw1 runs after the list is filled and before the running-total
                    ' loop, whose upper bound is cr11.
                    lap_datagridveiw1()
                    ' *********************************************************************************************************************    حساب اسكتشاف العجز
                    Dim ff1 As Decimal = ub13
                    Dim ff2 As Decimal = 0
                    ' These are the running totals for the movement list. Column 9 accumulates
                    ' the opening balance plus column 6, column 10 accumulates column 7, and column 11 shows their
                    ' difference only while issued exceeds received. Example: rows (10, 0), (0,
                    ' 4), (0, 9) give column 9 as 10, 10, 10, column 10 as 0, 4, 13, and column 11
                    ' as 0, 0, -3. Val turns blank cells, such as those of the opening-balance
                    ' row, into 0. cr11 must be the last row index of DataGridView1 here, because
                    ' an index past the last row throws.
                    For vd = 0 To cr11
                        ff1 = ff1 + Val(DataGridView1.Item(6, vd).Value)
                        DataGridView1.Item(9, vd).Value = ff1
                        ff2 = ff2 + Val(DataGridView1.Item(7, vd).Value)
                        DataGridView1.Item(10, vd).Value = ff2
                        If ff1 >= ff2 Then
                            DataGridView1.Item(11, vd).Value = 0
                        Else
                            DataGridView1.Item(11, vd).Value = ff1 - ff2
                        End If
                    Next
                    ' *********************************************************************************************************************
                ElseIf e5 = "" And e6 <> "" Then
                    ' The trem1 branch: exactly one active match gives the same movement list as
                    ' the name branch, several matches give one summary row per item in
                    ' DataGridView2, and none shows a message and stops.
                    CheckBox1.Enabled = False
                    ComboBox3.Enabled = False

                    e6 = TextBox4.Text.Trim
                    If e6 = "" Then
                        Exit Sub
                    End If
                    ' Only items with mchek = 1 are matched by trem1, the same filter the name
                    ' branch applies to mcom.
                    strSQL102 = "select * from treetable1 where trem1 = @trem AND mchek = 1 "
                    data_adapter102 = New SqlDataAdapter(strSQL102, CSUD)
                    data_adapter102.SelectCommand.Parameters.AddWithValue("@trem", e6)
                    data_set102 = New DataSet
                    data_adapter102.Fill(data_set102)
                    kk102 = data_set102.Tables(0).Rows.Count - 1
                    ' many_items records whether more than one item matched before kk102 is
                    ' reused: the per-item loop below overwrites kk102 with each item's bill12
                    ' count, while the grid choice after this branch must follow the original
                    ' match count.
                    Dim many_items As Boolean = kk102 > 0
                    If kk102 = 0 Then
                        data_row102 = data_set102.Tables(0).Rows(kk102)
                        e001 = data_row102.Item("unite1")
                        e002 = data_row102.Item("unite2")
                        e004 = data_row102.Item("unite3")
                        e005504 = data_row102.Item("sub1")
                        e005505 = data_row102.Item("sub2")
                        e003 = data_row102.Item("mnumber")
                        ' Here the table name is taken from the matched row's mcom rather than
                        ' from a text box.
                        e005500 = data_row102.Item("mcom")
                        e005500 = Modify_table(e005500)
                        e005500 = Modify_table(e005500)
                        e005500 = Modify_table(e005500)
                        Try
                            ' A failure resolving or reading the item's table shows message 441
                            ' and stops the click.
                            e005500 = item_table(e005500)
                            strSQL101 = "select * from " & e005500 & " "
                            data_adapter101 = New SqlDataAdapter(strSQL101, CSUD)
                            data_set101 = New DataSet
                            data_adapter101.Fill(data_set101)
                            kk101 = data_set101.Tables(0).Rows.Count - 1
                        Catch ex As Exception
                            MsgBox("عذراً هذه المادة غير موجودة الرجاء التاكد خطا رقم 441", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            Exit Sub
                        End Try

                        If CheckBox2.Checked = True Then
                            If e014 = "كل المستودعات" Then
                                strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & ddate1 & "' order by bdate "
                            Else
                                strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & ddate1 & "' and place = @place  order by bdate "
                            End If
                            data_adapter101 = New SqlDataAdapter(strSQL101, CSUD)
                            data_adapter101.SelectCommand.Parameters.AddWithValue("@place", e014)
                            data_set101 = New DataSet
                            data_adapter101.Fill(data_set101)
                            kk101 = data_set101.Tables(0).Rows.Count - 1
                            If kk101 < 0 Then                               ' الرصيد السابق لاول مرة
                                ub13 = 0
                            ElseIf kk101 >= 0 Then                          ' الرصيد السابق ليس اول مرة
                                ub13 = 0
                                For i = 0 To kk101
                                    data_row101 = data_set101.Tables(0).Rows(i)
                                    ub13 = ub13 + data_row101.Item("a_in") - data_row101.Item("a_out")
                                Next
                                ub13 = CDbl(ub13.ToString(countn))
                            End If
                            ' The same opening-balance row as in the name branch, written only
                            ' when CheckBox2 is checked.
                            DataGridView1.Rows.Add()
                            w1 = w1 + 1
                            DataGridView1.Item(0, w1).Value = ddate1
                            DataGridView1.Item(1, w1).Value = "رصيد سابق"
                            DataGridView1.Item(2, w1).Value = ""
                            DataGridView1.Item(3, w1).Value = ""
                            DataGridView1.Item(4, w1).Value = ""
                            DataGridView1.Item(5, w1).Value = ""
                            DataGridView1.Item(6, w1).Value = ""
                            DataGridView1.Item(7, w1).Value = ""
                            DataGridView1.Item(8, w1).Value = ""
                            DataGridView1.Item(9, w1).Value = ub13
                            DataGridView1.Item(10, w1).Value = ""
                            DataGridView1.Item(11, w1).Value = ""
                            DataGridView1.Item(12, w1).Value = ""
                        End If                                              ' *******************       الرصيد السابق 

                        ' The same four incoming kinds as the name branch are copied into
                        ' drarador016, each with the movement table's own place.
                        strSQL3 = "select * from " & e005500 & " WHERE bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال'  or bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' order by bdate ,orderz "
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For ix As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ix)
                            insert_record003("drarador016", data_row3.Item("bdate"), data_row3.Item("bkind"), Val(data_row3.Item("bnumber")), Val(data_row3.Item("amo")) + Val(data_row3.Item("ppu3")), data_row3.Item("unite"), data_row3.Item("ppu"), data_row3.Item("a_in"), 0, e001, 0, 0, 0, data_row3.Item("place"), data_row3.Item("orderz"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Next

                        ' bill12 lines for the main number are copied with s_house as the place
                        ' and the quantity in the second slot.
                        strSQL3 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' order by bdate ,orderz "
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@code", e003)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For ix As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ix)
                            insert_record003("drarador016", data_row3.Item("bdate"), data_row3.Item("bkind"), Val(data_row3.Item("bnumber")), Val(data_row3.Item("amo")) + Val(data_row3.Item("ppu3")), data_row3.Item("unite"), data_row3.Item("ppu"), 0, data_row3.Item("a_in"), e001, 0, 0, 0, data_row3.Item("s_house"), data_row3.Item("orderz"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Next
                    ElseIf kk102 > 0 Then

                        ' The same trem1 query runs again into data_set4 so this loop can walk
                        ' every matched item while data_set102 and kk102 are reused for each
                        ' item's bill12 lines.
                        query4 = "select * from treetable1 where trem1 = @trem AND mchek = 1 "
                        data_adapter4 = New SqlDataAdapter(query4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@trem", e6)
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        ' Each matched item goes through the same summary as mode 1, except that
                        ' the period starts at ddate1 rather than at a bill date and the warehouse
                        ' comes from ComboBox5.
                        For xv = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(xv)
                            e003p = data_row4.Item("mnumber")
                            e005 = ffdate
                            e014 = ComboBox5.Text
                            e001 = data_row4.Item("unite1")
                            e002 = "الاولى"
                            e004 = data_row4.Item("unite2")
                            e007 = "الثانية"
                            e006 = data_row4.Item("unite3")
                            e00100 = "الثالثة"
                            ub01 = data_row4.Item("sub1")
                            salary1 = data_row4.Item("sub2")
                            e003 = data_row4.Item("mnumber")
                            e008 = data_row4.Item("trem10")
                            e009 = data_row4.Item("trem11")
                            e010 = data_row4.Item("mname")
                            e011 = data_row4.Item("trem1")
                            e005500 = data_row4.Item("mcom")
                            e005500 = Modify_table(e005500)
                            e005500 = Modify_table(e005500)
                            e005500 = Modify_table(e005500)
                            e005500 = item_table(e005500)
                            ' e005 is the period start for the movement and bill12 queries below;
                            ' it is set to ddate1 before any of them runs.
                            e005 = ddate1
                            If CheckBox2.Checked = True Then
                                If e014 = "كل المستودعات" Then
                                    strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & ddate1 & "' order by bdate "
                                Else
                                    strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & ddate1 & "' and place = @place  order by bdate "
                                End If
                                data_adapter101 = New SqlDataAdapter(strSQL101, CSUD)
                                data_adapter101.SelectCommand.Parameters.AddWithValue("@place", e014)
                                data_set101 = New DataSet
                                data_adapter101.Fill(data_set101)
                                kk101 = data_set101.Tables(0).Rows.Count - 1
                                If kk101 < 0 Then                       ' الرصيد السابق لاول مرة
                                    ub13 = 0
                                ElseIf kk101 >= 0 Then                  ' الرصيد السابق ليس اول مرة
                                    ub13 = 0
                                    For i = 0 To kk101
                                        data_row101 = data_set101.Tables(0).Rows(i)
                                        ub13 = ub13 + data_row101.Item("a_in") - data_row101.Item("a_out")
                                    Next
                                    ub13 = CDbl(ub13.ToString(countn))
                                End If
                            End If

                            If e014 = "كل المستودعات" Then
                                ' Unlike mode 1, the all-warehouses entry is honoured here by
                                ' dropping the place condition from every OR branch of both
                                ' movement queries.
                                strSQL12 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إدخال' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع آجل' order by bdate ,orderz "
                            Else
                                strSQL12 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إدخال' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع آجل' and place = @place order by bdate ,orderz "
                            End If
                            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@place", e014)
                            data_set12 = New DataSet
                            data_adapter12.Fill(data_set12)
                            kk12 = data_set12.Tables(0).Rows.Count - 1
                            tt1 = 0
                            For x = 0 To kk12
                                data_row12 = data_set12.Tables(0).Rows(x)
                                tt1 = tt1 + data_row12.Item("a_in")
                            Next
                            ' ubb01 again combines the carried balance with the period's incoming
                            ' total; with CheckBox2 unchecked ub13 stays 0 for every item.
                            ubb01 = ub13 + tt1

                            If e014 = "كل المستودعات" Then
                                query200 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع آجل' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إخراج' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إخراج' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء آجل' order by bdate ,orderz "
                            Else
                                query200 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع آجل' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إخراج' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إخراج' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء آجل' and place = @place order by bdate ,orderz "
                            End If
                            data_adapter200 = New SqlDataAdapter(query200, CSUD)
                            data_adapter200.SelectCommand.Parameters.AddWithValue("@place", e014)
                            data_set200 = New DataSet
                            data_adapter200.Fill(data_set200)
                            kk200 = data_set200.Tables(0).Rows.Count - 1
                            tt4 = 0
                            For x = 0 To kk200
                                data_row200 = data_set200.Tables(0).Rows(x)
                                tt4 = tt4 + data_row200.Item("a_out")
                            Next
                            ' *************************************************    حالة كل المستودعات 
                            If e014 = "كل المستودعات" Then

                                ' حالة وجود بديل او بديلين
                                If e008 = "" And e009 = "" Then
                                    ' For all warehouses the bill12 query keeps only the code and
                                    ' date conditions in each OR branch; the four code
                                    ' combinations otherwise mirror the per-warehouse set.
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                                ElseIf e008 <> "" And e009 = "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                                ElseIf e008 <> "" And e009 <> "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "'  "
                                ElseIf e008 = "" And e009 <> "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                                End If
                                ' *************************************************

                            Else
                                ' حالة وجود بديل او بديلين
                                If e008 = "" And e009 = "" Then
                                    ' The per-warehouse set adds s_house = @place to every OR
                                    ' branch, for the same reason the date range is repeated in
                                    ' each.
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                                ElseIf e008 <> "" And e009 = "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                                ElseIf e008 <> "" And e009 <> "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place "
                                ElseIf e008 = "" And e009 <> "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                                End If
                                ' *************************************************
                            End If

                            ' The bill12 total for this item overwrites kk102 and data_set102,
                            ' which is why the match count was saved in many_items earlier.
                            data_adapter102 = New SqlDataAdapter(strSQL102, CSUD)
                            data_adapter102.SelectCommand.Parameters.AddWithValue("@code", e003)
                            data_adapter102.SelectCommand.Parameters.AddWithValue("@alt1", e008)
                            data_adapter102.SelectCommand.Parameters.AddWithValue("@alt2", e009)
                            data_adapter102.SelectCommand.Parameters.AddWithValue("@place", e014)
                            data_set102 = New DataSet
                            data_adapter102.Fill(data_set102)
                            kk102 = data_set102.Tables(0).Rows.Count - 1
                            tt5 = 0
                            For x = 0 To kk102
                                data_row102 = data_set102.Tables(0).Rows(x)
                                tt5 = tt5 + data_row102.Item("a_in")
                            Next

                            If ComboBox3.Text = e002 Then                   ' باكيت
                                bay = e001
                                ubb01 = ubb01
                                tt4 = tt4
                                tt5 = tt5
                                ' Same unit conversion, clamp and alternate-code choice as in mode
                                ' 1.
                                ubb02 = ubb01 - tt5
                                If ubb02 > 0 Then ubb02 = 0
                                UBBCODE = e003
                                t1 = e001
                            ElseIf ComboBox3.Text = e007 Then
                                ubb01 = ubb01 / ub01
                                tt4 = tt4 / ub01
                                tt5 = tt5 / ub01
                                ubb02 = ubb01 - tt5
                                If ubb02 > 0 Then ubb02 = 0
                                bay = e004

                                If e008 = "" Then
                                    UBBCODE = e003
                                    t1 = e001
                                Else
                                    UBBCODE = e008
                                    t1 = e004
                                End If

                            ElseIf ComboBox3.Text = e00100 Then
                                ubb01 = ubb01 / salary1
                                tt4 = tt4 / salary1
                                tt5 = tt5 / salary1
                                ubb02 = ubb01 - tt5
                                If ubb02 > 0 Then ubb02 = 0
                                bay = e006

                                If e009 = "" Then
                                    UBBCODE = e003
                                    t1 = e001
                                Else
                                    UBBCODE = e009
                                    t1 = e006
                                End If
                            End If

                            If CheckBox1.Checked = True And ubb02 >= 0 Then                      ' عدم اظهار المواد الغير متوفرة
                            Else
                                ' Each matched item that passes the CheckBox1 test adds one row to
                                ' DataGridView2 with the sort-key column left empty.
                                DataGridView2.Rows.Add()
                                w1 = w1 + 1
                                DataGridView2.Item(0, w1).Value = UBBCODE
                                DataGridView2.Item(1, w1).Value = e010
                                DataGridView2.Item(2, w1).Value = e011
                                DataGridView2.Item(3, w1).Value = ubb01
                                DataGridView2.Item(4, w1).Value = tt4
                                DataGridView2.Item(5, w1).Value = tt5
                                DataGridView2.Item(6, w1).Value = t1
                                DataGridView2.Item(7, w1).Value = ubb02
                                DataGridView2.Item(8, w1).Value = e014
                                DataGridView2.Item(9, w1).Value = ""
                            End If
                            ' **************************************************************
14:
                        Next
                        ' *****************************************************************************************************************
                    ElseIf kk102 < 0 Then
                        MsgBox("اسم المادة المطلوب غير موجود في هذا الملف الرجاء التحقق من الاسم", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        ' No active item has this trem1 value, so the cursor returns to TextBox4
                        ' and the click ends.
                        Me.TextBox4.Select()
                        Me.TextBox4.Focus()
                        Exit Sub
                    End If
                    ' The summary grid is shown for several matches and the movement list for one.
                    If many_items Then
                        DataGridView1.Visible = False
                        DataGridView2.Visible = True
                        DataGridView2.BringToFront()
                    Else
                        DataGridView1.Visible = True
                        DataGridView1.BringToFront()
                        DataGridView2.Visible = False
                    End If
                    ' drarador016 is read back and the running totals computed on both outcomes of
                    ' the trem1 branch, even when DataGridView1 ends up hidden.
                    strSQL3 = "select * from drarador016 order by taa01,taa14 asc "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For ix As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(ix)
                        DataGridView1.Rows.Add()
                        w1 = w1 + 1
                        DataGridView1.Item(0, w1).Value = data_row3.Item("taa01")
                        DataGridView1.Item(1, w1).Value = data_row3.Item("taa02")
                        DataGridView1.Item(2, w1).Value = data_row3.Item("taa03")
                        DataGridView1.Item(3, w1).Value = data_row3.Item("taa04")
                        DataGridView1.Item(4, w1).Value = data_row3.Item("taa05")
                        DataGridView1.Item(5, w1).Value = data_row3.Item("taa06")
                        DataGridView1.Item(6, w1).Value = data_row3.Item("taa07")
                        DataGridView1.Item(7, w1).Value = data_row3.Item("taa08")
                        DataGridView1.Item(8, w1).Value = data_row3.Item("taa09")
                        DataGridView1.Item(9, w1).Value = data_row3.Item("taa10")
                        DataGridView1.Item(10, w1).Value = data_row3.Item("taa11")
                        DataGridView1.Item(11, w1).Value = data_row3.Item("taa12")
                        DataGridView1.Item(12, w1).Value = data_row3.Item("taa13")
                    Next
                    lap_datagridveiw1()
                    ' ************************************************************************************************************************************
                    ' *********************************************************************************************************************    حساب اسكتشاف العجز
                    Dim ff1 As Decimal = ub13
                    Dim ff2 As Decimal = 0
                    ' This applies the same running totals as the name branch, over the rows just
                    ' loaded from drarador016.
                    For vd = 0 To cr11
                        ff1 = ff1 + Val(DataGridView1.Item(6, vd).Value)
                        DataGridView1.Item(9, vd).Value = ff1
                        ff2 = ff2 + Val(DataGridView1.Item(7, vd).Value)
                        DataGridView1.Item(10, vd).Value = ff2
                        If ff1 >= ff2 Then
                            DataGridView1.Item(11, vd).Value = 0
                        Else
                            DataGridView1.Item(11, vd).Value = ff1 - ff2
                        End If
                    Next
                    ' *********************************************************************************************************************
                Else

                    ' The list branch takes every bill12 line in the period, for ComboBox5's
                    ' warehouse or for all of them, and turns each distinct material into one
                    ' summary row.
                    e014 = ComboBox5.Text
                    If e014 = "كل المستودعات" Then
                        ' Ordering by material is what places an item's bill lines next to each other
                        ' for the repeat check below.
                        strSQL3 = "select * from bill12 WHERE bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' order by material "
                    Else
                        strSQL3 = "select * from bill12 WHERE s_house = @place and bdate >= '" & ddate1 & "' and bdate <= '" & ddate2 & "' order by material "
                    End If

                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    ' @place is added for both query texts; only the per-warehouse text refers to
                    ' it.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@place", e014)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For ix As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(ix)
                        ' Rows arrive ordered by material, and an item is skipped only when its
                        ' material equals the previous row's. Each item is therefore processed
                        ' once only if its rows come out next to each other. The first row always
                        ' counts as new.
                        If ix = 0 Then
                            ' e013p keeps the previous material for the repeat check, and e003p is
                            ' the name looked up in treetable1 for this row.
                            e013p = data_row3.Item("material")
                            e003p = data_row3.Item("material")
                        Else
                            e013 = data_row3.Item("material")
                            e003p = data_row3.Item("material")
                            If e013p = e013 Then
                                GoTo 4
                            Else
                                e013p = e013
                            End If
                        End If
                        ' material is matched against mcom of active items, so bill12's material
                        ' must carry the item name used in treetable1.
                        strSQL21 = "select * from treetable1 where mcom = @name AND mchek = 1 "
                        data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
                        data_adapter21.SelectCommand.Parameters.AddWithValue("@name", e003p)
                        data_set21 = New DataSet
                        data_adapter21.Fill(data_set21)
                        kk21 = data_set21.Tables(0).Rows.Count - 1
                        ' kk21 = 0 means exactly one match; zero matches and several matches both
                        ' leave the item out with no message.
                        If kk21 = 0 Then
                            data_row21 = data_set21.Tables(0).Rows(kk21)
                            e001 = data_row21.Item("unite1")
                            e002 = "الاولى"
                            e004 = data_row21.Item("unite2")
                            e007 = "الثانية"
                            e006 = data_row21.Item("unite3")
                            e00100 = "الثالثة"
                            ub01 = data_row21.Item("sub1")
                            salary1 = data_row21.Item("sub2")
                            e003 = data_row21.Item("mnumber")
                            e008 = data_row21.Item("trem10")
                            e009 = data_row21.Item("trem11")
                            e010 = data_row21.Item("mname")
                            e011 = data_row21.Item("trem1")
                            ' e013 is reused: it held the material for the repeat check and now
                            ' takes mfraction for column 9. The next row's check compares against
                            ' e013p, which was already updated, so this overwrite does not disturb
                            ' it.
                            e013 = data_row21.Item("mfraction")
                            e005500 = data_row21.Item("mcom")
                            e005500 = Modify_table(e005500)
                            e005500 = Modify_table(e005500)
                            e005500 = Modify_table(e005500)
                            e005500 = item_table(e005500)

                            ' The period of each summary starts at ddate1; the queries that follow
                            ' are the same as in the trem1 multi-item loop.
                            e005 = ddate1
                            If CheckBox2.Checked = True Then
                                If e014 = "كل المستودعات" Then
                                    strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & ddate1 & "' order by bdate "
                                Else
                                    strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & ddate1 & "' and place = @place  order by bdate "
                                End If
                                data_adapter101 = New SqlDataAdapter(strSQL101, CSUD)
                                data_adapter101.SelectCommand.Parameters.AddWithValue("@place", e014)
                                data_set101 = New DataSet
                                data_adapter101.Fill(data_set101)
                                kk101 = data_set101.Tables(0).Rows.Count - 1
                                If kk101 < 0 Then                       ' الرصيد السابق لاول مرة
                                    ub13 = 0
                                ElseIf kk101 >= 0 Then                  ' الرصيد السابق ليس اول مرة
                                    ub13 = 0
                                    For i = 0 To kk101
                                        data_row101 = data_set101.Tables(0).Rows(i)
                                        ub13 = ub13 + data_row101.Item("a_in") - data_row101.Item("a_out")
                                    Next
                                    ub13 = CDbl(ub13.ToString(countn))
                                End If
                            End If

                            If e014 = "كل المستودعات" Then
                                strSQL12 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إدخال' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع آجل' order by bdate ,orderz "
                            Else
                                strSQL12 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إدخال' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع آجل' and place = @place order by bdate ,orderz "
                            End If
                            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@place", e014)
                            data_set12 = New DataSet
                            data_adapter12.Fill(data_set12)
                            kk12 = data_set12.Tables(0).Rows.Count - 1
                            tt1 = 0
                            ' NDV is the inner loop variable here, so the outer index ix, which
                            ' the Next at label 4 advances, stays untouched.
                            For NDV = 0 To kk12
                                data_row12 = data_set12.Tables(0).Rows(NDV)
                                tt1 = tt1 + data_row12.Item("a_in")
                            Next
                            ubb01 = ub13 + tt1

                            If e014 = "كل المستودعات" Then
                                query200 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع آجل' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إخراج' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إخراج' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء آجل' order by bdate ,orderz "
                            Else
                                query200 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع آجل' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إخراج' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إخراج' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء آجل' and place = @place order by bdate ,orderz "
                            End If
                            data_adapter200 = New SqlDataAdapter(query200, CSUD)
                            data_adapter200.SelectCommand.Parameters.AddWithValue("@place", e014)
                            data_set200 = New DataSet
                            data_adapter200.Fill(data_set200)
                            kk200 = data_set200.Tables(0).Rows.Count - 1
                            tt4 = 0
                            For NDV = 0 To kk200
                                data_row200 = data_set200.Tables(0).Rows(NDV)
                                tt4 = tt4 + data_row200.Item("a_out")
                            Next

                            If e014 = "كل المستودعات" Then

                                ' حالة وجود بديل او بديلين
                                If e008 = "" And e009 = "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                                ElseIf e008 <> "" And e009 = "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                                ElseIf e008 <> "" And e009 <> "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                                ElseIf e008 = "" And e009 <> "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                                End If

                            Else
                                ' حالة وجود بديل او بديلين
                                If e008 = "" And e009 = "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                                ElseIf e008 <> "" And e009 = "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                                ElseIf e008 <> "" And e009 <> "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place "
                                ElseIf e008 = "" And e009 <> "" Then
                                    strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                                End If
                                ' *************************************************
                            End If

                            ' tt5 totals the bill12 lines for the main number and any alternates,
                            ' with or without the warehouse condition.
                            data_adapter102 = New SqlDataAdapter(strSQL102, CSUD)
                            data_adapter102.SelectCommand.Parameters.AddWithValue("@code", e003)
                            data_adapter102.SelectCommand.Parameters.AddWithValue("@alt1", e008)
                            data_adapter102.SelectCommand.Parameters.AddWithValue("@alt2", e009)
                            data_adapter102.SelectCommand.Parameters.AddWithValue("@place", e014)
                            data_set102 = New DataSet
                            data_adapter102.Fill(data_set102)
                            kk102 = data_set102.Tables(0).Rows.Count - 1
                            tt5 = 0
                            For NDV = 0 To kk102
                                data_row102 = data_set102.Tables(0).Rows(NDV)
                                tt5 = tt5 + data_row102.Item("a_in")
                            Next
                            ' ******************************************************************************************
                            ' ******************************************************************************************            

                            If ComboBox3.Text = e002 Then                   ' باكيت
                                ' Same unit conversion, clamp and alternate-code choice as in the
                                ' other summaries.
                                bay = e001
                                ubb01 = ubb01
                                tt4 = tt4
                                tt5 = tt5
                                ubb02 = ubb01 - tt5
                                If ubb02 > 0 Then ubb02 = 0
                                UBBCODE = e003
                                t1 = e001
                            ElseIf ComboBox3.Text = e007 Then
                                ubb01 = ubb01 / ub01
                                tt4 = tt4 / ub01
                                tt5 = tt5 / ub01
                                ubb02 = ubb01 - tt5
                                If ubb02 > 0 Then ubb02 = 0
                                bay = e004

                                If e008 = "" Then
                                    UBBCODE = e003
                                    t1 = e001
                                Else
                                    UBBCODE = e008
                                    t1 = e004
                                End If

                            ElseIf ComboBox3.Text = e00100 Then
                                ubb01 = ubb01 / salary1
                                tt4 = tt4 / salary1
                                tt5 = tt5 / salary1
                                ubb02 = ubb01 - tt5
                                If ubb02 > 0 Then ubb02 = 0
                                bay = e006

                                If e009 = "" Then
                                    UBBCODE = e003
                                    t1 = e001
                                Else
                                    UBBCODE = e009
                                    t1 = e006
                                End If
                            End If

                            If CheckBox1.Checked = True And ubb02 >= 0 Then                      ' عدم اظهار المواد الغير متوفرة
                            Else
                                ' Rows that pass the CheckBox1 test go to DataGridView2 with
                                ' mfraction as the sort key in column 9.
                                DataGridView2.Rows.Add()
                                w1 = w1 + 1
                                DataGridView2.Item(0, w1).Value = UBBCODE
                                DataGridView2.Item(1, w1).Value = e010
                                DataGridView2.Item(2, w1).Value = e011
                                DataGridView2.Item(3, w1).Value = ubb01
                                DataGridView2.Item(4, w1).Value = tt4
                                DataGridView2.Item(5, w1).Value = tt5
                                DataGridView2.Item(6, w1).Value = t1
                                DataGridView2.Item(7, w1).Value = ubb02
                                DataGridView2.Item(8, w1).Value = e014
                                DataGridView2.Item(9, w1).Value = e013
                            End If
                        End If
4:
                    Next
                    ' Sorting by column 9 orders the summary by mfraction as text, replacing the
                    ' material order of the query; the numbering at the end of the method runs
                    ' after this sort.
                    DataGridView2.Sort(DataGridView2.Columns(9), System.ComponentModel.ListSortDirection.Ascending)

                    ' The list branch shows only the summary grid.
                    DataGridView1.Visible = False
                    DataGridView2.Visible = True
                    DataGridView2.BringToFront()
                End If

            ElseIf n_press = 3 Then
            ElseIf n_press = 4 Then
                ' Mode 4 summarises a whole branch of items: TextBox1 names one item by mcom, and
                ' every active item whose mfraction begins with that item's mfraction gets a
                ' summary row.
                e01 = TextBox1.Text.Trim
                If e01 = "" Then Exit Sub

                e014 = ComboBox5.Text

                ' This lookup has no mchek filter, so an inactive item can still select the
                ' branch; with several matches the last row's mfraction is used.
                query33 = "select * from treetable1 where mcom = @name"
                data_adapter33 = New SqlDataAdapter(query33, CSUD)
                data_adapter33.SelectCommand.Parameters.AddWithValue("@name", e01)
                data_set33 = New DataSet
                data_adapter33.Fill(data_set33)
                kk33 = data_set33.Tables(0).Rows.Count - 1
                Dim idxd As String
                ' When no item has that name the click ends without a message, with both grids
                ' already cleared.
                If kk33 >= 0 Then
                    data_row33 = data_set33.Tables(0).Rows(kk33)
                    idxd = data_row33.Item("mfraction")
                Else
                    Exit Sub
                End If

                ' LIKE with @frac + '%' matches mfraction values that start with idxd, the named
                ' item included; for example 'A1' matches 'A1', 'A10' and 'A1B'. A % or _ inside
                ' idxd acts as a wildcard. Rows come ordered by mfraction, which sets the order of
                ' DataGridView2.
                strSQL3 = "select * from treetable1 WHERE mfraction like @frac + '%' and mchek = 1 order by mfraction"

                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@frac", idxd)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For ix As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(ix)
                    e003p = data_row3.Item("mnumber")
                    e005 = ffdate
                    e014 = ComboBox5.Text
                    e001 = data_row3.Item("unite1")
                    e002 = "الاولى"
                    e004 = data_row3.Item("unite2")
                    e007 = "الثانية"
                    e006 = data_row3.Item("unite3")
                    e00100 = "الثالثة"
                    ' The factors and codes are refreshed for every item, so one item's units
                    ' never carry into the next.
                    ub01 = data_row3.Item("sub1")
                    salary1 = data_row3.Item("sub2")
                    e003 = data_row3.Item("mnumber")
                    e008 = data_row3.Item("trem10")
                    e009 = data_row3.Item("trem11")
                    e010 = data_row3.Item("mname")
                    e011 = data_row3.Item("trem1")
                    e005500 = data_row3.Item("mcom")
                    e005500 = Modify_table(e005500)
                    e005500 = Modify_table(e005500)
                    e005500 = Modify_table(e005500)
                    ' There is no local Try here: an item whose table cannot be resolved throws
                    ' from item_table and the outer Catch ends the report, leaving the rows
                    ' already added.
                    e005500 = item_table(e005500)

                    e005 = ddate1
                    If CheckBox2.Checked = True Then
                        If e014 = "كل المستودعات" Then
                            strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & ddate1 & "' order by bdate "
                        Else
                            strSQL101 = "select * from " & e005500 & " WHERE bdate < '" & ddate1 & "' and place = @place  order by bdate "
                        End If
                        data_adapter101 = New SqlDataAdapter(strSQL101, CSUD)
                        data_adapter101.SelectCommand.Parameters.AddWithValue("@place", e014)
                        data_set101 = New DataSet
                        data_adapter101.Fill(data_set101)
                        kk101 = data_set101.Tables(0).Rows.Count - 1
                        If kk101 < 0 Then                       ' الرصيد السابق لاول مرة
                            ub13 = 0
                        ElseIf kk101 >= 0 Then                  ' الرصيد السابق ليس اول مرة
                            ub13 = 0
                            For i = 0 To kk101
                                data_row101 = data_set101.Tables(0).Rows(i)
                                ub13 = ub13 + data_row101.Item("a_in") - data_row101.Item("a_out")
                            Next
                            ub13 = CDbl(ub13.ToString(countn))
                        End If
                    End If

                    ' The rest of each pass repeats the multi-item summary: incoming kinds into
                    ' tt1, outgoing kinds into tt4, bill12 lines for the code and alternates into
                    ' tt5, then the unit conversion and the CheckBox1 test.
                    If e014 = "كل المستودعات" Then
                        strSQL12 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إدخال' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع آجل' order by bdate ,orderz "
                    Else
                        strSQL12 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'شراء آجل' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إدخال' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'فاتورة استيراد' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إدخال' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع مبيع آجل' and place = @place order by bdate ,orderz "
                    End If
                    data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                    data_adapter12.SelectCommand.Parameters.AddWithValue("@place", e014)
                    data_set12 = New DataSet
                    data_adapter12.Fill(data_set12)
                    kk12 = data_set12.Tables(0).Rows.Count - 1
                    tt1 = 0
                    For NDV = 0 To kk12
                        data_row12 = data_set12.Tables(0).Rows(NDV)
                        tt1 = tt1 + data_row12.Item("a_in")
                    Next
                    ' Example: ub13 = 30 and incoming totals of 35 give ubb01 = 65 before any unit
                    ' conversion.
                    ubb01 = ub13 + tt1

                    If e014 = "كل المستودعات" Then
                        query200 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع آجل' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إخراج' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إخراج' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء نقدي' or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء آجل' order by bdate ,orderz "
                    Else
                        query200 = "select * from " & e005500 & " WHERE bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مبيع آجل' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'تصنيع إخراج' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مناقلة إخراج' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء نقدي' and place = @place or bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and bkind = 'مرتجع شراء آجل' and place = @place order by bdate ,orderz "
                    End If
                    data_adapter200 = New SqlDataAdapter(query200, CSUD)
                    data_adapter200.SelectCommand.Parameters.AddWithValue("@place", e014)
                    data_set200 = New DataSet
                    data_adapter200.Fill(data_set200)
                    kk200 = data_set200.Tables(0).Rows.Count - 1
                    tt4 = 0
                    For NDV = 0 To kk200
                        data_row200 = data_set200.Tables(0).Rows(NDV)
                        tt4 = tt4 + data_row200.Item("a_out")
                    Next

                    ' The all-warehouses entry drops s_house from each bill12 branch; otherwise
                    ' every branch carries it alongside the dates.
                    If e014 = "كل المستودعات" Then
                        ' حالة وجود بديل او بديلين
                        If e008 = "" And e009 = "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                        ElseIf e008 <> "" And e009 = "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                        ElseIf e008 <> "" And e009 <> "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "'  "
                        ElseIf e008 = "" And e009 <> "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' "
                        End If
                    Else
                        ' حالة وجود بديل او بديلين
                        If e008 = "" And e009 = "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                        ElseIf e008 <> "" And e009 = "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                        ElseIf e008 <> "" And e009 <> "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt1 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place "
                        ElseIf e008 = "" And e009 <> "" Then
                            strSQL102 = "select * from bill12 WHERE amo1 = @code and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place or amo1 = @alt2 and bdate >= '" & e005 & "' and bdate <= '" & ddate2 & "' and s_house = @place"
                        End If
                    End If

                    ' As elsewhere, all four parameters are added whatever branch built the text.
                    data_adapter102 = New SqlDataAdapter(strSQL102, CSUD)
                    data_adapter102.SelectCommand.Parameters.AddWithValue("@code", e003)
                    data_adapter102.SelectCommand.Parameters.AddWithValue("@alt1", e008)
                    data_adapter102.SelectCommand.Parameters.AddWithValue("@alt2", e009)
                    data_adapter102.SelectCommand.Parameters.AddWithValue("@place", e014)
                    data_set102 = New DataSet
                    data_adapter102.Fill(data_set102)
                    kk102 = data_set102.Tables(0).Rows.Count - 1
                    tt5 = 0
                    For NDV = 0 To kk102
                        data_row102 = data_set102.Tables(0).Rows(NDV)
                        tt5 = tt5 + data_row102.Item("a_in")
                    Next
                    ' ***************************************************************************************************************

                    If ComboBox3.Text = e002 Then                   ' باكيت
                        ' The first unit keeps raw quantities; the second and third divide by sub1
                        ' and sub2 and prefer trem10 or trem11 as the displayed code.
                        bay = e001
                        ubb01 = ubb01
                        tt4 = tt4
                        tt5 = tt5
                        ubb02 = ubb01 - tt5
                        If ubb02 > 0 Then ubb02 = 0
                        UBBCODE = e003
                        t1 = e001
                    ElseIf ComboBox3.Text = e007 Then
                        ubb01 = ubb01 / ub01
                        tt4 = tt4 / ub01
                        tt5 = tt5 / ub01
                        ubb02 = ubb01 - tt5
                        If ubb02 > 0 Then ubb02 = 0
                        bay = e004

                        If e008 = "" Then
                            UBBCODE = e003
                            t1 = e001
                        Else
                            UBBCODE = e008
                            t1 = e004
                        End If

                    ElseIf ComboBox3.Text = e00100 Then
                        ubb01 = ubb01 / salary1
                        tt4 = tt4 / salary1
                        tt5 = tt5 / salary1
                        ubb02 = ubb01 - tt5
                        If ubb02 > 0 Then ubb02 = 0
                        bay = e006

                        If e009 = "" Then
                            UBBCODE = e003
                            t1 = e001
                        Else
                            UBBCODE = e009
                            t1 = e006
                        End If
                    End If

                    ' With CheckBox1 checked, only items with a negative shortfall get a row, as
                    ' in the other summaries.
                    If CheckBox1.Checked = True And ubb02 >= 0 Then                      ' عدم اظهار المواد الغير متوفرة
                    Else
                        DataGridView2.Rows.Add()
                        w1 = w1 + 1
                        DataGridView2.Item(0, w1).Value = UBBCODE
                        DataGridView2.Item(1, w1).Value = e010
                        DataGridView2.Item(2, w1).Value = e011
                        DataGridView2.Item(3, w1).Value = ubb01
                        DataGridView2.Item(4, w1).Value = tt4
                        DataGridView2.Item(5, w1).Value = tt5
                        DataGridView2.Item(6, w1).Value = t1
                        DataGridView2.Item(7, w1).Value = ubb02
                        DataGridView2.Item(8, w1).Value = e014
                        ' Mode 4 leaves the sort-key column empty and keeps the mfraction order of
                        ' the query.
                        DataGridView2.Item(9, w1).Value = ""
                    End If

13:
                Next
                ' Mode 4 shows only the summary grid.
                DataGridView1.Visible = False
                DataGridView2.Visible = True
                DataGridView2.BringToFront()

            ElseIf n_press = 5 Then


            ElseIf n_press = 6 Then

            End If

            ' Both grids are colored and numbered after every path that reaches this point,
            ' including the hidden one.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
            Exit Sub

        Catch ex As Exception
            ' The exception text is shown with a fixed caption; rows added before the failure stay
            ' in the grids, and Finally still restores the cursor.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2791")
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Checks that tname resolves to a database object by asking SQL Server for OBJECT_ID of it,
    ''' then returns tname unchanged for callers to paste into FROM clauses. An unknown name throws
    ''' ArgumentException with an Arabic not-found message, which callers either catch locally
    ''' (messages 440 and 441) or leave to the report's outer Catch.
    ''' </summary>
    Private Function item_table(ByVal tname As String) As String
        ' The name travels as a parameter, so OBJECT_ID receives it as a value.
        Dim da As New SqlDataAdapter("select OBJECT_ID(@t) as oid", CSUD)
        da.SelectCommand.Parameters.AddWithValue("@t", tname)
        Dim ds As New DataSet
        da.Fill(ds)
        ' OBJECT_ID returns NULL for an unknown name, which arrives as one row holding DBNull; the
        ' zero-row test also covers an empty result.
        If ds.Tables(0).Rows.Count = 0 OrElse IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
            Throw New ArgumentException("عذراً هذه المادة غير موجودة")
        End If
        ' The name comes back exactly as given; the check has no other effect on it.
        Return tname
    End Function

End Class
