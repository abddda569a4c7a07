' Shows price and profit details for the clicked grid row, and computes an account's balance on
' this invoice form. The MouseUp handler reads the row's item code and unit. It finds the item in
' treetable1 to get its own table and unit ratios, then queries that table for the latest prices,
' scales them to the row's unit and writes them into menu items. Prev adds up debits and credits
' from an account's table up to a date and order number and writes the balance to Label29. Both
' use the CSUD connection, the countn number format and the divisor in TextBox1.
Imports System.Data.SqlClient
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The MouseUp handler reads Column3 as the row quantity, Column4 as the row's unit and Column7
    ''' as the row price.
    ''' </summary>
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Working objects used only by Prev; each call replaces them, so they carry nothing from one
    ''' call to the next.
    ''' </summary>
    Dim data_adapter35 As SqlDataAdapter
    Dim data_set35 As DataSet

    Dim data_row35 As DataRow

    Dim kk35 As Integer
    Dim query35 As String


    ''' <summary>
    ''' Set by the MouseUp handler from Column1 and Column2 of the clicked row, and kept after the
    ''' handler returns.
    ''' </summary>
    Public i_name As String
    Public i_kode As String

    Private Sub DataGridView1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try

            ' Commits any pending cell edit first, so the unit and price values read below are the
            ' ones the user just typed.
            DataGridView1.EndEdit()
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim i2 As Integer
            Dim M1, M2 As String
            Dim D1, D2, D3 As String
            Dim s9 As Decimal
            Dim Prev, Prev2, BPrev, BPrev2, Prev3, Prev4 As Decimal

            Try
                ' If no cell is current, CurrentCell is Nothing and this access throws, so the
                ' handler exits quietly instead of showing an error.
                Dim olm2 = DataGridView1.CurrentCell.ColumnIndex
                i2 = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try

            Try
                ' An empty code or unit cell makes ToString throw, which also ends the handler
                ' without changing the menu.
                i_kode = DataGridView1.Rows(i2).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows(i2).Cells("Column2").Value
                M1 = DataGridView1.Rows(i2).Cells("Column4").Value.ToString
            Catch ex As Exception
                Exit Sub
            End Try

            D1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ToolStripMenuItem19.Text = i_name

            ToolStripComboBox1.Items.Clear()
            ' The item can be matched by its main number or by either of two other code columns.
            strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", i_kode)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' kk11 is the row count minus one, so this branch runs only when exactly one item
            ' matched; zero or several matches fall through to clearing the captions.
            If kk11 = "0" Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ToolStripComboBox1.Items.Add(data_row11("unite1"))
                ToolStripComboBox1.Items.Add(data_row11("unite2"))
                ToolStripComboBox1.Items.Add(data_row11("unite3"))
                ToolStripComboBox1.Text = data_row11("unite1")

                M2 = data_row11("unite1")
                D2 = data_row11("unite2")
                D3 = data_row11("unite3")

                ' sub1 and sub2 are the factors for the second and third units, used in the
                ' scaling step below.
                BPrev = data_row11("sub1")
                BPrev2 = data_row11("sub2")
                name2 = data_row11("mcom")

                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' AND binds tighter than OR, so each mat11 value is paired with the unit test; the
                ' newest row by bdate, then orderz, gives the last general price.
                query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' and unite = @unite or mat11 = 'i2' and unite = @unite or mat11 = 'i18' and unite = @unite order by bdate DESC,orderz DESC"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", M1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1

                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)

                    Prev = CDbl(data_row3("lpay"))

                Else

                    ' If no row exists for the clicked unit, the newest such row in any unit is
                    ' used; with no rows at all the price is 0.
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

                ' With TextBox2 empty, the customer price comes from the newest row of any kind.
                ' Otherwise it comes from the newest row for that account and unit.
                If Z1 = "" Then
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

                ' The purchase price (lsel) and average (mmed) come from the newest row dated on
                ' or before the picker date. The date is passed as a yyyy/MM/dd string.
                query3 = "select top 1 * from " & name2 & " where bdate <= @bdate and unite = @unite order by bdate DESC , orderz DESC"

                data_adapter3 = New SqlDataAdapter(query3, CSUD)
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



                ' Prices are scaled to the row's unit: factor 1 for the first unit, sub1 for the
                ' second, sub2 for the third. For example, with sub1 = 12 and a stored price of 5,
                ' a row in the second unit shows 60. If M1 matches none of the three units, the
                ' prices stay unscaled.
                If M2 = M1 Then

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

                ' When aml is "1", each price is divided by the number in TextBox1 and rounded
                ' through the countn format string. For example, 60 divided by 4 shows as 15.
                If aml = "1" Then

                    Prev = CDbl((Prev / TextBox1.Text.Trim).ToString(countn))
                    Prev4 = CDbl((Prev4 / TextBox1.Text.Trim).ToString(countn))
                    Prev2 = CDbl((Prev2 / TextBox1.Text.Trim).ToString(countn))
                    Prev3 = CDbl((Prev3 / TextBox1.Text.Trim).ToString(countn))

                End If

                ToolStripMenuItem8.Text = "سعر آخر بيع عام : " & Prev
                ToolStripMenuItem9.Text = "سعر آخر بيع للزبون : " & Prev4

                ' Purchase, average and profit lines are shown only when ucbs is "1"; otherwise
                ' those four menu items are hidden.
                If ucbs = "1" Then
                    ToolStripMenuItem11.Text = "سعر آخر شراء : " & Prev2
                    ToolStripMenuItem10.Text = "السعر الوسطي : " & Prev3

                    ' Unit profit is the row price minus the average price. For example, a price
                    ' of 20, an average of 15 and a quantity of 3 show 5 × 3 = 15.
                    s9 = DataGridView1.Rows(i2).Cells("Column7").Value.ToString - Prev3

                    ToolStripMenuItem12.Text = "ربح المادة : " & CDbl(s9.ToString(countn)) & " × " & DataGridView1.Rows(i2).Cells("Column3").Value.ToString & " = " & s9 * DataGridView1.Rows(i2).Cells("Column3").Value.ToString

                    ToolStripMenuItem13.Text = "اجمالي ربح الفاتورة : " & Gprofit()

                    ToolStripMenuItem10.Visible = True
                    ToolStripMenuItem11.Visible = True
                    ToolStripMenuItem12.Visible = True
                    ToolStripMenuItem13.Visible = True
                Else
                    ToolStripMenuItem10.Visible = False
                    ToolStripMenuItem11.Visible = False
                    ToolStripMenuItem12.Visible = False
                    ToolStripMenuItem13.Visible = False
                End If

            Else
                ' The captions lose their values here, but item 13's text and the visibility of
                ' items 10 to 13 keep whatever the last successful click set.
                ToolStripMenuItem8.Text = "سعر آخر بيع عام : "
                ToolStripMenuItem9.Text = "سعر آخر بيع للزبون : "
                ToolStripMenuItem11.Text = "سعر آخر شراء : "
                ToolStripMenuItem10.Text = "السعر الوسطي : "
                ToolStripMenuItem12.Text = "ربح المادة : "
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4402")
        End Try
    End Sub

    ''' <summary>
    ''' Writes to Label29 the balance (debits minus credits) of account aco, over rows dated up to
    ''' strtdate. When t4 is not "1000000", every row, on any date, must also have orderz below t4.
    ''' t3 names the acunt4 value whose amounts are taken unconverted.
    ''' </summary>
    Public Sub Prev(aco As String, strtdate As String, t3 As String, t4 As String)

        Try
            ' While Lode_inv is "L" the balance is left as it is.
            If Lode_inv = "L" Then Exit Sub
            If aco = "" Then
                Label29.Text = "0" : TextBox7.Focus() : Exit Sub
            End If

            ' An empty t3 means bas42, the value that also stands in for empty acunt4 in each row.
            If t3 = "" Then

                t3 = bas42

            End If


            Dim name22 As String

            ' With close_lan "1" or "3" the account code is the table name itself. With "2" it is
            ' looked up through treetable.trea13, and the last match's acom is used; if nothing
            ' matches, the code is used as it is.
            If close_lan = "1" Or close_lan = "3" Then

                name22 = aco

            ElseIf close_lan = "2" Then

                query35 = "select * from treetable where trea13 = @aco "
                data_adapter35 = New SqlDataAdapter(query35, CSUD)
                data_adapter35.SelectCommand.Parameters.AddWithValue("@aco", aco)
                data_set35 = New DataSet
                data_adapter35.Fill(data_set35)
                kk35 = data_set35.Tables(0).Rows.Count - 1

                If kk35 >= 0 Then
                    data_row35 = data_set35.Tables(0).Rows(kk35)
                    name22 = data_row35("acom")
                Else
                    name22 = aco
                End If
            End If

            name22 = Modify_table(name22)
            name22 = Modify_table(name22)
            name22 = Modify_table(name22)


            Dim daf As New DataSet
            Dim s3 As Integer

            ' "1000000" works as a marker for no order limit, so the @orderz parameter is added
            ' only when the second query is used.
            If t4 = "1000000" Then
                query35 = "select * from " & name22 & " where dedate <= @dedate order by dedate,orderz "
            Else
                query35 = "select * from " & name22 & " where dedate <= @dedate and orderz < @orderz order by dedate,orderz "
            End If


            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            ' A Nothing date or order becomes an empty string, so AddWithValue always gets a
            ' value.
            data_adapter35.SelectCommand.Parameters.AddWithValue("@dedate", If(strtdate, ""))
            If t4 <> "1000000" Then
                data_adapter35.SelectCommand.Parameters.AddWithValue("@orderz", If(t4, ""))
            End If
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1

            Dim debts As Decimal = 0
            Dim crdts As Decimal = 0
            Dim U2 As Decimal = 0

            Dim Z5 As Decimal = 0
            Dim Z6 As Decimal = 0
            Dim part2 As String
            Dim rat4 As Decimal

            ' An account with no rows in range shows a balance of 0.
            If kk35 < 0 Then
                Label29.Text = "0" : TextBox7.Focus() : Exit Sub
            End If

            For s3 = "0" To kk35

                data_row35 = data_set35.Tables(0).Rows(s3)

                ' An empty acunt4 counts as bas42. An empty or "0" acunt5 rate counts as 1.
                part2 = data_row35("acunt4")

                If part2 = "" Then
                    part2 = bas42
                End If

                If data_row35("acunt5") = "" Or data_row35("acunt5") = "0" Then
                    rat4 = "1"

                ElseIf data_row35("acunt5") <> "" Then
                    rat4 = data_row35("acunt5")

                End If

                ' Rows whose acunt4 equals bas42 take their amounts from debt and credit. All
                ' other rows use acunt2 and acunt3, with empty text read as 0.
                If part2 = t3 And part2 = bas42 Then


                    Z5 = data_row35("debt").ToString
                    Z6 = data_row35("credit").ToString


                ElseIf part2 = t3 And part2 <> bas42 Then

                    If data_row35("acunt2") = "" Then
                        Z5 = "0"
                    ElseIf data_row35("acunt2") <> "" Then
                        Z5 = data_row35("acunt2").ToString
                    End If

                    If data_row35("acunt3") = "" Then
                        Z6 = "0"
                    ElseIf data_row35("acunt3") <> "" Then
                        Z6 = data_row35("acunt3").ToString
                    End If


                ElseIf part2 <> t3 And part2 <> bas42 Then

                    If data_row35("acunt2") = "" Then
                        Z5 = "0"
                    ElseIf data_row35("acunt2") <> "" Then
                        Z5 = data_row35("acunt2").ToString
                    End If

                    If data_row35("acunt3") = "" Then
                        Z6 = "0"
                    ElseIf data_row35("acunt3") <> "" Then
                        Z6 = data_row35("acunt3").ToString
                    End If


                ElseIf part2 <> t3 And part2 = bas42 Then

                    Z5 = data_row35("debt").ToString
                    Z6 = data_row35("credit").ToString

                End If


                ' Amounts in a row whose acunt4 equals t3 are added unchanged. A bas42 row that is
                ' not t3 is divided by TextBox1. Any other row is multiplied by its rate and then
                ' divided. For example, acunt2 = 100, rate 2 and TextBox1 = 4 give 50. Zero and
                ' negative amounts skip the conversion. A non-numeric TextBox1 gives Val 0, and
                ' dividing by it throws, which reaches the message box.
                If part2 <> t3 And part2 = bas42 Then

                    If Z5 > 0 Then
                        Z5 = Z5 / Val(TextBox1.Text)
                    End If

                    If Z6 > 0 Then
                        Z6 = Z6 / Val(TextBox1.Text)
                    End If


                ElseIf part2 <> t3 And part2 <> bas42 Then

                    If Z5 > 0 Then
                        Z5 = (Z5 * rat4) / Val(TextBox1.Text)
                    End If


                    If Z6 > 0 Then
                        Z6 = (Z6 * rat4) / Val(TextBox1.Text)
                    End If

                End If


                debts = debts + Z5
                crdts = crdts + Z6


            Next

            ' The sum is rounded through the countn format before it is shown.
            U2 = debts - crdts

            Label29.Text = CDbl(U2.ToString(countn))

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2586")

        End Try

    End Sub


End Class
