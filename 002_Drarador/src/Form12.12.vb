' Loads one bill into an entry form and keeps its totals current while rows are edited. df reads
' the rows whose bnumber matches h and fills the header controls. If urank is below the row's
' brank, it clears the form for a fresh entry instead. Otherwise it shows the rows in DataGrid1,
' fills the list boxes and computes the totals. DataGrid1_CurrentCellChanged acts on cell moves
' only while base is 0: it fills default cell values, calls add_row, then total2, and puts the
' cursor back. total2 sums the grid rows 0 to cr11 into Label22, Label23, Label2 and Label24.
' Around every cell move the code makes itself, base is set to 1 so the handler skips its own
' events.
Imports System.Data.SqlClient

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses h as the bill number throughout, copying it into TextBox1. Most header bindings are
    ''' added only long enough to read the row's values into the controls, and are cleared again at
    ''' the end.
    ''' </summary>
    Sub df()
        Me.Cursor = Cursors.WaitCursor
        ' The cell-change handler changes Label13 and MenuItem7 only when first is 0, so setting
        ' it to 1 here keeps the load from affecting them.
        first = 1
        TextBox1.Text = h
        ' k is read back from the text just copied from h. For a numeric h, k >= h therefore holds
        ' and Label11 and Label12 end disabled, while k = 1 also disables Label9 and Label10.
        k = Val(TextBox1.Text)
        xxxl = 1
        old_number = TextBox1.Text
        Label13.Enabled = False
        Label14.Enabled = True
        Label15.Enabled = True
        Label44.Enabled = True
        Label12.Enabled = False
        Label9.Enabled = True
        Label11.Enabled = False
        Label10.Enabled = True
        If k >= h Then
            Label11.Enabled = False
            Label12.Enabled = False
        End If
        If k = 1 Then
            Label9.Enabled = False
            Label10.Enabled = False
        End If
        MenuItem2.Enabled = True
        MenuItem20.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True

        MenuItem7.Enabled = False
        ' Must run before the SQL is built, because the loop and strCmd read m_FieldInfos and the
        ' m_ clause fields. The bill number passes through Modify_num before it is put into the
        ' where text.
        InitializeForm(" ", CSUD, "from bill4", "where bill4.bnumber = '" & Modify_num(h) & "'", "", "")
        Dim tmpSQL As String = ""
        Dim fld As FieldInfo
        ' Each field adds a leading comma plus its DbName, and an alias when the display name
        ' differs. Substring(1) then drops the first comma, so "bname" and "brank" give "select
        ' bname,brank". At least one field is needed, since Substring(1) on an empty string
        ' throws.
        For Each fld In m_FieldInfos
            tmpSQL = tmpSQL & "," & fld.DbName
            If fld.DbName <> fld.DisplayName Then
                tmpSQL &= "as [" & fld.DisplayName & "]"
            End If
        Next
        tmpSQL = "select " & tmpSQL.Substring(1)
        Dim strCmd As String = tmpSQL & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
        Dim connection = New SqlConnection(m_ConnectString)
        ' The adapter is built from the connection string, and Fill opens and closes its own
        ' connection.
        data_adapter = New SqlDataAdapter(strCmd, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        ' display the result
        data_table = data_set.Tables(0)

        ' A control property can hold only one binding, so the old "text" bindings are cleared
        ' before new ones are added. Adding a second binding to the same property throws.
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
        ' Each permission flag that is 0 disables its matching label and menu item. demo also
        ' blocks Label13 and MenuItem7.
        If urebuya = 0 Or demo = 1 Then
            Label13.Enabled = False
            MenuItem7.Enabled = False
        End If
        If urebuyd = 0 Then
            Label14.Enabled = False
            MenuItem2.Enabled = False
        End If
        If urebuyu = 0 Then
            Label15.Enabled = False
            MenuItem4.Enabled = False
        End If
        If urebuyp = 0 Then
            Label44.Enabled = False
            MenuItem20.Enabled = False
        End If

        ' The bound brank shows the first row's value. When urank is below it, the rows are not
        ' displayed: the controls are reset to entry defaults and the method exits here.
        If urank < DomainUpDown1.Text Then
            Label13.Enabled = True
            come = 1
            Label12.Enabled = False
            Label14.Enabled = False
            Label15.Enabled = False
            Label44.Enabled = False
            Label13.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
            MenuItem20.Enabled = False
            DateTimePicker1.Value = new_date
            TextBox2.Text = ""
            ComboBox2.Text = sto
            ' A repayw made of a single space leaves ComboBox1 unchanged.
            If repayw <> " " Then
                ComboBox1.Text = repayw
            End If
            TextBox3.Text = ""
            ComboBox2.Text = ListBox4.Items(0)
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = "0"
            TextBox7.Text = ""
            Label2.Text = "0"
            Label22.Text = "0"
            Label23.Text = "0"
            Label24.Text = "0"
            ComboBox7.Text = m_rebuy
            ComboBox8.Text = m_fdis_r
            ComboBox9.Text = m_tran_rb
            ' The gm_ values copy the defaults just placed in the combos, so they match what is
            ' shown.
            gm_center = ComboBox7.Text
            gm_discount = ComboBox8.Text
            gm_tran = ComboBox9.Text

            ' rbdis picks the starting discount radio button, 0, 1 or 2. Any other value leaves
            ' the radios as they were.
            If rbdis = 0 Then
                RadioButton1.Checked = True
            ElseIf rbdis = 1 Then
                RadioButton3.Checked = True
            ElseIf rbdis = 2 Then
                RadioButton4.Checked = True
            End If
            Label29.Text = "0"
            TextBox8.Text = "0"
            Label48.Text = "0"
            ComboBox4.Text = ""
            ' If the default payment way equals the literal value, ComboBox4 gets repaybox and
            ' focus goes to TextBox3. Otherwise ComboBox4 is left blank and focus goes to
            ' TextBox2.
            If repayw = "نقدي" Then
                ComboBox4.Text = repaybox
                TextBox3.Focus()
            Else
                ComboBox4.Text = ""
                TextBox2.Focus()
            End If
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' use_kind picks the display routine. use_valid = 1 also calls DisplayResults55 after
            ' it.
            If use_kind = 0 Then
                DisplayResults()
            ElseIf use_kind = 1 Then
                DisplayResults1()
            End If

            If use_valid = 1 Then
                DisplayResults55()
            End If

        End If
        Dim r As Integer
        Dim dr As DataRow


        ' Nonzero amounts in every row are rewritten with the count format pattern before the grid
        ' is bound. For example, with the pattern "0.00", an a_out of 3.5 becomes "3.50". Zero
        ' values are left as stored.
        For r = 0 To (data_set.Tables(0).Rows.Count - 1)
            dr = data_set.Tables(0).Rows(r)
            If Val(dr("a_out")) <> 0 Then
                dr("a_out") = Format(Val(dr("a_out")), count)
            End If
            If Val(dr("ppu")) <> 0 Then
                dr("ppu") = Format(Val(dr("ppu")), count)
            End If
            If Val(dr("msum")) <> 0 Then
                dr("msum") = Format(Val(dr("msum")), count)
            End If
            If Val(dr("discount")) <> 0 Then
                dr("discount") = Format(Val(dr("discount")), count)
            End If

        Next


        ' The grid is bound to the same table, so the DataGrid1.Item reads below see these rows.
        DataGrid1.DataSource = data_set.Tables(0)

        ' When round_data is 2, the controls are disabled no matter what the permission checks
        ' above decided.
        If round_data = 2 Then
            Label13.Enabled = False
            Label14.Enabled = False
            Label15.Enabled = False
            MenuItem2.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
        End If
        DateTimePicker1.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        ComboBox1.DataBindings.Clear()
        TextBox6.DataBindings.Clear()
        TextBox7.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        ' Bound controls show the current row, which is the first row after binding. The values
        ' read from them right away come from that row.
        TextBox3.DataBindings.Add("text", data_table, "declaration")
        TextBox8.DataBindings.Clear()
        ComboBox4.DataBindings.Clear()
        ComboBox7.DataBindings.Clear()
        ComboBox8.DataBindings.Clear()
        ComboBox9.DataBindings.Clear()
        ComboBox7.DataBindings.Add("text", data_table, "m_center")
        ComboBox8.DataBindings.Add("text", data_table, "m_discount")
        ComboBox9.DataBindings.Add("text", data_table, "m_tran")
        ' The gm_ values are read right after the combos are bound, so they hold the loaded bill's
        ' values, not the defaults.
        gm_center = ComboBox7.Text
        gm_discount = ComboBox8.Text
        gm_tran = ComboBox9.Text
        ComboBox4.DataBindings.Add("text", data_table, "opp_aco")
        DateTimePicker1.DataBindings.Add("text", data_table, "bdate")
        TextBox2.DataBindings.Add("text", data_table, "acount")
        ComboBox1.DataBindings.Add("text", data_table, "payway")
        TextBox6.DataBindings.Add("text", data_table, "fdiscount")
        TextBox7.DataBindings.Add("text", data_table, "scubnum")
        TextBox8.DataBindings.Add("text", data_table, "transport")

        TextBox4.DataBindings.Clear()
        TextBox4.DataBindings.Add("text", data_table, "place")
        ' ComboBox2 takes the bound place value with its spaces trimmed.
        ComboBox2.Text = TextBox4.Text.Trim
        new_balance(TextBox2.Text.Trim, TextBox1.Text)
        Label29.DataBindings.Clear()
        Label29.DataBindings.Add("text", data_table, "aco_bal")
        ' Zero values keep their raw text. Only nonzero values get the count pattern.
        If Val(Label29.Text) <> 0 Then
            Label29.Text = Format(Val(Label29.Text), count)
        End If
        If Val(TextBox6.Text) <> 0 Then
            TextBox6.Text = Format(Val(TextBox6.Text), count)
        End If
        If Val(TextBox8.Text) <> 0 Then
            TextBox8.Text = Format(Val(TextBox8.Text), count)
        End If

        ' Stores the loaded payment way and account in wayp and old_name.
        wayp = ComboBox1.Text
        old_name = TextBox2.Text
        ListBox3.Items.Clear()
        ListBox7.Items.Clear()
        ListBox13.Items.Clear()

        ' An empty result gives last = -1. The method then disables every action pair, sets lin to
        ' -1 and exits before the binding clears below.
        Dim last As Integer = data_set.Tables(0).Rows.Count - 1
        If last < 0 Then
            Label13.Enabled = False
            MenuItem7.Enabled = False
            Label14.Enabled = False
            MenuItem2.Enabled = False
            Label15.Enabled = False
            MenuItem4.Enabled = False
            Label44.Enabled = False
            MenuItem20.Enabled = False
            lin = -1
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Each row's material goes to new_mat and ListBox13, and its serial goes to ListBox7, in
        ' grid order. ListBox3 is cleared above but not filled here.
        For j = 0 To last
            data_row = data_set.Tables(0).Rows(j)
            new_mat(data_row("material"))
            ListBox13.Items.Add(data_row("material"))
            ListBox7.Items.Add(data_row("serial"))
        Next
        ' lin keeps the last row index. carde and diskind are read from the last row, so they come
        ' from the final line of the bill.
        lin = last
        data_row = data_set.Tables(0).Rows(last)


        car = data_row("carde")

        ' diskind sets the discount radio the way rbdis does above. Values other than 0, 1 or 2
        ' leave it unchanged.
        If data_row("diskind") = 0 Then
            RadioButton1.Checked = True
        ElseIf data_row("diskind") = 1 Then
            RadioButton3.Checked = True
        ElseIf data_row("diskind") = 2 Then
            RadioButton4.Checked = True
        End If

        Label48.Text = last + 1
        d = 0
        dis = 0
        ' When ch1 is 1, column 5 is a percent of column 4: a row with 200 and 10 adds 20. When
        ' ch1 is 0, column 5 is added as a plain amount. d ends equal to dis.
        If ch1 = 1 Then
            For i = 0 To last
                dis = dis + Val(DataGrid1.Item(i, 4).ToString) * Val(DataGrid1.Item(i, 5).ToString) / 100
                d = dis
            Next
        End If
        If ch1 = 0 Then
            For i = 0 To last
                dis = dis + Val(DataGrid1.Item(i, 5))
                d = dis
            Next
        End If

        ' c sums column 4 over all rows. Label2 is the header discount TextBox6 plus the row
        ' discounts, and Label24 is c minus that. For example, c = 500, d = 20 and TextBox6 = 30
        ' give Label2 = 50 and Label24 = 450.
        c = 0
        For i = 0 To last
            c = c + Val(DataGrid1.Item(i, 4).ToString)
        Next
        Label22.Text = c
        Label23.Text = d
        Label2.Text = Val(TextBox6.Text) + Val(Label23.Text)
        Label24.Text = Val(Label22.Text) - Val(Label2.Text)
        ' The bindings are removed after their values are read. Later typing in these controls
        ' then no longer writes into data_table, and new bindings can be added on the next load.
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox1.DataBindings.Clear()
        TextBox6.DataBindings.Clear()
        TextBox7.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        TextBox4.DataBindings.Clear()
        Label29.DataBindings.Clear()
        ComboBox4.DataBindings.Clear()

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Runs its main body only while base is 0. Code that sets CurrentCell itself sets base to 1
    ''' first, so the event raised by that assignment is ignored. The add check at the end runs even
    ''' when base is not 0.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Try
            If base = 0 Then

                ' The cell position is saved before any calls that might move the current cell.
                x = DataGrid1.CurrentCell.ColumnNumber
                y = DataGrid1.CurrentCell.RowNumber
                DataGrid1.Focus()
                ref(y)
                ' A row is refused if the row two above it has nothing in column 0. Its column 0
                ' is blanked and handling stops: for example, at y = 3 this happens when row 1 is
                ' empty.
                If y > 1 Then
                    If DataGrid1.Item(y - 2, 0).ToString = "" Then
                        DataGrid1.Item(y, 0) = ""

                        Exit Sub
                    End If
                End If
                Try
                    lap_datagrid1()

                    countrow = DataGrid1.CurrentRowIndex.ToString

                    ' rbbar chooses between two handling modes. Only mode 1 fills default values
                    ' and calls add_row on the previous row too.
                    If rbbar = 1 Then
                        i = 0

                        ' This assignment runs while base is still 0, so it re-enters the handler
                        ' at column 0 of the same row.
                        If xn = 1 And DataGrid1.Item(y, 0).ToString = "" Then
                            DataGrid1.CurrentCell = New DataGridCell(y, 0)

                            Exit Sub
                        End If


                        ' Empty cells get defaults that depend on the layout, and use_valid is
                        ' checked before use_kind. Column 1 defaults to 1 and the numeric columns
                        ' to 0. The text column (8, 7 or 11) takes ComboBox2's text, and in layout
                        ' 1 column 12 also defaults to 1.
                        If use_valid = 1 Then
                            If DataGrid1.Item(y, 1).ToString = "" Or DataGrid1.Item(y, 1).ToString = "1" Then
                                DataGrid1.Item(y, 1) = 1
                            End If
                            If DataGrid1.Item(y, 3).ToString = "" Then
                                DataGrid1.Item(y, 3) = 0
                            End If
                            If DataGrid1.Item(y, 4).ToString = "" Then
                                DataGrid1.Item(y, 4) = 0
                            End If
                            If DataGrid1.Item(y, 5).ToString = "" Then
                                DataGrid1.Item(y, 5) = 0
                            End If
                            If DataGrid1.Item(y, 8).ToString = "" Then
                                DataGrid1.Item(y, 8) = ComboBox2.Text
                            End If

                        ElseIf use_kind = 0 Then
                            If DataGrid1.Item(y, 1).ToString = "" Or DataGrid1.Item(y, 1).ToString = "1" Then
                                DataGrid1.Item(y, 1) = 1
                            End If
                            If DataGrid1.Item(y, 3).ToString = "" Then
                                DataGrid1.Item(y, 3) = 0
                            End If
                            If DataGrid1.Item(y, 4).ToString = "" Then
                                DataGrid1.Item(y, 4) = 0
                            End If
                            If DataGrid1.Item(y, 5).ToString = "" Then
                                DataGrid1.Item(y, 5) = 0
                            End If
                            If DataGrid1.Item(y, 6).ToString = "" Then
                                DataGrid1.Item(y, 6) = 0
                            End If
                            If DataGrid1.Item(y, 7).ToString = "" Then
                                DataGrid1.Item(y, 7) = ComboBox2.Text
                            End If

                        ElseIf use_kind = 1 Then
                            If DataGrid1.Item(y, 1).ToString = "" Or DataGrid1.Item(y, 1).ToString = "1" Then
                                DataGrid1.Item(y, 1) = 1
                            End If

                            If DataGrid1.Item(y, 12).ToString = "" Then
                                DataGrid1.Item(y, 12) = 1
                            End If

                            If DataGrid1.Item(y, 2).ToString = "" Then
                                DataGrid1.Item(y, 2) = 0
                            End If
                            If DataGrid1.Item(y, 3).ToString = "" Then
                                DataGrid1.Item(y, 3) = 0
                            End If
                            If DataGrid1.Item(y, 4).ToString = "" Then
                                DataGrid1.Item(y, 4) = 0
                            End If
                            If DataGrid1.Item(y, 5).ToString = "" Then
                                DataGrid1.Item(y, 5) = 0
                            End If
                            If DataGrid1.Item(y, 6).ToString = "" Then
                                DataGrid1.Item(y, 6) = 0
                            End If
                            If DataGrid1.Item(y, 8).ToString = "" Then
                                DataGrid1.Item(y, 8) = 0
                            End If
                            If DataGrid1.Item(y, 9).ToString = "" Then
                                DataGrid1.Item(y, 9) = 0
                            End If
                            If DataGrid1.Item(y, 10).ToString = "" Then
                                DataGrid1.Item(y, 10) = 0
                            End If
                            If DataGrid1.Item(y, 11).ToString = "" Then
                                DataGrid1.Item(y, 11) = ComboBox2.Text
                            End If

                        End If
                        ' Once a load is done (first = 0) and at least one row exists (cr11 >= 0),
                        ' usella, demo and round_data decide whether Label13 and MenuItem7 are
                        ' enabled.
                        If cr11 >= 0 And first = 0 Then

                            If usella = 0 Or demo = 1 Or round_data = 2 Then
                                Label13.Enabled = False

                                MenuItem7.Enabled = False
                            Else
                                Label13.Enabled = True

                                MenuItem7.Enabled = True
                            End If
                        End If
                        ' base stays 1 across the add_row calls. add_row then handles the current
                        ' row and, when there is one, the row above it.
                        base = 1

                        add_row(y)

                        If y - 1 >= 0 Then
                            base = 1
                            add_row(y - 1)
                        End If

                        ' When nat1 is "not", focus moves to TextBox10 with the caret at the end,
                        ' and the handler stops without totalling. base stays 1, so the body is
                        ' skipped until other code sets base back to 0.
                        If nat1 = "not" Then
                            TextBox10.Select()
                            TextBox10.Focus()
                            TextBox10.SelectionStart = TextBox10.Text.Length
                            TextBox10.SelectionLength = 0
                            Exit Sub
                        End If

                        base = 1
                        ref(y)


                        ' The totals are recomputed before the cursor is put back. The saved cell
                        ' is then set again under base = 1 so the event it raises does nothing,
                        ' and base returns to 0.
                        total2()
                        DataGrid1.Focus()

                        base = 1
                        DataGrid1.CurrentCell = New DataGridCell(y, x)
                        base = 0

                        fouc = "no"

                        ' Label48 shows the row count, cr11 + 1.
                        Label48.Text = cr11 + 1
                    ElseIf rbbar = 0 Then
                        i = 0

                        ' In this mode, column 1 cannot be entered while column 0 of the row is
                        ' empty.
                        If x = 1 And DataGrid1.Item(y, 0).ToString = "" Then
                            DataGrid1.CurrentCell = New DataGridCell(y, 0)

                            Exit Sub
                        End If

                        If cr11 >= 0 And first = 0 Then
                            ' Same check as in mode 1, but it uses ubuya instead of usella.
                            If ubuya = 0 Or demo = 1 Or round_data = 2 Then
                                Label13.Enabled = False
                                MenuItem7.Enabled = False
                            Else
                                Label13.Enabled = True

                                MenuItem7.Enabled = True
                            End If
                        End If
                        ' add_row runs only when leaving for column 1 with the first row filled,
                        ' or for column 0 on any row after the first.
                        If x = 1 And DataGrid1.Item(0, 0).ToString <> "" Then
                            base = 1

                            add_row(y)

                        ElseIf x = 0 And y > 0 Then
                            base = 1

                            add_row(y)

                        End If
                        If nat1 = "not" Then
                            TextBox10.Select()
                            TextBox10.Focus()
                            TextBox10.SelectionStart = TextBox10.Text.Length
                            TextBox10.SelectionLength = 0
                            Exit Sub
                        End If
                        total2()

                        base = 1
                        DataGrid1.CurrentCell = New DataGridCell(y, x)

                        base = 0

                        fouc = "no"

                        Label48.Text = cr11 + 1

                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ledger Works - A4949")
                End Try

            End If
            ' This runs last, so on paths that reach it Label13 ends up following add, whatever
            ' was set above.
            If add = "yes" Then

                Label13.Enabled = True
            Else
                Label13.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ledger Works - A4948")
        End Try
    End Sub


    ''' <summary>
    ''' Sums rows 0 to cr11: tot from column 4, and has as the discount chosen by the radio buttons.
    ''' RadioButton1 adds column 5 as an amount, and RadioButton3 adds column 4 times column 5
    ''' divided by 100. RadioButton4 adds column 4 minus column 4 divided by column 5, so 120 and
    ''' 1.2 give 20. Rows with a zero column 5 are skipped in that mode.
    ''' </summary>
    Sub total2()
        ' rw111 is 1 while the totals are recomputed. It is reset to 0 at the end even after a
        ' caught exception, because the Catch sits inside the method.
        rw111 = 1
        tot = 0
        has = 0
        too = 0
        hasper = 0
        lap_datagrid1()
        Try
            For ff = 0 To cr11
                ' base is set to 1 before each ref call, so any cell-change event raised meanwhile
                ' skips the handler body.
                base = 1
                ref(ff)
                tot = tot + Val(DataGrid1.Item(ff, 4).ToString)
                If RadioButton1.Checked Then
                    has = has + Val(DataGrid1.Item(ff, 5).ToString)
                ElseIf RadioButton3.Checked Then
                    has = has + Val(DataGrid1.Item(ff, 4).ToString) * Val(DataGrid1.Item(ff, 5).ToString) / 100

                ElseIf RadioButton4.Checked And Val(DataGrid1.Item(ff, 5).ToString) <> 0 Then
                    has = has + (Val(DataGrid1.Item(ff, 4).ToString) - (Val(DataGrid1.Item(ff, 4).ToString) / Val(DataGrid1.Item(ff, 5).ToString)))

                End If
            Next
            ' Totals of zero are shown as plain "0". Only nonzero totals get the count pattern.
            Label22.Text = tot
            If tot <> 0 Then
                Label22.Text = Format(tot, count)
            End If
            Label23.Text = has
            If has <> 0 Then
                Label23.Text = Format(has, count)
            End If
            If RadioButton1.Checked Then
                hast = has + Val(TextBox6.Text.Trim)
                Label2.Text = hast
                If hast <> 0 Then
                    Label2.Text = Format(hast, count)
                End If
            ElseIf RadioButton3.Checked Then
                hasper = (tot - has) / 100
                hast = has + Val(TextBox6.Text.Trim) + hasper
                Label2.Text = hast
                If hast <> 0 Then
                    Label2.Text = Format(hast, count)
                End If
            ElseIf RadioButton4.Checked Then
                hasper = (tot - has) - (tot - has)
                hast = has + Val(TextBox6.Text.Trim) + hasper
                Label2.Text = hast
                If hast <> 0 Then
                    Label2.Text = Format(hast, count)
                End If
            End If

            ' Label2 ends as has plus TextBox6. The net in Label24 is tot minus that: tot = 500,
            ' has = 20 and TextBox6 = 30 give 50 and 450.
            hast = has + Val(TextBox6.Text.Trim)
            Label2.Text = hast
            If hast <> 0 Then
                Label2.Text = Format(hast, count)
            End If
            ' The transport text is stored in trans but does not enter the net total.
            trans = TextBox8.Text.Trim
            too = tot - hast
            Label24.Text = too

            If too <> 0 Then
                Label24.Text = Format(too, count)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ledger Works - A4950")
        End Try
        rw111 = 0

    End Sub

End Class
