' Handles the grid, lookup lists and closing actions of Form6 against the SQL Server database
' named by the connection string CSUD. Text typed in grid column 1 or in TextBox3 is matched
' against treetable.acom, skipping rows whose cchek is 2. A single match is written back, several
' fill ListBox1 or ListBox2 for the user to pick, and none opens the GroupBox3 panel. Picking an
' entry for TextBox3 runs new_balance, which sets the form-level balance from debt and credit rows
' of a table whose name is derived from the chosen acom. DataGrid1_CurrentCellChanged then sums
' grid column 0 up to row lin and shows the difference from whatever balance new_balance last set
' in Label11 or Label12.
Imports System.Data.SqlClient
Partial Public Class Form6
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every cell move in DataGrid1 and does three jobs in order: it fills blank amounts in
    ''' column 0, resolves the column 1 text against treetable when needed, and recomputes the
    ''' totals under label 10. Each lookup branch ends with Exit Sub unless exactly one match is
    ''' found, in which case GoTo 10 jumps straight to the totals.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Try
            Dim col As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim row As Integer = DataGrid1.CurrentCell.RowNumber
            Dim acount As String
            ' Set on every cell move, before any branch can exit.
            updat = 1
            ' Moving to a row other than the one recorded in yy re-arms the first-visit lookup
            ' handled further down.
            If yy <> row Then
                xx = 1
            End If
            ' A blank amount cell is filled with 0, so the Val sum below never meets an empty
            ' value. This happens on the first visit to a row, or whenever the user enters column
            ' 1.
            If xx = "1" And DataGrid1.Item(row, 0).ToString.Trim = "" Then
                DataGrid1.Item(row, 0) = 0
            End If
            If col = 1 And DataGrid1.Item(row, 0).ToString = "" Then
                DataGrid1.Item(row, 0) = 0
            End If

            ' lin only grows here. It is the last row index the totals loop at label 10 adds up,
            ' so rows below the furthest visited one are ignored.
            If lin < row Then
                lin = row
            End If


            ' Reaching column 2 with nothing in column 1 opens the GroupBox3 search panel and
            ' disables the grid until a choice is made.
            If col = 2 And DataGrid1.Item(row, 1).ToString = "" Then
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                GroupBox3.BringToFront()
                ' Label41 on the panel stays disabled while uacounta is 0.
                If uacounta = 0 Then
                    Label41.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Focus()
                TextBox10.Text = acount
                Exit Sub
            End If

            ' Label20 and its menu item are enabled only while first is 0 and none of upaya = 0,
            ' demo = 1 or round_data = 2 holds.
            If lin >= 0 And first = 0 Then
                If upaya = 0 Or demo = 1 Or round_data = 2 Then
                    Label20.Enabled = False
                    ToolStripMenuItem01.Enabled = False
                Else
                    Label20.Enabled = True
                    ToolStripMenuItem01.Enabled = True
                End If
            End If

            ' Column 2 reached with text in column 1: the trimmed text is searched as a substring
            ' of acom, excluding cchek = 2 and sorting by aname.
            If col = 2 And DataGrid1.Item(row, 1).ToString <> "" Then
                Dim works As String

                Dim CMySQLq As DataSet = New DataSet
                acount = DataGrid1.Item(row, 1).ToString.Trim
                works = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 " & _
               " order by aname asc"
                Dim daq As SqlDataAdapter
                Try
                    daq = New SqlDataAdapter(works, CSUD)
                    daq.SelectCommand.Parameters.AddWithValue("@acom", acount)
                    ' Mapping the default source table name makes the results addressable as
                    ' Tables("treetable").
                    daq.TableMappings.Add("Table", "treetable")
                    daq.Fill(CMySQLq)
                    Dim dtreetable As DataTable
                    Dim dvpapa As DataView
                    dtreetable = CMySQLq.Tables("treetable")
                    dvpapa = New DataView(dtreetable)
                    ' x is the last row index: 1 match gives 0, none gives -1 and 3 matches give
                    ' 2.
                    Dim x As Integer = CMySQLq.Tables("treetable").Rows.Count - 1
                    ListBox1.Items.Clear()
                    ' A single match replaces the typed text with the stored acom value, so a
                    ' partial entry becomes the full one, then control skips to the totals.
                    If x = 0 Then
                        data_row = CMySQLq.Tables("treetable").Rows(x)
                        DataGrid1.Item(row, 1) = data_row("acom")
                        DataGrid1.Focus()
                        GoTo 10
                    ElseIf x < 0 Then
                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        If uacounta = 0 Then
                            Label41.Enabled = False
                        End If
                        GroupBox3.Focus()
                        TextBox10.Text = acount
                        TextBox10.Focus()
                        TextBox10.SelectAll()
                    Else
                        ' With several matches, an exact match anywhere in the list accepts the
                        ' cell as typed and stops without showing the panel. Items added before
                        ' that match remain in ListBox1. With no exact match, every candidate is
                        ' listed for picking.
                        For i = 0 To x
                            data_row = CMySQLq.Tables("treetable").Rows(i)
                            If acount = data_row("acom") Then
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
                        End If
                        GroupBox3.Focus()
                        TextBox10.Text = acount
                        TextBox10.Focus()

                    End If
                    Exit Sub
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1613")
                End Try
            End If
            ' The same lookup runs when the cursor lands on column 1 itself. Here the text is not
            ' trimmed, and a single match also puts the current cell back on column 1 of the row.
            If col = 1 And DataGrid1.Item(row, 1).ToString <> "" Then

                Dim worksb As String

                Dim CMySQLq As DataSet = New DataSet
                acount = DataGrid1.Item(row, 1).ToString
                worksb = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 order by aname asc"
                Dim daq As SqlDataAdapter
                Try
                    daq = New SqlDataAdapter(worksb, CSUD)
                    daq.SelectCommand.Parameters.AddWithValue("@acom", acount)
                    daq.TableMappings.Add("Table", "treetable")
                    daq.Fill(CMySQLq)
                    Dim dtreetable As DataTable
                    Dim dvpapa As DataView
                    dtreetable = CMySQLq.Tables("treetable")
                    dvpapa = New DataView(dtreetable)
                    Dim x As Integer = CMySQLq.Tables("treetable").Rows.Count - 1
                    ListBox1.Items.Clear()
                    If x = 0 Then
                        data_row = CMySQLq.Tables("treetable").Rows(x)
                        DataGrid1.Item(row, 1) = data_row("acom")
                        DataGrid1.Focus()
                        DataGrid1.CurrentCell = New DataGridCell(row, 1)
                        GoTo 10

                    ElseIf x < 0 Then
                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        If uacounta = 0 Then
                            Label41.Enabled = False
                        End If
                        GroupBox3.Focus()
                        TextBox10.Text = acount
                        TextBox10.Focus()
                        TextBox10.SelectAll()
                    Else
                        For i = 0 To x
                            data_row = CMySQLq.Tables("treetable").Rows(i)
                            If acount = data_row("acom") Then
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
                        End If
                        GroupBox3.Focus()
                        TextBox10.Text = acount
                        TextBox10.Focus()

                    End If
                    Exit Sub
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1614")
                End Try

            End If
            ' First stop on a newly entered row: it clears the re-arm flag and records the row in
            ' yy, so this runs once per row. Unlike the branches above, there is no exact-match
            ' shortcut, so two or more matches are always listed in ListBox1. The branch exits
            ' even after an error.
            If xx = 1 And DataGrid1.Item(row, 1).ToString <> "" Then
                xx = 0
                yy = row
                Dim works As String

                Dim CMySQLq As DataSet = New DataSet
                acount = DataGrid1.Item(row, 1).ToString
                ListBox1.Items.Clear()
                works = "select * from treetable where acom like '%' + @acom + " & _
                "'%' AND cchek <> 2 order by aname asc"
                Dim daq As SqlDataAdapter
                Try
                    daq = New SqlDataAdapter(works, CSUD)
                    daq.SelectCommand.Parameters.AddWithValue("@acom", acount)
                    daq.TableMappings.Add("Table", "treetable")
                    daq.Fill(CMySQLq)
                    Dim dtreetable As DataTable
                    Dim dvpapa As DataView
                    dtreetable = CMySQLq.Tables("treetable")
                    dvpapa = New DataView(dtreetable)
                    Dim x As Integer = CMySQLq.Tables("treetable").Rows.Count - 1
                    If x = 0 Then
                        data_row = CMySQLq.Tables("treetable").Rows(x)
                        DataGrid1.Item(row, 1) = data_row("acom")
                        DataGrid1.Focus()
                        GoTo 10
                    ElseIf x < 0 Then
                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        If uacounta = 0 Then
                            Label41.Enabled = False
                        End If
                        TextBox10.Text = acount
                        TextBox10.Focus()
                        TextBox10.SelectAll()
                    Else
                        For i = 0 To x
                            data_row = CMySQLq.Tables("treetable").Rows(i)
                            ListBox1.Items.Add(data_row("acom"))
                        Next
                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        If uacounta = 0 Then
                            Label41.Enabled = False
                        End If
                        GroupBox3.Focus()
                        TextBox10.Text = acount
                        TextBox10.Focus()

                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)

                End Try
                Exit Sub
            Else
                yy = row
                f = DataGrid1.VisibleRowCount
            End If
10:
            ' Val turns each column 0 value into a number, and non-numeric text gives 0. Example:
            ' rows 0 and 1 hold 10 and 20 with lin = 1, so c = 30. With balance 50, hh = 20 is
            ' shown in Label11; with balance 10, hh = -20 shows 20 in Label12. hh = 0 leaves both
            ' at 00.00.
            c = 0
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            Try
                For i = 0 To lin
                    c = c + Val(DataGrid1.Item(i, 0).ToString)
                Next
            Catch ex As Exception
                ' If reading a row fails, lin is pulled back by one, so the next pass reads one
                ' row fewer. The partial sum is still shown.
                lin = lin - 1
            End Try
            ' count serves as the format pattern for all three figures.
            Label10.Text = Format(c, count)
            hh = -c + balance
            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5141")
        End Try

    End Sub
    ''' <summary>
    ''' When TextBox3 loses focus, its trimmed text is first checked for an exact acom match.
    ''' Exactly one exact match is taken as final and the list stays hidden; otherwise a substring
    ''' search follows.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Try
            Dim works As String
            Dim acount As String
            Dim CMySQLq As DataSet = New DataSet
            If TextBox3.Text.Trim = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            acount = TextBox3.Text.Trim
            ListBox2.Items.Clear()
            works = "select * from treetable where acom = @acom and cchek <> 2 order by aname asc"
            Dim da As New SqlDataAdapter(works, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@acom", acount)
            da.Fill(CMySQLq)
            Dim x As Integer = CMySQLq.Tables(0).Rows.Count - 1
            If x = 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If
            works = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 order by aname asc"
            da = New SqlDataAdapter(works, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@acom", acount)
            ' This Fill uses no table mapping, so its rows are added to the same Tables(0) that
            ' already holds the exact-match rows, and x below counts both result sets together.
            da.Fill(CMySQLq)
            x = CMySQLq.Tables(0).Rows.Count - 1
            Dim data_row As DataRow
            ' One row in total is copied into TextBox3 as the stored text. Two or more are listed
            ' in ListBox2, which takes focus so the user can pick one. Zero rows change nothing
            ' further.
            If x = 0 Then
                data_row = CMySQLq.Tables(0).Rows(x)
                TextBox3.Text = data_row("acom")

                ListBox2.Visible = False
                Exit Sub

            ElseIf x > 0 Then
                For i = 0 To x
                    data_row = CMySQLq.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row("acom"))

                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4495")

        End Try
    End Sub


    ''' <summary>
    ''' Runs on every keystroke with the same exact-then-substring search as TextBox3_Leave, but it
    ''' does not move focus into the list, so typing can continue.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim works As String
        Dim acount As String
        Dim CMySQLq As DataSet = New DataSet
        Try

            ' An emptied box returns early and leaves ListBox2 as it was.
            If TextBox3.Text.Trim = "" Then
                Exit Sub
            End If
            acount = TextBox3.Text.Trim
            ListBox2.Items.Clear()
            works = "select * from treetable where acom = @acom and cchek <> 2 order by aname asc"
            Dim da As New SqlDataAdapter(works, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@acom", acount)
            da.Fill(CMySQLq)
            Dim x As Integer = CMySQLq.Tables(0).Rows.Count - 1
            If x = 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If
            works = "select * from treetable where acom like '%' + @acom + '%' and cchek <> 2 order by aname asc"

            Dim daq As SqlDataAdapter
            daq = New SqlDataAdapter(works, CSUD)
            daq.SelectCommand.Parameters.AddWithValue("@acom", acount)
            ' The second result set is mapped to a new "treetable" table, kept apart from the
            ' exact-match rows in Tables(0), so x counts only substring matches.
            daq.TableMappings.Add("Table", "treetable")
            daq.Fill(CMySQLq)

            Dim dtreetable As DataTable
            dtreetable = CMySQLq.Tables("treetable")
            x = CMySQLq.Tables("treetable").Rows.Count - 1
            ' No substring match sets acount_exist1 to 1 and keeps focus in TextBox3. Any match,
            ' even a single one, is shown in ListBox2.
            If x < 0 Then
                ListBox2.Visible = False
                TextBox3.Focus()
                acount_exist1 = 1
                Exit Sub

            ElseIf x >= 0 Then
                For j As Integer = 0 To x
                    data_row = CMySQLq.Tables("treetable").Rows(j)
                    ListBox2.Items.Add(data_row("acom"))

                Next

                ListBox2.Visible = True
                ListBox2.BringToFront()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2618")

        End Try
    End Sub
    ''' <summary>
    ''' Entering ListBox2 preselects the first item. When it is the only item, the choice is applied
    ''' at once exactly as ListBox2_DoubleClick does, so a single candidate needs no extra key
    ''' press.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                TextBox3.Text = ListBox2.SelectedItem
                new_balance(TextBox3.Text.Trim)
                ListBox2.Visible = False
                TextBox2.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Return behaves as a double-click; Escape hides the list and puts the caret back in TextBox3
    ''' with its text selected.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If

    End Sub
    ''' <summary>
    ''' Leaving the list by any route hides it and sends focus to TextBox2.
    ''' </summary>
    Private Sub ListBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Leave
        ListBox2.Visible = False
        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Computes the opening balance for the given acom. It derives a table name from acount through
    ''' Modify_table, sums debt and credit of the earlier rows there, and writes the result to the
    ''' form-level balance field and Label17/Label18. It then sets Label11 or Label12 from that
    ''' balance and the amounts in Label9 and Label10, and loads depo and credeb for the acom from
    ''' treetable into gdep and gkin.
    ''' </summary>
    Public Sub new_balance(ByVal acount As String)
        Try
            Dim ds As DataSet = New DataSet
            bd = 0
            bc = 0
            Label17.Text = "0"
            Label18.Text = "0"
            Label11.Text = "0"
            Label12.Text = "0"
            ' The derived name is concatenated into the SQL text below as a table name, since a
            ' table name cannot be a query parameter.
            name1 = Module1.Modify_table(acount)
            name1 = Module1.Modify_table(name1)
            name1 = Modify_table(name1)
            Dim works, workso As String
            Dim account As String
            Dim x, y As Integer
            account = TextBox8.Text
            ' The picker date is sent as text in yyyy/MM/dd form.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' AND binds tighter than OR, so the query takes every row dated before date1, plus
            ' rows on date1 whose orderz is below the TextBox8 value.
            works = "select * from  " & name1 & " where dedate < @date1 or dedate = @date1 and orderz < @orderz order by orderz "
            Dim dayiach As New SqlDataAdapter(works, CSUD)
            dayiach.SelectCommand.Parameters.AddWithValue("@date1", date1)
            dayiach.SelectCommand.Parameters.AddWithValue("@orderz", account)
            ds = New DataSet
            dayiach.Fill(ds)
            x = ds.Tables(0).Rows.Count - 1
            If x >= 0 Then
                For i = 0 To x
                    data_row = ds.Tables(0).Rows(i)
                    bd = bd + Val(data_row("debt"))
                    bc = bc + Val(data_row("credit"))
                Next
                ' Example: debt totalling 500 and credit 200 give balance 300, shown in Label18.
                ' Debt 100 and credit 400 give -300, shown as 300 in Label17. A balance of 0 puts
                ' 0 in Label17.
                balance = bd - bc
                If balance > 0 Then
                    Label18.Text = balance
                Else
                    Label17.Text = Math.Abs(balance)
                End If
            Else
                ' With no earlier rows the balance is 0, and both labels keep the 0 set above.
                balance = 0
                TextBox2.Focus()
            End If
            ' The net figure is Label18 + Label9 - (Label17 + Label10). For 300, 0, 0 and 120, the
            ' result 180 goes to Label11; a negative result goes to Label12 as its absolute value.
            If Val(Label18.Text.Trim) + Val(Label9.Text.Trim) - (Val(Label17.Text.Trim) + Val(Label10.Text.Trim)) >= 0 Then
                Label11.Text = Val(CDbl(Label18.Text.Trim)) + Val(Label9.Text.Trim) - (Val(Label17.Text.Trim) + Val(Label10.Text.Trim))
            Else
                Label12.Text = Math.Abs((Val(Label18.Text.Trim) + Val(Label9.Text.Trim) - (Val(Label17.Text.Trim) + Val(Label10.Text.Trim))))
            End If
            workso = "select * from treetable where acom = @acom"
            Dim da As SqlDataAdapter
            da = New SqlDataAdapter(workso, CSUD)
            ' Nothing is passed as an empty string, so the parameter always has a value.
            da.SelectCommand.Parameters.AddWithValue("@acom", If(acount, ""))
            ds = New DataSet
            da.Fill(ds)
            y = ds.Tables(0).Rows.Count - 1
            ' If treetable has several rows for the acom, the last one returned supplies gdep and
            ' gkin. With none, both keep their previous values.
            If y >= 0 Then

                data_row = ds.Tables(0).Rows(y)
                gdep = data_row("depo")
                gkin = data_row("credeb")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2619")

        End Try
    End Sub

    ''' <summary>
    ''' Applies the highlighted entry to TextBox3, recomputes the balance for it and returns focus
    ''' to TextBox2.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        TextBox3.Text = ListBox2.SelectedItem
        new_balance(TextBox3.Text.Trim)
        ListBox2.Visible = False
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Hovering a menu label shows it underlined at 12 points.
    ''' </summary>
    Private Sub Label20_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label20.Font = New Drawing.Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label25_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label25.MouseMove
        Label25.Font = New Drawing.Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label26_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label26.MouseMove
        Label26.Font = New Drawing.Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label24_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label24.MouseMove
        Label24.Font = New Drawing.Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label27_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label27.MouseMove
        Label27.Font = New Drawing.Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label37_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label37.MouseMove
        Label37.Font = New Drawing.Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Moving over Label22 restores all six hover labels to 14-point bold without underline.
    ''' </summary>
    Private Sub Label22_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label22.MouseMove
        Label20.Font = New Drawing.Font("Arial", 14, FontStyle.Bold)
        Label24.Font = New Drawing.Font("Arial", 14, FontStyle.Bold)
        Label25.Font = New Drawing.Font("Arial", 14, FontStyle.Bold)
        Label26.Font = New Drawing.Font("Arial", 14, FontStyle.Bold)
        Label27.Font = New Drawing.Font("Arial", 14, FontStyle.Bold)
        Label37.Font = New Drawing.Font("Arial", 14, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' When xxxl is already 1, lin shows at least one visited row and k equals h + 1, the click is
    ''' passed to Label20_Click with action set to 3 instead of closing. Otherwise the CheckBox1
    ''' state is stored as pay_exbal (1 when checked, 0 when not) in the basics row for bas_name,
    ''' and the form closes.
    ''' </summary>
    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label27.Click
        If xxxl = 1 And k = (h + 1) And lin > -1 Then
            Label20_Click(sender, e)
            action = 3
            Exit Sub
        End If
        xxxl = 1

        If CheckBox1.Checked = False Then
            pay_exbal = 0
        ElseIf CheckBox1.Checked = True Then
            pay_exbal = 1
        End If
        update_record10("basics", pay_exbal, bas_name)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes t1 into pay_exbal for the row whose uname is t2 in table_name. The table name is
    ''' concatenated into the SQL while the values go in as parameters, with Nothing becoming an
    ''' empty string. The connection is closed in Finally whether or not the update succeeds, and
    ''' errors are shown in a message box rather than thrown.
    ''' </summary>
    Sub update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim work As String = "update " & table_name & " set" & _
            " pay_exbal = @t1" & _
           " where uname = @t2"

        Dim ocmdm = New SqlCommand(work, oCmd.Connection)
        ocmdm.Parameters.AddWithValue("@t1", If(t1, ""))
        ocmdm.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            ocmdm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2581")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the ListBox1 pick into column 1 of the current row, closes the GroupBox3 panel and
    ''' moves to column 2 of that row. That cell change runs DataGrid1_CurrentCellChanged again,
    ''' which repeats the lookup on the picked text.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim col, row As Integer
        col = DataGrid1.CurrentCell.ColumnNumber
        row = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(row, 1) = ListBox1.SelectedItem
        Dim e3 As System.Windows.Forms.MouseEventArgs = Nothing
        Label39_MouseMove(sender, e3)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        DataGrid1.CurrentCell = New DataGridCell(row, 2)
    End Sub

    ''' <summary>
    ''' Entering ListBox1 preselects the first item. A single candidate is applied immediately, in
    ''' the same way as ListBox1_DoubleClick.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        Dim col, row As Integer
        col = DataGrid1.CurrentCell.ColumnNumber
        row = DataGrid1.CurrentCell.RowNumber
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                Dim e3 As System.Windows.Forms.MouseEventArgs = Nothing
                Label39_MouseMove(sender, e3)
                DataGrid1.Enabled = True
                DataGrid1.Focus()
                DataGrid1.Item(row, 1) = ListBox1.SelectedItem
                TextBox10.Text = ""
                ListBox1.Items.Clear()
                GroupBox3.Visible = False
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(row, 2)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Return acts as a double-click; Escape is handed to Label43_Click.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Label43_Click(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Finds the next number for table_name: one more than the highest bnumber stored, or for an
    ''' empty table, bas784 when it is positive and 1 otherwise. Example: a top bnumber of 41 gives
    ''' 42, and an empty table with bas784 of 0 gives 1. The result goes to new_number and to h.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Dim ds As DataSet
        Dim myconnection As SqlConnection
        Dim myAdapter As SqlDataAdapter
        Dim work As String
        ds = New DataSet
        Dim x As Integer
        ' Only the single row with the largest bnumber is fetched, and table_name is concatenated
        ' into the SQL.
        work = "select top 1 * from " & table_name & " order by bnumber DESC"
        myconnection = New SqlConnection(CSUD)
        myAdapter = New SqlDataAdapter(work, CSUD)
        ds = New DataSet
        myAdapter.Fill(ds)
        x = ds.Tables(0).Rows.Count - 1
        If x < 0 Then
            If Val(bas784) <= 0 Then
                new_number = "1"
            Else
                new_number = Val(bas784)
            End If

        ElseIf x >= 0 Then
            data_row = ds.Tables(0).Rows(x)
            new_number = data_row("bnumber")
            new_number = new_number + 1

        Else
            new_number = 1
        End If
        ' h is the value Label27_Click compares k against, as k = h + 1.
        h = new_number
    End Sub


End Class
