' When a grid line is released, the form looks up the line's item code in treetable1 and reads its
' unit names and conversion factors. It then queries that item's own movement table for its latest
' sale, customer, purchase and average-cost prices and shows them in context menu items. Picking a
' unit in ToolStripComboBox1 fills six price levels and a quantity balance from Jard_list. Gprofit
' walks the grid lines and totals price minus cost times quantity. MouseUp sets the shared fields
' i_kode and name2, and both the combo handler and Jard_list read them, so a grid click must come
' first.
Imports System.Data.SqlClient


Partial Public Class form253
    Inherits Form

    ''' <summary>
    ''' Each price found below is in the item's first unit. It is scaled to the line's unit,
    ''' optionally divided by TextBox1, and written into menu items 8 to 11.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            ' Commits any pending cell edit so that the Column1 and Column4 values read below are
            ' the ones the user just typed.
            DataGridView1.EndEdit()
            Dim idx As Integer
            Dim M1, M2 As String
            Dim D1, D2, D3 As String
            Dim Prev, Prev2, BPrev, BPrev2, Prev3, Prev4 As Decimal
            Try
                ' The Integer index is turned into a string and converted back to Integer when
                ' assigned to idx.
                idx = DataGridView1.CurrentRow.Index.ToString
                ' If there is no current row, or Column1 holds Nothing, ToString throws. The
                ' handler then exits without touching the menu or the combo.
                i_kode = DataGridView1.Rows(idx).Cells("Column1").Value.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            ' A line typed by its code has no unit in form253; its price levels are still listed.
            M1 = Convert.ToString(DataGridView1.Rows(idx).Cells("Column4").Value)
            ' The date is passed as a yyyy/MM/dd string, and the purchase queries below compare
            ' bdate against it.
            D1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The line's units go in ToolStripComboBox1; choosing the first one writes the price
            ' levels into the menu items, as Form263 does.
            ToolStripComboBox1.Items.Clear()
            ' One code value is matched against three code columns. The lookup counts as found
            ' only when exactly one treetable1 row matches.
            strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", i_kode)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 = "0" Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ' The movement table's name comes from mcom passed through Modify_table three
                ' times. It is stored in the shared name2, which the combo handler also uses. It
                ' is concatenated into the SQL text because a table name cannot be a parameter.
                name2 = Modify_table(data_row11("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ToolStripComboBox1.Items.Add(data_row11("unite1"))
                ToolStripComboBox1.Items.Add(data_row11("unite2"))
                ToolStripComboBox1.Items.Add(data_row11("unite3"))
                ' name2 is already set at this point. The combo handler builds its queries from
                ' name2, so it must be assigned before the unit selection changes.
                ToolStripComboBox1.Text = data_row11("unite1")

                M2 = data_row11("unite1")
                D2 = data_row11("unite2")
                D3 = data_row11("unite3")

                ' sub1 converts the first unit to the second, and sub2 converts it to the third.
                ' The scaling block below uses them.
                BPrev = data_row11("sub1")
                BPrev2 = data_row11("sub2")

                ' AND binds tighter than OR, so each mat11 value is paired with the unit filter.
                ' Sorting by bdate then orderz DESC puts the newest entry first, with orderz
                ' breaking ties within a day.
                query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' and unite = @unite or mat11 = 'i2' and unite = @unite or mat11 = 'i18' and unite = @unite order by bdate DESC,orderz DESC"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", M1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' The query is TOP 1, so da3 is 0 when a row exists and -1 when none does.
                ' Rows(da3) is therefore the single newest row.
                da3 = data_set3.Tables(0).Rows.Count - 1

                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)

                    Prev = CDbl(data_row3("lpay"))

                Else

                    ' If no sale exists in the line's unit, the newest sale in any unit is used.
                    ' The price stays 0 only when the item has no sale at all.
                    query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1

                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        Prev = CDbl(data_row3("lpay"))

                    Else


                        Prev = "0"

                    End If


                End If

                Dim Z1 As String

                Z1 = TextBox2.Text.Trim

                ' With TextBox2 empty, the customer price is taken from the newest entry of any
                ' kind. Otherwise it comes only from that account's entries in the line's unit,
                ' with no fallback, so it stays 0 if that account has none.
                If Z1 = "" Then
                    ' This query has no kind, unit or date filter. Any entry in the item's table
                    ' can supply the customer price.
                    query3 = "select top 1 * from " & name2 & " order by bdate DESC,orderz DESC"

                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1

                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        Prev4 = CDbl(data_row3("lpay"))

                    Else

                        Prev4 = "0"

                    End If
                Else

                    ' The account is passed as a parameter and matched exactly against acount
                    ' after trimming. Surrounding spaces typed in TextBox2 do not affect the
                    ' match.
                    query3 = "select top 1 * from " & name2 & " where acount = @acount and unite = @unite order by bdate DESC ,orderz DESC"

                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", Z1)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", M1)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1

                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        Prev4 = CDbl(data_row3("lpay"))

                    Else

                        Prev4 = "0"

                    End If

                End If

                ' The purchase price and average cost come from the newest entry on or before the
                ' invoice date. The unit filter is dropped only if nothing matches with it.
                query3 = "select top 1 * from " & name2 & " where bdate <= @bdate and unite = @unite order by bdate DESC , orderz DESC"

                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                ' The same D1 string serves both this query and its fallback, so both compare
                ' against the same cutoff date.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", D1)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", M1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1

                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)

                    Prev2 = CDbl(data_row3("lsel"))

                    Prev3 = CDbl(data_row3("mmed"))

                Else

                    query3 = "select top 1 * from " & name2 & " where bdate <= @bdate order by bdate DESC , orderz DESC"

                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", D1)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1

                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        Prev2 = CDbl(data_row3("lsel"))

                        Prev3 = CDbl(data_row3("mmed"))

                    Else

                        Prev2 = "0"
                        Prev3 = "0"

                    End If

                End If



                ' Stored prices are scaled to the line's unit. The first unit keeps them as they
                ' are, the second multiplies by sub1 and the third by sub2. For example, lpay 2.5
                ' on a line in unite2 with sub1 = 12 gives 30. A unit matching none of the three
                ' leaves the prices unscaled.
                If M2 = M1 Then

                    ' Multiplying by 1 keeps the first-unit prices unchanged. The first branch
                    ' wins if two unit names are equal, so a line whose unit equals both unite1
                    ' and unite2 is never scaled.
                    Prev = Prev * 1
                    Prev4 = Prev4 * 1

                    Prev2 = Prev2 * 1
                    Prev3 = Prev3 * 1


                ElseIf D2 = M1 Then

                    Prev = Prev * BPrev
                    Prev4 = Prev4 * BPrev
                    Prev2 = Prev2 * BPrev
                    Prev3 = Prev3 * BPrev

                ElseIf D3 = M1 Then

                    Prev = Prev * BPrev2
                    Prev4 = Prev4 * BPrev2
                    Prev2 = Prev2 * BPrev2
                    Prev3 = Prev3 * BPrev2


                End If

                ' When aml is "1", each price is divided by the value in TextBox1 and rounded
                ' through the countn format.
                If aml = "1" Then

                    ' The quotient is formatted with countn and parsed back with CDbl, so the menu
                    ' shows the rounded number. A non-numeric or empty TextBox1 makes the division
                    ' throw, which is caught below.
                    Prev = CDbl((Prev / TextBox1.Text.Trim).ToString(countn))
                    Prev4 = CDbl((Prev4 / TextBox1.Text.Trim).ToString(countn))
                    Prev2 = CDbl((Prev2 / TextBox1.Text.Trim).ToString(countn))
                    Prev3 = CDbl((Prev3 / TextBox1.Text.Trim).ToString(countn))

                End If

                ' The values are appended with default number formatting after the scaling and
                ' division above.
                ToolStripMenuItem8.Text = "سعر آخر بيع عام : " & Prev
                ToolStripMenuItem9.Text = "سعر آخر بيع للزبون : " & Prev4

                ' Cost and purchase lines are filled and shown only when ucbs is "1".
                ' Otherwise they are hidden and keep their old text.
                If ucbs = "1" Then
                    ToolStripMenuItem11.Text = "سعر آخر شراء : " & Prev2
                    ToolStripMenuItem10.Text = "السعر الوسطي : " & Prev3

                    ToolStripMenuItem10.Visible = True
                    ToolStripMenuItem11.Visible = True
                Else
                    ToolStripMenuItem10.Visible = False
                    ToolStripMenuItem11.Visible = False
                End If
            Else
                ToolStripMenuItem8.Text = "سعر آخر بيع عام : "
                ToolStripMenuItem9.Text = "سعر آخر بيع للزبون : "
                ToolStripMenuItem11.Text = "سعر آخر شراء : "
                ToolStripMenuItem10.Text = "السعر الوسطي : "
            End If
        Catch ex As Exception
            ' Any failure, such as a DBNull column, a bad TextBox1 value or a missing table, shows
            ' a message. Menu items already written before the failure keep their new text.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4402")
        End Try
    End Sub

    ''' <summary>
    ''' Prices are fixed values from treetable1 or percentage markups on the newest average cost.
    ''' The selected unit decides which six columns are used: pro1 to pro6 for unite1, trem12 to
    ''' trem17 for unite2, and trem18 to trem23 for unite3.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            Dim print2 As Decimal, print3 As Decimal, print4 As Decimal, print5 As Decimal, print6 As Decimal, print7 As Decimal
            ' t1 is later written straight into the SQL literal for bdate, in the same yyyy/MM/dd
            ' form that MouseUp passes as a parameter.
            Dim t1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim t2 As String = ToolStripComboBox1.Text

            strsql12 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' Appending an empty string turns a Nothing i_kode into "", so AddWithValue always
            ' gets a string.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@kode", i_kode & "")
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' As in MouseUp, the handler acts only when exactly one item matches. Otherwise
            ' nothing is updated and the menu items keep their old text.
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                If t2 = data_row12("unite1") Then
                    ' With pricing "0" the six stored values are the prices themselves. With "1"
                    ' they are percentages added to the cost. For any other value print2 to print7
                    ' stay 0, and 0 is displayed.
                    If data_row12("pricing") = "0" Then
                        print2 = data_row12("pro1")
                        print3 = data_row12("pro2")
                        print4 = data_row12("pro3")
                        print5 = data_row12("pro4")
                        print6 = data_row12("pro5")
                        print7 = data_row12("pro6")
                    ElseIf data_row12("pricing") = "1" Then
                        ' The rows are sorted ascending and the last one (kk10) is taken, so this
                        ' is the newest entry on or before t1. Unlike MouseUp, bkind is sorted
                        ' before orderz, so within a day the entry kind decides first.
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & t1 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet()
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            Dim mm2 As Decimal = data_row10("mmed")
                            mm2 = CDbl(mm2)
                            ' Markup example: mm2 = 40 and pro1 = 25 give 40 + 40 * 25 / 100 = 50.
                            print2 = mm2 + ((mm2 * data_row12("pro1")) / 100)
                            print3 = mm2 + ((mm2 * data_row12("pro2")) / 100)
                            print4 = mm2 + ((mm2 * data_row12("pro3")) / 100)
                            print5 = mm2 + ((mm2 * data_row12("pro4")) / 100)
                            print6 = mm2 + ((mm2 * data_row12("pro5")) / 100)
                            print7 = mm2 + ((mm2 * data_row12("pro6")) / 100)
                        Else
                            ' With no entry on or before the date the cost is 0. Every level then
                            ' comes out 0 whatever the percentages are.
                            Dim mm2 As Decimal = "0"
                            print2 = mm2 + ((mm2 * data_row12("pro1")) / 100)
                            print3 = mm2 + ((mm2 * data_row12("pro2")) / 100)
                            print4 = mm2 + ((mm2 * data_row12("pro3")) / 100)
                            print5 = mm2 + ((mm2 * data_row12("pro4")) / 100)
                            print6 = mm2 + ((mm2 * data_row12("pro5")) / 100)
                            print7 = mm2 + ((mm2 * data_row12("pro6")) / 100)
                        End If
                    End If

                    ' The division applies to fixed prices and markup prices alike. Rounding
                    ' happens only when the values are displayed.
                    If aml = "1" Then
                        print2 = print2 / TextBox1.Text.Trim()
                        print3 = print3 / TextBox1.Text.Trim()
                        print4 = print4 / TextBox1.Text.Trim()
                        print5 = print5 / TextBox1.Text.Trim()
                        print6 = print6 / TextBox1.Text.Trim()
                        print7 = print7 / TextBox1.Text.Trim()
                    End If

                    ToolStripMenuItem1.Text = "جملة : " & CDbl(print2.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(print3.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(print4.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(print5.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(print6.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(print7.ToString(countn))
                    ' The quantity factor is 1 for the first unit, sub1 for the second and sub2
                    ' for the third. This matches how Jard_list divides the stored quantity.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, t1, 1)
                ElseIf t2 = data_row12("unite2") Then
                    If data_row12("pricing") = "0" Then
                        print2 = data_row12("trem12")
                        print3 = data_row12("trem13")
                        print4 = data_row12("trem14")
                        print5 = data_row12("trem15")
                        print6 = data_row12("trem16")
                        print7 = data_row12("trem17")
                    ElseIf data_row12("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & t1 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet()
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            Dim mm2 As Decimal = data_row10("mmed")
                            mm2 = CDbl(mm2)
                            ' The cost is scaled to the second unit before the markup is added.
                            ' For example, mmed 2.5 and sub1 12 give 30, and trem12 = 10 then
                            ' gives 33.
                            mm2 = mm2 * CDec(data_row12("sub1"))
                            print2 = mm2 + ((mm2 * data_row12("trem12")) / 100)
                            print3 = mm2 + ((mm2 * data_row12("trem13")) / 100)
                            print4 = mm2 + ((mm2 * data_row12("trem14")) / 100)
                            print5 = mm2 + ((mm2 * data_row12("trem15")) / 100)
                            print6 = mm2 + ((mm2 * data_row12("trem16")) / 100)
                            print7 = mm2 + ((mm2 * data_row12("trem17")) / 100)
                        Else
                            Dim mm2 As Decimal = "0"
                            print2 = mm2 + ((mm2 * data_row12("trem12")) / 100)
                            print3 = mm2 + ((mm2 * data_row12("trem13")) / 100)
                            print4 = mm2 + ((mm2 * data_row12("trem14")) / 100)
                            print5 = mm2 + ((mm2 * data_row12("trem15")) / 100)
                            print6 = mm2 + ((mm2 * data_row12("trem16")) / 100)
                            print7 = mm2 + ((mm2 * data_row12("trem17")) / 100)
                        End If
                    End If

                    If aml = "1" Then
                        print2 = print2 / TextBox1.Text.Trim()
                        print3 = print3 / TextBox1.Text.Trim()
                        print4 = print4 / TextBox1.Text.Trim()
                        print5 = print5 / TextBox1.Text.Trim()
                        print6 = print6 / TextBox1.Text.Trim()
                        print7 = print7 / TextBox1.Text.Trim()
                    End If

                    ToolStripMenuItem1.Text = "جملة : " & CDbl(print2.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(print3.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(print4.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(print5.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(print6.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(print7.ToString(countn))
                    ' With sub1 = 12, a stored quantity of 120 is shown as 10 in the second unit.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, t1, data_row12("sub1"))
                ElseIf t2 = data_row12("unite3") Then
                    If data_row12("pricing") = "0" Then
                        print2 = data_row12("trem18")
                        print3 = data_row12("trem19")
                        print4 = data_row12("trem20")
                        print5 = data_row12("trem21")
                        print6 = data_row12("trem22")
                        print7 = data_row12("trem23")
                    ElseIf data_row12("pricing") = "1" Then
                        strSQL10 = "select * from " & name2 & " where bdate <= '" & t1 & "' order by bdate,bkind,orderz"
                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_set10 = New DataSet()
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1
                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            Dim mm2 As Decimal = data_row10("mmed")
                            mm2 = CDbl(mm2)
                            ' This is the same scaling as for the second unit, but with sub2. The
                            ' markup percentages therefore apply to the third unit's cost.
                            mm2 = mm2 * CDec(data_row12("sub2"))
                            print2 = mm2 + ((mm2 * data_row12("trem18")) / 100)
                            print3 = mm2 + ((mm2 * data_row12("trem19")) / 100)
                            print4 = mm2 + ((mm2 * data_row12("trem20")) / 100)
                            print5 = mm2 + ((mm2 * data_row12("trem21")) / 100)
                            print6 = mm2 + ((mm2 * data_row12("trem22")) / 100)
                            print7 = mm2 + ((mm2 * data_row12("trem23")) / 100)
                        Else
                            Dim mm2 As Decimal = "0"
                            print2 = mm2 + ((mm2 * data_row12("trem18")) / 100)
                            print3 = mm2 + ((mm2 * data_row12("trem19")) / 100)
                            print4 = mm2 + ((mm2 * data_row12("trem20")) / 100)
                            print5 = mm2 + ((mm2 * data_row12("trem21")) / 100)
                            print6 = mm2 + ((mm2 * data_row12("trem22")) / 100)
                            print7 = mm2 + ((mm2 * data_row12("trem23")) / 100)
                        End If
                    End If

                    If aml = "1" Then
                        print2 = print2 / TextBox1.Text.Trim()
                        print3 = print3 / TextBox1.Text.Trim()
                        print4 = print4 / TextBox1.Text.Trim()
                        print5 = print5 / TextBox1.Text.Trim()
                        print6 = print6 / TextBox1.Text.Trim()
                        print7 = print7 / TextBox1.Text.Trim()
                    End If

                    ToolStripMenuItem1.Text = "جملة : " & CDbl(print2.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(print3.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(print4.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(print5.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(print6.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(print7.ToString(countn))
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & Jard_list(i_kode, t1, data_row12("sub2"))
                End If

            End If
        Catch ex As Exception
            ' As in MouseUp, an error leaves any menu items already written in place and shows the
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2545")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the rounded sum of per-line profits and lists each counted line's profit in
    ''' ListBox1, in grid order. If an error occurs, the message is shown and the function returns
    ''' Nothing.
    ''' </summary>
    Public Function Gprofit()

        Try
            Dim t2, t22, t3, t4 As String
            Dim t1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Lap_datagridveiw1()

            Dim uni1 As String, uni2 As String, uni3 As String
            Dim prof, buy, s1, s2 As Decimal
            Dim iimale As Decimal = "0"

            ListBox1.Items.Clear()

            ' The loop runs from row 0 through row cr11 inclusive. Every row in that range must
            ' exist, or the outer Catch ends the whole calculation.
            For i As Integer = "0" To cr11
                Try
                    ' A Nothing in any of the three cells makes ToString throw. The inner Catch
                    ' then marks the line to be skipped instead of aborting the loop.
                    t2 = DataGridView1.Rows(i).Cells("Column7").Value.ToString()
                    t22 = DataGridView1.Rows(i).Cells("Column1").Value.ToString()
                    t4 = DataGridView1.Rows(i).Cells("Column4").Value.ToString()
                    ' pio is a shared field set on each pass. A line with an empty code is skipped
                    ' and adds no profit and no ListBox entry.
                    If t22 = "" Then
                        pio = "1"
                    Else
                        pio = "0"
                    End If
                Catch ex As Exception
                    pio = "1"
                End Try

                If pio <> "1" Then

                    strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", t22 & "")
                    data_set11 = New DataSet()
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    ' Lines whose code matches no item, or more than one item, are skipped in the
                    ' same way as empty lines.
                    If kk11 = "0" Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        t3 = data_row11("mcom")
                        t3 = Modify_table(t3)
                        t3 = Modify_table(t3)
                        t3 = Modify_table(t3)
                        uni1 = data_row11("unite1")
                        uni2 = data_row11("unite2")
                        uni3 = data_row11("unite3")
                        s1 = data_row11("sub1")
                        s2 = data_row11("sub2")

                        ' When Lode_inv is "L", entries dated t1 count only if their orderz is not
                        ' above old_orderz, while earlier dates always count. AND binds tighter
                        ' than OR. Otherwise every entry on or before t1 counts.
                        If Lode_inv = "L" Then
                            strSQL3 = "select top 1 * from " & t3 & " where bdate <'" + t1 + "' or bdate ='" + t1 + "' and orderz <='" & old_orderz & "' order by bdate DESC,orderz DESC"
                        Else
                            strSQL3 = "select top 1 * from " & t3 & " where bdate <='" + t1 + "' order by bdate DESC,orderz DESC"
                        End If
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet()
                        data_adapter3.Fill(data_set3)
                        da3 = data_set3.Tables(0).Rows.Count - 1
                        If da3 < 0 Then
                            buy = "0"
                        Else
                            data_row3 = data_set3.Tables(0).Rows(da3)
                            ' mmed is the average cost in the first unit. It is 0 when the item
                            ' has no qualifying entry.
                            buy = CDbl(data_row3("mmed"))
                        End If

                        If aml = "1" Then
                            buy = buy / TextBox1.Text.Trim()
                        End If

                        ' The division by TextBox1 happens before the unit scaling here, the
                        ' reverse of MouseUp. Both orders give the same value before rounding. A
                        ' unit matching none of the three leaves buy unscaled.
                        If uni1 = t4 Then
                            buy = CDbl(buy * 1)
                        ElseIf uni2 = t4 Then
                            buy = CDbl(buy * s1)
                        ElseIf uni3 = t4 Then
                            buy = CDbl(buy * s2)
                        End If

                        ' Column7 is converted from text to Decimal here. For example, a price of
                        ' 33, a cost of 30 and a Column3 quantity of 4 give a per-unit profit of 3
                        ' and a line profit of 12.
                        prof = t2 - buy
                        ' The unit profit is rounded through countn before it is multiplied by the
                        ' quantity. The line total is therefore quantity times a rounded unit
                        ' profit.
                        prof = CDbl(prof.ToString(countn))


                        prof = prof * DataGridView1.Rows(i).Cells("Column3").Value.ToString()
                        ListBox1.Items.Add(prof)
                        ' The running total adds each line's profit as it is already listed in
                        ' ListBox1.
                        iimale = CDbl(iimale + prof)
                    End If
                End If
55:             Continue For
            Next

            ' The total is rounded once more through countn before it is returned.
            iimale = CDbl(iimale.ToString(countn))
            Return iimale
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2550")
        End Try

    End Function

    ''' <summary>
    ''' Returns the item's stored trem34 quantity divided by the unit factor t3, rounded through
    ''' countn. It returns 0 unless exactly one item matches i_kode.
    ''' </summary>
    Public Function Jard_list(t1 As String, t2 As String, t3 As Decimal)

        Try
            Dim mcom As String

            Dim strsql As String = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            ' This reuses the shared data_adapter3, data_set3, data_row3 and kk3 fields. Any row
            ' another method had left in data_row3 is replaced.
            data_adapter3 = New SqlDataAdapter(strsql, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", i_kode & "")
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                mcom = data_row3("mcom")

                ' Val reads only the leading number of the stored value. Text with no leading
                ' digits gives 0.
                Dim jbb As Decimal = Val(data_row3("trem34"))

                ' A factor of 0 makes the Decimal division throw. The Catch then shows a message
                ' and the function returns Nothing.
                jbb = jbb / t3

                jbb = CDbl(jbb.ToString(countn))
                Return jbb
            Else
                Return CDec("0")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2544")
        End Try
    End Function

End Class
