' Lets the user post amounts in DataGrid1 against accounts from treetable, and keeps running
' totals. TextBox3 picks one account by partial match on acom, and ListBox2 offers choices when
' several match. new_balance then sums that account's table into bd and bc and shows its balance.
' In the grid, moving between cells fills defaults for a new row, clears the second amount column
' when the first already holds a value, and resolves the name typed in column 2, opening the
' GroupBox3 panel with ListBox1 when the match is not unique. Each pass that reaches the totals
' adds columns 0 and 1 over rows 0 to lin to bd and bc, so the net shown depends on new_balance
' having run first.
Imports System.Data.SqlClient

Partial Public Class Form14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every cell move and works in order: it prepares the row, resolves the account name
    ''' in column 2, then recomputes totals at label 10. k is the column and k1 the row of the new
    ''' cell. yy holds the last row the handler finished on, so xx = 1 flags that the user has just
    ''' arrived on a different row. lin is the highest row index seen and bounds the totals loop. A
    ''' lookup that finds exactly one account jumps straight to the totals, while no match or
    ''' several matches leave the handler early.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged


        Dim k As Integer
        Dim k1 As Integer
        Dim sq As String
        Dim p As Boolean
        Dim z As Boolean
        Dim m As String
        k = DataGrid1.CurrentCell.ColumnNumber
        k1 = DataGrid1.CurrentCell.RowNumber
        updat = 1
        p = False
        z = False
        ' yy is only updated at the end of the normal path, so branches that exit early or jump to
        ' label 10 leave it on the older row, and the next move still counts as a row change.
        If yy <> k1 Then
            xx = 1
        End If
        ' A freshly entered row with an empty column 0 gets zero in both amount columns. Below the
        ' first row it also inherits column 4 from the row above; for example, moving to row 3
        ' copies row 2's column 4.
        If xx = 1 And DataGrid1.Item(k1, 0).ToString = "" Then
            DataGrid1.Item(k1, 0) = 0
            DataGrid1.Item(k1, 1) = 0
            If k1 <> 0 Then
                DataGrid1.Item(k1, 4) = DataGrid1.Item(k1 - 1, 4)
            End If
        End If
        ' lin only grows here; it shrinks only when the totals loop fails on a row that does not
        ' exist.
        If lin < k1 Then lin = k1
        If k = 1 Then p = True
        If k = 2 Then z = True

        ' p and z mark that the cursor is now in column 1 or 2. Entering column 1 while column 0
        ' holds a non-zero value resets column 1 to 0. Entering column 2 while column 1 holds a
        ' non-zero value resets column 0. Either way, this move does not leave both amounts set.
        If DataGrid1.Item(k1, 0).ToString <> "0" And DataGrid1.Item(k1, 0).ToString <> "" And p = True Then _
            DataGrid1.Item(k1, 1) = 0
        If DataGrid1.Item(k1, 1).ToString <> "0" And DataGrid1.Item(k1, 1).ToString <> "" And z = True Then _
            DataGrid1.Item(k1, 0) = 0

        ' Label20 and MenuItem7 are enabled only when lin is at least 0, first is 0, and none of
        ' ubala = 0, demo = 1 or round_data = 2 holds.
        If lin >= 0 And first = 0 Then
            If ubala = 0 Or demo = 1 Or round_data = 2 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            Else
                Label20.Enabled = True
                MenuItem7.Enabled = True
            End If

        End If
        ' Reaching column 3 with no account name opens the search panel, and the grid stays
        ' disabled until a choice from ListBox1 re-enables it. m has not been assigned on this
        ' path, so TextBox10 starts empty.
        If k = 3 And DataGrid1.Item(k1, 2).ToString = "" Then
            DataGrid1.Enabled = False
            GroupBox3.Visible = True
            ' With uacounta = 0, Label41 and MenuItem3 are disabled while the panel is open; the
            ' same check repeats at every place the panel opens.
            If uacounta = 0 Then
                Label41.Enabled = False
                MenuItem3.Enabled = False
            End If
            GroupBox3.Focus()
            TextBox10.Focus()
            TextBox10.Text = m
            Exit Sub
        End If
        ' The name in column 2 is matched anywhere inside acom (LIKE with % on both sides),
        ' skipping rows whose cchek is 2, and results are sorted by aname. r is the row count
        ' minus one, so r = 0 means one match, r < 0 none and r > 0 several.
        If k = 3 And DataGrid1.Item(k1, 2).ToString <> "" Then
            Dim ds As DataSet = New DataSet
            Dim dt As DataTable
            Dim dv As DataView
            Dim r As Integer
            m = DataGrid1.Item(k1, 2).ToString()
            sq = "select * from treetable where acom like @m AND" & " cchek <> 2  order by aname asc"
            Try
                Dim da As New SqlDataAdapter(sq, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@m", "%" & m & "%")
                da.TableMappings.Add("Table", "treetable")
                da.Fill(ds)
                dt = ds.Tables("treetable")
                dv = New DataView(dt)
                r = ds.Tables("treetable").Rows.Count - 1
                ListBox1.Items.Clear()
                ' A single match replaces the partial text with the full acom and jumps to the
                ' totals. For example, a fragment that appears in only one acom becomes that whole
                ' name.
                If r = 0 Then
                    data_row = ds.Tables("treetable").Rows(r)
                    DataGrid1.Item(k1, 2) = data_row("acom")
                    DataGrid1.Focus()
                    GoTo 10

                ElseIf r < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = m
                    TextBox10.Focus()
                    TextBox10.SelectAll()
                    Exit Sub
                Else
                    ' With several matches, an entry equal to m in full means the name is already
                    ' complete, so the handler returns without showing the panel; entries listed
                    ' before it stay in ListBox1. Otherwise every match is listed and the panel
                    ' opens below.
                    For i = 0 To r
                        data_row = ds.Tables("treetable").Rows(i)
                        If m = data_row("acom") Then
                            Exit Sub
                        End If
                        ListBox1.Items.Add(data_row("acom"))
                    Next
                End If
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label41.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text = m
                TextBox10.Focus()
                Exit Sub
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' Runs the same lookup as for column 3, but when the cursor moves into column 2 with a
        ' name present. The only difference is that a single match also puts the current cell back
        ' on column 2 of the row before the totals.
        If k = 2 And DataGrid1.Item(k1, 2).ToString <> "" Then
            Dim ds As DataSet = New DataSet
            Dim dt As DataTable
            Dim dv As DataView
            Dim r As Integer
            m = DataGrid1.Item(k1, 2).ToString()
            sq = "select * from treetable where acom like @m AND" & " cchek <> 2 order by aname asc"
            Try
                Dim da As New SqlDataAdapter(sq, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@m", "%" & m & "%")
                da.TableMappings.Add("Table", "treetable")
                da.Fill(ds)
                dt = ds.Tables("treetable")
                dv = New DataView(dt)
                r = ds.Tables("treetable").Rows.Count - 1
                ListBox1.Items.Clear()
                If r = 0 Then
                    data_row = ds.Tables("treetable").Rows(r)
                    DataGrid1.Item(k1, 2) = data_row("acom")
                    DataGrid1.Focus()
                    DataGrid1.CurrentCell = New DataGridCell(k1, 2)
                    GoTo 10

                ElseIf r < 0 Then

                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = m
                    TextBox10.Focus()
                    TextBox10.SelectAll()
                    Exit Sub
                Else
                    For i = 0 To r
                        data_row = ds.Tables("treetable").Rows(i)
                        If m = data_row("acom") Then
                            Exit Sub
                        End If
                        ListBox1.Items.Add(data_row("acom"))

                    Next
                End If
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label41.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text = m
                TextBox10.Focus()
                Exit Sub
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' On arriving at a different row that already has a name in column 2, the name is checked
        ' once; xx is cleared first so later moves within that row skip this block. Unlike the
        ' column 2 and 3 lookups, an exact name does not end the loop early, so several matches
        ' always list every one and open the panel. Every outcome except a single match, including
        ' a failed query, exits before the totals.
        If xx = 1 And DataGrid1.Item(k1, 2).ToString <> "" Then
            xx = 0
            Dim ds As DataSet = New DataSet
            Dim dt As DataTable
            Dim dv As DataView
            Dim r As Integer
            m = DataGrid1.Item(k1, 2).ToString()
            ListBox1.Items.Clear()
            sq = "select * from treetable where acom like @m AND" & " cchek <> 2 order by aname asc"
            Try
                Dim da As New SqlDataAdapter(sq, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@m", "%" & m & "%")
                da.TableMappings.Add("Table", "treetable")
                da.Fill(ds)
                dt = ds.Tables("treetable")
                dv = New DataView(dt)
                r = ds.Tables("treetable").Rows.Count - 1
                If r = 0 Then
                    data_row = ds.Tables("treetable").Rows(r)
                    DataGrid1.Item(k1, 2) = data_row("acom")
                    DataGrid1.Focus()
                    GoTo 10

                ElseIf r < 0 Then

                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = m
                    TextBox10.Focus()
                    TextBox10.SelectAll()
                    Exit Sub
                Else
                    For i = 0 To r
                        data_row = ds.Tables("treetable").Rows(i)

                        ListBox1.Items.Add(data_row("acom"))

                    Next
                End If
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label41.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text = m
                TextBox10.Focus()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        ' Recording yy here means a later move within this row does not repeat the new-row steps.
        ' f keeps the number of rows currently visible in the grid.
        yy = k1
        f = DataGrid1.VisibleRowCount

10:
        ' c and d sum columns 0 and 1 over rows 0 to lin using Val, which reads the leading number
        ' of the cell text and gives 0 for non-numeric text.
        c = 0
        d = 0
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        Try
            For i = 0 To lin
                c = c + Val(DataGrid1.Item(i, 0).ToString())
                d = d + Val(DataGrid1.Item(i, 1).ToString())

            Next

        Catch ex As Exception
            ' A row index past the end of the grid throws. The sums keep what was added before
            ' that row, and lin drops by one so the next pass reads one row fewer.
            lin = lin - 1
        End Try
        Label9.Text = Format(c, "###,###")
        Label10.Text = Format(d, "###,###")
        ' hh is the net position: opening debt bd plus the column 0 total, less opening credit bc
        ' plus the column 1 total. Example: bd = 500, c = 300, bc = 200, d = 100 gives hh = 800 -
        ' 300 = 500, shown in Label11, while hh = -50 would show 50 in Label12. Labels 11 and 12
        ' were reset above, so only one side shows a value.
        hh = bd + c - (bc + d)

        If hh > 0 Then
            Label11.Text = Format(hh, "###,###")
        ElseIf hh < 0 Then
            Label12.Text = Format(Math.Abs(hh), "###,###")
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves TextBox3, its text is looked up in treetable by partial acom match. No
    ''' match leaves everything as typed, and one match completes the name and loads its balance
    ''' through new_balance. Several matches fill ListBox2 and move focus to it, which runs
    ''' ListBox2_Enter.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable
        Dim dv As DataView
        Dim r As Integer
        Dim what, sq As String
        what = TextBox3.Text
        ListBox2.Items.Clear()
        sq = "select * from treetable where cchek <> 2 AND acom like @what order by aname asc"

        Try
            Dim da As New SqlDataAdapter(sq, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@what", "%" & what & "%")

            da.TableMappings.Add("Table", "treetable")
            da.Fill(ds)
            dt = ds.Tables("treetable")
            dv = New DataView(dt)
            r = ds.Tables("treetable").Rows.Count - 1
            If r < 0 Then
                Exit Sub
            ElseIf r = 0 Then
                data_row = ds.Tables("treetable").Rows(r)
                TextBox3.Text = data_row("acom")
                new_balance(TextBox3.Text.Trim)
                ListBox2.Visible = False
                TextBox2.Focus()
            ElseIf r > 0 Then
                ListBox2.Visible = True
                For i = 0 To r
                    data_row = ds.Tables("treetable").Rows(i)
                    ListBox2.Items.Add(data_row("acom"))
                Next

                ListBox2.Focus()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first entry so that Enter in ListBox2_KeyPress has an item to take. With a
    ''' single entry, that entry is taken at once, as in ListBox2_DoubleClick.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                TextBox3.Text() = ListBox2.SelectedItem
                new_balance(TextBox3.Text)
                ListBox2.Visible = False
                TextBox2.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Re-queries treetable on every change while TextBox3 is non-empty, so the choices follow the
    ''' typing. No match sets acount_exist1 to 1 and keeps the caret at the end of the text. Several
    ''' matches show ListBox2 without taking focus. One match writes the full acom into TextBox3,
    ''' which raises this handler again when the text differs, then loads the balance and moves to
    ''' TextBox2.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable
        Dim r As Integer
        Dim what, sq As String
        Dim k As Integer
        If TextBox3.Text <> "" Then
            what = TextBox3.Text
            ListBox2.Items.Clear()
            sq = "select * from treetable where acom like @what and cchek <> 2 order by aname asc"
            Try
                Dim da As New SqlDataAdapter(sq, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@what", "%" & what & "%")
                da.TableMappings.Add("Table", "treetable")
                da.Fill(ds)
                dt = ds.Tables("treetable")

                r = ds.Tables("treetable").Rows.Count - 1
                If r < 0 Then
                    ListBox2.Visible = False
                    TextBox3.Focus()
                    TextBox3.SelectionStart = TextBox3.Text.Length

                    acount_exist1 = 1

                ElseIf r = 0 Then
                    data_row = ds.Tables("treetable").Rows(r)
                    TextBox3.Text = data_row("acom")
                    new_balance(data_row("acom"))
                    ListBox2.Visible = False
                    TextBox2.Focus()
                ElseIf r > 0 Then
                    For k = 0 To r
                        data_row = ds.Tables("treetable").Rows(k)
                        ListBox2.Items.Add(data_row("acom"))
                    Next

                    ListBox2.Visible = True
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter (13) accepts the selected entry through ListBox2_DoubleClick. Escape (27) closes the
    ''' list and returns to TextBox3 with its text selected for retyping.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = ChrW(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then

            ListBox2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Losing focus always closes the list and moves on to TextBox2, whether or not an entry was
    ''' taken.
    ''' </summary>
    Private Sub ListBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Leave
        ListBox2.Visible = False
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Copies the chosen acom into TextBox3, which also runs TextBox3_TextChanged, then loads that
    ''' account's balance.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        TextBox3.Text() = ListBox2.SelectedItem
        new_balance(TextBox3.Text)
        ListBox2.Visible = False
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Loads the opening totals for one account into bd and bc, which the grid totals build on. The
    ''' account name passes through Modify_table three times, each pass taking the previous result.
    ''' The final name1 is placed directly in the SQL text as a table name, because a table name
    ''' cannot be a query parameter. Each row of that table adds its debt and credit fields.
    ''' </summary>
    Sub new_balance(ByVal acount As String)

        Dim good As Integer
        Dim ds As DataSet = New DataSet
        bd = 0
        bc = 0
        Dim sq As String
        name1 = Modify_table(acount)
        name1 = Modify_table(name1)
        name1 = Modify_table(name1)
        sq = "select * from " & name1
        ' The connection is opened here and closed in Finally, even if Fill fails.
        Dim conn As New SqlConnection(CSUD)
        conn.Open()
        Dim da As New SqlDataAdapter(sq, conn)
        ds = New DataSet
        Try
            da.Fill(ds)
        Finally
            conn.Close()
        End Try
        good = ds.Tables(0).Rows.Count - 1
        ' An empty table leaves bd and bc at 0, shows zero balances, and returns before gdep and
        ' gkin are read.
        If good < 0 Then
            Label17.Text = "00.00"
            Label18.Text = "00.00"

            TextBox2.Focus()
            Exit Sub
        End If
        For i = 0 To good
            data_row = ds.Tables(0).Rows(i)
            bd = bd + data_row("debt")
            bc = bc + data_row("credit")
        Next
        ' balance1 is bd - bc. A positive balance goes to Label18, and a zero or negative one goes
        ' to Label17 as an absolute value. Example: debt total 700 and credit total 250 give 450
        ' in Label18, while 200 and 350 give 150 in Label17.
        balance1 = bd - bc
        Label17.Text = "00.00"
        Label18.Text = "00.00"
        If balance1 > 0 Then
            Label18.Text = balance1
        Else
            Label17.Text = Math.Abs(balance1)
        End If


        ' A second query fetches the treetable rows whose acom equals the account exactly, and
        ' depo and credeb from the last of them are kept in gdep and gkin.
        sq = "select * from treetable where acom = @acount"
        Dim da1 As New SqlDataAdapter(sq, CSUD)
        da1.SelectCommand.Parameters.AddWithValue("@acount", acount)
        ds = New DataSet
        da1.Fill(ds)
        good = ds.Tables(0).Rows.Count - 1
        data_row = ds.Tables(0).Rows(good)
        gdep = data_row("depo")
        gkin = data_row("credeb")

        TextBox2.Focus()


        TextBox2.Focus()
    End Sub


    ''' <summary>
    ''' Labels 20, 24, 25, 26, 27 and 40 each underline themselves while the pointer moves over
    ''' them, and Label21_MouseMove removes the underline from all six.
    ''' </summary>
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label20.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label24.MouseMove
        Label24.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label25.MouseMove
        Label25.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label26.MouseMove
        Label26.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label27.MouseMove
        Label27.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label40.MouseMove
        Label40.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Restores the plain bold font on all six hover labels, creating new Font objects on each
    ''' call.
    ''' </summary>
    Private Sub Label21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseMove
        Label20.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label24.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label25.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label26.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label27.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label40.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)

    End Sub

    ''' <summary>
    ''' Takes the chosen account from ListBox1 into column 2 of the current row, resets and hides
    ''' the search panel, re-enables the grid and moves to column 3 of the same row. That move
    ''' raises DataGrid1_CurrentCellChanged with k = 3, whose lookup then finds the chosen name. A
    ''' single match jumps to the totals, while among several matches the exact entry makes it
    ''' return without reopening the panel.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim k1 As Integer
        Dim k As Integer
        ListBox1.Focus()
        k = DataGrid1.CurrentCell.ColumnNumber
        k1 = DataGrid1.CurrentCell.RowNumber
        ' The grid is disabled while the panel is open, so its current cell is still the row the
        ' search started from.
        DataGrid1.Item(k1, 2) = ListBox1.SelectedItem

        Label34_MouseMove(sender, Nothing)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True

        DataGrid1.Focus()
        DataGrid1.Focus()
        DataGrid1.CurrentCell = New DataGridCell(k1, 3)
    End Sub


    ''' <summary>
    ''' Mirrors ListBox2_Enter for the grid's search list. The first entry is preselected, and a
    ''' lone entry is applied at once exactly as ListBox1_DoubleClick would, including the move to
    ''' column 3.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        Dim k As Integer
        Dim k1 As Integer
        k = DataGrid1.CurrentCell.ColumnNumber
        k1 = DataGrid1.CurrentCell.RowNumber
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                DataGrid1.Item(k1, 2) = ListBox1.SelectedItem

                Label34_MouseMove(sender, Nothing)
                TextBox10.Text = ""
                ListBox1.Items.Clear()
                GroupBox3.Visible = False
                DataGrid1.Enabled = True


                DataGrid1.Focus()
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(k1, 3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter (13) applies the selection through ListBox1_DoubleClick, and Escape (27) passes
    ''' control to Label43_Click.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then

            Label43_Click(sender, e)
        End If
    End Sub

End Class
