' Shows the selling prices and stock balance of one item and totals a profit figure over the rows
' of DataGridView1. Item settings come from treetable1, where the item code can match mnumber,
' trem10 or trem11, and each lookup goes ahead only when exactly one row matches. A per-item
' movement table supplies two things up to the date in DateTimePicker1: the base cost, taken as
' mmed of the last row, and the balance, taken as the sum of a_in minus a_out. The second and
' third units scale these amounts by sub1 and sub2, and when bas331 is "1" amounts are divided by
' the number in TextBox1. Working results pass through shared adapter, dataset, row and count
' fields, so jard_list overwrites data_adapter3, data_set3, data_row3 and kk3, which gprofit also
' uses.
Imports System.Data.SqlClient
Partial Public Class Form167
    Inherits Form

    ''' <summary>
    ''' Fills ToolStripMenuItem1 to 6 with six price tiers of item i_kode for the unit chosen in the
    ''' combo, and ToolStripMenuItem7 with its balance in that unit.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            ' The date is kept as yyyy/MM/dd text so the bdate filters below compare it as a
            ' string inside the SQL.
            Dim s As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim t As String = ToolStripComboBox1.Text
            Dim p1, p2, p3, p4, p5, p6 As Decimal
            strsql12 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@code", If(i_kode, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so 0 means exactly one match; with no match or several
            ' matches nothing is updated and the menu items keep their previous text.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' The selected unit text decides which block of price columns is used; if it
                ' matches none of unite1 to unite3, nothing changes.
                If t = data_row12("unite1") Then
                    ' Pricing mode 0 reads the six stored prices as they are; mode 1 treats the
                    ' same columns as percentage markups on the latest cost.
                    If data_row12("pricing") = 0 Then
                        p1 = data_row12("pro1") : p2 = data_row12("pro2") : p3 = data_row12("pro3") : p4 = data_row12("pro4") : p5 = data_row12("pro5") : p6 = data_row12("pro6")
                    ElseIf data_row12("pricing") = 1 Then
                        ' Rows are ordered by bdate, bkind and orderz, so the last row is the
                        ' latest movement on or before the chosen date.
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & s & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        ' zzz is the base cost, and each tier below adds its markup percent, for
                        ' example zzz 10 and pro1 20 give p1 = 10 + 200/100 = 12.
                        Dim zzz As Decimal
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            zzz = data_row10("mmed")
                            zzz = CDbl(zzz)
                        Else
                            ' With no movement rows the base cost is 0, so every mode-1 tier shows
                            ' 0.
                            zzz = 0
                        End If
                        '++++++++++++++++++++++++++++++++++++++++++
                        p1 = zzz + ((zzz * data_row12("pro1")) / 100)
                        p2 = zzz + ((zzz * data_row12("pro2")) / 100)
                        p3 = zzz + ((zzz * data_row12("pro3")) / 100)
                        p4 = zzz + ((zzz * data_row12("pro4")) / 100)
                        p5 = zzz + ((zzz * data_row12("pro5")) / 100)
                        p6 = zzz + ((zzz * data_row12("pro6")) / 100)
                    End If
                    ' When bas331 is "1" each tier is divided by the TextBox1 value; empty,
                    ' non-numeric or zero text raises an exception that the Catch below reports.
                    If bas331 = "1" Then
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    ' Formatting with countn and parsing back rounds the value to that format, so
                    ' the label shows the rounded number.
                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(p6.ToString(countn))
                    '++++++++++++++++++++++++++++++++++++++++++++++
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & jard_list(i_kode, s, 1)
                ElseIf t = data_row12("unite2") Then
                    If data_row12("pricing") = 0 Then
                        ' Fixed prices for the second unit are kept in trem12 to trem17.
                        p1 = data_row12("trem12") : p2 = data_row12("trem13") : p3 = data_row12("trem14") : p4 = data_row12("trem15") : p5 = data_row12("trem16") : p6 = data_row12("trem17")
                    ElseIf data_row12("pricing") = 1 Then
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & s & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        Dim zzz As Decimal
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            zzz = data_row10("mmed")
                            zzz = CDbl(zzz)
                        Else
                            zzz = 0
                        End If
                        '++++++++++++++++++++++++++++++++++++++++++
                        zzz = zzz * CDec(data_row12("sub1"))
                        p1 = zzz + ((zzz * data_row12("trem12")) / 100)
                        p2 = zzz + ((zzz * data_row12("trem13")) / 100)
                        p3 = zzz + ((zzz * data_row12("trem14")) / 100)
                        p4 = zzz + ((zzz * data_row12("trem15")) / 100)
                        p5 = zzz + ((zzz * data_row12("trem16")) / 100)
                        p6 = zzz + ((zzz * data_row12("trem17")) / 100)
                    End If
                    If bas331 = "1" Then
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(p6.ToString(countn))
                    '++++++++++++++++++++++++++++++++++++++++++++++
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & jard_list(i_kode, s, data_row12("sub1"))
                ElseIf t = data_row12("unite3") Then
                    If data_row12("pricing") = 0 Then
                        ' Fixed prices for the third unit are kept in trem18 to trem23.
                        p1 = data_row12("trem18") : p2 = data_row12("trem19") : p3 = data_row12("trem20") : p4 = data_row12("trem21") : p5 = data_row12("trem22") : p6 = data_row12("trem23")
                    ElseIf data_row12("pricing") = 1 Then
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & s & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        Dim zzz As Decimal
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            zzz = data_row10("mmed")
                            zzz = CDbl(zzz)
                        Else
                            zzz = 0
                        End If
                        '++++++++++++++++++++++++++++++++++++++++++
                        zzz = zzz * CDec(data_row12("sub2"))
                        p1 = zzz + ((zzz * data_row12("trem18")) / 100)
                        p2 = zzz + ((zzz * data_row12("trem19")) / 100)
                        p3 = zzz + ((zzz * data_row12("trem20")) / 100)
                        p4 = zzz + ((zzz * data_row12("trem21")) / 100)
                        p5 = zzz + ((zzz * data_row12("trem22")) / 100)
                        p6 = zzz + ((zzz * data_row12("trem23")) / 100)
                    End If
                    If bas331 = "1" Then
                        p1 = p1 / TextBox1.Text.Trim
                        p2 = p2 / TextBox1.Text.Trim
                        p3 = p3 / TextBox1.Text.Trim
                        p4 = p4 / TextBox1.Text.Trim
                        p5 = p5 / TextBox1.Text.Trim
                        p6 = p6 / TextBox1.Text.Trim
                    End If
                    ToolStripMenuItem1.Text = "جملة           :    " & CDbl(p1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة    :    " & CDbl(p2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع          :    " & CDbl(p3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير        :    " & CDbl(p4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق          :    " & CDbl(p5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك       :    " & CDbl(p6.ToString(countn))
                    '++++++++++++++++++++++++++++++++++++++++++++++
                    ToolStripMenuItem7.Text = "رصيد الكمية  :  " & jard_list(i_kode, s, data_row12("sub2"))
                End If
            End If
        Catch ex As Exception
            ' Any failure in the lookups or arithmetic is shown in a message box, and the menu
            ' items keep whatever text was already set.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2545")
        End Try
    End Sub
    '======================================================================================================
    Function gprofit()
        ' Adds up (price - cost) × Column3 over grid rows 0 to cr11, pricing cost from the latest
        ' mmed up to the chosen date in the unit named in Column4.
        Try
            Dim mc As String
            Dim um, um1, um2, umres As String
            Dim um4, um5 As Decimal
            Dim uitem As String
            Dim gqy As String
            Dim gpris, gtotal, gura2 As Decimal
            Dim gdate As String
            gdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' lap_datagridveiw1 is called before the loop, which then reads rows 0 to cr11
            ' inclusive.
            Call lap_datagridveiw1()
            gtotal = 0
            For i As Integer = 0 To cr11
                Try
                    ' An empty cell Value makes ToString throw, so rows with missing cells, like
                    ' rows with a blank item code, are flagged with pio = 1 and skipped.
                    gqy = DataGridView1.Rows(i).Cells("Column7").Value.ToString
                    uitem = DataGridView1.Rows(i).Cells("Column1").Value.ToString()
                    umres = DataGridView1.Rows(i).Cells("Column4").Value.ToString
                    If uitem = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch ex As Exception
                    pio = 1
                End Try
                If pio <> 1 Then
                    strsql11 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@code", If(uitem, ""))
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    ' Only an item code that matches exactly one treetable1 row adds to the total.
                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        mc = data_row11("mcom")
                        ' mcom passes through Modify_table three times, and the result is used as
                        ' the name of the movement table queried below.
                        mc = Modify_table(mc)
                        mc = Modify_table(mc)
                        mc = Modify_table(mc)
                        um = data_row11("unite1")
                        um1 = data_row11("unite2")
                        um2 = data_row11("unite3")
                        um4 = data_row11("sub1")
                        um5 = data_row11("sub2")
                        '=============================================================================================================
                        query3 = "select * from " & mc & " where bdate <= '" & gdate & "' order by bdate,orderz "
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        ' da3 is the last row index; with no rows on or before the date the cost
                        ' is 0, so that row's whole price counts as profit.
                        da3 = data_set3.Tables(0).Rows.Count - 1
                        If da3 < 0 Then
                            gpris = 0
                        Else
                            data_row3 = data_set3.Tables(0).Rows(da3)
                            gpris = CDbl(data_row3("mmed"))
                        End If
                        ' The cost is divided by TextBox1 only here, before unit scaling; Column7
                        ' is used as it is read from the grid.
                        If bas331 = "1" Then
                            gpris = gpris / TextBox1.Text.Trim
                        End If
                        ' First unit keeps the cost, second multiplies by sub1, third by sub2; a
                        ' unit matching none leaves the cost unscaled.
                        If um = umres Then
                            gpris = gpris * 1
                        ElseIf um1 = umres Then
                            gpris = gpris * um4
                        ElseIf um2 = umres Then
                            gpris = gpris * um5
                        End If
                        '=============================================================================================================
                        gura2 = (gqy - gpris) * DataGridView1.Rows(i).Cells("Column3").Value.ToString
                        gtotal = gtotal + gura2
                    End If
                End If
55:
            Next
            ' The total is rounded through the countn format before it is returned.
            gtotal = CDbl(gtotal.ToString(countn))
            Return gtotal
        Catch ex As Exception
            ' After an exception the function reaches its end without Return, so the caller
            ' receives Nothing rather than a number.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2550")
        End Try
    End Function
    '============================================================================================================================
    Function jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)
        ' Returns the balance of item i_kode up to date t2, in units of size t3, or 0 when the
        ' item lookup does not give exactly one row.
        Try
            Dim sql12 As String
            Dim name2, sql20 As String
            Dim m1 As Decimal = 0
            sql12 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
            data_adapter3 = New SqlDataAdapter(sql12, CSUD)
            ' The lookup is keyed on i_kode, which is the value the handler also passes in t1.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@code", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                name2 = Modify_table(data_row3("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' Only bdate limits the rows, so every movement up to and including t2 enters the
                ' sum.
                sql20 = "select * from " & name2 & " where bdate <= '" & t2 & "' order by bdate "
                data_adapter4 = New SqlDataAdapter(sql20, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                Dim t5 As Integer = data_set4.Tables(0).Rows.Count - 1
                m1 = 0
                For i = 0 To t5
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ' Each row adds its incoming quantity and subtracts its outgoing one, giving a
                    ' running balance in first units.
                    m1 = m1 + data_row4("a_in") - data_row4("a_out")
                Next
                ' Dividing by t3 converts the balance to the requested unit, for example 100 in
                ' and 40 out give 60, and with t3 12 that is 5; a t3 of 0 raises an exception that
                ' is caught below.
                m1 = m1 / t3
                m1 = CDbl(m1.ToString(countn))
            End If
            Return m1
        Catch ex As Exception
            ' On failure the message is shown and the caller receives Nothing, which the handler
            ' appends to the balance label.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2544")
        End Try
    End Function
    '=====================================================================================================================

End Class
