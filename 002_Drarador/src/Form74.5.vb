' Shows pricing details in a menu for the grid row under the mouse. A mouse-up on the grid reads
' the row's item code, name and unit, and looks the item up in treetable1. It loads the item's
' three unit names into ToolStripComboBox1. It then shows last sale, last purchase and average
' cost from a per-item table, converted to the row's unit. Choosing a unit in the combo recomputes
' six price tiers and a quantity balance for that unit; this relies on i_kode and name2 left by
' the mouse-up, so the mouse-up must run first for the current item.
Imports System.Drawing.Printing
Imports System
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every mouse-up in the grid. Any failure is shown with code A4403 instead of
    ''' propagating, and both reading steps below exit quietly when no row or cell data is
    ''' available.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp


        Try

            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If

            Dim Y As Integer
            Dim ddate, g5, unite1, unite2, unite3 As String
            Dim pro1, pro2, pro3, pro4, mmed As Decimal
            Dim kk3 As Integer

            ' If the grid has no current cell or row, the property access throws and the handler
            ' exits without changing the menu.
            Try

                Y = 0
                Y = DataGridView1.CurrentCell.ColumnIndex
                ' Y ends up holding the current row's index; the string from ToString is converted
                ' back to Integer on assignment.
                Y = DataGridView1.CurrentRow.Index.ToString

            Catch ex As Exception

                Exit Sub

            End Try


            Try

                ' i_kode and i_name are not declared here, so they stay available to the combo
                ' handler and jard_list for the same item. A Nothing in Column6 or Column3 makes
                ' ToString throw, and the handler exits.
                i_kode = DataGridView1.Rows.Item(Y).Cells("Column6").Value.ToString()
                i_name = DataGridView1.Rows.Item(Y).Cells("Column1").Value
                g5 = DataGridView1.Rows.Item(Y).Cells("Column3").Value.ToString()

            Catch ex As Exception

                Exit Sub

            End Try


            ' The picker's date becomes a yyyy/MM/dd string used as the @bdate cutoff for the
            ' last-purchase lookup.
            ddate = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ToolStripMenuItem19.Text = i_name
            ToolStripComboBox1.Items.Clear()

            ' The item code is matched against three columns: mnumber, trem10 and trem11.
            strSQL11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"

            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)

            ' kk11 is the last row index, so 0 means exactly one item matched. With no match (-1)
            ' or several matches the whole block is skipped, leaving the combo empty after the
            ' Clear above.
            kk11 = data_set11.Tables(0).Rows.Count - 1

            If kk11 = 0 Then


                data_row11 = data_set11.Tables(0).Rows(kk11)

                ToolStripComboBox1.Items.Add(data_row11.Item("unite1"))
                ToolStripComboBox1.Items.Add(data_row11.Item("unite2"))
                ToolStripComboBox1.Items.Add(data_row11.Item("unite3"))

                ' Selects the first unit as the default shown in the combo.
                ToolStripComboBox1.Text = data_row11.Item("unite1")


                unite1 = data_row11.Item("unite1")
                unite2 = data_row11.Item("unite2")
                unite3 = data_row11.Item("unite3")
                ' sub1 and sub2 are the multipliers used below to convert first-unit values to the
                ' second and third units.
                pro1 = data_row11.Item("sub1")
                pro2 = data_row11.Item("sub2")

                ' mcom holds the name of a per-item table. After three passes through
                ' Modify_table, name2 is concatenated into the queries below and is also kept for
                ' the combo handler.
                name2 = data_row11.Item("mcom")
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' AND binds tighter than OR, so each mat11 value is paired with the unit
                ' condition. The newest such row, by bdate then orderz, supplies lpay.
                query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' and unite = @unite or mat11 = 'i2' and unite = @unite or mat11 = 'i18' and unite = @unite order by bdate DESC,orderz DESC"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", g5)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    pro3 = CDbl(data_row3.Item("lpay"))
                Else
                    ' When no row has the grid's unit, the same search is repeated across all
                    ' units. If the table has no such row at all, 0 is used.
                    query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        pro3 = CDbl(data_row3.Item("lpay"))
                    Else
                        pro3 = 0
                    End If

                End If

                ' lsel

                query3 = "select top 1 * from " & name2 & " where bdate <= @bdate and unite = @unite order by bdate DESC,orderz DESC"
                ' The latest row on or before the picker date for the row's unit supplies lsel.
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", ddate)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", g5)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    pro4 = CDbl(data_row3.Item("lsel"))
                Else
                    ' The fallback drops the unit filter and sorts ascending, so taking the last
                    ' row (kk3 = count - 1) again gives the newest row up to the date.
                    query3 = "select * from " & name2 & " where bdate <= @bdate order by bdate,orderz "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", ddate)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        pro4 = CDbl(data_row3.Item("lsel"))
                    Else
                        pro4 = 0
                    End If


                End If

                'Average_price

                query3 = "select top 1 * from " & name2 & " order by bdate DESC,orderz DESC"
                ' The average cost mmed comes from the newest row of the whole table, with no date
                ' cutoff, unlike lsel.
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    mmed = CDbl(data_row3.Item("mmed"))
                Else
                    mmed = 0
                End If

                ' Rescales the three values from the first unit to the grid row's unit: unite2
                ' uses sub1 and unite3 uses sub2. For example, lpay 10 with sub1 12 shows 120 when
                ' the row's unit is unite2. If g5 matches none of the three units, the values stay
                ' unscaled; unite1 is tested first, so it wins when names repeat.
                If unite1 = g5 Then

                    pro3 = pro3 * 1
                    pro4 = pro4 * 1
                    mmed = mmed * 1

                ElseIf unite2 = g5 Then

                    pro3 = pro3 * pro1
                    pro4 = pro4 * pro1
                    mmed = mmed * pro1

                ElseIf unite3 = g5 Then

                    pro3 = pro3 * pro2
                    pro4 = pro4 * pro2
                    mmed = mmed * pro2

                End If

                ' The last sale price is always shown. The purchase price and average are shown
                ' only when ucbs is "1" and are hidden otherwise.
                ToolStripMenuItem8.Text = "سعر آخر بيع عام : " & pro3

                If ucbs = "1" Then
                    ToolStripMenuItem11.Text = "سعر آخر شراء : " & pro4
                    ToolStripMenuItem10.Text = "السعر الوسطي : " & mmed
                    ToolStripMenuItem10.Visible = True
                    ToolStripMenuItem11.Visible = True
                Else
                    ToolStripMenuItem10.Visible = False
                    ToolStripMenuItem11.Visible = False
                End If


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4403")
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the six price tiers and the quantity balance for the unit chosen in the combo,
    ''' using i_kode and name2 from the last grid mouse-up. Errors are shown with code A4406.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged

        Try

            Dim g3, ddate As String
            Dim pro1, pro2, pro3, pro4, pro5, pro6, mmed As Decimal

            ddate = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            g3 = ToolStripComboBox1.Text

            ' Uses the same single-match rule as the mouse-up lookup: only kk12 = 0 proceeds,
            ' otherwise the menu captions keep their previous text.
            strSQL12 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)

            kk12 = data_set12.Tables(0).Rows.Count - 1

            If kk12 = 0 Then

                data_row12 = data_set12.Tables(0).Rows(kk12)

                ' Each unit has its own six price columns: pro1..pro6 for unite1, trem12..trem17
                ' for unite2 and trem18..trem23 for unite3. If g3 matches none of the units,
                ' nothing is updated.
                If g3 = data_row12.Item("unite1") Then

                    ' With pricing 0, the item's stored columns are used as fixed prices. With
                    ' pricing 1, the same columns are percentage markups on the average cost. Any
                    ' other value leaves all six tiers at their default of 0.
                    If data_row12.Item("pricing") = 0 Then

                        pro1 = data_row12.Item("pro1")
                        pro2 = data_row12.Item("pro2")
                        pro3 = data_row12.Item("pro3")
                        pro4 = data_row12.Item("pro4")
                        pro5 = data_row12.Item("pro5")
                        pro6 = data_row12.Item("pro6")

                    ElseIf data_row12.Item("pricing") = 1 Then

                        ' Rows are ordered ascending by bdate, bkind and orderz, so the last row
                        ' is the most recent on or before the picker date. Its mmed is taken as
                        ' the average cost, or 0 if there is no such row.
                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"

                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", ddate)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1

                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            mmed = data_row10.Item("mmed")
                            mmed = Convert.ToDouble(mmed)
                        Else
                            mmed = 0
                        End If

                        ' Each tier is mmed plus the column's percentage of it. For example, mmed
                        ' 50 with pro1 10 gives 55.
                        pro1 = mmed + ((mmed * data_row12.Item("pro1")) / 100)
                        pro2 = mmed + ((mmed * data_row12.Item("pro2")) / 100)
                        pro3 = mmed + ((mmed * data_row12.Item("pro3")) / 100)
                        pro4 = mmed + ((mmed * data_row12.Item("pro4")) / 100)
                        pro5 = mmed + ((mmed * data_row12.Item("pro5")) / 100)
                        pro6 = mmed + ((mmed * data_row12.Item("pro6")) / 100)


                    End If

                    ' Formatting with the countn format string and converting back with CDbl
                    ' rounds each price to that format before it is concatenated into the caption.
                    ToolStripMenuItem1.Text = "جملة : " & CDbl(pro1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(pro2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(pro3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(pro4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(pro5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(pro6.ToString(countn))

                    ' A divisor of 1 gives the balance in the first unit.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & jard_list(i_kode, ddate, 1)

                ElseIf g3 = data_row12.Item("unite2") Then

                    If data_row12.Item("pricing") = 0 Then

                        pro1 = data_row12.Item("trem12")
                        pro2 = data_row12.Item("trem13")
                        pro3 = data_row12.Item("trem14")
                        pro4 = data_row12.Item("trem15")
                        pro5 = data_row12.Item("trem16")
                        pro6 = data_row12.Item("trem17")

                    ElseIf data_row12.Item("pricing") = 1 Then

                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"

                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", ddate)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1

                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            mmed = data_row10.Item("mmed")
                            mmed = Convert.ToDouble(mmed)
                        Else
                            mmed = 0
                        End If

                        ' The average cost is first converted to the second unit by sub1. For
                        ' example, mmed 50, sub1 12 and trem12 10 give 600, then 660.
                        mmed = mmed * CDec(data_row12.Item("sub1"))
                        pro1 = mmed + ((mmed * data_row12.Item("trem12")) / 100)
                        pro2 = mmed + ((mmed * data_row12.Item("trem13")) / 100)
                        pro3 = mmed + ((mmed * data_row12.Item("trem14")) / 100)
                        pro4 = mmed + ((mmed * data_row12.Item("trem15")) / 100)
                        pro5 = mmed + ((mmed * data_row12.Item("trem16")) / 100)
                        pro6 = mmed + ((mmed * data_row12.Item("trem17")) / 100)

                    End If

                    ToolStripMenuItem1.Text = "جملة : " & CDbl(pro1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(pro2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(pro3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(pro4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(pro5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(pro6.ToString(countn))

                    ' Dividing by sub1 expresses the balance in the second unit.
                    ToolStripMenuItem7.Text = "رصيد الكمية : " & jard_list(i_kode, ddate, data_row12.Item("sub1"))


                ElseIf g3 = data_row12.Item("unite3") Then

                    If data_row12.Item("pricing") = 0 Then

                        pro1 = data_row12.Item("trem18")
                        pro2 = data_row12.Item("trem19")
                        pro3 = data_row12.Item("trem20")
                        pro4 = data_row12.Item("trem21")
                        pro5 = data_row12.Item("trem22")
                        pro6 = data_row12.Item("trem23")

                    ElseIf data_row12.Item("pricing") = 1 Then

                        strSQL10 = "select * from " & name2 & " where bdate <= @bdate order by bdate,bkind,orderz"

                        data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                        data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", ddate)
                        data_set10 = New DataSet
                        data_adapter10.Fill(data_set10)
                        kk10 = data_set10.Tables(0).Rows.Count - 1

                        If kk10 >= 0 Then
                            data_row10 = data_set10.Tables(0).Rows(kk10)
                            mmed = data_row10.Item("mmed")
                            mmed = Convert.ToDouble(mmed)
                        Else
                            mmed = 0
                        End If

                        ' For the third unit, sub2 is the multiplier, and dividing the balance by
                        ' sub2 below expresses it in that unit.
                        mmed = mmed * CDec(data_row12.Item("sub2"))
                        pro1 = mmed + ((mmed * data_row12.Item("trem18")) / 100)
                        pro2 = mmed + ((mmed * data_row12.Item("trem19")) / 100)
                        pro3 = mmed + ((mmed * data_row12.Item("trem20")) / 100)
                        pro4 = mmed + ((mmed * data_row12.Item("trem21")) / 100)
                        pro5 = mmed + ((mmed * data_row12.Item("trem22")) / 100)
                        pro6 = mmed + ((mmed * data_row12.Item("trem23")) / 100)

                    End If

                    ToolStripMenuItem1.Text = "جملة : " & CDbl(pro1.ToString(countn))
                    ToolStripMenuItem2.Text = "1/2 جملة : " & CDbl(pro2.ToString(countn))
                    ToolStripMenuItem3.Text = "موزع : " & CDbl(pro3.ToString(countn))
                    ToolStripMenuItem4.Text = "تصدير : " & CDbl(pro4.ToString(countn))
                    ToolStripMenuItem5.Text = "مفرق : " & CDbl(pro5.ToString(countn))
                    ToolStripMenuItem6.Text = "مستهلك : " & CDbl(pro6.ToString(countn))

                    ToolStripMenuItem7.Text = "رصيد الكمية : " & jard_list(i_kode, ddate, data_row12.Item("sub2"))

                End If


            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4406")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the quantity stored in trem34 of the single item matching i_kode, divided by t3 and
    ''' rounded through the countn format. The handlers pass 1, sub1 or sub2 as t3 to express the
    ''' balance in the chosen unit.
    ''' </summary>
    Public Function jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)

        Try

            Dim strSQL4 As String = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "

            ' data_adapter3, data_set3, kk3 and data_row3 are not declared here, so each call
            ' replaces whatever values they held for other code in the form.
            data_adapter3 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            kk3 = data_set3.Tables(0).Rows.Count - 1

            Dim z As Decimal

            ' Only a single matching item yields a balance; no match or several matches return 0.
            If kk3 = 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' Val reads the leading number of the value's text, so a non-numeric value gives
                ' 0. For example, trem34 120 with t3 12 gives 10.
                z = Val(data_row3.Item("trem34"))
                ' A t3 of 0 makes the Decimal division throw. The message box then shows code
                ' A4407, and the function ends without a return value, so the caller gets Nothing.
                z = z / t3
                z = CDbl(z.ToString(countn))

            Else
                z = 0
            End If

            Return z

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4407")
        End Try

    End Function

End Class
