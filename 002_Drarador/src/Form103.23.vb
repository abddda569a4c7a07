' Shows the price tiers and stock balance of the current item in the unit picked in the combo box,
' and totals the profit of the rows in DataGridView1. The combo handler, Gprofit and Jard_list
' each look the item up in treetable1 by matching a code against mnumber, trem10 or trem11, and
' act only when exactly one row matches. Prices come either from six stored columns per unit or
' from a dated base cost (mmed), scaled by the unit factors sub1 or sub2 and raised by
' percentages. Amounts are divided by the TextBox1 rate when aml is "1", and all rely on shared
' fields such as i_kode, name2, aml, countn, cr11 and CSUD being set first.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports ZXing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports JbsaPrintDataGridView

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever a unit is picked: it recomputes the six tier prices for that unit and writes
    ''' them, with the quantity balance, into ToolStripMenuItem1 to ToolStripMenuItem7.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged

        Try
            Dim dd2, ff As String
            Dim mt, a1, a2, a3, a4, a5, a6 As Decimal
            ' The date is formatted as yyyy/MM/dd text because the cost query compares it against
            ' bdate inside the SQL string.
            dd2 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ff = ToolStripComboBox1.Text

            ' The same code may be stored as the main number or in trem10 or trem11, so all three
            ' columns are searched with one parameter; a Nothing i_kode becomes an empty string.
            strsql12 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1


            ' kk12 is the row count minus one, so 0 means exactly one match; no match (-1) or
            ' several matches leave the menu texts unchanged.
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)

                ' The combo text is compared to the three unit names in order, and that choice
                ' sets both the price columns used and the divisor passed to Jard_list.
                If ff = data_row12.Item("unite1") Then
                    ' Pricing "0" takes the six tier prices as stored; pricing "1" builds them
                    ' from the latest cost plus a percentage.
                    If data_row12.Item("pricing") = "0" Then
                        a1 = data_row12.Item("pro1")
                        a2 = data_row12.Item("pro2")
                        a3 = data_row12.Item("pro3")
                        a4 = data_row12.Item("pro4")
                        a5 = data_row12.Item("pro5")
                        a6 = data_row12.Item("pro6")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        ' Rows are sorted ascending by bdate, bkind and orderz, so the last row
                        ' read below is the latest cost on or before the chosen date.
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & dd2 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            mt = data_row10.Item("mmed")
                            mt = Convert.ToDouble(mt)

                        Else
                            ' With no cost row on or before the date, the base is zero and every
                            ' computed tier is zero.
                            mt = "0"
                        End If

                            ' Each tier is the cost plus its percentage: a cost of 200 with pro1 =
                            ' 10 gives 200 + 200 * 10 / 100 = 220.
                            a1 = mt + ((mt * data_row12.Item("pro1")) / 100)
                            a2 = mt + ((mt * data_row12.Item("pro2")) / 100)
                            a3 = mt + ((mt * data_row12.Item("pro3")) / 100)
                            a4 = mt + ((mt * data_row12.Item("pro4")) / 100)
                            a5 = mt + ((mt * data_row12.Item("pro5")) / 100)
                            a6 = mt + ((mt * data_row12.Item("pro6")) / 100)

                    End If


                    ' When aml is "1" every tier is divided by the TextBox1 rate, e.g. 220 / 4 =
                    ' 55; an empty or zero TextBox1 raises an error that the Catch reports.
                    If aml = "1" Then
                        a1 = Convert.ToDouble(a1) / TextBox1.Text.Trim
                        a2 = Convert.ToDouble(a2) / TextBox1.Text.Trim
                        a3 = Convert.ToDouble(a3) / TextBox1.Text.Trim
                        a4 = Convert.ToDouble(a4) / TextBox1.Text.Trim
                        a5 = Convert.ToDouble(a5) / TextBox1.Text.Trim
                        a6 = Convert.ToDouble(a6) / TextBox1.Text.Trim
                    End If

                    ' Formatting with countn and parsing back rounds the shown value; with a
                    ' pattern of "0.00", 54.666 would show as 54.67.
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(a1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(a2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(a3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(a4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(a5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(a6.ToString(countn))
                    ' The first unit is the base unit, so the stock balance is divided by 1.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, dd2, "1")

                ElseIf ff = data_row12.Item("unite2") Then
                    If data_row12.Item("pricing") = "0" Then
                        a1 = data_row12.Item("trem12")
                        a2 = data_row12.Item("trem13")
                        a3 = data_row12.Item("trem14")
                        a4 = data_row12.Item("trem15")
                        a5 = data_row12.Item("trem16")
                        a6 = data_row12.Item("trem17")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & dd2 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            mt = data_row10.Item("mmed")
                            mt = Convert.ToDouble(mt)
                        Else
                            mt = "0"
                        End If

                        ' The second unit holds sub1 base units, so the cost is scaled first: cost
                        ' 200 and sub1 = 12 give 2400, and trem12 = 5 then gives 2520.
                        mt = mt * CDec(data_row12.Item("sub1"))
                        a1 = mt + ((mt * data_row12.Item("trem12")) / 100)
                        a2 = mt + ((mt * data_row12.Item("trem13")) / 100)
                        a3 = mt + ((mt * data_row12.Item("trem14")) / 100)
                        a4 = mt + ((mt * data_row12.Item("trem15")) / 100)
                        a5 = mt + ((mt * data_row12.Item("trem16")) / 100)
                        a6 = mt + ((mt * data_row12.Item("trem17")) / 100)
                    End If


                    If aml = "1" Then
                        a1 = Convert.ToDouble(a1) / TextBox1.Text.Trim
                        a2 = Convert.ToDouble(a2) / TextBox1.Text.Trim
                        a3 = Convert.ToDouble(a3) / TextBox1.Text.Trim
                        a4 = Convert.ToDouble(a4) / TextBox1.Text.Trim
                        a5 = Convert.ToDouble(a5) / TextBox1.Text.Trim
                        a6 = Convert.ToDouble(a6) / TextBox1.Text.Trim
                    End If


                    ToolStripMenuItem1.Text = "جملة : " & CDbl(a1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(a2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(a3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(a4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(a5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(a6.ToString(countn))
                    ' The balance is divided by sub1 so it is counted in the second unit.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, dd2, data_row12.Item("sub1"))
                ElseIf ff = data_row12.Item("unite3") Then
                    If data_row12.Item("pricing") = "0" Then
                        a1 = data_row12.Item("trem18")
                        a2 = data_row12.Item("trem19")
                        a3 = data_row12.Item("trem20")
                        a4 = data_row12.Item("trem21")
                        a5 = data_row12.Item("trem22")
                        a6 = data_row12.Item("trem23")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & dd2 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            mt = data_row10.Item("mmed")
                            mt = Convert.ToDouble(mt)

                        Else
                            mt = "0"
                        End If

                        mt = mt * CDec(data_row12.Item("sub2"))
                        a1 = mt + ((mt * data_row12.Item("trem18")) / 100)
                        a2 = mt + ((mt * data_row12.Item("trem19")) / 100)
                        a3 = mt + ((mt * data_row12.Item("trem20")) / 100)
                        a4 = mt + ((mt * data_row12.Item("trem21")) / 100)
                        a5 = mt + ((mt * data_row12.Item("trem22")) / 100)
                        a6 = mt + ((mt * data_row12.Item("trem23")) / 100)
                    End If


                    If aml = "1" Then
                        a1 = Convert.ToDouble(a1) / TextBox1.Text.Trim
                        a2 = Convert.ToDouble(a2) / TextBox1.Text.Trim
                        a3 = Convert.ToDouble(a3) / TextBox1.Text.Trim
                        a4 = Convert.ToDouble(a4) / TextBox1.Text.Trim
                        a5 = Convert.ToDouble(a5) / TextBox1.Text.Trim
                        a6 = Convert.ToDouble(a6) / TextBox1.Text.Trim
                    End If

                    ToolStripMenuItem1.Text = "جملة : " & CDbl(a1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(a2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(a3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(a4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(a5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(a6.ToString(countn))

                    ' The balance is divided by sub2 so it is counted in the third unit.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, dd2, data_row12.Item("sub2"))
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as non-numeric data or a bad rate, shows the message and leaves
            ' the menu texts partly updated.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2545")
        End Try

    End Sub


    ''' <summary>
    ''' Returns the total profit of the grid rows: for each row, the sale price minus the item's
    ''' latest cost in the row's unit, times the quantity. Each row's profit is also listed in
    ''' ListBox1 in row order.
    ''' </summary>
    Public Function Gprofit()
        Dim dd2, mastory, mastor2, mastor3, mastor5, mkmak, mkmak2, stadada As String
        Dim ss1, Lmt1, Lmt2 As Decimal
        Try
            dd2 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Lap_datagridveiw1()
            Dim rd1 As Integer
            Dim Lm1 As Decimal = "0"
            ' The list is cleared so it only holds the profits of this run.
            ListBox1.Items.Clear()

            ' cr11 is taken as the index of the last grid row to include.
            For rd1 = "0" To cr11
                Try
                    ' Column7 is read as the sale price and Column4 as the unit name; an empty
                    ' cell makes ToString fail, and the Catch below marks the row as skipped.
                    stadada = DataGridView1.Rows(rd1).Cells("Column7").Value.ToString
                    mkmak = DataGridView1.Rows(rd1).Cells("Column1").Value.ToString 'كود الصنف
                    mkmak2 = DataGridView1.Rows(rd1).Cells("Column4").Value.ToString
                    ' pio is a shared flag; "1" means the row has no item code and adds nothing.
                    If mkmak = "" Then
                        pio = "1"
                    Else
                        pio = "0"
                    End If
                Catch ex As Exception
                    pio = "1"
                End Try
                If pio <> "1" Then
                    strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", mkmak)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    ' Only a code that matches exactly one item row is counted; other rows are
                    ' silently left out of the total.
                    If kk11 = "0" Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        mastory = data_row11.Item("mcom")
                        ' The mcom value is passed through Modify_table three times and the result
                        ' is used as the name of the item's cost table.
                        mastory = Modify_table(mastory)
                        mastory = Modify_table(mastory)
                        mastory = Modify_table(mastory)
                        mastor2 = data_row11.Item("unite1")
                        mastor3 = data_row11.Item("unite2")
                        mastor5 = data_row11.Item("unite3")
                        Lmt1 = data_row11.Item("sub1")
                        Lmt2 = data_row11.Item("sub2")
                        ' With Lode_inv "L", SQL binds AND before OR, so the query takes rows
                        ' dated before the day, or on the day with orderz up to old_orderz; the
                        ' cost is then the one in force at that invoice position.
                        If Lode_inv = "L" Then
                            strSQL3 = "select top 1 * from " & mastory & " where bdate <'" & dd2 & "' or bdate ='" & dd2 & "' and orderz <='" & old_orderz & "' order by bdate DESC,orderz DESC"
                        Else
                            strSQL3 = "select top 1 * from " & mastory & " where bdate <='" & dd2 & "' order by bdate DESC,orderz DESC"
                        End If
                        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        da3 = data_set3.Tables(0).Rows.Count - "1"
                        ' With no cost row the cost is zero, so the whole sale price counts as
                        ' profit.
                        If da3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(da3)
                            ss1 = CDbl(data_row3.Item("mmed"))
                        Else
                            ss1 = "0"
                        End If
                        ' The cost is divided by the TextBox1 rate here, the same
                        ' division applied to the displayed price tiers.
                        If aml = "1" Then ss1 = ss1 / TextBox1.Text.Trim
                        ' The base cost is per first unit; a row in the second or third unit
                        ' multiplies it by sub1 or sub2, and an unmatched unit name keeps the base
                        ' cost.
                        If mastor2 = mkmak2 Then
                            ss1 = ss1 * "1"
                        ElseIf mastor3 = mkmak2 Then
                            ss1 = ss1 * Lmt1
                        ElseIf mastor5 = mkmak2 Then
                            ss1 = ss1 * Lmt2
                        End If
                        ' Example: price 150 in a unit of 12, base cost 10 gives a cost of 120 and
                        ' a profit of 30 per unit; a quantity of 2 in Column3 then adds 60.
                        Dim QQP As Decimal = stadada - ss1
                        QQP = CDbl(QQP.ToString(countn))
                        QQP = QQP * DataGridView1.Rows(rd1).Cells("Column3").Value.ToString
                        ListBox1.Items.Add(QQP)
                        Lm1 += QQP
                    End If
                End If
