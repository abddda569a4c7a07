' Shows price tiers and a stock balance for one item, in the unit chosen on the form, and totals
' profit over the rows of DataGridView1, all as of the date in DateTimePicker1. Prices come from
' the item's treetable1 row. Each tier is either a fixed price or a markup percent on the latest
' mmed cost, scaled by sub1 or sub2 for the second and third units and divided by TextBox1 when
' aml is "1". Jard_list and Gprofit find an item's movement table by passing mcom through
' Modify_table. The methods pass results through form-level fields, so i_kode, name2, CSUD, countn
' and aml must already hold values before the handler or Gprofit runs.
Imports System.Data.SqlClient

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    '-----------------------------------------

    '------------------------------------------
    '------------------------------------------
    '-------------------------------------------------------------
    '---------------------------------------------------------
    '-------------------------------------------------------------

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        '--------------------------------------------------------------
        Try
            ' In Format, "/" stands for the current culture's date separator. The date reaches SQL
            ' as a string and is compared with bdate there.
            Dim c_date As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The combo text is compared with unite1, then unite2, then unite3, and the first
            ' match wins. If two unit names are equal, only the earlier branch can ever run. If
            ' the text matches none of them, no menu item changes.
            Dim g_name As String = ToolStripComboBox1.Text
            '--------------------------------------------------------------
            strsql12 = "select * from treetable1 where mnumber = @mnumber "
            ' Reads the item row whose mnumber equals i_kode, which holds the item number of the
            ' current item.
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' If i_kode is Nothing, an empty string is sent as the parameter value instead.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mnumber", If(i_kode, ""))
            ' Each call builds a new DataSet, so rows from an earlier selection are never mixed
            ' in.
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' kk12 is a form-level field, so the row index stays visible to other code after this
            ' handler returns.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            '------------------------------------------
            Dim p1, p2, p3, p4, p5, p6 As Decimal
            ' kk12 is the row count minus one, so this block runs only when exactly one item row
            ' matches; with no match or with duplicate item numbers, all seven menu items keep the
            ' previous item's values.
            If kk12 = 0 Then
                ' kk12 is 0 here, so this is the first and only matching row.
                data_row12 = data_set12.Tables(0).Rows(kk12)
                '-----------------------------------------------------------------
                If g_name = data_row12("unite1") Then
                    '-----------------------------------------------------------------
                    If data_row12("pricing") = 0 Then
                        ' The p locals start at 0. If pricing is neither 0 nor 1, none of these
                        ' branches assign them, and all six tiers are shown as 0.
                        p1 = CDec(data_row12("pro1"))
                        p2 = CDec(data_row12("pro2"))
                        p3 = CDec(data_row12("pro3"))
                        p4 = CDec(data_row12("pro4"))
                        p5 = CDec(data_row12("pro5"))
                        p6 = CDec(data_row12("pro6"))
                        '-----------------------------------------------------------------
                    ElseIf data_row12("pricing") = 1 Then
                        ' With markup pricing, the base cost is mmed from the last row dated on or
                        ' before the picked date, in bdate, bkind, orderz order. If there are no
                        ' rows the cost is 0, so all six tiers come out as 0.
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        ' name2 is a form-level table name, used here as it stands. Gprofit builds
                        ' its cost table name from mcom instead, and it sorts only by bdate and
                        ' orderz.
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", c_date)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        Dim t2 As Decimal
                        If kk10 >= 0 Then
                            ' The last row after sorting is the latest dated row. Among rows with
                            ' the same date, it is the one with the highest bkind and then the
                            ' highest orderz.
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            t2 = data_row10("mmed")
                            t2 = Convert.ToDouble(t2)
                        Else
                            t2 = 0
                        End If
                        '------------------------------------------------------------------------------------------------------------------------
                        p1 = t2 + ((t2 * data_row12("pro1")) / 100)
                        p2 = t2 + ((t2 * data_row12("pro2")) / 100)
                        p3 = t2 + ((t2 * data_row12("pro3")) / 100)
                        p4 = t2 + ((t2 * data_row12("pro4")) / 100)
                        p5 = t2 + ((t2 * data_row12("pro5")) / 100)
                        p6 = t2 + ((t2 * data_row12("pro6")) / 100)
                        '------------------------------------------------------------------------
                    End If
                    '------------------------------------------------------------------
                    If aml = "1" Then
                        ' TextBox1.Text is converted implicitly to a number. For example, p1 =
                        ' 3000 and text "1500" give 2. Empty or non-numeric text throws before any
                        ' menu item is set, so the Catch below runs and all seven items keep their
                        ' old text.
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    '==========================
                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(p6.ToString(countn))
                    '-----------------------------------------------------------------
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & Jard_list(data_row12("mcom"), c_date, 1)

                    '---------------------------------------------------------------------------------
                ElseIf g_name = data_row12("unite2") Then

                    ' Unit 2 keeps its six tiers in trem12 to trem17, and unit 3 keeps them in
                    ' trem18 to trem23. They are fixed prices or markup percents, as with pro1 to
                    ' pro6. Each markup is applied to the last mmed cost scaled by sub1 or sub2.
                    If data_row12("pricing") = 0 Then
                        ' For unit 2 with fixed pricing, trem12 to trem17 are taken as they are,
                        ' with no sub1 scaling.
                        p1 = data_row12("trem12")
                        p2 = data_row12("trem13")
                        p3 = data_row12("trem14")
                        p4 = data_row12("trem15")
                        p5 = data_row12("trem16")
                        p6 = data_row12("trem17")
                        '-----------------------------------------------------------------
                    ElseIf data_row12("pricing") = 1 Then
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", c_date)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        Dim t2 As Decimal
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            t2 = data_row10("mmed")
                            t2 = Convert.ToDouble(t2)
                        Else
                            t2 = 0
                        End If

                        '------------------------------------------------------------------------------------------------------------------------
                        t2 = t2 * CDec(data_row12("sub1"))
                        p1 = t2 + ((t2 * data_row12("trem12")) / 100)
                        p2 = t2 + ((t2 * data_row12("trem13")) / 100)
                        p3 = t2 + ((t2 * data_row12("trem14")) / 100)
                        p4 = t2 + ((t2 * data_row12("trem15")) / 100)
                        p5 = t2 + ((t2 * data_row12("trem16")) / 100)
                        p6 = t2 + ((t2 * data_row12("trem17")) / 100)
                        '--------------------------------------------
                    End If
                    '-------------------------------------------------
                    If aml = "1" Then
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    '==========================
                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(p6.ToString(countn))
                    '-----------------------------------------------------------------
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & Jard_list(data_row12("mcom"), c_date, data_row12("sub1"))
                    '----------------------------------------------------------
                ElseIf g_name = data_row12("unite3") Then
                    '------------------------------------------
                    If data_row12("pricing") = 0 Then
                        ' For unit 3 with fixed pricing, trem18 to trem23 are used unscaled, in
                        ' the same way as unit 2.
                        p1 = data_row12("trem18")
                        p2 = data_row12("trem19")
                        p3 = data_row12("trem20")
                        p4 = data_row12("trem21")
                        p5 = data_row12("trem22")
                        p6 = data_row12("trem23")
                        '-----------------------------------------------------------------
                    ElseIf data_row12("pricing") = 1 Then
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", c_date)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        Dim t2 As Decimal
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            t2 = data_row10("mmed")
                            t2 = Convert.ToDouble(t2)
                        Else
                            t2 = 0
                        End If
                        '------------------------------------------------------------------------------------------------------------------------
                        t2 = t2 * CDec(data_row12("sub2"))
                        p1 = t2 + ((t2 * data_row12("trem18")) / 100)
                        p2 = t2 + ((t2 * data_row12("trem19")) / 100)
                        p3 = t2 + ((t2 * data_row12("trem20")) / 100)
                        p4 = t2 + ((t2 * data_row12("trem21")) / 100)
                        p5 = t2 + ((t2 * data_row12("trem22")) / 100)
                        p6 = t2 + ((t2 * data_row12("trem23")) / 100)
                        '------------------------------------------------------------------------
                    End If
                    '---------------------------------------------------------
                    If aml = "1" Then
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    '==========================
                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(p6.ToString(countn))
                    '------------------------------------------
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & Jard_list(data_row12("mcom"), c_date, data_row12("sub2"))
                    '--------------------------------------------------------------------------
                End If
            End If


            '==========================
        Catch x As Exception
            ' The balance lookup in Jard_list shows its own message. Its failure does not reach
            ' this handler, and the balance label then shows an empty value.
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "DorroRio - R1158")
        End Try
    End Sub
    '------------------------------------------------------------------
    Public Function Gprofit()
        ' Each grid row with an item number adds (Column7 value minus the unit cost) times
        ' Column3. The unit cost is the latest mmed on or before the picked date, divided by
        ' TextBox1 when aml is "1" and then scaled to the row's unit.
        Try
            '------------------------------------------------------------------------------------
            Dim c_date As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Lap_datagridveiw1 runs before any grid row is read.
            Lap_datagridveiw1()
            ' aa holds the unit cost, bb holds one row's profit and totall1 holds the running sum.
            Dim oo, kind_od, oo2, vv As String
            Dim aa, bb, totall1 As Decimal
            '--------------------------------------------------------------------------------------------
            totall1 = 0.0
            ' The loop runs from 0 to cr11 inclusive. A row whose cells cannot be read falls into
            ' the inner Catch and is skipped, not counted.
            For i As Integer = 0 To cr11
                '-------------------------------------------------------
                Try
                    ' Only these three cell reads are inside the inner Try, so a failure reading
                    ' them only skips that row.
                    kind_od = DataGridView1.Rows(i).Cells("Column7").Value
                    oo = DataGridView1.Rows(i).Cells("Column1").Value
                    oo2 = DataGridView1.Rows(i).Cells("Column4").Value
                    '-------------------------------------------------------
                    If oo = "" Then
                        ' pio is a form-level flag: 1 means skip this row, 0 means process it.
                        ' Rows with an empty item number in Column1 are skipped.
                        pio = 1
                    Else
                        pio = 0
                    End If
                    '-------------------------------------------------------
                Catch ex As Exception
                    ' A null cell, or a missing column or row, lands here, and the row is treated
                    ' as empty.
                    pio = 1
                End Try
                '-------------------------------------------------------
                If pio <> 1 Then
                    '-------------------------------------------------------
                    strsql11 = "select * from treetable1 where mnumber = @mnumber "
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    ' Each row's item number is looked up separately, so a grid with N item rows
                    ' runs N item queries plus N cost queries.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", oo)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    '---------------------------------------------
                    If kk11 = 0 Then
                        ' Rows whose item number matches zero rows, or more than one row, in
                        ' treetable1 add nothing to the total.
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        vv = data_row11("mcom")
                        ' The table name is mcom passed through Modify_table three times.
                        ' Jard_list does the same, so the cost and the balance are read from the
                        ' same table.
                        vv = Modify_table(vv)
                        vv = Modify_table(vv)
                        vv = Modify_table(vv)
                        Dim unite_1 As String = data_row11("unite1")
                        Dim unite_2 As String = data_row11("unite2")
                        Dim unite_3 As String = data_row11("unite3")
                        ' If sub1 or sub2 is DBNull, this conversion throws. That exception is
                        ' outside the inner Try, so the whole calculation stops and the outer
                        ' Catch runs.
                        Dim sub_1 As Decimal = data_row11("sub1")
                        Dim sub_2 As Decimal = data_row11("sub2")
                        '--------------------------------------------------------------------------------------------
                        query3 = "select * from " & vv & " where bdate <= @bdate order by bdate,orderz "
                        ' The last row after sorting by bdate then orderz supplies the cost. When
                        ' there are no rows on or before the date, the cost is 0, and the full
                        ' Column7 value then counts as profit.
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", c_date)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        da3 = data_set3.Tables(0).Rows.Count - 1
                        '-----------------------------------------------
                        If da3 < 0 Then
                            aa = 0
                        Else
                            data_row3 = data_set3.Tables(0).Rows(da3)
                            aa = CDbl(data_row3("mmed"))
                        End If
                        '-----------------------------------------------
                        If aml = "1" Then
                            ' The TextBox1 division comes before the unit scaling. Because both
                            ' are plain multiplication or division, the order does not change the
                            ' result.
                            aa = aa / TextBox1.Text.Trim
                        End If
                        '======================================
                        If unite_1 = oo2 Then
                            aa = aa * 1
                        ElseIf unite_2 = oo2 Then
                            aa = aa * sub_1
                        ElseIf unite_3 = oo2 Then
                            aa = aa * sub_2
                        End If
                        '-------------------------------------------------
                        bb = (CDbl(kind_od) - aa) * DataGridView1.Rows(i).Cells("Column3").Value
                        ' Rows priced below cost add negative amounts, so the total can fall below
                        ' zero.
                        totall1 = totall1 + bb
                    End If
                    '-------------------------------------------------
                End If
                '--------------------------------------------------------------------------------------------
