' Ends an edit in an order-line grid by filling numeric defaults, looking the typed item up in
' treetable1, and writing the item's code, name, unit choices, cost and price back into the row
' before totalling the line and calling refdata. The edited column picks the path: column 3
' reprices the row for the unit chosen, column 0 runs a cascade of exact then partial lookups by
' code, and column 1 does the same by name. Input that is empty, or that matches several items,
' opens the GroupBox5 search panel with the grid disabled and leaves early. Class-level fields
' pass state between this handler and the rest of the form: the adapters, data sets, rows,
' counters, cost, dd_price and mow_data1_row.
Imports System.Data.SqlClient

Partial Public Class Form231
    Inherits Form

    ''' <summary>
    ''' Runs after every committed cell edit in DataGridView2 and works only on the current row.
    ''' Every lookup reads Rows.Count - 1 into a counter, so 0 means exactly one match, a positive
    ''' value means several, and -1 means none. The paths that open GroupBox5 exit before the line
    ''' total is computed, so the row is left for the panel to finish.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Dim rrr As Integer
        Dim an As String
        Dim Ann, Ann_Ord As String
        Dim jam, jam_row, cel_index As Integer
        Dim kk1 As Integer
        Dim sumrem, jam_price As Decimal
        Try

            ' The column that was just edited chooses which branch below runs: 3 is the unit, 0 is
            ' the code and 1 is the name.
            cel_index = DataGridView2.CurrentCell.ColumnIndex
            ' jam and rrr hold the same row index; jam is the one stored in mow_data1_row when the
            ' search panel opens.
            jam = DataGridView2.CurrentRow.Index
            ' Assigning the string back to an Integer converts it implicitly, so jam_row ends up
            ' equal to jam.
            jam_row = jam.ToString
            rrr = DataGridView2.CurrentRow.Index
            ' Called before the defaults below are applied, so anything it does to the grid
            ' happens before this row's cells are normalised.
            Call lap_datagridveiw(DataGridView2)


            ' A quantity that is blank, zero or non-numeric reads as 0 through Val and becomes 1,
            ' so the total in column 6 can never be zeroed by a missing quantity.
            If Val(DataGridView2.Item(2, rrr).Value) = 0 Then
                DataGridView2.Item(2, rrr).Value = 1
            End If
            ' Columns 4, 5 and 6 that read as 0 through Val are rewritten as a real numeric 0,
            ' which replaces blank or non-numeric text before the multiplication and summing
            ' further down.
            If Val(DataGridView2.Item(4, rrr).Value) = 0 Then
                DataGridView2.Item(4, rrr).Value = 0
            End If
            If Val(DataGridView2.Item(5, rrr).Value) = 0 Then
                DataGridView2.Item(5, rrr).Value = 0
            End If
            If Val(DataGridView2.Item(6, rrr).Value) = 0 Then
                DataGridView2.Item(6, rrr).Value = 0
            End If
            ' Both search strings start empty so that a missing cell leaves them as "" rather than
            ' Nothing.
            an = ""
            Ann = ""


            ' ToString on a cell whose Value is Nothing throws, and the catch leaves an as "", so
            ' an empty code cell later routes to the search panel.
            Try
                an = DataGridView2.Item(0, rrr).Value.ToString
            Catch ex As Exception
                If an = Nothing Then
                    an = ""
                End If
            End Try
            ' Same guard for the name in column 1; an empty name sends the column 1 branch to the
            ' search panel.
            Try
                Ann = DataGridView2.Item(1, rrr).Value.ToString
            Catch ex As Exception
                If Ann = Nothing Then
                    Ann = ""
                End If
            End Try

            ' Every failure inside the unit repricing, such as a missing name, a DBNull column or
            ' a bad table, is caught here and dropped, so the line total and refdata below still
            ' run.
            Try
                ' Column 3 holds the unit text. Matching it against unite1, unite2 and unite3
                ' decides which code to show and how far to scale the base cost.
                If cel_index = 3 Then
                    Dim Kod, act As String
                    Kod = DataGridView2.Item(1, rrr).Value.ToString
                    act = DataGridView2.Item(3, rrr).Value.ToString
                    Dim u1, u2, u3 As String
                    Dim psub1, psub2 As Decimal
                    ' The item is found by its exact name with mchek = 1. Only a single match is
                    ' repriced; zero or several matches leave the row untouched.
                    strSQL11 = "select * from treetable1 where mchek = 1 and mname = @Kod "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@Kod", Kod)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        ' unite1 to unite3 are the three unit names, and sub1 and sub2 are the
                        ' multipliers that the second and third unit apply to the base cost.
                        u1 = data_row11("unite1")
                        u2 = data_row11("unite2")
                        u3 = data_row11("unite3")
                        psub1 = data_row11("sub1")
                        psub2 = data_row11("sub2")
                        Dim mm As String
                        ' Get_t turns the item name (mode 2) into a table name. A table name
                        ' cannot be passed as a parameter, so it is concatenated into the query
                        ' text.
                        mm = Get_t(DataGridView2.Item(1, rrr).Value, 2)
                        strSQL14 = "select * from " & mm & " order by bdate,orderz"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        ' Rows are sorted by bdate then orderz, so the last row (index Count - 1)
                        ' is the latest entry, and its mmed becomes the base cost. An empty table
                        ' gives a cost of 0.
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 >= 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ' cost is a class field, so this value also stays readable outside
                            ' this handler after the edit.
                            cost = Val(data_row14("mmed"))
                        Else
                            cost = 0
                        End If

                        ' The first unit keeps mnumber as the row's code and takes the base cost
                        ' unscaled.
                        If act = u1 Then
                            DataGridView2.Item(0, rrr).Value = data_row11("mnumber")
                            ' Formatting with countn and parsing back to Double rounds the stored
                            ' cost to whatever precision countn formats.
                            DataGridView2.Item(4, rrr).Value = CDbl(cost.ToString(countn))
                        ElseIf act = u2 Then

                            ' The second unit shows trem10 as its code when that column is set,
                            ' and falls back to mnumber when trem10 is an empty string.
                            If data_row11("trem10") = "" Then
                                DataGridView2.Item(0, rrr).Value = data_row11("mnumber")
                            Else
                                DataGridView2.Item(0, rrr).Value = data_row11("trem10")
                            End If

                            ' Scales the base cost to the second unit. For example, mmed 2.5 with
                            ' sub1 12 gives 30.
                            cost = cost * psub1
                            DataGridView2.Item(4, rrr).Value = CDbl(cost.ToString(countn))
                        ElseIf act = u3 Then
                            ' The third unit uses trem11 as its code in the same way, falling back
                            ' to mnumber.
                            If data_row11("trem11") = "" Then
                                DataGridView2.Item(0, rrr).Value = data_row11("mnumber")
                            Else
                                DataGridView2.Item(0, rrr).Value = data_row11("trem11")
                            End If

                            ' Scales the base cost by sub2 for the third unit. For example, mmed
                            ' 2.5 with sub2 144 gives 360.
                            cost = cost * psub2
                            DataGridView2.Item(4, rrr).Value = CDbl(cost.ToString(countn))
                        End If


                    End If

                End If
            Catch ex As Exception
            End Try


            ' Code lookups cascade through exact mnumber, trem10 and trem11, then partial mnumber,
            ' trem10 and trem11. Whichever column matched picks the default unit: mnumber gives
            ' unite1, trem10 gives unite2 and trem11 gives unite3.
            If cel_index = 0 Then
                If an <> "" Then
                    ' The row's Column33 combo cell gets refilled with the matched item's three
                    ' unit names as its list of choices.
                    Dim cell As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")
                    ' The exact code match is tried first. Only a count of exactly one fills the
                    ' row; any other count falls through to the trem10 search.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @an "
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        cell.Items.Clear()
                        cell.Items.Add(data_row1("unite1"))
                        cell.Items.Add(data_row1("unite2"))
                        cell.Items.Add(data_row1("unite3"))
                        cell.Dispose()
                        ' Picks the first unit because the typed code matched mnumber.
                        cell.Value = data_row1("unite1")
                        DataGridView2.Item(1, rrr).Value = data_row1("mname")
                        ' get_price is given the item name, and whatever dd_price holds afterwards
                        ' is written into column 5 as the unit price.
                        get_price(data_row1("mname"))
                        ' Get_t in mode 1 derives the table name from the code now in column 0.
                        ' The row sorted last by bdate then bnumber provides mmed as the cost in
                        ' column 4, and an empty table puts 0 there.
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
                        Dim cell1 As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")

                        ' Second step of the cascade: an exact match on trem10, the code of the
                        ' second unit.
                        strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @an"
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1
                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)
                            cell1.Dispose()
                            cell1.Items.Clear()
                            cell1.Items.Add(data_row1("unite1"))
                            cell1.Items.Add(data_row1("unite2"))
                            cell1.Items.Add(data_row1("unite3"))
                            ' Selects unite2 because the code typed matched the second-unit code.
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

                            ' Third step: an exact match on trem11, the code of the third unit,
                            ' which selects unite3.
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

                                ' Column 0 still holds the trem11 code the user typed, so that
                                ' code is what Get_t gets to build the table name.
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

                                ' No exact match on any of the three codes, so the search widens
                                ' to a substring match on mnumber. The input stays a parameter,
                                ' and the % wildcards are joined around it in SQL.
                                strSQL1 = "select * from treetable1 where mnumber like '%' + @an + '%' and mchek = 1 "
                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                kk1 = data_set1.Tables(0).Rows.Count - 1
                                If kk1 = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(kk1)
                                    ' A single partial match rewrites column 0 with the item's
                                    ' full mnumber, so Get_t below works from the complete code
                                    ' and not the fragment that was typed.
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
                                    ' Several partial matches cannot be resolved here, so the
                                    ' search panel opens. With no match at all, the next column is
                                    ' tried instead.
                                    If kk1 > 0 Then
                                        ' Records which grid row the panel's choice should fill,
                                        ' since the grid itself is disabled while the panel is
                                        ' open.
                                        mow_data1_row = jam
                                        DataGridView2.Enabled = False
                                        GroupBox5.Visible = True
                                        GroupBox5.BringToFront()
                                        ' Centres the panel in the form. For example, a form
                                        ' height of 600 and a panel height of 200 give Top = 300 -
                                        ' 100 = 200.
                                        GroupBox5.Top = Me.Height / 2 - GroupBox5.Height / 2
                                        GroupBox5.Left = Me.Width / 2 - GroupBox5.Width / 2
                                        GroupBox5.Select()
                                        TextBox20.Select()
                                        ' Seeds the panel's search box with the typed code and
                                        ' puts the caret at the end so the user can keep typing.
                                        TextBox20.Text = an
                                        TextBox20.SelectionStart = TextBox20.Text.Length
                                        TextBox20.SelectionLength = 0
                                        ' Leaving here skips the column 6 total and refdata; the
                                        ' row gets completed once a choice is made in the panel.
                                        Exit Sub
                                    ElseIf kk1 < 0 Then
                                        Dim cell4 As DataGridViewComboBoxCell = DataGridView2.Rows(rrr).Cells("Column33")

                                        ' Partial match on trem10. A unique hit writes the full
                                        ' trem10 code into column 0 and selects unite2.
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
                                            ' Several trem10 partial matches open the same search
                                            ' panel; none falls through to the trem11 partial
                                            ' search.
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

                                                ' Last step of the cascade: a partial match on
                                                ' trem11. A unique hit selects unite3.
                                                strSQL1 = "select * from treetable1 where trem11 like '%' + @an + '%' and mchek = 1 "
                                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                                data_adapter1.SelectCommand.Parameters.AddWithValue("@an", an)
                                                data_set1 = New DataSet
                                                data_adapter1.Fill(data_set1)
                                                kk1 = data_set1.Tables(0).Rows.Count - 1
                                                If kk1 = 0 Then

                                                    data_row1 = data_set1.Tables(0).Rows(kk1)
                                                    ' Column 0 takes the full trem11 code, so Get_t
                                                    ' below is given that code and not the fragment that
                                                    ' was typed.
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
                    ' An empty code cell opens the search panel straight away with empty search
                    ' text.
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
                ' Name lookups try the exact mname first, then a substring match. Any single match
                ' selects unite1 and fills both code and name.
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
                        ' Unlike the code path, the cost table is derived from the name in column
                        ' 1 with Get_t mode 2.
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
                        ' No exact name match, so a substring search on mname follows. It uses the
                        ' same Column33 cell (cell5) that was fetched for the exact branch.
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
                    ' An empty name cell opens the search panel straight away with empty search
                    ' text.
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
            ' The line total was just set as quantity times price; for example, 3 × 4.5 gives 13.5
            ' in column 6. This loop then adds column 6 over rows 0 to cr11, where a cell holding
            ' Nothing converts to 0 Decimal.
            sumrem = 0
            For i = 0 To cr11
                jam_price = DataGridView2.Rows(i).Cells(6).Value
                sumrem = sumrem + jam_price
            Next
            ' Only reached when the row was resolved or left as it was; every path that opens the
            ' search panel exits before this point.
            Call refdata()
        Catch ex As Exception
            ' Any exception outside the inner Try blocks is reported in a message box, where 48
            ' gives the exclamation icon and 0 gives only an OK button.
            MsgBox(ex.Message, 48 + 0, "Orion Ware - A2186")
        End Try

    End Sub
End Class