55:
            Next
            ' The total is rounded again with countn because the sum of rounded rows can carry
            ' more digits than the pattern.
            Lm1 = CDbl(Lm1.ToString(countn))
            Return Lm1

        Catch ex As Exception
            ' On an error the message is shown and the function ends without a Return, so the
            ' caller receives Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2550")
        End Try
    End Function


    ''' <summary>
    ''' Returns the stock balance of the current item expressed in a unit holding t3 base units.
    ''' </summary>
    Public Function Jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)
        Dim strjard, mkk1 As String
        Dim jard As Decimal
        Try
            strjard = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter3 = New SqlClient.SqlDataAdapter(strjard, CSUD)
            ' The lookup is keyed on the shared i_kode, and it refills the shared data_adapter3,
            ' data_set3, kk3 and data_row3, replacing whatever they held.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' As elsewhere, a balance is read only when exactly one item row matches; otherwise it
            ' is zero.
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                mkk1 = data_row3.Item("mcom")
                ' Val reads only the leading numeric part of trem34, so text that does not start
                ' with a number gives 0.
                jard = Val(data_row3.Item("trem34"))
                ' The base-unit balance is divided by the unit factor: 120 base units with t3 = 12
                ' gives 10.
                jard = jard / t3
                jard = CDbl(jard.ToString(countn))
            Else
                jard = "0"
            End If
            Jard_list = jard
        Catch ex As Exception
            ' A t3 of zero causes a division by zero that ends here; the function then returns
            ' Nothing, which adds nothing to the menu text it is joined to.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2544")
        End Try
    End Function


End Class
