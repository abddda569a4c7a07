' Works out the six selling prices and the stock balance of one item for the unit picked in a
' toolbar combo box, and totals the profit of the rows in DataGridView1. Every lookup searches
' treetable1 by mnumber, trem10 or trem11 and acts only when exactly one row matches. The picked
' unit name is matched against unite1, unite2 or unite3, and sub1 or sub2 scale figures kept per
' first unit up to the second or third unit. Prices either come from stored columns or are the
' mmed value of the latest dated row plus a stored percentage, and when aml is "1" every price and
' cost is divided by TextBox1. The date used is DateTimePicker1 formatted as yyyy/MM/dd, and
' results are rounded by formatting with countn and converting back.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ToolStripMenuItem1 to 6 with the six prices of item i_kode in the picked unit, and
    ''' ToolStripMenuItem7 with its balance in that unit. When no single row matches, or the combo
    ''' text matches none of the three units, the menu items keep their earlier text.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            Dim td As Decimal
            ' The p values are declared inside the Try, so they start at zero on each call. A
            ' pricing value other than "0" or "1" therefore shows six zero prices.
            Dim p1, p2, p3, p4, p5, p6 As Decimal, Tsearch As String = Format(DateTimePicker1.Value, "yyyy/MM/dd"), a As String = ToolStripComboBox1.Text
            strsql12 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' kk12 is the row count minus one, so it is 0 only for exactly one match; no match or
            ' duplicate codes leave the menu unchanged.
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                If a = data_row12("unite1") Then
                    ' Pricing "0" takes the six prices as stored, with the pro1 to pro6 columns
                    ' belonging to the first unit.
                    If data_row12("pricing") = "0" Then
                        p1 = data_row12("pro1")
                        p2 = data_row12("pro2")
                        p3 = data_row12("pro3")
                        p4 = data_row12("pro4")
                        p5 = data_row12("pro5")
                        p6 = data_row12("pro6")
                    ElseIf data_row12("pricing") = "1" Then
                        ' Rows are sorted ascending by bdate, bkind and orderz, so the last row
                        ' read below is the latest entry on or before the picked date.
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", Tsearch)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            td = data_row10("mmed")
                            td = CDbl(td)
                        Else
                            td = "0"
                        End If
                        ' Each price is the cost plus a percentage markup. For example, td 50 with
                        ' pro1 20 gives 50 + 1000 / 100 = 60.
                        p1 = td + (td * data_row12("pro1")) / 100
                        p2 = td + (td * data_row12("pro2")) / 100
                        p3 = td + (td * data_row12("pro3")) / 100
                        p4 = td + (td * data_row12("pro4")) / 100
                        p5 = td + (td * data_row12("pro5")) / 100
                        p6 = td + (td * data_row12("pro6")) / 100
                    End If
                    ' TextBox1 text is converted implicitly, so empty or non-numeric text throws
                    ' and lands in the Catch below; zero throws a Decimal divide-by-zero.
                    If aml = "1" Then
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    ' ToString(countn) rounds to the configured format and CDbl turns it back into
                    ' a number, which drops trailing zeros in the label.
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(p6.ToString(countn))
                    ' The balance is divided by 1 because the first unit is the base unit.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, Tsearch, 1)

                ElseIf a = data_row12("unite2") Then

                    ' The second unit keeps its fixed prices in trem12 to trem17.
                    If data_row12("pricing") = "0" Then
                        p1 = data_row12("trem12")
                        p2 = data_row12("trem13")
                        p3 = data_row12("trem14")
                        p4 = data_row12("trem15")
                        p5 = data_row12("trem16")
                        p6 = data_row12("trem17")
                    ElseIf data_row12("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", Tsearch)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            td = data_row10("mmed")
                            td = CDbl(td)
                        Else
                            td = "0"
                        End If
                        ' The base cost is scaled to the second unit before the markup. For
                        ' example, td 5 with sub1 12 gives 60, and trem12 10 makes p1 66.
                        td = td * CDec(data_row12("sub1"))
                        p1 = td + (td * data_row12("trem12")) / 100
                        p2 = td + (td * data_row12("trem13")) / 100
                        p3 = td + (td * data_row12("trem14")) / 100
                        p4 = td + (td * data_row12("trem15")) / 100
                        p5 = td + (td * data_row12("trem16")) / 100
                        p6 = td + (td * data_row12("trem17")) / 100
                    End If
                    If aml = "1" Then
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(p6.ToString(countn))
                    ' sub1 is passed so the base-unit balance comes back counted in second units.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, Tsearch, data_row12("sub1"))

                ElseIf a = data_row12("unite3") Then

                    If data_row12("pricing") = "0" Then
                        p1 = data_row12("trem18")
                        p2 = data_row12("trem19")
                        p3 = data_row12("trem20")
                        p4 = data_row12("trem21")
                        p5 = data_row12("trem22")
                        p6 = data_row12("trem23")
                    ElseIf data_row12("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", Tsearch)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            td = data_row10("mmed")
                            td = CDbl(td)
                        Else
                            td = "0"
                        End If
                        ' The third unit uses sub2 as its multiplier and trem18 to trem23 as its
                        ' percentages, mirroring the second-unit branch.
                        td = td * CDec(data_row12("sub2"))
                        p1 = td + (td * data_row12("trem18")) / 100
                        p2 = td + (td * data_row12("trem19")) / 100
                        p3 = td + (td * data_row12("trem20")) / 100
                        p4 = td + (td * data_row12("trem21")) / 100
                        p5 = td + (td * data_row12("trem22")) / 100
                        p6 = td + (td * data_row12("trem23")) / 100
                    End If
                    If aml = "1" Then
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(p6.ToString(countn))
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, Tsearch, data_row12("sub2"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2545")
        End Try
    End Sub
#Region "Profit"
    ''' <summary>
    ''' Returns the summed profit of all grid rows, and also lists each row's profit in ListBox1 in
    ''' grid order. On an error it shows a message and returns Nothing.
    ''' </summary>
    Function Gprofit()
        Try
            Dim td As String, sst As String, td22 As String, pur2 As Decimal, total4 As Decimal, t1 As String, Tsearch As String
            Tsearch = Format(DateTimePicker1.Value, "yyyy/MM/dd")


            ' This runs before the loop, which then reads DataGridView1 up to row cr11.
            Lap_datagridveiw1()
            Dim uni1 As String, uni2 As String, uni3 As String

            Dim sh1 As Decimal
            Dim sh2 As Decimal

            Dim gtotal As Decimal = "0"
            ListBox1.Items.Clear()
            ' Loops from row 0 through cr11 inclusive.
            For i22 As Integer = "0" To cr11
                Try
                    td = DataGridView1.Rows(i22).Cells("Column7").Value.ToString
                    td22 = DataGridView1.Rows(i22).Cells("Column1").Value.ToString
                    sst = DataGridView1.Rows(i22).Cells("Column4").Value.ToString
                    ' A row with an empty Column1 code, or one whose cells throw while being read
                    ' (such as a null Value), is skipped. It adds nothing to the list or the
                    ' total.
                    If td22 = "" Then pio = "1" Else pio = "0"
                Catch ex As Exception
                    pio = "1"
                End Try
                ' Jumps to the label just before Next, which continues with the following row.
                If pio = "1" Then GoTo 55

                strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", td22)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1
                ' Only a single match is priced; a row whose code matches nothing or several items
                ' is left out silently.
                If kk11 = "0" Then
                    data_row11 = data_set11.Tables(0).Rows(kk11)
                    t1 = data_row11("mcom")
                    ' The item's mcom value goes through Modify_table three times in turn, and the
                    ' result is used as the table name below.
                    t1 = Modify_table(t1)
                    t1 = Modify_table(t1)
                    t1 = Modify_table(t1)
                    uni1 = data_row11("unite1")
                    uni2 = data_row11("unite2")
                    uni3 = data_row11("unite3")
                    sh1 = data_row11("sub1")
                    sh2 = data_row11("sub2")
                    If Lode_inv = "L" Then
                        ' AND binds tighter than OR, so this takes earlier dates, or the same date
                        ' with orderz up to old_orderz. With DESC ordering and top 1, the newest
                        ' such row wins.
                        strSQL3 = "select top 1 * from " & t1 & " where bdate <@bdate or bdate =@bdate and orderz <=@orderz order by bdate DESC,orderz DESC"
                    Else
                        strSQL3 = "select top 1 * from " & t1 & " where bdate <=@bdate order by bdate DESC,orderz DESC"
                    End If

                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", Tsearch)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@orderz", If(old_orderz, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)

                    ' With no cost row the cost is 0, so the whole sale price counts as profit.
                    da3 = data_set3.Tables(0).Rows.Count - 1
                    If da3 < 0 Then
                        pur2 = "0"
                    Else
                        data_row3 = data_set3.Tables(0).Rows(da3)
                        pur2 = CDbl(data_row3("mmed"))

                    End If
                    ' Here the cost is divided by TextBox1, the same division applied to the shown
                    ' prices.
                    If aml = "1" Then
                        pur2 = pur2 / TextBox1.Text.Trim
                    End If
                    ' The cost is per base unit and is scaled to the row's unit in Column4. A unit
                    ' name matching none of the three leaves it unscaled.
                    If uni1 = sst Then
                        pur2 = CDbl(pur2 * 1)
                    ElseIf uni2 = sst Then
                        pur2 = CDbl(pur2 * sh1)
                    ElseIf uni3 = sst Then
                        pur2 = CDbl(pur2 * sh2)
                    End If
                    ' Profit per unit is the Column7 price minus the cost, rounded by countn.
                    total4 = td - pur2
                    total4 = CDbl(total4.ToString(countn))

                    ' The unit profit is multiplied by Column3. For example, price 15, base cost
                    ' 1, second unit with sub1 12 and Column3 4 gives (15 - 12) × 4 = 12.
                    total4 = total4 * DataGridView1.Rows(i22).Cells("Column3").Value.ToString
                    ListBox1.Items.Add(total4)
                    gtotal = CDbl(gtotal + total4)
                End If
55:
            Next
            ' The total is rounded again, because the sum of rounded row values can carry extra
            ' digits.
            gtotal = CDbl(gtotal.ToString(countn))
            Gprofit = gtotal
            Exit Function


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2550")
        End Try
    End Function

    ''' <summary>
    ''' Returns the trem34 quantity of item i_kode divided by t3, rounded by countn. Callers pass 1,
    ''' sub1 or sub2 so the balance reads in the chosen unit.
    ''' </summary>
    Function Jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)
        Try
            Dim strsql3 As String = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter3 = New SqlDataAdapter(strsql3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Zero or several matching rows give a balance of 0.
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)

                Dim t1_tr As String = data_row3("mcom")

                ' Val reads only the leading number of the value and yields 0 when there is none.
                Dim sub1 As Decimal = Val(data_row3("trem34"))
                ' A t3 of 0 throws a Decimal divide-by-zero. The Catch then shows the message, and
                ' the function returns Nothing.
                sub1 = sub1 / t3
                sub1 = CDbl(sub1.ToString(countn))
                Jard_list = sub1
            Else
                Jard_list = CDec("0")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2544")
        End Try
    End Function
#End Region
End Class
