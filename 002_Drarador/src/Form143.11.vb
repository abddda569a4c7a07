' Saves the current sales bill. sa gets a new bill number, writes one history entry with the next
' sequence value, then walks the grid rows and inserts one billt record for each filled row, with
' its converted quantity, profit, margin and discount. Form-level fields such as new_number,
' orderz, dis, defaa and defaa1 carry values between the helper calls and into the inserts. So
' get_number must run before new_number is read, and orderz must be set before the loop so every
' bill line carries the same history sequence. update_record9 is a separate helper that sets two
' columns on the matching rows through the shared connection.
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Net.Mail
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    '======================

    Sub sa()
        Try
            Dim ddd As New DataSet

            lap_datagridveiw1()
            ' get_number hands back its result through the shared new_number field rather than a
            ' return value, and every billt row below is stored under that number.
            get_number("billt")
            ToolStripTextBox1.Text = new_number

            'For add
            Dim cmd1 As String

            ' The next history sequence is the highest bar plus one: if the top bar is 41, orderz
            ' becomes 42, and an empty table gives 1.
            cmd1 = "select top 1 * from history order by bar DESC"
            Dim sda As New SqlDataAdapter(cmd1, CSUD)
            Dim ds105 As New DataSet
            sda.Fill(ds105)


            ' jk5 is the row count minus one, so it is -1 when history is empty and 0 when the top
            ' row came back.
            Dim jk5 = ds105.Tables(0).Rows.Count() - 1
            If jk5 >= 0 Then
                Dim aaa As DataRow
                aaa = ds105.Tables(0).Rows(jk5)
                orderz = aaa("bar")
                orderz += 1
            Else
                orderz = 1
            End If

            namze = KIND_E
            kind_m = KIND_R
            ' The history entry is written before any bill line, with the same orderz that is
            ' later passed to every billt insert.
            Insert_record69("history", orderz, KIND_A, new_number, ToolStripLabel3.Text.Trim(), datese, new_date, namze, kind_m, "", "")

            scub = TextBox7.Text.Trim()

            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            'This for check or not addnum in table name num
            box1 = Modify_table(box1)

            dis = 0

            ' An empty TextBox6 is set to "0" so the text later passed to the insert is never
            ' blank.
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
                tran = TextBox8.Text.Trim
            End If

            ' The drawer is handled only for the cash option, in either interface language.
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                drawer()
            End If

            Dim total_profit As Decimal
            total_profit = 0

            ' Runs over indexes 0 through cr11 inclusive, and total_profit accumulates across all
            ' saved rows.
            For i = 0 To cr11
                Dim am As Integer

                Dim s1, s2 As Decimal
                Dim end4 As Decimal
                Dim bacode1, bacode2 As String
                Dim c16, c17 As String
                Dim trem9 As String

                Dim total_ye, total_ye1, pro1, pro2, pro4, pro5 As Decimal

                ' Reading Column2 with ToString throws when the cell holds no value, so the Catch
                ' marks that row as skipped, just like an empty Column2.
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

                    Sppr(i, cr11)

                    ProgressBar1.Value = ppr


                    ' The grid's Column1 code is matched against three item columns, so any of the
                    ' item's codes finds it; the fields are read only when exactly one row
                    ' matches, because the count minus one is then 0.
                    query3 = "select * from treetable1 where mnumber = @n0 or trem10 = @n0 or trem11 = @n0"

                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@n0", If(n_0, ""))
                    data_set3 = New DataSet()

                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)

                        am = data_row3.Item("mchek")
                        bacode2 = data_row3.Item("mcom")

                        s1 = data_row3.Item("sub1")
                        s2 = data_row3.Item("sub2")

                        c16 = data_row3.Item("unite1")
                        c17 = data_row3.Item("unite2")

                        bacode1 = data_row3.Item("unite3")
                        trem9 = data_row3.Item("trem9")

                    End If

                    name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1) 'mname2

                    end4 = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2) 'mmed4

                    ' The unit in Column4 picks the conversion factor: 1 for unite1, sub1 for
                    ' unite2, sub2 for unite3, and total_ye is (Column3 + Column14) times that
                    ' factor; for example 2 + 1 in unite2 with sub1 = 12 gives 36.
                    If DataGridView1.Rows(i).Cells("Column4").Value = c16 Then

                        total_ye = (Val((DataGridView1.Rows(i).Cells("Column3").Value)) + Val((DataGridView1.Rows(i).Cells("Column14").Value))) * 1

                        pro1 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        pro2 = DataGridView1.Rows(i).Cells("Column9").Value / 1
                        pro4 = end4 * 1
                        ' Profit is (Column9 price minus cost end4 scaled to the unit) times the
                        ' Column3 quantity, and is added to the running total.
                        prof = ((pro2 - pro4) * DataGridView1.Rows(i).Cells("Column3").Value)
                        total_profit += prof
                        pro5 = (pro2 - pro4)
                        ' When the cost is zero the margin is fixed at 100, which avoids dividing
                        ' by pro4; otherwise it is the difference as a percentage of the scaled
                        ' cost.
                        If end4 = 0 Then
                            per1 = 100
                        Else
                            If pro5 = 0 Then
                                per1 = 0
                            Else
                                per1 = (pro5 * 100) / pro4
                            End If

                        End If

                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = c17 Then

                        ' In this branch pro1 is Column7 per base unit, and the cost is scaled up
                        ' by sub1.
                        total_ye = (Val((DataGridView1.Rows(i).Cells("Column3").Value)) + Val((DataGridView1.Rows(i).Cells("Column14").Value))) * s1

                        pro1 = DataGridView1.Rows(i).Cells("Column7").Value / s1
                        pro2 = DataGridView1.Rows(i).Cells("Column9").Value
                        pro4 = end4 * s1
                        ' Example: Column9 = 150, end4 = 10 and sub1 = 12 give pro4 = 120 and pro5
                        ' = 30, so 2 units give prof 60 and per1 = 30 × 100 / 120 = 25.
                        prof = ((pro2 - pro4) * DataGridView1.Rows(i).Cells("Column3").Value)
                        total_profit += prof
                        pro5 = (pro2 - pro4)
                        If end4 = 0 Then
                            per1 = 100
                        Else
                            If pro5 = 0 Then
                                per1 = 0
                            Else
                                per1 = (pro5 * 100) / pro4
                            End If
                        End If
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = bacode1 Then

                        ' Same calculation for the third unit, with sub2 as the factor.
                        total_ye = (Val((DataGridView1.Rows(i).Cells("Column3").Value)) + Val((DataGridView1.Rows(i).Cells("Column14").Value))) * s2

                        pro1 = DataGridView1.Rows(i).Cells("Column7").Value / s2
                        pro2 = DataGridView1.Rows(i).Cells("Column9").Value
                        pro4 = end4 * s2
                        prof = ((pro2 - pro4) * DataGridView1.Rows(i).Cells("Column3").Value)
                        total_profit += prof
                        pro5 = (pro2 - pro4)
                        If end4 = 0 Then
                            per1 = 100
                        Else
                            If pro5 = 0 Then
                                per1 = 0
                            Else
                                per1 = (pro5 * 100) / pro4
                            End If
                        End If
                    End If
                    ' Each value is rounded by formatting it with the counts4 pattern and parsing
                    ' it back with CDbl, while per1 always keeps two decimals; for example 25.456
                    ' becomes 25.46.
                    pro1 = CDbl(pro1.ToString(counts4))

                    prof = CDbl(prof.ToString(counts4))
                    total_profit = CDbl(total_profit.ToString(counts4))
                    per1 = CDbl(per1.ToString("N2"))

                    ' total_ye1 is the form-level total4 minus this row's converted quantity.
                    total_ye1 = total4 - total_ye
                    total_ye1 = CDbl(total_ye1.ToString(counts4))

                    Dim paym As Integer

                    ' The checked radio button sets the payment code: 0, 1 or 2.
                    If RadioButton1.Checked Then
                        paym = 0
                    ElseIf RadioButton3.Checked Then
                        paym = 1
                    ElseIf RadioButton4.Checked Then
                        paym = 2
                    End If

                    ' dis is the per-unit gap between Column7 and Column9 times the quantity, and
                    ' tyu is that per-unit gap; for example 160 and 150 with quantity 2 give tyu
                    ' 10 and dis 20.
                    dis = ((DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value)

                    dis = CDbl(dis.ToString(counts4))

                    Dim tyu As Decimal
                    tyu = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                    tyu = CDbl(tyu.ToString(counts4))

                    ' And binds tighter than Or, so each cash test pairs one language label with
                    ' one depk value; credit, or cash with depk 0, stores 0 and 0, while cash with
                    ' depk 1 stores the TextBox16 amount rounded with countn and the flag 1.
                    If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then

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

                    ' One billt line is written for each saved grid row. It carries the bill
                    ' number passed through Modify_num and orderz, which links it to the history
                    ' entry, and the trailing empty strings fill the remaining arguments of
                    ' insert_record11.
                    insert_record11("billt", Modify_num(new_number), TextBox2.Text.Trim(), bacode2, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim(), PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim(), Label15.Text, Label25.Text, Label2.Text, Label47.Text, dis, tyu, am, trem9, total_ye, 0, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total_ye1, datese, KIND_BA, KIND_A, TextBox17.Text.Trim(), mmed4, TextBox3.Text.Trim(), TextBox7.Text.Trim(), TextBox6.Text.Trim(), paym, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim(), ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, pro1, end4, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ComboBox20.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label23.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim(), d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim(), datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, TextBox9.Text.Trim(), card_acc, per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
55:
            Next
        Catch ex As Exception
            ' Any failure in numbering, lookup or an insert ends the remaining rows and shows the
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2444")

        End Try
    End Sub

    Sub update_record9(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String)

        Dim cmd As String = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4 where " & t5 & " = @t6"

        ' The command borrows oCmd's connection, which is opened only for this call.
        Dim oCmdz As New SqlCommand(cmd, oCmd.Connection)
        oCmdz.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmdz.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmdz.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            oCmdz.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2588")
        Finally
            ' Closing in Finally leaves the shared connection closed even when the update fails.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
