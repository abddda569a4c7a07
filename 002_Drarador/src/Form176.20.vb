' Shows the selling prices and stock balance of one item in the selected unit, and totals the
' profit on the rows of DataGridView1. Both methods look an item up in treetable1 by a code that
' may match mnumber, trem10 or trem11, and go on only when exactly one row matches. Each price is
' either a stored price or a base cost, and the base cost is the mmed value on the last row dated
' on or before DateTimePicker1. That cost is scaled by the unit's factor (1, sub1 or sub2). When
' bas22 is "1", every amount is divided by the number in TextBox1, and results are shaped by the
' countn format.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever the user picks a unit. It fills ToolStripMenuItem1 to ToolStripMenuItem6 with
    ''' six price levels and ToolStripMenuItem7 with the quantity balance of the item held in
    ''' i_kode.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged

        Try

            Dim d5 As String
            Dim v8 As String
            Dim bu1 As Decimal
            Dim bu2 As Decimal
            Dim bu3 As Decimal
            Dim bu4 As Decimal
            Dim bu5 As Decimal
            Dim bu6 As Decimal
            ' The date is kept as a yyyy/MM/dd string and passed as the @bdate parameter, so only
            ' rows dated up to and including the picked day count.
            d5 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            v8 = ToolStripComboBox1.Text

            strsql12 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' A Nothing i_kode is sent as an empty string, so the query still runs; if no row
            ' matches, the menu items keep their old text.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so it is 0 only when one row matches; with no match (-1)
            ' or several matches (1 or more), nothing below runs.
            kk12 = data_set12.Tables(0).Rows.Count - 1

            If kk12 = "0" Then

                data_row12 = data_set12.Tables(0).Rows(kk12)

                ' The chosen unit text is compared in turn with unite1, unite2 and unite3; if it
                ' matches none of them, the menu items are left unchanged.
                If CType(v8, Object) = data_row12("unite1") Then

                    ' Pricing "0" takes the six prices straight from pro1 to pro6. Pricing "1"
                    ' treats those columns as markup percentages on the base cost. With any other
                    ' pricing value the six amounts stay at zero.
                    If data_row12("pricing") = "0" Then

                        bu1 = data_row12("pro1")
                        bu2 = data_row12("pro2")
                        bu3 = data_row12("pro3")
                        bu4 = data_row12("pro4")
                        bu5 = data_row12("pro5")
                        bu6 = data_row12("pro6")

                    ElseIf data_row12("pricing") = "1" Then
                        ' The base cost comes from a table whose name is held in name2, so name2
                        ' must name the item's cost table before a unit is picked.
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", d5)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)

                        ' Because the rows are sorted by date, the last row is the latest entry on
                        ' or before the picked date; with no such row, the base cost is zero.
                        kk10 = data_set10.Tables(0).Rows.Count - 1

                        Dim meet10 As Decimal
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            meet10 = data_row10("mmed")
                            meet10 = CType(meet10, Double)

                        Else
                            meet10 = "0"
                        End If

                        ' Markup example: with a base of 10 and pro1 = 25, bu1 = 10 + 10*25/100 =
                        ' 12.5.
                        bu1 = meet10 + ((meet10 * data_row12("pro1")) / 100)
                        bu2 = meet10 + ((meet10 * data_row12("pro2")) / 100)
                        bu3 = meet10 + ((meet10 * data_row12("pro3")) / 100)
                        bu4 = meet10 + ((meet10 * data_row12("pro4")) / 100)
                        bu5 = meet10 + ((meet10 * data_row12("pro5")) / 100)
                        bu6 = meet10 + ((meet10 * data_row12("pro6")) / 100)

                    End If

                    ' The same divisor is applied to all six prices. A blank, non-numeric or zero
                    ' TextBox1 raises an exception, and the Catch at the end of the method reports
                    ' it.
                    If bas22 = "1" Then

                        bu1 = bu1 / CDbl(TextBox1.Text.Trim)
                        bu2 = bu2 / CDbl(TextBox1.Text.Trim)
                        bu3 = bu3 / CDbl(TextBox1.Text.Trim)
                        bu4 = bu4 / CDbl(TextBox1.Text.Trim)
                        bu5 = bu5 / CDbl(TextBox1.Text.Trim)
                        bu6 = bu6 / CDbl(TextBox1.Text.Trim)

                    End If


                    ' Each price is formatted with countn and then read back as a Double, which
                    ' drops trailing zeros: with a format of "0.00", 12.50 becomes "12.50" and
                    ' then shows as 12.5.
                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(bu1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(bu2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(bu3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(bu4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(bu5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(bu6.ToString(countn))
                    ' The third argument is the unit factor for jard_list; the base unit passes 1,
                    ' while the second and third units pass sub1 and sub2.
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & jard_list(i_kode, d5, 1)


                ElseIf CType(v8, Object) = data_row12("unite2") Then


                    ' The second unit keeps its fixed prices, or its markup percentages, in trem12
                    ' to trem17.
                    If data_row12("pricing") = "0" Then

                        bu1 = data_row12("trem12")
                        bu2 = data_row12("trem13")
                        bu3 = data_row12("trem14")
                        bu4 = data_row12("trem15")
                        bu5 = data_row12("trem16")
                        bu6 = data_row12("trem17")

                    ElseIf data_row12("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", d5)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)

                        kk10 = data_set10.Tables(0).Rows.Count - 1

                        Dim meet10 As Decimal
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            meet10 = data_row10("mmed")
                            meet10 = CType(meet10, Double)

                        Else
                            meet10 = "0"
                        End If

                        ' The base cost is for the first unit, so it is multiplied by sub1 first:
                        ' a base of 0.5 with sub1 = 12 gives 6, and trem12 = 50 then makes bu1 = 6
                        ' + 6*50/100 = 9.
                        meet10 = meet10 * CDec(data_row12("sub1"))
                        bu1 = meet10 + ((meet10 * data_row12("trem12")) / 100)
                        bu2 = meet10 + ((meet10 * data_row12("trem13")) / 100)
                        bu3 = meet10 + ((meet10 * data_row12("trem14")) / 100)
                        bu4 = meet10 + ((meet10 * data_row12("trem15")) / 100)
                        bu5 = meet10 + ((meet10 * data_row12("trem16")) / 100)
                        bu6 = meet10 + ((meet10 * data_row12("trem17")) / 100)

                    End If

                    If bas22 = "1" Then

                        bu1 = bu1 / CDbl(TextBox1.Text.Trim)
                        bu2 = bu2 / CDbl(TextBox1.Text.Trim)
                        bu3 = bu3 / CDbl(TextBox1.Text.Trim)
                        bu4 = bu4 / CDbl(TextBox1.Text.Trim)
                        bu5 = bu5 / CDbl(TextBox1.Text.Trim)
                        bu6 = bu6 / CDbl(TextBox1.Text.Trim)

                    End If


                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(bu1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(bu2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(bu3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(bu4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(bu5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(bu6.ToString(countn))
                    ' The balance is passed sub1 so that it is given in the second unit.
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & jard_list(i_kode, d5, data_row12("sub1"))

                ElseIf CType(v8, Object) = data_row12("unite3") Then

                    ' The third unit uses trem18 to trem23 and the factor sub2, in the same way as
                    ' the second unit.
                    If data_row12("pricing") = "0" Then

                        bu1 = data_row12("trem18")
                        bu2 = data_row12("trem19")
                        bu3 = data_row12("trem20")
                        bu4 = data_row12("trem21")
                        bu5 = data_row12("trem22")
                        bu6 = data_row12("trem23")

                    ElseIf data_row12("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", d5)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        Dim meet10 As Decimal
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            meet10 = data_row10("mmed")
                            meet10 = CType(meet10, Double)

                        Else
                            meet10 = "0"
                        End If

                        ' The base cost is scaled by sub2, which, like sub1, is taken as a number
                        ' of base units.
                        meet10 = meet10 * CDec(data_row12("sub2"))
                        bu1 = meet10 + ((meet10 * data_row12("trem18")) / 100)
                        bu2 = meet10 + ((meet10 * data_row12("trem19")) / 100)
                        bu3 = meet10 + ((meet10 * data_row12("trem20")) / 100)
                        bu4 = meet10 + ((meet10 * data_row12("trem21")) / 100)
                        bu5 = meet10 + ((meet10 * data_row12("trem22")) / 100)
                        bu6 = meet10 + ((meet10 * data_row12("trem23")) / 100)

                    End If

                    If bas22 = "1" Then

                        bu1 = bu1 / CDbl(TextBox1.Text.Trim)
                        bu2 = bu2 / CDbl(TextBox1.Text.Trim)
                        bu3 = bu3 / CDbl(TextBox1.Text.Trim)
                        bu4 = bu4 / CDbl(TextBox1.Text.Trim)
                        bu5 = bu5 / CDbl(TextBox1.Text.Trim)
                        bu6 = bu6 / CDbl(TextBox1.Text.Trim)

                    End If


                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(bu1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(bu2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(bu3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(bu4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(bu5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(bu6.ToString(countn))
                    ' The balance is given in the third unit by passing sub2.
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & jard_list(i_kode, d5, data_row12("sub2"))

                End If

            End If

        Catch ex As Exception
            ' Any failure in the lookup, a conversion or the division is only reported. Menu items
            ' already set before the failure keep their new values.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2545")

        End Try

    End Sub

    ''' <summary>
    ''' Returns the total profit on the grid rows, computed row by row as (Column7 price minus unit
    ''' cost) times the Column3 quantity, rounded through countn. After an exception it shows a
    ''' message and returns Nothing.
    ''' </summary>
    Public Function gprofit()
        Try

            Dim d5 As String
            Dim mmed As Decimal
            Dim pr As Decimal
            Dim bh As String
            Dim bh2 As String
            Dim ty As String
            Dim t As String
            Dim unit1 As String
            Dim unit2 As String
            Dim unit3 As String
            Dim sub1 As Decimal
            Dim sub2 As Decimal

            d5 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' The grid is reloaded before the loop reads it. The loop then runs from row 0 to row
            ' cr11, so cr11 must be the last valid row index.
            Lap_datagridveiw1()

            Dim pr8 As Decimal
            pr8 = CType("0", Decimal)
            For nn As Integer = 0 To cr11
                Try
                    ' Reading an empty cell throws on ToString; that exception, or a blank code in
                    ' Column1, sets pio to 1 and skips the row instead of stopping the total.
                    t = DataGridView1.Rows(nn).Cells("Column7").Value.ToString
                    bh = DataGridView1.Rows(nn).Cells("Column1").Value.ToString
                    ty = DataGridView1.Rows(nn).Cells("Column4").Value.ToString
                    If bh = "" Then
                        pio = CType("1", Integer)
                    Else
                        pio = CType("0", Integer)
                    End If
                Catch ex As Exception
                    pio = CType("1", Integer)
                End Try
                If pio <> "1" Then

                    ' The item's code is looked up in the same three columns as in the price
                    ' display, and a row counts only when exactly one item matches.
                    strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", bh)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1

                    If kk11 = "0" Then

                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        bh2 = data_row11("mcom")
                        ' The item's mcom value is passed through Modify_table three times, and
                        ' the result is used as the name of the cost table queried below.
                        bh2 = Modify_table(bh2)
                        bh2 = Modify_table(bh2)
                        bh2 = Modify_table(bh2)
                        unit1 = data_row11("unite1")
                        unit2 = data_row11("unite2")
                        unit3 = data_row11("unite3")
                        sub1 = data_row11("sub1")
                        sub2 = data_row11("sub2")

                        ' Like the price lookup, this ordering includes bkind, so among rows sharing
                        ' the last date the same row is picked as the one used for pricing.
                        query3 = "select * from " & bh2 & " where bdate <= @bdate order by bdate,bkind,orderz "
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", d5)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)

                        ' The last row in date order gives the latest mmed on or before the picked
                        ' date; an item with no such entry costs zero, so its whole price counts
                        ' as profit.
                        da3 = data_set3.Tables(0).Rows.Count - 1
                        If da3 < 0 Then
                            mmed = "0"
                        Else
                            data_row3 = data_set3.Tables(0).Rows(da3)
                            mmed = CType(data_row3("mmed"), Double)
                        End If
                        ' The divisor is applied before the unit scaling; since both are plain
                        ' multiplication and division, the order does not change the cost.
                        If bas22 = "1" Then

                            mmed = mmed / CDbl(TextBox1.Text.Trim)

                        End If

                        ' If the row's unit matches none of the three unit names, the base-unit
                        ' cost is used unchanged.
                        If unit1 = ty Then
                            mmed = mmed * 1
                        ElseIf unit2 = ty Then
                            mmed = mmed * sub1
                        ElseIf unit3 = ty Then
                            mmed = mmed * sub2
                        End If
                        ' Example: unit2 with a base cost of 0.5 and sub1 = 12 gives a cost of 6;
                        ' a price of 8 and a quantity of 3 then give (8 - 6) * 3 = 6. The cell
                        ' strings are converted to numbers implicitly, so a non-numeric price or
                        ' quantity throws and ends the whole calculation.
                        pr = (t - mmed) * DataGridView1.Rows(nn).Cells("Column3").Value.ToString

                        pr8 = pr8 + pr

                    End If

                End If

55:
            Next
            ' The total is rounded through the countn format and read back, the same way the
            ' displayed prices are.
            pr8 = CDbl(pr8.ToString(countn))
            Return pr8
        Catch ex As Exception
            ' The loop has no handler of its own after the cell reads, so one failing row ends the
            ' whole total, and the function then returns Nothing instead of a number.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2550")
        End Try


    End Function

End Class
