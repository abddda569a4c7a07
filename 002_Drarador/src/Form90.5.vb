' Form90 lets the user enter one amount per grid row against an account, then compares the running
' total of those amounts with the chosen account's ledger balance. Typed account codes in the grid
' and in TextBox3 are matched by substring against treetable, skipping rows whose cchek is 2. A
' single match fills the row or box directly, while no match or several matches open a picker
' (GroupBox3 with ListBox1, or ListBox2). For the grid, choosing an account calls new_balance,
' which sets the form-level balance that the cell-change handler subtracts the amounts from. The
' handlers share state through fields such as lin, xx, yy, balance and data_row, so they depend on
' which events have already run.
Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every move of the grid's current cell: it validates or looks up the account code in
    ''' the row, then recomputes the amount total and the remainder against balance. Each lookup
    ''' path that opens a picker ends with Exit Sub, which skips the totals at the bottom.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Try
            Dim acom As String

            ' Despite its name, row2 holds the column index: 0 is the amount, 1 the account code,
            ' 2 the get_nun value and 3 the fixed text.
            Dim row2 As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim rowNumber As Integer = DataGrid1.CurrentCell.RowNumber
            updat = 1
            ' A blank amount cell is given 0 once the user reaches the account column, or below
            ' once the user arrives on a new row.
            If row2 = 1 And DataGrid1(rowNumber, 0).ToString = "" Then
                DataGrid1(rowNumber, 0) = 0
            End If
            ' yy records the row last settled in the final Else branch, so any move to a different
            ' row sets xx and lets the xx branch run the lookup once for that row.
            If yy <> rowNumber Then xx = 1
            If xx = 1 And DataGrid1(rowNumber, 0).ToString = "" Then
                DataGrid1(rowNumber, 0) = 0
            End If
            ' lin tracks the highest row index reached, and the totals loop below sums rows 0
            ' through lin.
            If lin < rowNumber Then
                lin = rowNumber
            End If

            ' Entering column 2 with no account code disables the grid and opens the GroupBox3
            ' search panel, so the row can't go on without an account.
            If row2 = 2 And DataGrid1(rowNumber, 1).ToString = "" Then
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                GroupBox3.BringToFront()
                ' When uacounta is 0, Label41 and MenuItem3 stay disabled while the panel is open.
                If uacounta = 0 Then
                    Label41.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Focus()
                TextBox10.Text = acom
                Exit Sub

            Else
                ' This is a nested single-line If: the Else belongs to the inner If, and each
                ' colon-joined pair runs as one branch. For example, with lin 0, first 0 and ugeta
                ' 0, both Label21 and MenuItem7 are disabled.
                If lin >= 0 And first = 0 Then If ugeta = 0 Or demo = 1 Or round_data = 2 Then Label21.Enabled = False : MenuItem7.Enabled = False Else Label21.Enabled = True : MenuItem7.Enabled = True


            End If
            If row2 = 2 And DataGrid1(rowNumber, 1).ToString <> "" Then
                acom = DataGrid1(rowNumber, 1).ToString.Trim
                Dim da As SqlClient.SqlDataAdapter
                Dim dataset_acount As New DataSet
                Dim selcmd As String
                ' The code is wrapped as %code%, so any stored code containing the typed text
                ' matches, and a % or _ typed by the user also acts as a wildcard.
                selcmd = "select * from treetable where acom like @acom" & " AND cchek <> 2" & " order by aname asc"
                da = New SqlClient.SqlDataAdapter(selcmd, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@acom", "%" & acom & "%")
                da.TableMappings.Add("Table", "treetable")
                da.Fill(dataset_acount)
                Dim dt_acount As DataTable
                dt_acount = dataset_acount.Tables("treetable")
                Dim dv_acount As New DataView(dt_acount)
                ' count is the row count minus one: 0 means exactly one match, a negative value
                ' none, and anything above 0 several.
                Dim count As Integer = dataset_acount.Tables("treetable").Rows.Count - 1
                ListBox1.Items.Clear()
                ' With one match, the row takes the stored code, its get_nun value, the fixed text
                ' in column 3 and, through new_balance, the account's ledger balance.
                If count = 0 Then
                    data_row = dataset_acount.Tables("treetable").Rows(count)
                    DataGrid1(rowNumber, 1) = data_row("acom")
                    DataGrid1(rowNumber, 2) = get_nun(data_row("acom"))
                    bayan(data_row("acom"))
                    DataGrid1(rowNumber, 3) = "دفعة"
                    new_balance(data_row("acom"))
                    DataGrid1.Focus()

                ElseIf count < 0 Then
                    ' With no match, the panel opens holding the typed text already selected, so
                    ' the next keystroke replaces it.
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()

                    TextBox10.Text = acom
                    TextBox10.Focus()

                    TextBox10.SelectAll()
                    Exit Sub
                Else

                    ' If one of the matches equals the typed code exactly, the handler returns at
                    ' once and leaves the row as typed. Otherwise every match is listed in
                    ' ListBox1 for picking.
                    For i = 0 To count
                        data_row = dataset_acount.Tables("treetable").Rows(i)
                        If acom = data_row("acom") Then
                            Exit Sub
                        Else
                            ListBox1.Items.Add(data_row("acom"))
                        End If
                    Next


                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acom
                    TextBox10.Focus()

                    Exit Sub
                End If
            ElseIf row2 = 1 And DataGrid1(rowNumber, 1).ToString <> "" Then

                ' This does the same lookup for column 1, except that the code is not trimmed, so
                ' the exact-match test counts its spaces. After a single match the current cell
                ' goes back to column 1.
                Dim da As SqlClient.SqlDataAdapter
                Dim dataset_acount As New DataSet
                Dim selcmd As String
                acom = DataGrid1(rowNumber, 1).ToString
                selcmd = "select * from treetable where acom like @acom" & " AND cchek <> 2" & " order by aname asc"
                da = New SqlClient.SqlDataAdapter(selcmd, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@acom", "%" & acom & "%")
                da.TableMappings.Add("Table", "treetable")
                da.Fill(dataset_acount)
                Dim dt_acount As DataTable
                dt_acount = dataset_acount.Tables("treetable")
                Dim dv_acount As New DataView(dt_acount)
                Dim count As Integer = dataset_acount.Tables("treetable").Rows.Count - 1
                ListBox1.Items.Clear()
                If count = 0 Then
                    data_row = dataset_acount.Tables("treetable").Rows(count)
                    DataGrid1(rowNumber, 1) = data_row("acom")
                    DataGrid1(rowNumber, 2) = get_nun(data_row("acom"))
                    bayan(data_row("acom"))
                    DataGrid1(rowNumber, 3) = "دفعة"
                    new_balance(data_row("acom"))
                    DataGrid1.Focus()
                    DataGrid1.CurrentCell = New DataGridCell(rowNumber, 1)

                ElseIf count < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acom
                    TextBox10.Focus()

                    TextBox10.SelectAll()
                    Exit Sub


                Else

                    For i = 0 To count
                        data_row = dataset_acount.Tables("treetable").Rows(i)
                        If acom = data_row("acom") Then
                            Exit Sub
                        Else
                            ListBox1.Items.Add(data_row("acom"))
                        End If
                    Next


                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acom
                    TextBox10.Focus()
                    Exit Sub
                End If
            ElseIf xx = 1 And DataGrid1(rowNumber, 1).ToString <> "" Then
                ' Clearing xx means this branch runs only once per arrival on a new row, until the
                ' row changes again.
                xx = 0
                Dim da As SqlClient.SqlDataAdapter
                Dim dataset_acount As New DataSet
                Dim selcmd As String
                acom = DataGrid1(rowNumber, 1).ToString
                ListBox1.Items.Clear()
                selcmd = "select * from treetable where acom like @acom" & " AND cchek <> 2" & " order by aname asc"
                Try
                    da = New SqlClient.SqlDataAdapter(selcmd, CSUD)
                    da.SelectCommand.Parameters.AddWithValue("@acom", "%" & acom & "%")
                    da.TableMappings.Add("Table", "treetable")
                    da.Fill(dataset_acount)
                    Dim dt_acount As DataTable
                    dt_acount = dataset_acount.Tables("treetable")
                    Dim dv_acount As New DataView(dt_acount)
                    Dim count As Integer = dataset_acount.Tables("treetable").Rows.Count - 1

                    If count = 0 Then
                        data_row = dataset_acount.Tables("treetable").Rows(count)
                        DataGrid1(rowNumber, 1) = data_row("acom")
                        DataGrid1(rowNumber, 2) = get_nun(data_row("acom"))
                        bayan(data_row("acom"))
                        DataGrid1(rowNumber, 3) = "دفعة"
                        new_balance(data_row("acom"))
                        DataGrid1.Focus()

                    ElseIf count < 0 Then

                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        If uacounta = 0 Then
                            Label41.Enabled = False
                            MenuItem3.Enabled = False
                        End If
                        GroupBox3.Focus()
                        TextBox10.Focus()
                        TextBox10.Text = acom
                        Exit Sub
                    Else
                        ' Unlike the column branches, this branch has no exact-match check, so two
                        ' or more matches always open the picker.
                        For i = 0 To count
                            data_row = dataset_acount.Tables("treetable").Rows(i)
                            ListBox1.Items.Add(data_row("acom"))
                        Next


                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        If uacounta = 0 Then
                            Label41.Enabled = False
                            MenuItem3.Enabled = False
                        End If
                        GroupBox3.Focus()
                        TextBox10.Text = acom
                        TextBox10.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            Else
                ' No lookup is needed here, so the current row is remembered in yy and the grid's
                ' visible row count in f.
                yy = rowNumber
                f = DataGrid1.VisibleRowCount
            End If

            Dim ercw As Integer = 10
            ' The total and both remainder labels are reset before every recount, so a zero
            ' remainder shows as 00.00 in both labels.
            c = 0.0
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            Try
                ' Val reads the leading number of each amount and gives 0 for blank text. If
                ' reading a row fails, the Catch lowers lin by one and ends the summing for this
                ' pass.
                For i = 0 To lin
                    c = c + Val(DataGrid1(i, 0).ToString)
                Next
            Catch ex As Exception
                lin = lin - 1
            End Try

            ' The count variables declared inside the blocks above are out of scope here, so this
            ' count is the outer one that new_balance calls Module1.count.
            Label9.Text = Format(c, count)
            ' hh is the account balance minus the entered amounts. For example, balance 500 and
            ' amounts 200 and 100 give hh 200, shown in Label11, while amounts totalling 650 give
            ' -150, shown as 150 in Label12.
            hh = balance - c
            If hh > 0.0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0.0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2404")
        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves TextBox3, the account lookup runs once more. With one match the box takes
    ''' the stored code, with several ListBox2 opens and takes focus, and with none GroupBox12 opens
    ''' only if TextChanged has flagged acount_exist1.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Try
            Dim da As SqlClient.SqlDataAdapter
            Dim dataset_acount As New DataSet
            Dim acom As String
            Dim selcmd As String
            acom = TextBox3.Text.Trim
            ListBox2.Items.Clear()
            selcmd = "select * from treetable where acom like @acom" & " and cchek <> 2" & " order by aname asc"
            da = New SqlClient.SqlDataAdapter(selcmd, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@acom", "%" & acom & "%")
            da.TableMappings.Add("Table", "treetable")
            da.Fill(dataset_acount)
            Dim dt_acount As DataTable
            dt_acount = dataset_acount.Tables("treetable")
            Dim dv_acount As New DataView(dt_acount)
            Dim count As Integer = dataset_acount.Tables("treetable").Rows.Count - 1
            If count < 0 Then
                If acount_exist1 = 1 Then
                    ListBox2.Visible = False
                    GroupBox12.Visible = True
                    GroupBox12.BringToFront()
                    Button21.Select()
                End If
            ElseIf count = 0 Then
                data_row = dataset_acount.Tables("treetable").Rows(count)
                TextBox3.Text = data_row("acom")
                ListBox2.Visible = False
                TextBox2.Focus()
            ElseIf count > 0 Then

                For i = 0 To count
                    data_row = dataset_acount.Tables("treetable").Rows(i)
                    ListBox2.Items.Add(data_row("acom"))
                Next

                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1861")
        End Try

    End Sub

    ''' <summary>
    ''' Narrows the account choice on every edit of TextBox3, with the same substring query as the
    ''' grid. Blank text returns before any query is made.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Try
            Dim da As SqlClient.SqlDataAdapter
            Dim dataset_acount As New DataSet
            Dim acom, selcmd As String

            If TextBox3.Text.Trim = "" Then Exit Sub
            acom = TextBox3.Text.Trim
            ListBox2.Items.Clear()
            selcmd = "select * from treetable where acom like @acom and cchek <> 2 order by aname asc"

            da = New SqlClient.SqlDataAdapter(selcmd, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@acom", "%" & acom & "%")
            da.TableMappings.Add("Table", "treetable")
            da.Fill(dataset_acount)
            Dim dt_acount As DataTable
            dt_acount = dataset_acount.Tables("treetable")
            Dim count As Integer = dataset_acount.Tables("treetable").Rows.Count - 1
            If count < 0 Then
                ListBox2.Visible = False
                TextBox3.Focus()
                TextBox3.SelectionStart = TextBox3.Text.Length
                ' acount_exist1 records that the typed text matched nothing, which lets
                ' TextBox3_Leave open GroupBox12.
                acount_exist1 = 1
            ElseIf count = 0 Then
                data_row = dataset_acount.Tables("treetable").Rows(count)
                ' Putting the stored code into the box raises TextChanged once more, and that pass
                ' queries with the full code.
                TextBox3.Text = data_row("acom")
                ListBox2.Visible = False
                TextBox2.Focus()
            ElseIf count > 0 Then
                For i As Integer = 0 To count
                    data_row = dataset_acount.Tables("treetable").Rows(i)
                    ListBox2.Items.Add(data_row("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1860")
        End Try
    End Sub

    ''' <summary>
    ''' On entry the first item is selected, so Enter picks it. A list of exactly one item is taken
    ''' straight away.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter

        If ListBox2.Items.Count < 1 Then Exit Sub
        If ListBox2.Items.Count >= 1 Then ListBox2.SetSelected(0, True)
        If ListBox2.Items.Count = 1 Then
            ListBox2.SetSelected(0, True)
            TextBox3.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
            TextBox2.Focus()
        End If
    End Sub

    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Keys.Enter and Keys.Escape have the same numeric values as the carriage-return and
        ' escape characters, so comparing them with Asc works.
        If Asc(e.KeyChar) = Keys.Enter Then ListBox2_DoubleClick(sender, e)
        If Asc(e.KeyChar) = Keys.Escape Then
            ListBox2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the list always hides it and sends focus to TextBox2, whether or not an item was
    ''' picked.
    ''' </summary>
    Private Sub ListBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Leave
        ListBox2.Visible = False
        TextBox2.Focus()
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        TextBox3.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Loads every row of the ledger table whose name is derived from the account code, and sets
    ''' balance to total debt minus total credit. Label18 shows a positive balance, and Label17
    ''' shows the size of a zero or negative one.
    ''' </summary>
    Sub new_balance(ByVal acount As String)

        Try
            Dim dtset25 As New DataSet
            Dim cmd As String
            Dim da25 As SqlClient.SqlDataAdapter
            If CStr(DataGrid1.CurrentCell.RowNumber) <> 0 Then
                name1 = Modify_table(acount)


            Else

                name1 = Modify_table(acount)

            End If
            ' The name passes through Modify_table three times in all, whichever row is current,
            ' and the result of the third pass is the table name queried.
            name1 = Modify_table(name1)
            Dim count As Integer
            name1 = Modify_table(name1)
            cmd = "select * from" & " " & name1
            ' The connection is opened only for the fill and is disposed when the Using block
            ' ends, even if the fill throws.
            Using oConnection As New SqlClient.SqlConnection(CSUD)
                oConnection.Open()
                da25 = New SqlClient.SqlDataAdapter(cmd, oConnection)
                dtset25 = New DataSet
                da25.Fill(dtset25)
            End Using
            count = dtset25.Tables(0).Rows.Count - 1
            If count < 0 Then
                Label17.Text = "00.00"
                Label18.Text = "00.00"

                ' An empty ledger sets balance to zero, and DataGrid1_CurrentCellChanged
                ' still subtracts the amounts from it.
                balance = 0.0
                Exit Sub
            Else
                bd = 0.0
                bc = 0.0

                ' Val gives 0 for a cell that doesn't begin with a number. For example, debts 1000
                ' and 250 with a credit of 400 give bd 1250, bc 400 and balance 850.
                For i = 0 To count
                    data_row = dtset25.Tables(0).Rows(i)
                    bd = bd + Val(data_row("debt"))
                    bc = bc + Val(data_row("credit"))
                Next

                balance = bd - bc
                Label17.Text = "00.00"
                Label18.Text = "00.00"


                If balance > 0.0 Then
                    Label18.Text = Format(balance, Module1.count)

                Else
                    Label17.Text = Format(Math.Abs(balance), Module1.count)

                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2056")
        End Try

    End Sub
    ''' <summary>
    ''' Hovering underlines the label, and only moving over Label22 removes the underline again.
    ''' </summary>
    Private Sub Label21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseMove
        Label21.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)

    End Sub

    Private Sub Label25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label25.MouseMove
        Label25.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub

    Private Sub Label26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label26.MouseMove
        Label26.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)

    End Sub

    Private Sub Label24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label24.MouseMove
        Label24.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)

    End Sub

    Private Sub Label27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label27.MouseMove
        Label27.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)

    End Sub

    Private Sub Label37_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label37.MouseMove
        Label37.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)

    End Sub
    ''' <summary>
    ''' Resets all six hover labels to bold without underline, undoing the MouseMove handlers above.
    ''' </summary>
    Private Sub Label22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label22.MouseMove
        Label21.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label24.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label25.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label26.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label27.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label37.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Either hands off to Label21_Click or saves the CheckBox1 setting and closes the form.
    ''' </summary>
    Private Sub Label27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label27.Click

        Try
            ' The Label21_Click path is taken only when xxxl is already 1, k equals h plus one (h
            ' being the last bnumber read by get_number), and at least one grid row has been
            ' reached.
            If xxxl = 1 And k = h + 1 And lin > -1 Then
                Label21_Click(sender, e)
                action = 3
                Exit Sub

            End If
            xxxl = 1
            Dim exxxx As String
            ' The checkbox state becomes 0 or 1 in get_exbal and is passed on as the text "0" or
            ' "1".
            If CheckBox1.Checked = False Then
                get_exbal = 0
            ElseIf CheckBox1.Checked = True Then
                get_exbal = 1
            End If
            exxxx = get_exbal


            update_record10("basics", exxxx, bas_name)

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1859")
        End Try

    End Sub

    ''' <summary>
    ''' Puts the picked account into the current row the same way a single lookup match does, then
    ''' closes the picker and returns to the grid at column 2. If that move changes the cell,
    ''' CurrentCellChanged runs its column-2 lookup on the code just written.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim mouse_e As System.Windows.Forms.MouseEventArgs
        Try
            Dim x As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim rowNumber As Integer = DataGrid1.CurrentCell.RowNumber
            DataGrid1(rowNumber, 1) = ListBox1.SelectedItem
            DataGrid1(rowNumber, 2) = get_nun(ListBox1.SelectedItem)
            bayan(ListBox1.SelectedItem)
            DataGrid1(rowNumber, 3) = "دفعة"
            new_balance(ListBox1.SelectedItem)
            Label47_MouseMove(sender, mouse_e)
            TextBox10.Text = ""
            ListBox1.Items.Clear()
            GroupBox3.Visible = False
            ' The grid is enabled again before Focus and the cell move, because a disabled control
            ' can't take focus.
            DataGrid1.Enabled = True
            DataGrid1.Focus()
            DataGrid1.Focus()
            DataGrid1.CurrentCell = New DataGridCell(rowNumber, 2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2479")
        End Try
    End Sub

    ''' <summary>
    ''' As with ListBox2, entering the list selects its first item, and a list of exactly one item
    ''' is applied to the row at once.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        Dim mouse_e As System.Windows.Forms.MouseEventArgs
        Try
            Dim x As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim rowNumber As Integer = DataGrid1.CurrentCell.RowNumber

            If ListBox1.Items.Count < 1 Then Exit Sub
            ListBox1.SetSelected(0, True)

            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                DataGrid1(rowNumber, 1) = ListBox1.SelectedItem
                DataGrid1(rowNumber, 2) = get_nun(ListBox1.SelectedItem)
                bayan(ListBox1.SelectedItem)
                DataGrid1(rowNumber, 3) = "دفعة"
                new_balance(ListBox1.SelectedItem)
                Label47_MouseMove(sender, mouse_e)
                TextBox10.Text = ""
                ListBox1.Items.Clear()
                GroupBox3.Visible = False
                DataGrid1.Enabled = True
                DataGrid1.Focus()
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(rowNumber, 2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2480")
        End Try
    End Sub

    ''' <summary>
    ''' Enter applies the selected account, and Escape hands off to Label43_Click.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then ListBox1_DoubleClick(sender, e)
        If Asc(e.KeyChar) = Keys.Escape Then Label43_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Sets new_number to the last bnumber in the given table, sorted ascending, which is the
    ''' highest under that column's sort order. For example, bnumbers 3, 7 and 12 give 12, which is
    ''' also copied to h.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Try

            Dim cmd As String
            Dim da, da1 As SqlClient.SqlDataAdapter
            Dim dataset_number As DataSet

            Dim count1, count2 As Integer

            cmd = "select * from" & " " & table_name & " order by bnumber"

            da = New SqlClient.SqlDataAdapter(cmd, CSUD)
            dataset_number = New DataSet
            da.Fill(dataset_number)


            count1 = dataset_number.Tables(0).Rows.Count - 1
            ' An empty table gives new_number 0 and leaves h unchanged.
            If count1 < 0 Then

                new_number = 0
                Exit Sub
            End If


            data_row = dataset_number.Tables(0).Rows(count1)
            new_number = data_row("bnumber")
            h = new_number


            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1854")

        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of six text values into the named table over a connection that is opened for
    ''' this call and closed in the Finally block.
    ''' </summary>
    Sub insert_record101(ByVal table_name As String,
                            ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                            ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strInsert As String
        ' Without a column list, the VALUES list must match the table's insertable columns in
        ' order, so the target table needs exactly six of them.
        strInsert = "insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6)"
        Dim oCmd1 As New SqlClient.SqlCommand(strInsert, oCmd.Connection)
        ' Nothing arguments are sent as empty strings rather than as NULL.
        oCmd1.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmd1.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmd1.Parameters.AddWithValue("@t6", If(t6, ""))
        ' An error is shown in a message box and not rethrown, so the caller goes on the same way
        ' whether or not the insert succeeded.
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1990")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
End Class