55:
            Next i
            ' Rounding to countn happens once, on the total, not on each line.
            totall1 = CDbl(totall1.ToString(countn))
            ' The function has no return type, so it returns Object, and it returns Nothing when
            ' an exception reaches the outer Catch.
            Gprofit = totall1
        Catch x As Exception
            ' After this message, the caller receives Nothing instead of a number.
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "DorroRio - R1159")
        End Try
    End Function
    '-------------------------------------------------------------------------

    '-------------------------------------------------------------------------
    Public Function Jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)
        ' t1 is the item's mcom, t2 is the date as a yyyy/MM/dd string, and t3 is the divisor that
        ' turns base units into the chosen unit. The result is an Object, and it is Nothing when
        ' anything in this method fails.
        Try
            '------------------------------------------------------------------------------------
            Dim vv, strSQL4 As String
            Dim aa As Decimal
            '--------------------------------------------------------------------------------------------
            vv = Modify_table(t1)
            vv = Modify_table(vv)
            vv = Modify_table(vv)
            '--------------------------------------------------------------------------------------------

            strSQL4 = "select * from " & vv & " where bdate <= @bdate order by bdate "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            ' If t2 is Nothing, an empty string is sent as the date parameter instead.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@bdate", If(t2, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            '------------------------------------------------------------
            Dim s1 As Integer = data_set4.Tables(0).Rows.Count - 1
            ' With no rows, s1 is -1, the loop does not run, and the balance is 0.
            aa = 0
            ' This loop uses the class field i, not a local, so each call leaves i at the row
            ' count.
            For i = 0 To s1
                data_row4 = data_set4.Tables(0).Rows(i)
                ' The balance is all incoming minus all outgoing quantity, for every row dated on
                ' or before the date, counted in base units.
                aa = aa + data_row4("a_in") - data_row4("a_out")
            Next i
            '------------------------------------------------------------------------
            aa = aa / t3
            ' As in the price display, the value is formatted with countn and parsed back, so it
            ' comes out rounded to countn's decimals.
            aa = CDbl(aa.ToString(countn))
            Jard_list = aa
        Catch x As Exception
            ' The message is shown here, so a caller such as the combo handler gets Nothing back
            ' and shows no error of its own.
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "DorroRio - R1160")
        End Try

    End Function
End Class
