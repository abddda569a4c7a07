' Saves the bill in DataGridView1 to the database and updates the program's shared fields along
' the way. sa first takes a bill number through get_number and writes one history row numbered one
' past the highest bar. It then walks the grid rows. For each row it looks up the item in
' treetable1, converts quantity, price and cost by the line's unit, works out profit and margin,
' and inserts a billt1 line for the accepted item kinds. Once the loop ends, every billt1 row with
' this bill number gets the summed profit and its percentage of TextBox17. mtpx is then chosen by
' KIND_R. The history row must come first, because its orderz is carried into every bill line.
Imports System.Data.SqlClient

Imports System.Data.OleDb

Imports System.Drawing.Printing

Partial Public Class Form167
    Inherits Form

    Sub sa()

        Try
            Dim data_set4 As System.Data.DataSet = New System.Data.DataSet

' lap_datagridveiw1 runs first, then get_number for billt1; new_number, read just after, is shown
' in the toolbar and, through Modify_num, becomes the bnumber of every line inserted below.
lap_datagridveiw1():    get_number("billt1")
        ToolStripTextBox1.Text = new_number

        ' With TOP 1 the row count is 0 or 1, so kk12 is -1 on an empty history table and 0
        ' otherwise. Example: a highest bar of 41 gives orderz 42; an empty table gives 1.
        Dim strSQL12 = "select top 1 * from history order by bar DESC"
        Dim data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
        Dim data_set12 As System.Data.DataSet = New System.Data.DataSet
        data_adapter12.Fill(data_set12)
        Dim kk12 As Integer = data_set12.Tables(0).Rows.Count - 1
        If kk12 >= 0 Then
            orderz = data_set12.Tables(0).Rows(kk12).Item("bar")
            orderz = orderz + 1
        Else
            orderz = 1
        End If

        ' The history row is written before any bill line, and the same orderz is passed into each
        ' billt1 insert, tying the lines to this entry.
        Dim asee As String = KIND_A
        namze = KIND_E
        kind_m = KIND_R
        Dim new_number2 = new_number
        Dim name3 As String = ToolStripLabel3.Text.Trim
        Dim asee2 As String = datese
        Dim asee3 As String = new_date
        Insert_record69("history", orderz, asee, new_number2, name3, asee2, asee3, namze, kind_m, "", "")


        scub = TextBox7.Text.Trim

        ' Modify_table is applied three times in a row, each pass working on the previous result.
        name1 = Modify_table(TextBox2.Text.Trim)
        name1 = Modify_table(name1)
        name1 = Modify_table(name1)

        dis = 0

        ' A blank TextBox6 is set to "0" on the form itself, so the value later passed into each
        ' insert is never empty.
        If TextBox6.Text = "" Then
            TextBox6.Text = "0"
        End If
        ' desc and tran fall back to 0 when blank; other text is converted implicitly, and
        ' non-numeric text throws into the outer Catch.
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

        ' proffs sums prof over every processed row whose unit matches one of the item's three
        ' units, whether or not that row is later inserted.
        Dim proffs As Decimal = 0

        ' The loop covers indexes 0 through cr11 inclusive; raes is 1 only for the first grid row
        ' and is passed into each insert.
        For i = 0 To cr11 Step 1

            If i = 0 Then
                raes = 1
            Else
                raes = 0
            End If

            ' A row is skipped (pio = 1) when Column2 is empty or reading the cells throws, for
            ' example when Column2 holds Nothing and ToString fails; the inner Try keeps one bad
            ' row from aborting the save.
            Try
                n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                n_1 = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                If n_1 = "" Then
                    pio = 1
                Else
                    pio = 0
                End If
            Catch ex As Exception
                pio = 1
            End Try

            If pio <> 1 Then

                ' Sppr gets the current and last index, and ppr is then shown on the progress bar.
                Sppr(i, cr11)
                ProgressBar1.Value = ppr


                ' The item code may sit in mnumber, trem10 or trem11; a Nothing code is sent as an
                ' empty string.
                query3 = "select * from treetable1 where mnumber = @n_0 or  trem10 = @n_0 or trem11 = @n_0"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@n_0", If(n_0, ""))
                data_set3 = New System.Data.DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                ' cha is reset to 0 on every pass. The other locals here have no initializer, so
                ' under VB rules they keep the previous row's values until reassigned.
                Dim cha As Integer = 0
                Dim fdsa As String
                Dim sub1, sub2 As Decimal
                Dim nunite1, nunite2, nunite3, ser41 As String
                Dim avg_cost, total_line, price1, counts5, mmed5, rap1, diff_total, kk As Decimal
                ' Item details load only when exactly one treetable1 row matches. With no match or
                ' several, cha stays 0 and none of the insert branches writes the line.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    cha = data_row3.Item("mchek")
                    fdsa = data_row3.Item("mcom")
                    sub1 = data_row3.Item("sub1")
                    sub2 = data_row3.Item("sub2")
                    nunite1 = data_row3.Item("unite1")
                    nunite2 = data_row3.Item("unite2")
                    nunite3 = data_row3.Item("unite3")
                    ser41 = data_row3.Item("trem9")
                End If
                name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                avg_cost = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)


                ' The line's unit (Column4) picks a factor: 1 for nunite1, sub1 for nunite2, sub2
                ' for nunite3. Quantities (Column3 plus Column14) are multiplied by it, and prices
                ' are divided by it. Example with nunite1: Column9 12, avg_cost 10, Column3 3
                ' gives prof (12-10)*3 = 6, rap1 2 and per1 20.
                If DataGridView1.Rows(i).Cells("Column4").Value = nunite1 Then
                    total_line = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                    price1 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                    counts5 = DataGridView1.Rows(i).Cells("Column9").Value / 1
                    mmed5 = avg_cost * 1
                    prof = (counts5 - mmed5) * DataGridView1.Rows(i).Cells("Column3").Value
                    proffs = proffs + prof
                    rap1 = counts5 - mmed5
                    ' A zero average cost reports 100 percent, a zero margin reports 0, and
                    ' otherwise per1 is the margin as a percentage of mmed5, which also avoids
                    ' dividing by zero.
                    If avg_cost = 0 Then
                        per1 = 100
                    ElseIf rap1 = 0 Then
                        per1 = 0
                    Else
                        per1 = ((rap1) * 100) / mmed5
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = nunite2 Then
                    total_line = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub1
                    price1 = DataGridView1.Rows(i).Cells("Column7").Value / sub1
                    counts5 = DataGridView1.Rows(i).Cells("Column9").Value / sub1
                    mmed5 = avg_cost * sub1
                    prof = (counts5 - mmed5) * DataGridView1.Rows(i).Cells("Column3").Value
                    proffs = proffs + prof
                    rap1 = counts5 - mmed5
                    If avg_cost = 0 Then
                        per1 = 100
                    ElseIf rap1 = 0 Then
                        per1 = 0
                    Else
                        per1 = ((rap1) * 100) / mmed5
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = nunite3 Then
                    total_line = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub2
                    price1 = DataGridView1.Rows(i).Cells("Column7").Value / sub2
                    counts5 = DataGridView1.Rows(i).Cells("Column9").Value / sub2
                    mmed5 = avg_cost * sub2
                    prof = (counts5 - mmed5) * DataGridView1.Rows(i).Cells("Column3").Value
                    proffs = proffs + prof
                    rap1 = counts5 - mmed5
                    If avg_cost = 0 Then
                        per1 = 100
                    ElseIf rap1 = 0 Then
                        per1 = 0
                    Else
                        per1 = ((rap1) * 100) / mmed5
                    End If
                End If

                ' Each value is formatted with counts4 and converted back to Decimal, which rounds
                ' it to that format; proffs is re-rounded this way on every pass, and per1 is kept
                ' to two decimals.
                price1 = price1.ToString(counts4)
                prof = prof.ToString(counts4)
                proffs = proffs.ToString(counts4)
                per1 = per1.ToString("N2")


                ' diff_total is total4 less this line's converted quantity, rounded the same way.
                diff_total = total4 - total_line
                diff_total = diff_total.ToString(counts4)

                Dim nnoo As Integer = 0

                ' The checked radio button gives nnoo 0, 1 or 2; with none checked it stays 0.
                If RadioButton1.Checked Then
                    nnoo = 0
                ElseIf RadioButton3.Checked Then
                    nnoo = 1
                ElseIf RadioButton4.Checked Then
                    nnoo = 2
                End If

                ' dis is the price difference times the quantity, and kk is the same difference
                ' per unit. Example: Column7 50, Column9 45, Column3 4 gives kk 5 and dis 20.
                dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                dis = dis.ToString(counts4)

                kk = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                kk = kk.ToString(counts4)
                defaa = 0
                defaa1 = 0
                ' Item kinds 1 and 6 share this insert; kinds other than 1, 4, 5 and 6 write no
                ' line.
                If cha = 1 Or cha = 6 Then

                    insert_record11("billt1", Modify_num(new_number), TextBox2.Text.Trim, fdsa, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "", TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, kk, cha, ser41, total_line, 0, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, diff_total, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, nnoo, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, price1, avg_cost, "", "", DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, "", "", "", "", orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, "", d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "", datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, "", card_acc, per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", datese4, tt_time1, "", ToolStripComboBox2.Text.Trim, "", "", mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, "", "", "", "", "", "", "", "", TextBox4.Text.Trim, TextBox9.Text.Trim, TextBox28.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ElseIf cha = 4 Then
                    ' Same insert as above except that the Column22 value is passed before the
                    ' Column20 value.
                    insert_record11("billt1", Modify_num(new_number), TextBox2.Text.Trim, fdsa, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "", TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, kk, cha, ser41, total_line, 0, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, diff_total, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, nnoo, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, price1, avg_cost, "", "", DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, "", "", "", "", orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, "", d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "", datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, "", card_acc, per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", datese4, tt_time1, "", ToolStripComboBox2.Text.Trim, "", "", mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, "", "", "", "", "", "", "", "", TextBox4.Text.Trim, TextBox9.Text.Trim, TextBox28.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ElseIf cha = 5 Then
                    ' Argument order here matches the kind 1 and 6 insert.
                    insert_record11("billt1", Modify_num(new_number), TextBox2.Text.Trim, fdsa, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "", TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, "", dis, kk, cha, ser41, total_line, 0, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, diff_total, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, nnoo, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, price1, avg_cost, "", "", DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, "", "", "", "", orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, "", d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, "", datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, "", card_acc, per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", datese4, tt_time1, "", ToolStripComboBox2.Text.Trim, "", "", mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, "", "", "", "", "", "", "", "", TextBox4.Text.Trim, TextBox9.Text.Trim, TextBox28.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If
55:
        Next


        ' After the loop, every billt1 row under this bill number is reloaded so that each one can
        ' be stamped with the bill-wide profit.
        strSQL19 = "select * from billt1 where bnumber = @bnumber "

        data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
        data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(new_number), ""))

        data_set19 = New System.Data.DataSet
        data_adapter19.Fill(data_set19)
        Dim iurt As Integer
        kk19 = data_set19.Tables(0).Rows.Count - 1
        For iurt = 0 To kk19 Step 1
            data_row19 = data_set19.Tables(0).Rows(iurt)

            ' The profit percentage is proffs over the TextBox17 total: proffs 150 and TextBox17
            ' 1000 give 15.00. A total of zero or less gives 0, and non-numeric text throws into
            ' the outer Catch.
            If TextBox17.Text > 0 Then
                pre_invoce = ((proffs * 100) / TextBox17.Text)
                pre_invoce = pre_invoce.ToString("N2")
            Else
                pre_invoce = 0
            End If
            ' Every line of the bill gets the same gprof and perprof, identified by its serial.
            update_record9("billt1", "gprof", proffs, "perprof", pre_invoce, "serial", data_row19.Item("serial"))

        Next
        ' These multiply the TextBox17 total, desc and tran by the value in TextBox1, all
        ' converted implicitly from text.
        Dim mprsc As Decimal = TextBox17.Text.Trim * TextBox1.Text.Trim
        Dim msdc As Decimal = desc * TextBox1.Text.Trim
        Dim mtdc As Decimal = tran * TextBox1.Text.Trim


        ' For i1, mtpx always takes TextBox2. For i2, it takes TextBox2 only when that is not
        ' blank and otherwise keeps its earlier value. For i18, a blank TextBox2 falls back to
        ' card_acc. Other kinds leave mtpx untouched.
        If KIND_R = "i1" Then

            mtpx = TextBox2.Text.Trim
        ElseIf KIND_R = "i2" Then

            If TextBox2.Text.Trim <> "" Then

                mtpx = TextBox2.Text.Trim

            End If

        ElseIf KIND_R = "i18" Then

            If TextBox2.Text.Trim <> "" Then

                mtpx = TextBox2.Text.Trim

            Else

                mtpx = card_acc

            End If

        End If

    Catch ex As Exception
        ' Any failure in the steps above ends the save with this message; nothing here undoes the
        ' history row or bill lines already written.
        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4159")

    End Try

    End Sub

End Class
