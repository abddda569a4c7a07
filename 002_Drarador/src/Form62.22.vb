Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after a cell of the order grid is edited. Column 0 holds the item code, 1 the name, 2
    ''' the quantity, 3 the unit, 4 the cost, 5 the sale price and 6 the line total. Editing column
    ''' 0 or 1 looks the item up and editing column 3 reprices the unit. Every edit that fills the
    ''' row ends by setting column 6 to quantity times price.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Dim rrr As Integer
        Dim an As String
        Dim Ann, Ann_Ord As String
        Dim jam, jam_row, cel_index As Integer
        Dim kk1 As Integer
        Dim sumrem, jam_price As Decimal
        Try

            cel_index = DataGridView2.CurrentCell.ColumnIndex
            jam = DataGridView2.CurrentRow.Index
            jam_row = jam.ToString
            rrr = DataGridView2.CurrentRow.Index
            Call lap_datagridveiw(DataGridView2)


            ' A quantity that Val reads as 0 (blank, zero or text not starting with a digit)
            ' becomes 1, so a new line gets a nonzero total once a price is set.
            If Val(DataGridView2.Item(2, rrr).Value) = 0 Then
                DataGridView2.Item(2, rrr).Value = 1
            End If
            ' Blank or non-numeric cost, price and total cells are replaced with a numeric 0, so
            ' later arithmetic on these cells sees a number.
            If Val(DataGridView2.Item(4, rrr).Value) = 0 Then
                DataGridView2.Item(4, rrr).Value = 0
            End If
            If Val(DataGridView2.Item(5, rrr).Value) = 0 Then
                DataGridView2.Item(5, rrr).Value = 0
            End If
            If Val(DataGridView2.Item(6, rrr).Value) = 0 Then
                DataGridView2.Item(6, rrr).Value = 0
            End If
            an = ""
            Ann = ""


            Try
                ' A cell with no value makes ToString throw. The catch keeps an empty string,
                ' which later means nothing was typed.
                an = DataGridView2.Item(0, rrr).Value.ToString
            Catch ex As Exception
                If an = Nothing Then
                    an = ""
                End If
            End Try
            Try
                Ann = DataGridView2.Item(1, rrr).Value.ToString
            Catch ex As Exception
                If Ann = Nothing Then
                    Ann = ""
                End If
            End Try

            ' Changing the unit in column 3 rescales the cost from the latest mmed. unite1 keeps
            ' it, unite2 multiplies it by sub1 and unite3 by sub2. With mmed 2.5 and sub1 12,
            ' choosing unite2 gives a cost of 30. Only a single exact name match is applied, and
            ' any error here is swallowed so the row still reaches the lookups and total below.
            Try
                If cel_index = 3 Then
                    Dim Kod, act As String
                    Kod = DataGridView2.Item(1, rrr).Value.ToString
                    act = DataGridView2.Item(3, rrr).Value.ToString
                    Dim u1, u2, u3 As String
                    Dim psub1, psub2 As Decimal
                    strSQL11 = "select * from treetable1 where mchek = 1 and mname = @Kod "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@Kod", Kod)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        u1 = data_row11("unite1")
                        u2 = data_row11("unite2")
                        u3 = data_row11("unite3")
                        psub1 = data_row11("sub1")
                        psub2 = data_row11("sub2")
                        Dim mm As String
                        mm = Get_t(DataGridView2.Item(1, rrr).Value, 2)
                        ' Sorted ascending by bdate then orderz, so the last row is the latest
                        ' entry. With no rows the cost falls back to 0.
                        strSQL14 = "select * from " & mm & " order by bdate,orderz"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 >= 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            cost = Val(data_row14("mmed"))
                        Else
                            cost = 0
                        End If

                        ' act is compared with unite1, unite2 and unite3 in that order, so if two
                        ' units share a label the first wins. A label matching none leaves columns
                        ' 0 and 4 unchanged.
                        If act = u1 Then
                            DataGridView2.Item(0, rrr).Value = data_row11("mnumber")
                            ' The cost is formatted with countn and parsed back, so the cell keeps
                            ' the rounded figure that the format shows.
                            DataGridView2.Item(4, rrr).Value = CDbl(cost.ToString(countn))
                        ElseIf act = u2 Then

                            ' A blank alternate code falls back to mnumber, so column 0 still gets
                            ' a code after a unit change.
                            If data_row11("trem10") = "" Then
                                DataGridView2.Item(0, rrr).Value = data_row11("mnumber")
                            Else
                                DataGridView2.Item(0, rrr).Value = data_row11("trem10")
                            End If

                            cost = cost * psub1
                            DataGridView2.Item(4, rrr).Value = CDbl(cost.ToString(countn))
                        ElseIf act = u3 Then
                            If data_row11("trem11") = "" Then
                                DataGridView2.Item(0, rrr).Value = data_row11("mnumber")
                            Else
                                DataGridView2.Item(0, rrr).Value = data_row11("trem11")
                            End If

                            cost = cost * psub2
                            DataGridView2.Item(4, rrr).Value = CDbl(cost.ToString(countn))
                        End If


                    End If

                End If
            Catch ex As Exception
            End Try


            ' A typed code is looked up in a fixed cascade that stops at the first query returning
            ' exactly one row: exact mnumber, exact trem10, exact trem11, then the same three
            ' fields by substring. Zero or several exact hits fall through to the next step.
            ' Several substring hits open the search panel, and so does no hit on the last step.
            If cel_index = 0 Then
                If an <> "" Then
                    Dim cell As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @an "
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    ' kk1 is Count - 1, so 0 means exactly one row, -1 means none, and 1 or more
                    ' means duplicates.
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        ' The unit chosen follows the field that matched: mnumber selects unite1,
                        ' trem10 selects unite2 and trem11 selects unite3. Exact matches leave the
                        ' typed code in column 0.
                        cell.Items.Clear()
                        cell.Items.Add(data_row1("unite1"))
                        cell.Items.Add(data_row1("unite2"))
                        cell.Items.Add(data_row1("unite3"))
                        cell.Dispose()
                        cell.Value = data_row1("unite1")
                        DataGridView2.Item(1, rrr).Value = data_row1("mname")
                        get_price(data_row1("mname"))
                        ' Get_t takes the code from column 0 with mode 1 here. The returned text
                        ' is used as a table name.
                        Ann_Ord = Get_t(DataGridView2.Item(0, rrr).Value, 1)
                        strSQL3 = "select * from " & Ann_Ord & " order by bdate,bnumber"
                        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' Rows are sorted ascending by bdate and bnumber, so the last row is the
                        ' latest entry and its mmed becomes the cost in column 4. An empty table
                        ' gives 0.
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            DataGridView2.Item(4, rrr).Value = data_row3("mmed")
                        Else
                            DataGridView2.Item(4, rrr).Value = 0
                        End If
                        ' Column 5 takes dd_price only after get_price has run for the matched
                        ' name, so keep these two steps in this order.
                        DataGridView2.Item(5, rrr).Value = dd_price
                    Else
                        Dim cell1 As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")

                        strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @an"
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1
                        ' An exact trem10 match selects unite2. Several trem10 matches fall
                        ' through to trem11.
                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)
                            cell1.Dispose()
                            cell1.Items.Clear()
                            cell1.Items.Add(data_row1("unite1"))
                            cell1.Items.Add(data_row1("unite2"))
                            cell1.Items.Add(data_row1("unite3"))
                            cell1.Value = data_row1("unite2")
                            DataGridView2.Item(1, rrr).Value = data_row1("mname")
                            get_price(data_row1("mname"))
                            Ann_Ord = Get_t(DataGridView2.Item(0, rrr).Value, 1)
                            strSQL3 = "select * from " & Ann_Ord & " order by bdate,bnumber"
                            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            If kk3 >= 0 Then
                                data_row3 = data_set3.Tables(0).Rows(kk3)
                                DataGridView2.Item(4, rrr).Value = data_row3("mmed")
                            Else
                                DataGridView2.Item(4, rrr).Value = 0
                            End If
                            DataGridView2.Item(5, rrr).Value = dd_price
                        Else
                            Dim cell2 As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")

                            strSQL1 = "select * from treetable1 where mchek = 1 and trem11 = @an "
                            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1
                            If kk1 = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(kk1)
                                cell2.Dispose()
                                cell2.Items.Clear()
                                cell2.Items.Add(data_row1("unite1"))
                                cell2.Items.Add(data_row1("unite2"))
                                cell2.Items.Add(data_row1("unite3"))
                                cell2.Value = data_row1("unite3")
                                DataGridView2.Item(1, rrr).Value = data_row1("mname")
                                get_price(data_row1("mname"))

                                Ann_Ord = Get_t(DataGridView2.Item(0, rrr).Value, 1)
                                strSQL3 = "select * from " & Ann_Ord & " order by bdate,bnumber"
                                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                data_set3 = New DataSet
                                data_adapter3.Fill(data_set3)
                                kk3 = data_set3.Tables(0).Rows.Count - 1
                                If kk3 >= 0 Then
                                    data_row3 = data_set3.Tables(0).Rows(kk3)
                                    DataGridView2.Item(4, rrr).Value = data_row3("mmed")
                                Else
                                    DataGridView2.Item(4, rrr).Value = 0
                                End If
                                DataGridView2.Item(5, rrr).Value = dd_price
                            Else
                                Dim cell3 As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")

                                strSQL1 = "select * from treetable1 where mnumber like '%' + @an + '%' and mchek = 1 "
                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                kk1 = data_set1.Tables(0).Rows.Count - 1
                                If kk1 = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(kk1)
                                    ' Substring matches replace the partial text with the full
                                    ' stored code. This has to happen before Get_t, which reads
                                    ' column 0.
                                    DataGridView2.Item(0, rrr).Value = data_row1("mnumber")
                                    DataGridView2.Item(1, rrr).Value = data_row1("mname")
                                    cell3.Dispose()
                                    cell3.Items.Clear()
                                    cell3.Items.Add(data_row1("unite1"))
                                    cell3.Items.Add(data_row1("unite2"))
                                    cell3.Items.Add(data_row1("unite3"))
                                    cell3.Value = data_row1("unite1")
                                    get_price(data_row1("mname"))
                                    Ann_Ord = Get_t(DataGridView2.Item(0, rrr).Value, 1)
                                    strSQL3 = "select * from " & Ann_Ord & " order by bdate,bnumber"
                                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    kk3 = data_set3.Tables(0).Rows.Count - 1
                                    If kk3 >= 0 Then
                                        data_row3 = data_set3.Tables(0).Rows(kk3)
                                        DataGridView2.Item(4, rrr).Value = data_row3("mmed")
                                    Else
                                        DataGridView2.Item(4, rrr).Value = 0
                                    End If
                                    DataGridView2.Item(5, rrr).Value = dd_price
                                Else
                                    ' Several substring matches on mnumber need the user to pick,
                                    ' so the search panel opens with the typed text.
                                    If kk1 > 0 Then
                                        ' mow_data1_row records the row the search panel should
                                        ' fill. The grid is disabled so no other row can be edited
                                        ' while the panel is open.
                                        mow_data1_row = jam
                                        DataGridView2.Enabled = False
                                        GroupBox5.Visible = True
                                        GroupBox5.BringToFront()
                                        ' The panel is centred on the form. With a form height of
                                        ' 600 and a panel height of 200, Top is 200.
                                        GroupBox5.Top = Me.Height / 2 - GroupBox5.Height / 2
                                        GroupBox5.Left = Me.Width / 2 - GroupBox5.Width / 2
                                        GroupBox5.Select()
                                        TextBox20.Select()
                                        ' The typed text seeds the search box and the caret is put
                                        ' at its end, so further typing continues the search
                                        ' rather than replacing it.
                                        TextBox20.Text = an
                                        TextBox20.SelectionStart = TextBox20.Text.Length
                                        TextBox20.SelectionLength = 0
                                        ' Leaving here skips the line total and refdata. Those run
                                        ' only once a single item has filled the row or no lookup
                                        ' applied.
                                        Exit Sub
                                    ElseIf kk1 < 0 Then
                                        Dim cell4 As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")

                                        strSQL1 = "select * from treetable1 where trem10 like '%' + @an + '%' and mchek = 1"
                                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                                        data_set1 = New DataSet
                                        data_adapter1.Fill(data_set1)
                                        kk1 = data_set1.Tables(0).Rows.Count - 1
                                        If kk1 = 0 Then
                                            data_row1 = data_set1.Tables(0).Rows(kk1)
                                            DataGridView2.Item(0, rrr).Value = data_row1("trem10")
                                            DataGridView2.Item(1, rrr).Value = data_row1("mname")
                                            cell4.Dispose()
                                            cell4.Items.Clear()
                                            cell4.Items.Add(data_row1("unite1"))
                                            cell4.Items.Add(data_row1("unite2"))
                                            cell4.Items.Add(data_row1("unite3"))
                                            cell4.Value = data_row1("unite2")
                                            get_price(data_row1("mname"))
                                            Ann_Ord = Get_t(DataGridView2.Item(0, rrr).Value, 1)
                                            strSQL3 = "select * from " & Ann_Ord & " order by bdate,bnumber"
                                            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                            data_set3 = New DataSet
                                            data_adapter3.Fill(data_set3)
                                            kk3 = data_set3.Tables(0).Rows.Count - 1
                                            If kk3 >= 0 Then
                                                data_row3 = data_set3.Tables(0).Rows(kk3)
                                                DataGridView2.Item(4, rrr).Value = data_row3("mmed")
                                            Else
                                                DataGridView2.Item(4, rrr).Value = 0
                                            End If
                                            DataGridView2.Item(5, rrr).Value = dd_price
                                        Else
                                            If kk1 > 0 Then
                                                mow_data1_row = jam
                                                DataGridView2.Enabled = False
                                                GroupBox5.Visible = True
                                                GroupBox5.BringToFront()
                                                GroupBox5.Top = Me.Height / 2 - GroupBox5.Height / 2
                                                GroupBox5.Left = Me.Width / 2 - GroupBox5.Width / 2
                                                GroupBox5.Select()
                                                TextBox20.Select()
                                                TextBox20.Text = an
                                                TextBox20.SelectionStart = TextBox20.Text.Length
                                                TextBox20.SelectionLength = 0
                                                Exit Sub

                                            ElseIf kk1 < 0 Then
                                                Dim cell6 As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")

                                                strSQL1 = "select * from treetable1 where trem11 like '%' + @an + '%' and mchek = 1 "
                                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                                data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                                                data_set1 = New DataSet
                                                data_adapter1.Fill(data_set1)
                                                kk1 = data_set1.Tables(0).Rows.Count - 1
                                                If kk1 = 0 Then

                                                    data_row1 = data_set1.Tables(0).Rows(kk1)
                                                    DataGridView2.Item(0, rrr).Value = data_row1("trem11")

                                                    DataGridView2.Item(1, rrr).Value = data_row1("mname")
                                                    cell6.Dispose()
                                                    cell6.Items.Clear()
                                                    cell6.Items.Add(data_row1("unite1"))
                                                    cell6.Items.Add(data_row1("unite2"))
                                                    cell6.Items.Add(data_row1("unite3"))
                                                    cell6.Value = data_row1("unite3")
                                                    get_price(data_row1("mname"))
                                                    Ann_Ord = Get_t(DataGridView2.Item(0, rrr).Value, 1)
                                                    strSQL3 = "select * from " & Ann_Ord & " order by bdate,bnumber"
                                                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                                    data_set3 = New DataSet
                                                    data_adapter3.Fill(data_set3)
                                                    kk3 = data_set3.Tables(0).Rows.Count - 1
                                                    If kk3 >= 0 Then
                                                        data_row3 = data_set3.Tables(0).Rows(kk3)
                                                        DataGridView2.Item(4, rrr).Value = data_row3("mmed")
                                                    Else
                                                        DataGridView2.Item(4, rrr).Value = 0
                                                    End If
                                                    DataGridView2.Item(5, rrr).Value = dd_price
                                                ElseIf kk1 <> 0 Then
                                                    mow_data1_row = jam
                                                    DataGridView2.Enabled = False
                                                    GroupBox5.Visible = True
                                                    GroupBox5.BringToFront()
                                                    GroupBox5.Top = Me.Height / 2 - GroupBox5.Height / 2
                                                    GroupBox5.Left = Me.Width / 2 - GroupBox5.Width / 2
                                                    GroupBox5.Select()
                                                    TextBox20.Select()
                                                    TextBox20.Text = an
                                                    TextBox20.SelectionStart = TextBox20.Text.Length
                                                    TextBox20.SelectionLength = 0
                                                    Exit Sub
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' An empty code opens the search panel with an empty search box.
                    mow_data1_row = jam
                    DataGridView2.Enabled = False
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()

                    GroupBox5.Top = Me.Height / 2 - GroupBox5.Height / 2
                    GroupBox5.Left = Me.Width / 2 - GroupBox5.Width / 2
                    GroupBox5.Select()
                    TextBox20.Select()
                    TextBox20.Text = an

                    TextBox20.SelectionStart = TextBox20.Text.Length
                    TextBox20.SelectionLength = 0
                    Exit Sub
                End If
            ElseIf cel_index = 1 Then
                ' Name lookup tries an exact mname match and then a substring match. Only a single
                ' row fills the line; zero or several rows open the search panel.
                If Ann <> "" Then
                    Dim cell5 As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")


                    strSQL1 = "select * from treetable1 where mchek = 1 and mname = @Ann "
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@Ann", Ann)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        DataGridView2.Item(0, rrr).Value = data_row1("mnumber")
                        DataGridView2.Item(1, rrr).Value = data_row1("mname")
                        cell5.Dispose()
                        cell5.Items.Clear()
                        cell5.Items.Add(data_row1("unite1"))
                        cell5.Items.Add(data_row1("unite2"))
                        cell5.Items.Add(data_row1("unite3"))
                        cell5.Value = data_row1("unite1")
                        get_price(data_row1("mname"))
                        ' Here Get_t receives the name from column 1 with mode 2.
                        Ann_Ord = Get_t(DataGridView2.Item(1, rrr).Value, 2)
                        strSQL3 = "select * from " & Ann_Ord & " order by bdate,bnumber"
                        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            DataGridView2.Item(4, rrr).Value = data_row3("mmed")
                        Else
                            DataGridView2.Item(4, rrr).Value = 0
                        End If
                        DataGridView2.Item(5, rrr).Value = dd_price
                    Else
                        strSQL1 = "select * from treetable1 where mname like '%' + @Ann + '%' and mchek = 1 "
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@Ann", Ann)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1
                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)
                            DataGridView2.Item(0, rrr).Value = data_row1("mnumber")
                            DataGridView2.Item(1, rrr).Value = data_row1("mname")
                            cell5.Dispose()
                            cell5.Items.Clear()
                            cell5.Items.Add(data_row1("unite1"))
                            cell5.Items.Add(data_row1("unite2"))
                            cell5.Items.Add(data_row1("unite3"))
                            cell5.Value = data_row1("unite1")
                            get_price(data_row1("mname"))
                            Ann_Ord = Get_t(DataGridView2.Item(1, rrr).Value, 2)
                            strSQL3 = "select * from " & Ann_Ord & " order by bdate,bnumber"
                            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            If kk3 >= 0 Then
                                data_row3 = data_set3.Tables(0).Rows(kk3)
                                DataGridView2.Item(4, rrr).Value = data_row3("mmed")
                            Else
                                DataGridView2.Item(4, rrr).Value = 0
                            End If
                            DataGridView2.Item(5, rrr).Value = dd_price
                        ElseIf kk1 <> 0 Then

                            mow_data1_row = jam
                            DataGridView2.Enabled = False
                            GroupBox5.Visible = True
                            GroupBox5.BringToFront()
                            GroupBox5.Top = Me.Height / 2 - GroupBox5.Height / 2
                            GroupBox5.Left = Me.Width / 2 - GroupBox5.Width / 2
                            GroupBox5.Select()
                            TextBox20.Select()
                            TextBox20.Text = Ann

                            TextBox20.SelectionStart = TextBox20.Text.Length
                            TextBox20.SelectionLength = 0
                            Exit Sub
                        End If
                    End If
                Else
                    ' An empty name opens the search panel with an empty search box.
                    mow_data1_row = jam
                    DataGridView2.Enabled = False
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    GroupBox5.Top = Me.Height / 2 - GroupBox5.Height / 2
                    GroupBox5.Left = Me.Width / 2 - GroupBox5.Width / 2
                    GroupBox5.Select()
                    TextBox20.Select()
                    TextBox20.Text = Ann

                    TextBox20.SelectionStart = TextBox20.Text.Length
                    TextBox20.SelectionLength = 0
                    Exit Sub


                End If
            End If
11:         DataGridView2.Item(6, rrr).Value = Val(DataGridView2.Item(2, rrr).Value) * Val(DataGridView2.Item(5, rrr).Value)
            sumrem = 0
            ' The loop bound is inclusive, so cr11 must be no higher than the last row index. Each
            ' total in column 6 is converted to Decimal.
            For i = 0 To cr11
                jam_price = DataGridView2.Rows(i).Cells(6).Value
                sumrem = sumrem + jam_price
            Next
            ' refdata runs only when no search-panel path was taken, since every one of them exits
            ' before this point.
            Call refdata()
        Catch ex As Exception
            ' 48 shows the exclamation icon with an OK button. Any failure in the lookups or the
            ' total ends up here.
            MsgBox(ex.Message, 48 + 0, "Orion Ware - A2186")
        End Try

    End Sub

    ''' <summary>
    ''' Looks up item t1 and sets dd_price, rounded with the countn format. Type 1 takes the price
    ''' from the item's own table; type 5 takes treetable1.pro6. On an error only a message is shown
    ''' and cost and dd_price keep their old values.
    ''' </summary>
    Public Sub get_price(ByVal t1 As String)
        Try
            ' AND binds tighter than OR, so this means (mchek = 1 and name) or (mchek = 5 and
            ' name). If several rows match, the last one returned is used.
            strSQL12 = "select * from treetable1 where mchek = 1 and mname = @mname " & "or mchek = 5 and mname = @mname "
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            ' A Nothing argument is sent as an empty string.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                Select Case CStr(data_row12("mchek"))
                    Case 1
                        ' mcom goes through Modify_table three times to give the table name. That
                        ' name is put into the SQL text as it stands.
                        name2 = Modify_table(data_row12("mcom"))
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        ' Rows are ordered by bdate then orderz, so the last row read below is the
                        ' most recent entry.
                        strSQL13 = "select * from " & name2 & " order by bdate,orderz"
                        data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                        data_set13 = New DataSet
                        data_adapter13.Fill(data_set13)
                        kk13 = data_set13.Tables(0).Rows.Count - 1
                        If kk13 >= 0 Then
                            data_row13 = data_set13.Tables(0).Rows(kk13)
                            cost = data_row13("mmed")
                        Else
                            cost = 0.0
                        End If
                        ' Rounds by formatting with countn and parsing back. For example, 12.345
                        ' with a two-decimal format gives 12.35.
                        dd_price = CDbl(cost.ToString(countn))
                    ' This branch never sets cost, so cost keeps whatever value it held before.
                    Case 5
                        dd_price = data_row12("pro6")
                        dd_price = CDbl(dd_price.ToString(countn))
                End Select
            Else
                cost = 0.0
                dd_price = CDbl(cost.ToString(countn))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2507")
        End Try
    End Sub

    Private Sub DataGridView2_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            ce_ent = 1
            Dim m As Integer = DataGridView2.CurrentRow.Index
            ' Only the current row is clamped. A negative quantity becomes 1, and negative values
            ' in columns 4 to 6 become 0.
            Dim i As Integer = m.ToString
            If Val(DataGridView2(2, i).Value) < 0 Then
                DataGridView2(2, i).Value = 1
            End If
            If Val(DataGridView2(4, i).Value) < 0 Then
                DataGridView2(4, i).Value = 0
            End If
            If Val(DataGridView2(5, i).Value) < 0 Then
                DataGridView2(5, i).Value = 0
            End If
            If Val(DataGridView2(6, i).Value) < 0 Then
                DataGridView2(6, i).Value = 0
            End If
            m = DataGridView2.RowCount
            Dim snn As Integer = m.ToString
            Dim vv As Decimal = 0.0
            Dim cancept As Decimal = 0.0
            ' Label102 is the sum of column 4 times quantity and Label97 is the sum of column 6.
            ' For example, quantity 3, column 4 at 2.5 and column 6 at 9 give 7.5 and 9, so
            ' Label136 shows 1.5.
            For i = 0 To snn - 1
                vv = vv + Val(DataGridView2(6, i).Value)
                cancept = cancept + Val(DataGridView2(4, i).Value) * Val(DataGridView2(2, i).Value)
            Next
            Label102.Text = CDbl(cancept.ToString(countn))
            Label97.Text = CDbl(vv.ToString(countn))
            Label136.Text = (Val(Label97.Text) - Val(Label102.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2505")
        End Try
    End Sub

    Private Sub DataGridView2_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        Dim myv1, vx1 As Decimal
        Dim ss, i As Integer
        Dim wt As String
        Try
            ss = DataGridView2.RowCount
            wt = ss.ToString
            myv1 = 0.0
            vx1 = 0.0
            ss = wt - 1
            ' A row with an empty column 1 is blanked in every column, so its Val values add 0 to
            ' the totals.
            For i = 0 To ss
                If CStr(DataGridView2(1, i).Value) = "" Then
                    DataGridView2(0, i).Value = ""
                    DataGridView2(1, i).Value = ""
                    DataGridView2(2, i).Value = ""
                    DataGridView2(3, i).Value = ""
                    DataGridView2(4, i).Value = ""
                    DataGridView2(5, i).Value = ""
                    DataGridView2(6, i).Value = ""
                Else
                    Select Case CStr(DataGridView2(5, i).Value)
                        Case ""
                            DataGridView2(5, i).Value = 0
                        Case "0"
                            DataGridView2(5, i).Value = 0
                        Case Nothing
                            DataGridView2(5, i).Value = 0
                    End Select
                    ' Column 6 is rebuilt before the totals are summed. For example, quantity 4
                    ' and price 2.5 give 10.
                    DataGridView2(6, i).Value = Val(DataGridView2(5, i).Value) * Val(DataGridView2(2, i).Value)
                End If
                myv1 = myv1 + Val(DataGridView2(6, i).Value)
                vx1 = vx1 + Val(DataGridView2(4, i).Value) * Val(DataGridView2(2, i).Value)
            Next
            Label97.Text = CDbl(myv1.ToString(countn))
            Label102.Text = CDbl(vx1.ToString(countn))
            Label136.Text = (Val(Label97.Text) - Val(Label102.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2506")
        End Try
    End Sub

    Private Sub DataGridView2_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView2.RowsRemoved
        AutoNumberDataGridRows2(DataGridView2)
        coloring_rows_DataGridView(DataGridView2)
    End Sub

    Private Sub GroupBox1_EnabledChanged(sender As Object, e As EventArgs) Handles GroupBox1.EnabledChanged
        ' When f_doo is 1, one change is skipped and the flag is cleared, so the next change is
        ' handled again.
        If f_doo = 1 Then
            f_doo = 0
            Exit Sub
        End If
        If GroupBox1.Enabled = False Then
            DataGridView2.Rows.Clear()
            ce_ent = 0
            ' 0 To 50 adds 51 blank rows. ce_ent stays 0 while they are added and is set back to 1
            ' afterwards.
            For j As Integer = 0 To 50
                DataGridView2.Rows.Add()
            Next
            ce_ent = 1
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows2(DataGridView2)
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' The unit lookup is skipped for this one tarkhname value, but Label54 is still
            ' updated below.
            If tarkhname <> "مؤسسة الأمثلة للتوريدات" Then
                strSQL19 = "select * from unites where uname = @uname"
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@uname", ComboBox1.Text.Trim)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' Setting ComboBox9.Text can fire ComboBox9's handler, which looks the unit up
                    ' the other way and writes back to ComboBox1.
                    ComboBox9.Text = data_row19("uname1")
                End If
            End If
            Label54.Text = ComboBox1.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3033")
        End Try
    End Sub

    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox8.SelectedIndexChanged
        Try
            If tarkhname <> "مؤسسة الأمثلة للتوريدات" Then
                strSQL19 = "select * from unites where uname = @uname"
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@uname", ComboBox8.Text.Trim)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ComboBox10.Text = data_row19("uname1")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3034")
        End Try
    End Sub

    Public Sub lo_dv()
        Try
            ' The grid is cleared first so that row index i lines up with the store at index i.
            DataGridView3.Rows.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                DataGridView3.Rows.Add()
                DataGridView3.Rows(i).Cells("Column20").Value = data_row2("sname")
                query5 = "select * from bshow3 where bshow1 = @bshow1 and bshow4 = @bshow4  order by bshow1 "
                data_adapter5 = New SqlDataAdapter(query5, CSUD)
                ' The lookup uses the item code in TextBox19 and the store name, and the last
                ' matching row fills the columns. A store with no row gets blank cells.
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bshow1", TextBox19.Text.Trim)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bshow4", "" & data_row2("sname"))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    DataGridView3.Rows(i).Cells("Column23").Value = data_row5("bshow5")
                    DataGridView3.Rows(i).Cells("Column27").Value = data_row5("bshow6")
                Else
                    DataGridView3.Rows(i).Cells("Column23").Value = ""
                    DataGridView3.Rows(i).Cells("Column27").Value = ""
                End If
            Next
            coloring_rows_DataGridView(DataGridView3)
            AutoNumberDataGridRows(DataGridView3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3206")
        End Try
    End Sub

    Private Sub Form62_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Exceptions are swallowed so a logging failure never blocks closing the form.
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.BackColor = Color.FromArgb(255, 216, 228, 248)
            ToolStripLabel1.Text = comp_name
            ' The "/" in the date format is the culture's date separator, so it is not always a
            ' slash. At 14:05 the two time arguments are "02:05" plus the AM/PM designator, and
            ' "14:05".
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            If ttranim1 = "rr" Then
                TreeView1.RightToLeft = RightToLeft.No
                TreeView1.RightToLeftLayout = False
            End If
            ' lodd_tre is 1 only from here to the reset near the end of this block. An exception
            ' in between skips the reset and leaves it at 1.
            lodd_tre = 1
            ' Only 0 and 1 are handled; any other bas28 leaves these controls as the designer set
            ' them. bas16 below follows the same rule.
            If bas28 = 0 Then
                Label172.Visible = False
                ComboBox8.Visible = False
                Label106.Visible = False
                ComboBox10.Visible = False
                Label108.Visible = False
                TextBox28.Visible = False
                Label110.Visible = False
                TextBox29.Visible = False
            ElseIf bas28 = 1 Then
                Label172.Visible = True
                ComboBox8.Visible = True
                Label89.Text = "الوحدة الحسابية"
                Label106.Visible = True
                ComboBox10.Visible = True
                Label108.Visible = True
                TextBox28.Visible = True
                Label110.Visible = True
                TextBox29.Visible = True
            End If
            ProgressBar1.Value = 0
            lode_tree()
            lode_stor()
            la_aco()
            ComboBox5.Text = "كل المستودعات"
            ComboBox2.Text = "عرض الكل"
            ProgressBar1.Value = 40
            unites_in()
            ' The item page's kind and units as New (new_mat) sets them, for an item typed and saved without New.
            new_unites()
            RadioButton1.Checked = True

            ' close_lan "1" and "3" share the Arabic columns. Any other value than 1, 2 or 3
            ' leaves the visibility the designer set.
            If close_lan = "1" Or close_lan = "3" Then ' اذا كانت اللغة عربي 
                Column34.Visible = True
                Column38.Visible = False
                Column32.Visible = True
                Column37.Visible = False
                ComboBox13.Visible = True
                ComboBox14.Visible = False
            ElseIf close_lan = "2" Then ' اذا كانت اللغة انكليزي
                Column34.Visible = False
                Column38.Visible = True
                Column32.Visible = False
                Column37.Visible = True
                ComboBox13.Visible = False
                ComboBox14.Visible = True
            End If
            lode_Branch()
            ' ce_ent is 0 only while the 50 blank rows are added.
            ce_ent = 0
            ' The grid gets its 50 blank rows before numbering and colouring, so both steps work
            ' on those rows.
            DataGridView2.Rows.Add(50)
            ce_ent = 1
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows2(DataGridView2)
            ToolStripButton6_Click(sender, e)
            If ttranim = "rr" Then
                Label123.Visible = True
                TextBox33.Visible = True
            Else
                Label123.Visible = False
                TextBox33.Visible = False
            End If
            ProgressBar1.Value = 0
            lodd_tre = 0

            ' This local hides the field d for the rest of this block.
            Dim d As String
            ComboBox11.Items.Clear()
            ComboBox12.Items.Clear()

            strSQL2 = "select * from libraa13 where taa03 = @taa03 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD) ' SqlCommand الاتصال بقاعده البيانات واستدعاء جميع البيانات  في جدول 
            ' AddWithValue with Nothing leaves the parameter unsent and the query fails, so a
            ' Nothing bas245 is sent as an empty string instead.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", If(bas245, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2) 'عباره عن جدول وهمي استدعاء 
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' A taa02 is skipped when ComboBox11 already holds it, whatever the row order. Rows
            ' A, A, B, A give A, B. ComboBox11 and ComboBox12 get one entry per
            ' kept row, so their indexes stay paired.
            For s As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(s)
                d = data_row2.Item("taa02")
                If Not ComboBox11.Items.Contains(d) Then
                    ComboBox11.Items.Add(d)
                    ComboBox12.Items.Add(data_row2.Item("taa06"))
                End If
            Next

            If bas16 = 0 Then
                Label124.Visible = False
                Label129.Visible = False
                Label135.Visible = False
                Label134.Visible = False
                ComboBox11.Visible = False
                ComboBox12.Visible = False
            ElseIf bas16 = 1 Then
                Label124.Visible = True
                Label129.Visible = True
                Label135.Visible = True
                Label134.Visible = True
                ComboBox11.Visible = True
                ComboBox12.Visible = True
            End If

            DataGridView5.Rows.Add(50)
            AutoNumberDataGridRows2(DataGridView5)
            coloring_rows_DataGridView(DataGridView5)
            ' mtgg is a String, so this stores the text "-1".
            mtgg = -1

            If bas653 = "1" Then
                Label147.Visible = True
                TextBox38.Visible = True
                ComboBox15.Visible = True
                ' With no items in ComboBox15, Items(0) throws and the A1420 message shows after
                ' all the steps above have already run.
                ComboBox15.Text = ComboBox15.Items(0)
                TextBox38.Text = bas654
                Label154.Visible = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1420")
        End Try
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox11.SelectedIndexChanged
        Try
            ' doocom1 = 1 swallows exactly one SelectedIndexChanged from either combo box,
            ' whichever fires first, and is then cleared.
            If doocom1 = 1 Then
                doocom1 = 0
                Exit Sub
            End If
            strSQL2 = "select * from libraa13 where taa02 = @taa02 and taa03 = @taa03 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD) ' SqlCommand الاتصال بقاعده البيانات واستدعاء جميع البيانات  في جدول 
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox11.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", If(bas245, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2) 'عباره عن جدول وهمي استدعاء 
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' The other box and Label134 change only when exactly one row matches. No match or
            ' several matches leave them as they were.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ComboBox12.Text = data_row2.Item("taa06")
                Label134.Text = data_row2.Item("taa04")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4156")
        End Try
    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        Try
            If doocom1 = 1 Then
                doocom1 = 0
                Exit Sub
            End If
            strSQL2 = "select * from libraa13 where taa06 = @taa06 and taa03 = @taa03 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD) ' SqlCommand الاتصال بقاعده البيانات واستدعاء جميع البيانات  في جدول 
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", ComboBox12.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", If(bas245, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2) 'عباره عن جدول وهمي استدعاء 
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Same single-match rule as in the ComboBox11 handler, looked up by taa06 instead of
            ' taa02.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ComboBox11.Text = data_row2.Item("taa02")
                Label134.Text = data_row2.Item("taa04")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4157")
        End Try
    End Sub

    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try
            ' For a close_lan other than 1, 2 or 3, none of these branches runs, so umata is not
            ' checked.
            If close_lan = "1" Then 'اللغة  العربية 
                If umata = 0 Then
                    MsgBox("عذراً أنت لاتملك صلاحية الاضافة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then ' اللغة الانكليزية 
                If umata = 0 Then
                    MsgBox("Sorry you do not have permission save", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    Exit Sub
                End If
            ElseIf close_lan = "3" Then ' اللغة الكردية
                If umata = 0 Then
                    MsgBox("عذراً أنت لاتملك صلاحية الاضافة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            End If

            ' A checked RadioButton3 needs a revenue account name in TextBox4 before anything is
            ' saved.
            If RadioButton3.Checked = True And TextBox4.Text.Trim = "" Then
                If close_lan = "1" Then 'اللغة العربية 
                    MsgBox("الرجاء ادخال اسم حساب ايرادات للمادة الخدمية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then 'اللغة الانكليزية 
                    MsgBox("Please enter revenues account  name for item", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "3" Then ' اللغة الكردية
                    MsgBox("الرجاء ادخال اسم حساب الايرادات للمادة الخدمية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor
            ' Focus is a method call, not a property. Each test tries to move input focus to that
            ' page and returns whether it got it, so the first page able to take focus, normally
            ' the one on view, picks the branch. When TabPage7 takes it, nothing is saved.
            If TabPage7.Focus Then
            ElseIf TabPage1.Focus Then
                If close_lan = "1" Then
                    If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then : Exit Sub : End If
                ElseIf close_lan = "2" Then
                    If MessageBox.Show("Do you want to save the information certainly", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then : Exit Sub : End If
                ElseIf close_lan = "3" Then
                    If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then : Exit Sub : End If
                End If
                Try
                    ' An empty TextBox5 ends the save without a message. An empty TextBox26 takes
                    ' TextBox5's trimmed text before save_stor runs.
                    If TextBox5.Text.Trim = "" Then : Exit Sub : End If : If TextBox26.Text.Trim = "" Then : TextBox26.Text = TextBox5.Text.Trim : End If : save_stor() : TabPage2_Click(sender, e)
                    ToolStripButton6_Click(sender, e)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1638")
                End Try
            ElseIf TabPage2.Focus Then
                Try : save_grop() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1651") : End Try
            ElseIf TabPage3.Focus Or TabPage9.Focus Then
                Try : save_mat() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1655") : End Try
            ElseIf TabPage5.Focus Then
                Try : save_mat() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1659") : End Try
            ElseIf TabPage4.Focus Then
                Try : save_mat() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1660") : End Try
            ElseIf TabPage6.Focus Then
                Try
                    save_mat()
                    strSQL2 = "select * from lib_ph where txt = @txt "
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@txt", TextBox19.Text.Trim)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    Dim od As Integer = data_set2.Tables(0).Rows.Count - 1
                    ' The stored photo is shown only when exactly one lib_ph row matches
                    ' TextBox19. No match or several matches fall back to wph.jpg under pp1, and
                    ' if that file fails to load the previous image stays.
                    If od = 0 Then
                        ' A DBNull photo fails this cast and ends up in the A1661 message.
                        Dim by() As Byte = DirectCast(data_set2.Tables(0).Rows(od).Item("photo"), Byte())
                        ' The stream is left open because Image.FromStream needs its stream for
                        ' the whole life of the image.
                        Dim ms As New IO.MemoryStream(by)
                        Dim oldImg As System.Drawing.Image = PictureBox3.Image
                        PictureBox3.Image = System.Drawing.Image.FromStream(ms)
                        If oldImg IsNot Nothing Then oldImg.Dispose()
                    Else
                        Try
                            Dim yt As String = pp1 & "wph.jpg"
                            Dim oldImg As System.Drawing.Image = PictureBox3.Image
                            PictureBox3.Image = System.Drawing.Image.FromFile(yt)
                            If oldImg IsNot Nothing Then oldImg.Dispose()
                        Catch ex As Exception

                        End Try
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1661")
                End Try
            ElseIf TabPage8.Focus Then
                Try : save_mat() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1660") : End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1650")
        Finally
            ProgressBar1.Value = 0
            Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' ComboBox7 follows the check box, so its selection can only be changed while CheckBox7 is
    ''' ticked.
    ''' </summary>
    Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged
        If CheckBox7.Checked = True Then
            ComboBox7.Enabled = True
        Else
            ComboBox7.Enabled = False
        End If
    End Sub

    Private Sub Label123_Click(sender As Object, e As EventArgs) Handles Label123.Click

    End Sub

    Private Sub ComboBox15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox15.SelectedIndexChanged
        ' The four texts must match the list items exactly; any other text leaves TextBox38 and
        ' vat_k as they were.
        If ComboBox15.Text = "الاساسية" Then
            TextBox38.Enabled = True
            TextBox38.Text = bas654
            ' vat_k is an Integer, so the quoted codes convert to 1 to 4: basic 1, zero-rated 2,
            ' exempt 3, reverse charge 4.
            vat_k = "1"
        ElseIf ComboBox15.Text = "الصفرية" Then
            ' Zero-rated and exempt lock the rate at 0; basic and reverse charge start from bas654
            ' and stay editable.
            TextBox38.Enabled = False
            TextBox38.Text = "0"
            vat_k = "2"
        ElseIf ComboBox15.Text = "المعفاة" Then
            TextBox38.Enabled = False
            TextBox38.Text = "0"
            vat_k = "3"
        ElseIf ComboBox15.Text = "الاحتساب العكسي" Then
            TextBox38.Enabled = True
            TextBox38.Text = bas654
            vat_k = "4"
        End If
    End Sub

    Private Sub ComboBox13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox13.SelectedIndexChanged
        Try
            ' chg1 breaks the loop between ComboBox13 and ComboBox14: each sets the other's text
            ' under its own marker (13 or 14), and the other handler exits while it sees that
            ' marker, so a value set in code is not looked up back again.
            If chg1 = 14 Then
                Exit Sub
            End If
            Dim br As String
            br = ComboBox13.Text
            ' Unlike the unit lookups, this text is not trimmed, so surrounding spaces make the
            ' match fail.
            strSQL13 = "select * from drarador026 where taa01=@br "
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@br", br)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                chg1 = 13
                ComboBox14.Text = data_row13("taa02")
                ' Resetting to 1 lets the user's next change of ComboBox14 run its own lookup.
                chg1 = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4779")
        End Try
    End Sub

    Private Sub ComboBox14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox14.SelectedIndexChanged
        Try
            If chg1 = 13 Then
                Exit Sub
            End If
            Dim br As String
            br = ComboBox14.Text
            ' Reverse of the ComboBox13 lookup: taa02 finds its taa01.
            strSQL13 = "select * from drarador026 where taa02=@br "
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@br", br)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                chg1 = 14
                ComboBox13.Text = data_row13("taa01")
                chg1 = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4780")
        End Try
    End Sub

    Sub update_record84(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The table and column names go into the statement text as given, so they must be valid
        ' identifiers. Only the two values are passed as parameters.
        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2" & " where " & t3 & " = @t4"
        Dim d_command As New SqlCommand(strSQL, oCmd.Connection)
        ' A Nothing value is sent as an empty string.
        d_command.Parameters.AddWithValue("@t2", If(t2, ""))
        d_command.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            ' A failure is shown in a message box and not passed on, so the caller cannot tell
            ' whether the update happened. The Finally block closes the connection either way.
            d_command.ExecuteNonQuery()
        Catch Errobj As Exception
            MsgBox(Errobj.Message, MsgBoxStyle.Exclamation, "DorroRio - A2502")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Form62_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' umats = "0" means the user may not open this screen. The message says so, and the form
        ' is closed.
        If umats = "0" Then
            MsgBox("أنت لا تملك صلاحية الدخول إلى دليل المواد", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Me.Close()
            Exit Sub
        End If
        Process1_Exited(sender, e)
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Button5_Click(sender, e)
    End Sub

    Private Sub ListView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView1.KeyPress
        ' Enter adds the checked or selected items, and Escape cancels the pick list.
        If e.KeyChar = Chr(13) Then
            Button5_Click(sender, e)
        ElseIf e.KeyChar = Chr(27) Then
            Button4_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Esc also clears the search text and returns focus to TextBox3.
        If e.KeyChar = ChrW(27) Then
            ListBox1.Visible = False
            TextBox3.Text = ""
            TextBox3.Select()
            TextBox3.Focus()
        End If

    End Sub

    Public Sub lode_Branch()
        Try
            ComboBox13.Items.Clear()
            ComboBox14.Items.Clear()
            Dim nn As String
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD) ' SqlCommand الاتصال بقاعده البيانات واستدعاء جميع البيانات  في جدول  0
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13) 'عباره عن جدول وهمي استدعاء 
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ComboBox13.Items.Add(data_row13.Item("taa01"))
                ComboBox14.Items.Add(data_row13.Item("taa02"))
                ' ComboBox13 and ComboBox14 take taa01 and taa02 of the same row, so one index
                ' selects the same branch in both lists.
                If data_row13.Item("taa01") = bas245 Then
                    nn = data_row13.Item("taa02")
                End If
            Next
            ' A Nothing bas245 compares equal to "" here, so it takes the Else branch. When bas245
            ' matches no row, nn stays Nothing.
            If bas245 <> "" Then
                ComboBox13.Text = bas245
                ComboBox14.Text = nn
            Else
                ' An empty drarador026 makes Items(0) throw, which shows as the A4777 message.
                ComboBox13.Text = ComboBox13.Items(0)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4777")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the group of the groups page: a new one (a_seri 0) goes into treetable1 under its
    ''' parent (TextBox3) as "name  -number", with its code and level from sfractionx; a loaded one
    ''' (serial a_seri) takes the page's number, names, parent, departments, colour and flag.
    ''' </summary>
    Sub save_grop()
        Dim v As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        v("mnumber") = TextBox1.Text.Trim : v("mname") = TextBox2.Text.Trim : v("trem1") = TextBox25.Text.Trim
        v("mprime") = TextBox3.Text.Trim : v("trem57") = ComboBox11.Text : v("trem58") = ComboBox12.Text
        v("trem59") = Label134.Text : v("trem60") = If(color2, "") : v("trem30") = If(CheckBox4.Checked, "1", "0")
        If a_seri = 0 Then
            sfractionx(TextBox3.Text.Trim, TextBox1.Text.Trim)
            v("mcom") = TextBox2.Text.Trim & "  " & "-" & TextBox1.Text.Trim
            v("mchek") = "3" : v("mfraction") = des : v("flength") = CStr(level1)
            v("trem2") = (TextBox2.Text.Trim & " " & TextBox25.Text.Trim & " " & TextBox1.Text.Trim).Trim
            insert_named("treetable1", v)
        Else
            Dim sets As New List(Of String)
            Dim cmd As New SqlCommand()
            For Each k As String In v.Keys
                sets.Add("[" & k & "] = @p" & sets.Count)
                cmd.Parameters.AddWithValue("@p" & (sets.Count - 1), If(v(k), ""))
            Next
            cmd.Parameters.AddWithValue("@serial", CStr(a_seri))
            cmd.CommandText = "update treetable1 set " & String.Join(",", sets) & " where serial = @serial"
            cmd.Connection = New SqlConnection(CSUD)
            Try
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
            Finally
                cmd.Connection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts one row into table_name naming every column the table has (read from an empty
    ''' select): the given values by name, an empty text for the rest, so no column is left NULL.
    ''' </summary>
    Private Sub insert_named(table_name As String, v As Dictionary(Of String, String))
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select * from " & table_name & " where 1 = 0", CSUD)
        da.Fill(dt)
        Dim cols As New List(Of String)
        Dim pars As New List(Of String)
        Dim cmd As New SqlCommand()
        For Each c As DataColumn In dt.Columns
            If c.ColumnName.ToLower = "serial" Then Continue For
            cols.Add("[" & c.ColumnName & "]")
            pars.Add("@p" & pars.Count)
            Dim s As String = ""
            If v.ContainsKey(c.ColumnName) Then s = If(v(c.ColumnName), "")
            cmd.Parameters.AddWithValue(pars(pars.Count - 1), s)
        Next
        cmd.CommandText = "insert into " & table_name & " (" & String.Join(",", cols) & ") values (" & String.Join(",", pars) & ")"
        cmd.Connection = New SqlConnection(CSUD)
        Try
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1652")
        Finally
            cmd.Connection.Close()
        End Try
    End Sub
    ' The parent-group picker of the groups page (TextBox3 and ListBox1), as the item card's
    ' TextBox9 and ListBox5 pick the parent group.
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Try

            If TextBox3.Text = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            ListBox1.Items.Clear()
            Dim uk As String
            uk = TextBox3.Text.Trim
            ' AND binds before OR, so this matches rows whose mcom contains uk and whose mchek is
            ' 3 or 0.
            strSQL2 = "select * from treetable1 where mcom like '%' + @uk + '%' AND mchek = 3 OR mcom like '%' + @uk + '%' AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' No match clears the box. One match swaps in the full group name. Several matches
            ' open the list with the first one selected, so the user has to choose.
            If kk2 < 0 Then
                ListBox1.Visible = False
                TextBox3.Text = ""
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Setting Text here fires TextChanged again, and that exact lookup then finds the
                ' row and exits early.
                TextBox3.Text = data_row2("mcom")
                ListBox1.Visible = False
            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row2("mcom"))
                Next i
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Select()
                ListBox1.Focus()
                ListBox1.SetSelected(0, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2429")
        End Try
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        Try
            ListBox1.Items.Clear()
            Dim uk As String
            uk = TextBox3.Text.Trim
            ' An exact name match comes first. When it is found, the handler stops with the list
            ' cleared and its visibility left as it was.
            strSQL2 = "select * from treetable1 where mcom = @uk AND mchek = 3 OR mcom = @uk AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then
                Exit Sub
            End If
            ' This handler only fills and shows the list. Unlike Leave, it never moves focus, so
            ' typing in TextBox3 carries on.
            strSQL2 = "select * from treetable1 where mcom like '%' + @uk + '%' AND mchek = 3 OR mcom like '%' + @uk + '%' AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 = 0 Then


                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox1.Items.Add(data_row2("mcom"))
                ListBox1.Visible = True
                ListBox1.BringToFront()

            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row2("mcom"))
                Next i
                ListBox1.Visible = True
                ListBox1.BringToFront()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2431")
        End Try
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        TextBox3.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
    End Sub

    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter does the same as a double-click, taking the highlighted group into TextBox3.
            Call ListBox1_DoubleClick(sender, e)

        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox1.Visible = False

        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' The customer type picks which price boxes the three summary labels show, the same
    ''' choice the item load makes.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged
        If ComboBox17.Text = "مستهلك" Then
            Label185.Text = Val(TextBox6.Text.Trim) : Label182.Text = Val(TextBox23.Text.Trim) : Label177.Text = Val(TextBox60.Text.Trim)
        ElseIf ComboBox17.Text = "مفرق" Then
            Label185.Text = Val(TextBox7.Text.Trim) : Label182.Text = Val(TextBox24.Text.Trim) : Label177.Text = Val(TextBox61.Text.Trim)
        ElseIf ComboBox17.Text = "تصدير" Then
            Label185.Text = Val(TextBox8.Text.Trim) : Label182.Text = Val(TextBox27.Text.Trim) : Label177.Text = Val(TextBox62.Text.Trim)
        ElseIf ComboBox17.Text = "موزع" Then
            Label185.Text = Val(TextBox9.Text.Trim) : Label182.Text = Val(TextBox45.Text.Trim) : Label177.Text = Val(TextBox63.Text.Trim)
        ElseIf ComboBox17.Text = "1/2 جملة" Then
            Label185.Text = Val(TextBox10.Text.Trim) : Label182.Text = Val(TextBox53.Text.Trim) : Label177.Text = Val(TextBox65.Text.Trim)
        ElseIf ComboBox17.Text = "جملة" Then
            Label185.Text = Val(TextBox11.Text.Trim) : Label182.Text = Val(TextBox46.Text.Trim) : Label177.Text = Val(TextBox64.Text.Trim)
        Else
            Label185.Text = Val(TextBox6.Text.Trim) : Label182.Text = Val(TextBox23.Text.Trim) : Label177.Text = Val(TextBox60.Text.Trim)
        End If
    End Sub
End Class
