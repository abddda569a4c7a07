' Shows an item's six tier prices and quantity balance for the unit picked in the toolbar combo,
' and totals profit over the rows of DataGridView1. Both paths look the item up in treetable1 by
' code and go on only when exactly one row matches. Unit 2 and unit 3 values are scaled by the
' row's sub1 and sub2 factors. Costs come from the latest row of a history table, by bdate, up to
' the date in DateTimePicker1. The handler calls Jard_list for the balance, Gprofit runs
' Lap_datagridveiw1 before reading the grid, and both Gprofit and Jard_list reuse the form-level
' data_adapter3, data_set3 and data_row3 fields.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView
Imports System.Drawing.Printing
Imports System.Media

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the seven menu captions whenever a unit is chosen. Any exception, such as a null
    ''' column, a failed query or a bad TextBox1 entry, stops the update at that point with a
    ''' message box. Captions written before the failure keep their new text and the rest keep their
    ''' old text.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            Dim t1 As Decimal
            Dim n1, t5, n5, t6 As String
            Dim p1, p2, p3, p4, p5, p6 As Decimal

            ' The date is spliced into the SQL text below as a string literal compared with bdate,
            ' so its yyyy/MM/dd form matters.
            t5 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            n5 = ToolStripComboBox1.Text

            strsql12 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' A null i_kode is sent as an empty string, so the lookup then matches only rows whose
            ' code columns are empty.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so kk12 = "0" means exactly one matching item; zero or
            ' several matches leave every caption untouched.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)

                ' The combo text is tried against unite1, unite2 and unite3 in that order, and the
                ' first equal name wins. Text matching none of them leaves the menu unchanged.
                If n5 = data_row12("unite1") Then
                    ' pricing "0" uses the six stored prices as they are. Any pricing value other
                    ' than "0" or "1" leaves every tier at zero, and the zeros are still written
                    ' to the captions.
                    If data_row12("pricing") = "0" Then
                        p1 = data_row12("pro1") : p2 = data_row12("pro2") : p3 = data_row12("pro3")
                        p4 = data_row12("pro4") : p5 = data_row12("pro5") : p6 = data_row12("pro6")
                    ElseIf data_row12("pricing") = "1" Then
                        ' Rows are sorted ascending, so the last index kk10 gives the most recent
                        ' bdate up to the chosen date, with bkind and orderz breaking ties on that
                        ' day.
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & t5 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet()
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            t1 = data_row10("mmed")
                            t1 = CDbl(t1)
                        Else
                            ' With no history up to the date, the base cost is zero, so all six
                            ' tiers come out as zero.
                            t1 = "0"
                        End If
                        ' Each pro value is a markup percent on the base cost. For example, base
                        ' 10 with pro1 = 20 gives 10 + 10*20/100 = 12.
                        p1 = t1 + ((t1 * data_row12("pro1")) / 100) : p2 = t1 + ((t1 * data_row12("pro2")) / 100) : p3 = t1 + ((t1 * data_row12("pro3")) / 100)
                        p4 = t1 + ((t1 * data_row12("pro4")) / 100) : p5 = t1 + ((t1 * data_row12("pro5")) / 100) : p6 = t1 + ((t1 * data_row12("pro6")) / 100)
                    End If
                    If aml = "1" Then
                        ' When aml is "1", the tiers are divided by the TextBox1 value. Gprofit
                        ' divides cost by the same value. An empty, non-numeric or zero entry
                        ' throws, and the outer Catch reports it.
                        p1 = p1 / TextBox1.Text.Trim : p2 = p2 / TextBox1.Text.Trim : p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim : p5 = p5 / TextBox1.Text.Trim : p6 = p6 / TextBox1.Text.Trim
                    End If
                    ' The value is formatted with countn and then read back with CDbl, so the
                    ' caption shows the rounded number without any trailing zeros the format adds.
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(p6.ToString(countn))
                    ' The first unit passes a factor of 1, so Jard_list reports the quantity
                    ' unchanged.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, t5, 1)

                ElseIf n5 = data_row12("unite2") Then
                    If data_row12("pricing") = "0" Then
                        p1 = data_row12("trem12") : p2 = data_row12("trem13") : p3 = data_row12("trem14")
                        p4 = data_row12("trem15") : p5 = data_row12("trem16") : p6 = data_row12("trem17")
                    ElseIf data_row12("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & t5 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet()
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            t1 = data_row10("mmed")
                            t1 = CDbl(t1)
                        Else
                            t1 = "0"
                        End If
                        ' The base cost is per first unit, and multiplying by sub1 converts it to
                        ' this unit. Base 10 with sub1 = 12 gives 120, and trem12 = 10 then yields
                        ' 120 + 12 = 132.
                        t1 = t1 * CDec(data_row12("sub1"))
                        p1 = t1 + ((t1 * data_row12("trem12")) / 100) : p2 = t1 + ((t1 * data_row12("trem13")) / 100) : p3 = t1 + ((t1 * data_row12("trem14")) / 100)
                        p4 = t1 + ((t1 * data_row12("trem15")) / 100) : p5 = t1 + ((t1 * data_row12("trem16")) / 100) : p6 = t1 + ((t1 * data_row12("trem17")) / 100)
                    End If
                    If aml = "1" Then
                        p1 = p1 / TextBox1.Text.Trim : p2 = p2 / TextBox1.Text.Trim : p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim : p5 = p5 / TextBox1.Text.Trim : p6 = p6 / TextBox1.Text.Trim
                    End If
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(p6.ToString(countn))
                    ' Passing sub1 divides the quantity by the unit size, so the balance is shown
                    ' in this unit.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, t5, data_row12("sub1"))

                ElseIf n5 = data_row12("unite3") Then
                    If data_row12("pricing") = "0" Then
                        p1 = data_row12("trem18") : p2 = data_row12("trem19") : p3 = data_row12("trem20")
                        p4 = data_row12("trem21") : p5 = data_row12("trem22") : p6 = data_row12("trem23")
                    ElseIf data_row12("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & t5 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet()
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            t1 = data_row10("mmed")
                            t1 = CDbl(t1)
                        Else
                            t1 = "0"
                        End If
                        ' The same conversion uses sub2 for the third unit. Base 10 with sub2 = 24
                        ' gives 240 before the trem18 to trem23 markups.
                        t1 = t1 * CDec(data_row12("sub2"))
                        p1 = t1 + ((t1 * data_row12("trem18")) / 100) : p2 = t1 + ((t1 * data_row12("trem19")) / 100) : p3 = t1 + ((t1 * data_row12("trem20")) / 100)
                        p4 = t1 + ((t1 * data_row12("trem21")) / 100) : p5 = t1 + ((t1 * data_row12("trem22")) / 100) : p6 = t1 + ((t1 * data_row12("trem23")) / 100)
                    End If
                    If aml = "1" Then
                        p1 = p1 / TextBox1.Text.Trim : p2 = p2 / TextBox1.Text.Trim : p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim : p5 = p5 / TextBox1.Text.Trim : p6 = p6 / TextBox1.Text.Trim
                    End If
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(p6.ToString(countn))
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, t5, data_row12("sub2"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2545")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the summed profit as a Decimal inside an Object. If an error escapes the per-row
    ''' read, it shows a message and returns Nothing.
    ''' </summary>
    Function Gprofit()
        Dim t3, t6, t4, t8, n4, t1, t2, t5 As String
        Dim pr, pf, t7, t9 As Decimal

        Try
            t5 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Call Lap_datagridveiw1()
            Dim Jam As Decimal = "0"

            ListBox1.Items.Clear()
            ' The loop runs from row 0 through row cr11 inclusive. pio is a form-level flag, reset
            ' on each row, that marks the row to skip.
            For i = 0 To cr11
                Try
                    ' A cell whose Value is Nothing throws on ToString. That row is then skipped
                    ' through pio = "1", the same as a row with an empty Column1.
                    t1 = DataGridView1.Rows(i).Cells("Column7").Value.ToString : t6 = DataGridView1.Rows(i).Cells("Column1").Value.ToString
                    t8 = DataGridView1.Rows(i).Cells("Column4").Value.ToString
                    If t6 = "" Then pio = "1" Else pio = "0"
                Catch ex As Exception
                    pio = "1"
                End Try
                If pio <> "1" Then

                    ' Each kept row runs its own item lookup and cost query. A code matching zero
                    ' or several items adds nothing to the total or the list.
                    strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", t6)
                    data_set11 = New DataSet()
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 = "0" Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        ' mcom is passed three times through Modify_table to give the table name
                        ' used in the cost query below.
                        t2 = data_row11("mcom") : t2 = Modify_table(t2) : t2 = Modify_table(t2) : t2 = Modify_table(t2) : n4 = data_row11("unite1")
                        t3 = data_row11("unite2") : t4 = data_row11("unite3") : t9 = data_row11("sub1") : t7 = data_row11("sub2")

                        ' SQL groups this as bdate < date OR (bdate = date AND orderz <=
                        ' old_orderz). So with Lode_inv = "L", entries on the chosen day count
                        ' only up to old_orderz; otherwise the whole day counts. DESC order with
                        ' top 1 takes the latest row.
                        If Lode_inv = "L" Then
                            strSQL3 = "select top 1 * from " & t2 & " where bdate <'" & t5 & "' or bdate ='" & t5 & "' and orderz <='" & old_orderz & "' order by bdate DESC,orderz DESC"
                        Else
                            strSQL3 = "select top 1 * from " & t2 & " where bdate <='" & t5 & "' order by bdate DESC,orderz DESC"
                        End If

                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet()
                        data_adapter3.Fill(data_set3)
                        da3 = data_set3.Tables(0).Rows.Count - 1
                        ' No history row means zero cost, so the whole Column7 value counts as
                        ' profit.
                        If da3 < 0 Then
                            pr = "0"
                        Else
                            data_row3 = data_set3.Tables(0).Rows(da3)
                            pr = CDbl(data_row3("mmed"))
                        End If
                        If aml = "1" Then
                            pr = pr / TextBox1.Text.Trim
                        End If

                        ' The first-unit cost is scaled to the row's unit in Column4. A unit name
                        ' matching none of the three keeps the first-unit cost.
                        If n4 = t8 Then
                            pr = CDbl(pr * 1)
                        ElseIf t3 = t8 Then
                            pr = CDbl(pr * t9)
                        ElseIf t4 = t8 Then
                            pr = CDbl(pr * t7)
                        End If

                        ' Profit per row is rounded before the Column3 multiplication. For
                        ' example, Column7 = 130 on unit 2 with base cost 10 and sub1 = 12 gives
                        ' pr = 120 and pf = 10, and Column3 = 3 then adds 30 to Jam and to the
                        ' list.
                        pf = t1 - pr : pf = CDbl(pf.ToString(countn)) : pf = pf * DataGridView1.Rows(i).Cells("Column3").Value.ToString

                        ListBox1.Items.Add(pf)
                        Jam = CDbl(Jam + (pf))
                    End If
                End If
55:
            Next
            ' The sum of separately rounded row values is rounded again with countn before it is
            ' returned.
            Jam = CDbl(Jam.ToString(countn))

            Return Jam
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2550")
        End Try
    End Function
    ''' <summary>
    ''' Returns the quantity in trem34 for the item matching i_kode, divided by t3 (the unit size in
    ''' first units) and rounded with countn. It returns 0 unless exactly one item matches. A zero
    ''' t3 makes the division throw, a message appears, and the caller gets Nothing.
    ''' </summary>
    Function Jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)
        Dim cmm, m424 As String
        Try
            cmm = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter3 = New SqlDataAdapter(cmm, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet()
            ' This call overwrites data_set3 and data_row3, the same fields Gprofit uses for its
            ' cost row.
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim m429 As Decimal
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                m424 = data_row3("mcom")
                ' Val takes the leading number of trem34 and gives 0 when there is none. For
                ' example, trem34 = 120 with t3 = 12 returns 10.
                m429 = Val(data_row3("trem34")) : m429 = m429 / t3 : m429 = CDbl(m429.ToString(countn))
            Else
                m429 = "0"
            End If
            Return m429
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2544")
        End Try
    End Function
End Class
