' Computes selling prices, profit and stock on hand for items in treetable1. Each item row holds
' up to three unit names, the factors sub1 and sub2, and a pricing mode. Picking a unit in
' ToolStripComboBox1 recomputes six price levels for the item in i_kode and shows them in
' ToolStripMenuItem1 to ToolStripMenuItem6, with the balance from jard_list in ToolStripMenuItem7.
' gprofit walks DataGridView1 and sums margin times quantity. All three use DateTimePicker1 as the
' cutoff date and share form-level adapters, datasets and rows, and money is divided by TextBox1
' when bas22 is "1".
Imports System.Data.SqlClient
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the price menu whenever another unit is picked. The picked text is matched against
    ''' unite1, unite2 and unite3 in that order, so the first equal name wins, and a unit matching
    ''' none of them leaves the menu as it was. Any exception, such as a non-numeric TextBox1 or a
    ''' null column, is shown in a message box, and menu items already written stay as they are.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            ' The date is formatted as yyyy/MM/dd text and compared to bdate inside the cost query
            ' string.
            Dim dd33 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim ttu1 As String = ToolStripComboBox1.Text
            Dim pric1, pric2, pric3, pric4, pric5, pric6 As Decimal
            ' The code may match the main number or either alternate code (trem10, trem11). A null
            ' i_kode is sent as an empty string.
            strsql12 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so 0 means exactly one matching item. Zero or several
            ' matches skip all pricing.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                'بين يدي الوحده الاولي
                If ttu1 = data_row12.Item("unite1") Then
                    ' With pricing 0, fixed prices are stored per unit, here in pro1 to pro6. With
                    ' pricing 1, prices are cost plus a percentage markup. Any other pricing value
                    ' leaves all six prices at zero.
                    If data_row12.Item("pricing") = 0 Then
                        pric1 = data_row12.Item("pro1")
                        pric2 = data_row12.Item("pro2")
                        pric3 = data_row12.Item("pro3")
                        pric4 = data_row12.Item("pro4")
                        pric5 = data_row12.Item("pro5")
                        pric6 = data_row12.Item("pro6")
                    ElseIf data_row12.Item("pricing") = 1 Then
                        ' The last row up to the chosen date, ordered by bdate then bkind then
                        ' orderz, supplies the cost mmed. With no rows the cost is zero, so every
                        ' price becomes zero.
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & dd33 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        Dim med As Decimal
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            med = data_row10.Item("mmed")
                            med = Convert.ToDouble(med)
                        Else
                            med = Decimal.Zero
                        End If
                        ' Each level is cost plus its percentage: with mmed 10 and pro1 20, pric1
                        ' = 10 + 10*20/100 = 12. The first unit uses the cost unscaled.
                        pric1 = med + ((med * data_row12.Item("pro1")) / 100)
                        pric2 = med + ((med * data_row12.Item("pro2")) / 100)
                        pric3 = med + ((med * data_row12.Item("pro3")) / 100)
                        pric4 = med + ((med * data_row12.Item("pro4")) / 100)
                        pric5 = med + ((med * data_row12.Item("pro5")) / 100)
                        pric6 = med + ((med * data_row12.Item("pro6")) / 100)
                    End If
                    ' The text is converted implicitly, so an empty, non-numeric or zero TextBox1
                    ' raises an error that is caught below.
                    If bas22 = "1" Then
                        pric1 = pric1 / TextBox1.Text.Trim
                        pric2 = pric2 / TextBox1.Text.Trim
                        pric3 = pric3 / TextBox1.Text.Trim
                        pric4 = pric4 / TextBox1.Text.Trim
                        pric5 = pric5 / TextBox1.Text.Trim
                        pric6 = pric6 / TextBox1.Text.Trim
                    End If
                    ' Each value is formatted with countn and parsed back through CDbl. The shown
                    ' number is therefore rounded to that format and shown without trailing zeros.
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(pric1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(pric2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(pric3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(pric4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(pric5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(pric6.ToString(countn))
                    ' The first unit is the base unit, so the stock balance is divided by 1.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & jard_list(i_kode, dd33, 1)
                    'بين يدي الوحده الثانيه
                ElseIf ttu1 = data_row12.Item("unite2") Then
                    ' For the second unit, fixed prices come from trem12 to trem17.
                    If data_row12.Item("pricing") = 0 Then
                        pric1 = data_row12.Item("trem12")
                        pric2 = data_row12.Item("trem13")
                        pric3 = data_row12.Item("trem14")
                        pric4 = data_row12.Item("trem15")
                        pric5 = data_row12.Item("trem16")
                        pric6 = data_row12.Item("trem17")
                    ElseIf data_row12.Item("pricing") = 1 Then

                        strSQL10 = "select * from " & name2 & " where bdate <= '" & dd33 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        Dim med As Decimal
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            med = data_row10.Item("mmed")
                            med = Convert.ToDouble(med)
                        Else
                            med = Decimal.Zero
                        End If

                        ' The cost is scaled by sub1, the base units in one second unit. For
                        ' example, mmed 10 and sub1 12 give 120, and a trem12 of 25 then makes
                        ' pric1 150.
                        med = med * CDec(data_row12.Item("sub1"))
                        pric1 = med + ((med * data_row12.Item("trem12")) / 100)
                        pric2 = med + ((med * data_row12.Item("trem13")) / 100)
                        pric3 = med + ((med * data_row12.Item("trem14")) / 100)
                        pric4 = med + ((med * data_row12.Item("trem15")) / 100)
                        pric5 = med + ((med * data_row12.Item("trem16")) / 100)
                        pric6 = med + ((med * data_row12.Item("trem17")) / 100)
                    End If
                    If bas22 = "1" Then
                        pric1 = pric1 / TextBox1.Text.Trim
                        pric2 = pric2 / TextBox1.Text.Trim
                        pric3 = pric3 / TextBox1.Text.Trim
                        pric4 = pric4 / TextBox1.Text.Trim
                        pric5 = pric5 / TextBox1.Text.Trim
                        pric6 = pric6 / TextBox1.Text.Trim
                    End If
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(pric1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(pric2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(pric3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(pric4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(pric5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(pric6.ToString(countn))
                    ' The balance is expressed in second units by dividing by sub1.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & jard_list(i_kode, dd33, data_row12.Item("sub1"))

                    'بين يدي الوحده الثالثه
                ElseIf ttu1 = data_row12.Item("unite3") Then
                    ' For the third unit, fixed prices come from trem18 to trem23, and the cost is
                    ' scaled by sub2 below.
                    If data_row12.Item("pricing") = 0 Then
                        pric1 = data_row12.Item("trem18")
                        pric2 = data_row12.Item("trem19")
                        pric3 = data_row12.Item("trem20")
                        pric4 = data_row12.Item("trem21")
                        pric5 = data_row12.Item("trem22")
                        pric6 = data_row12.Item("trem23")
                    ElseIf data_row12.Item("pricing") = 1 Then

                        strSQL10 = "select * from " & name2 & " where bdate <= '" & dd33 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        Dim med As Decimal
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            med = data_row10.Item("mmed")
                            med = Convert.ToDouble(med)
                        Else
                            med = Decimal.Zero
                        End If

                        ' sub2 plays the same role for the third unit: mmed 2 and sub2 6 give a
                        ' cost of 12.
                        med = med * CDec(data_row12.Item("sub2"))
                        pric1 = med + ((med * data_row12.Item("trem18")) / 100)
                        pric2 = med + ((med * data_row12.Item("trem19")) / 100)
                        pric3 = med + ((med * data_row12.Item("trem20")) / 100)
                        pric4 = med + ((med * data_row12.Item("trem21")) / 100)
                        pric5 = med + ((med * data_row12.Item("trem22")) / 100)
                        pric6 = med + ((med * data_row12.Item("trem23")) / 100)
                    End If
                    If bas22 = "1" Then
                        pric1 = pric1 / TextBox1.Text.Trim
                        pric2 = pric2 / TextBox1.Text.Trim
                        pric3 = pric3 / TextBox1.Text.Trim
                        pric4 = pric4 / TextBox1.Text.Trim
                        pric5 = pric5 / TextBox1.Text.Trim
                        pric6 = pric6 / TextBox1.Text.Trim
                    End If
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(pric1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(pric2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(pric3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(pric4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(pric5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(pric6.ToString(countn))
                    ' The balance is expressed in third units by dividing by sub2.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & jard_list(i_kode, dd33, data_row12.Item("sub2"))

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2545")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the total profit of the grid lines after lap_datagridveiw1 runs, rounded through
    ''' countn. Rows 0 to cr11 are read. The function is declared without a type, so it returns
    ''' Object, and after an exception it shows a message and returns Nothing.
    ''' </summary>
    Public Function gprofit()
        Try
            Dim dd As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim i As Integer
            Dim m_mcode As String
            Dim a_namee As String

            Dim u3 As String
            Dim u2 As String
            Dim u1 As String
            Dim s0 As Decimal
            Dim s2 As Decimal
            Dim m_p As Decimal
            Dim neseta1 As Decimal
            Dim s_stype As String
            Dim s_unite As String

            lap_datagridveiw1()

            Dim sum_profits As Decimal = Decimal.Zero

            For i = 0 To cr11
                Try
                    ' A failure reading these cells marks the row as skipped through the
                    ' form-level flag pio, the same as an empty item code. This includes a null
                    ' value or an index past the grid's last row.
                    s_stype = DataGridView1.Rows(i).Cells("Column7").Value.ToString
                    m_mcode = DataGridView1.Rows(i).Cells("Column1").Value.ToString
                    s_unite = DataGridView1.Rows(i).Cells("Column4").Value.ToString
                    If m_mcode = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch ex As Exception
                    pio = 1
                End Try
                If pio <> 1 Then

                    ' This is the same code lookup as the price handler. An item matching zero or
                    ' several rows adds nothing.
                    strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", m_mcode)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1

                    If kk11 = 0 Then

                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        ' The name of the item's movement table is mcom passed three times through
                        ' Modify_table.
                        a_namee = data_row11.Item("mcom")
                        a_namee = Modify_table(a_namee)
                        a_namee = Modify_table(a_namee)
                        a_namee = Modify_table(a_namee)

                        u1 = data_row11.Item("unite1")
                        u2 = data_row11.Item("unite2")
                        u3 = data_row11.Item("unite3")
                        ' s2 holds sub1, the second-unit factor, and s0 holds sub2, the third-unit
                        ' factor.
                        s2 = data_row11.Item("sub1")
                        s0 = data_row11.Item("sub2")

                        ' The last row up to the date, ordered by bdate then orderz, gives the
                        ' base-unit cost mmed, or zero if there are none.
                        query3 = "select * from " & a_namee & " where bdate <= '" & dd & "' order by bdate,orderz "
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        da3 = data_set3.Tables(0).Rows.Count - 1
                        If da3 < 0 Then
                            neseta1 = 0
                        Else
                            data_row3 = data_set3.Tables(0).Rows(da3)
                            neseta1 = CDbl(data_row3.Item("mmed"))
                        End If

                        ' Dividing before the unit scaling gives the same result as the price
                        ' handler's order, since both steps only multiply or divide.
                        If (bas22 = "1") Then
                            neseta1 = (neseta1 / TextBox1.Text.Trim)
                        End If

                        ' A unit matching none of the three names keeps the base-unit cost.
                        If (u1 = s_unite) Then
                            neseta1 = neseta1 * 1
                        ElseIf u2 = s_unite Then
                            neseta1 = neseta1 * s2
                        ElseIf u3 = s_unite Then
                            neseta1 = neseta1 * s0
                        End If

                        Dim net As Decimal

                        ' Column7 is the line price and Column3 the quantity, both converted
                        ' implicitly from text. A first-unit line priced 15 with cost 10 and
                        ' quantity 3 adds (15 - 10) * 3 = 15, and a price below cost adds a
                        ' negative amount.
                        net = (s_stype - neseta1) * DataGridView1.Rows(i).Cells("Column3").Value.ToString
                        sum_profits = sum_profits + net

                    End If
                End If
            Next
            ' Rounding happens once on the total, not per line.
            sum_profits = CDbl(sum_profits.ToString(countn))
            Return sum_profits

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2550")
        End Try

    End Function
    ''' <summary>
    ''' Returns the stock of the item in i_kode up to the date text t2, expressed in units of size
    ''' t3. If the lookup does not match exactly one row, the result is zero. After an exception it
    ''' shows a message and returns Nothing.
    ''' </summary>
    Public Function jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)
        Try

            Dim name11 As String
            Dim strsql As String
            Dim m_jard As Decimal

            strsql = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            ' data_adapter3, data_set3 and data_row3 are form-level fields that gprofit also
            ' assigns, so each call replaces what the other left there.
            data_adapter3 = New SqlClient.SqlDataAdapter(strsql, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 = 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                name11 = data_row3.Item("mcom")
                name11 = Modify_table(name11)
                name11 = Modify_table(name11)
                name11 = Modify_table(name11)
                ' Unlike the cost queries, this reads every row up to the date, not just the last.
                Dim query3 = "select * from " & name11 & " where bdate <= '" & t2 & "' order by bdate "
                data_adapter4 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                Dim kk4 As Integer = data_set4.Tables(0).Rows.Count - 1


                m_jard = Decimal.Zero
                For i = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ' The balance is the running total of a_in minus a_out: ins of 100 and outs of
                    ' 40 leave 60.
                    m_jard = m_jard + data_row4.Item("a_in") - data_row4.Item("a_out")
                Next
                ' Dividing by the unit factor converts from base units: 60 with t3 = 12 gives 5. A
                ' t3 of zero raises a divide-by-zero error, which is reported through the catch
                ' below.
                m_jard = m_jard / t3
                ' The balance is rounded through the countn format, the same as the prices.
                m_jard = CDbl(m_jard.ToString(countn))
            End If
            Return m_jard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2544")
        End Try

    End Function
End Class
