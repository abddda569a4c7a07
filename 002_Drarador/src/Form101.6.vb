' Handles a voucher-entry grid and an account lookup on Form101. When the current grid cell moves,
' the main handler zero-fills and balances the two amount columns. It then matches the code in
' column 4 against treetable with a substring query and either fills the single match, lists
' several in ListBox1, or opens the GroupBox3 search panel. Finally it re-sums the grid and shows
' totals and a net figure that also includes bd and bc. TextBox3 runs the same lookup into
' ListBox2, and new_balance loads bd and bc from the chosen account's own table. Fields such as
' xx, yy, lin, data_set1 and kk1 carry state between these handlers, so the order of events
' matters.
Imports System.Data.SqlClient
Partial Public Class Form101
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every move of the current cell, including moves made by code elsewhere in this form,
    ''' so each branch either exits, jumps to the totals block, or falls through to save the row in
    ''' yy.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGrid1.CurrentCellChanged
        Dim acount As String
        Dim rowcount1 As Integer
        Dim col_number As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row_number As Integer = DataGrid1.CurrentCell.RowNumber
        updat = 1
        ' The row saved in yy at the end of the last full pass differs from this one, so xx is
        ' raised; this lets the zero-fill and the final lookup block run once for the newly
        ' entered row.
        If yy <> row_number Then
            xx = 1
        End If
        ' A later row with no account code and no first amount is seeded with zeros and the
        ' handler stops. xx is cleared first, so the next event on this row skips this step.
        If xx = 1 And row_number > 0 And DataGrid1.Item(row_number, 4).ToString = "" And DataGrid1.Item(row_number, 0).ToString = "" Then
            xx = 0
            DataGrid1.Item(row_number, 0) = 0
            DataGrid1.Item(row_number, 1) = 0
            Exit Sub
        End If
        ' lin only grows here, and the totals loop below sums rows 0 through lin, so every row
        ' visited so far is counted.
        If lin < row_number Then
            lin = row_number
        End If
        ' Empty amounts are turned into 0 so that the string comparisons and Val calls below see
        ' "0" rather than an empty cell.
        If xx = 1 And DataGrid1.Item(row_number, 0).ToString = "" Then
            DataGrid1.Item(row_number, 0) = 0
            DataGrid1.Item(row_number, 1) = 0
        End If
        Dim n3, n4 As Boolean
        n3 = False
        n4 = False
        ' n3 and n4 record which amount column was just entered; only one of the two columns may
        ' hold a non-zero value.
        If col_number = 1 Then
            n3 = True
        End If
        If col_number = 2 Then
            n4 = True
        End If
        ' Entering column 1 while column 0 is non-zero clears column 1; for example, 50 in column
        ' 0 leaves column 1 at 0. Entering column 2 while column 1 is non-zero clears column 0.
        If DataGrid1.Item(row_number, 0).ToString <> "0" And DataGrid1.Item(row_number, 0).ToString <> "" And n3 = True Then
            DataGrid1.Item(row_number, 1) = 0
        End If
        If DataGrid1.Item(row_number, 1).ToString <> "0" And DataGrid1.Item(row_number, 1).ToString <> "" And n4 = True Then
            DataGrid1.Item(row_number, 0) = 0
        End If
        If col_number = 1 And DataGrid1.Item(row_number, 0).ToString = "" Then
            DataGrid1.Item(row_number, 0) = 0
        End If
        If col_number = 2 And DataGrid1.Item(row_number, 1).ToString = "" Then
            DataGrid1.Item(row_number, 1) = 0
        End If


        ' Reaching column 5 with no account code disables the grid and opens GroupBox3. acount has
        ' not been assigned on this path, so TextBox10 is left empty for a fresh search.
        If col_number = 5 And DataGrid1.Item(row_number, 4).ToString = "" Then
            DataGrid1.Enabled() = False
            GroupBox3.Visible = True
            ' When uacounta is 0, Label46 and MenuItem3 are disabled while the panel is open; the
            ' same check repeats wherever the panel opens.
            If uacounta = 0 Then
                Label46.Enabled = False
                MenuItem3.Enabled = False
            End If
            GroupBox3.Focus()

            TextBox10.Focus()
            TextBox10.Text() = acount
            Exit Sub
        Else
            ' Once a row exists and first is 0, Label20 and MenuItem7 are enabled unless udailya
            ' is 0, demo is 1 or round_data is 2.
            If lin >= 0 And first = 0 Then
                If udailya = 0 Or demo = 1 Or round_data = 2 Then
                    Label20.Enabled = False
                    MenuItem7.Enabled = False
                Else
                    Label20.Enabled = True
                    MenuItem7.Enabled = True
                End If
            End If
        End If



        ' Column 5 with a code: the code is checked against treetable before the user may go on.
        If col_number = 5 And DataGrid1.Item(row_number, 4).ToString <> "" Then

            Dim ds As New DataSet
            Dim SQL_command As String
            acount = DataGrid1.Item(row_number, 4).ToString
            ' The code is wrapped in % for LIKE, so any acom containing the typed text matches;
            ' "12" finds 12, 112 and 1203. Rows with cchek equal to 2 are left out, and results
            ' are ordered by aname.
            SQL_command = "select * from treetable where acom like @acom AND cchek <> 2 order by aname asc"

            Try
                Dim data_adapter As New SqlClient.SqlDataAdapter(SQL_command, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & acount & "%")
                data_adapter.TableMappings.Add("Table", "treetable")
                data_adapter.Fill(ds)

                Dim dt As DataTable = ds.Tables("treetable")
                Dim dv As New DataView(dt)

                ' rowcount1 is the row count minus one: 0 means exactly one match, a negative
                ' value means none, and a positive value means several.
                rowcount1 = ds.Tables("treetable").Rows.Count - 1
                ListBox1.Items.Clear()

                ' With one match, the typed text is replaced by the full acom and raseed is
                ' called. The jump to the totals block skips saving yy, so xx handling for this
                ' row stays as it was.
                If rowcount1 = 0 Then
                    data_row = ds.Tables("treetable").Rows(rowcount1)
                    DataGrid1.Item(row_number, 4) = data_row("acom")
                    raseed()
                    DataGrid1.Focus()
                    GoTo 10
                End If

                ' With no match, the search panel opens with the typed text selected so it can be
                ' overwritten at once.
                If rowcount1 < 0 Then
                    DataGrid1.Enabled() = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label46.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text() = acount

                    TextBox10.Focus()
                    TextBox10.SelectAll()
                    Exit Sub
                End If
                ' If the typed code equals one of the matches exactly, the handler ends with the
                ' grid unchanged and the panel closed. Codes listed before that point stay in
                ' ListBox1.
                For i = 0 To rowcount1
                    data_row = ds.Tables("treetable").Rows(i)
                    If acount = data_row("acom") Then
                        Exit Sub
                    End If
                    ListBox1.Items.Add(data_row("acom"))
                Next
                ' With several matches and no exact one, the grid is locked and the choices wait
                ' in ListBox1 inside the panel.
                DataGrid1.Enabled() = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label46.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text() = acount
                TextBox10.Focus()
                Exit Sub
            Catch ex1 As Exception
                System.Windows.Forms.MessageBox.Show(ex1.Message)
            End Try
        End If
        ' Leaving the row's code for column 2 recalculates via raseed first, then repeats the
        ' column-5 lookup.
        If col_number = 2 And DataGrid1.Item(row_number, 4).ToString <> "" Then
            raseed()
        End If
        If col_number = 2 And DataGrid1.Item(row_number, 4).ToString <> "" Then
            Dim ds As New DataSet
            Dim SQL_command As String
            acount = DataGrid1.Item(row_number, 4).ToString
            SQL_command = "select * from treetable where acom like @acom AND cchek <> 2 order by aname asc"
            Try
                Dim data_adapter As New SqlClient.SqlDataAdapter(SQL_command, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & acount & "%")
                data_adapter.TableMappings.Add("Table", "treetable")
                data_adapter.Fill(ds)

                Dim dt As DataTable = ds.Tables("treetable")
                Dim rowcount As New DataView(dt)

                rowcount1 = ds.Tables("treetable").Rows.Count - 1
                ListBox1.Items.Clear()

                If rowcount1 = 0 Then
                    data_row = ds.Tables("treetable").Rows(rowcount1)
                    DataGrid1.Item(row_number, 4) = data_row("acom")
                    DataGrid1.Focus()
                    ' This branch's single match also puts the current cell back on column 4 of
                    ' the same row.
                    DataGrid1.CurrentCell = New DataGridCell(row_number, 4)
                    GoTo 10
                End If
                If rowcount1 < 0 Then
                    DataGrid1.Enabled() = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label46.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text() = acount
                    TextBox10.Focus()
                    TextBox10.SelectAll()
                    Exit Sub
                End If
                For i = 0 To rowcount1
                    data_row = ds.Tables("treetable").Rows(i)
                    If acount = data_row("acom") Then
                        Exit Sub
                    End If
                    ListBox1.Items.Add(data_row("acom"))
                Next
                DataGrid1.Enabled() = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label46.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text() = acount

                TextBox10.Focus()
                ' The first candidate is preselected so Enter in ListBox1 can pick it without
                ' moving the selection.
                ListBox1.SetSelected(0, True)
                Exit Sub
            Catch ex1 As Exception
                System.Windows.Forms.MessageBox.Show(ex1.Message)
            End Try
        End If
        ' On the first event for a row that already has a code, the lookup runs once, because xx
        ' is cleared. This block lists every match without the exact-match exit, and it always
        ' ends the handler.
        If xx = 1 And DataGrid1.Item(row_number, 4).ToString <> "" Then
            xx = 0
            Dim ds As New DataSet
            Dim SQL_command As String
            acount = DataGrid1.Item(row_number, 4).ToString
            ListBox1.Items.Clear()
            SQL_command = "select * from treetable where acom like @acom AND cchek <> 2 order by aname asc"
            Try

                Dim data_adapter As New SqlClient.SqlDataAdapter(SQL_command, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & acount & "%")
                data_adapter.TableMappings.Add("Table", "treetable")
                data_adapter.Fill(ds)

                Dim dt As DataTable = ds.Tables("treetable")
                Dim rowcount As New DataView(dt)
                rowcount1 = ds.Tables("treetable").Rows.Count - 1

                If rowcount1 = 0 Then
                    data_row = ds.Tables("treetable").Rows(rowcount1)
                    DataGrid1.Item(row_number, 4) = data_row("acom")
                    DataGrid1.Focus()

                    GoTo 10
                End If
                If rowcount1 < 0 Then
                    DataGrid1.Enabled() = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label46.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text() = acount
                    TextBox10.Focus()
                    TextBox10.SelectAll()
                    Exit Sub
                End If
                For i = 0 To rowcount1
                    data_row = ds.Tables("treetable").Rows(i)
                    ListBox1.Items.Add(data_row("acom"))
                Next
                DataGrid1.Enabled() = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label46.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text() = acount
                TextBox10.Focus()
            Catch ex1 As Exception
                System.Windows.Forms.MessageBox.Show(ex1.Message)
            End Try
            Exit Sub

        End If
        ' yy is stored only when no lookup branch exited, which is what later event calls compare
        ' against.
        yy = row_number

        f = DataGrid1.VisibleRowCount
10:
        ' Column 0 is summed into d and column 1 into c for rows 0 through lin; Val treats
        ' non-numeric text as 0. If reading a row throws, lin drops by one, so the next pass sums
        ' one row fewer.
        c = 0
        d = 0
        Try
            For i = 0 To lin
                d = d + Val(DataGrid1.Item(i, 0).ToString)
                c = c + Val(DataGrid1.Item(i, 1).ToString)
            Next
        Catch ex10 As Exception
            lin = lin - 1
        End Try

        ' Non-zero totals are formatted with the count format string; when both are zero each
        ' label shows "00.00".
        If d > 0 Then
            Label9.Text() = Strings.Format(CDec(d), count)
            Label10.Text() = Strings.Format(CDec(c), count)

        ElseIf c > 0 Then
            Label9.Text() = Strings.Format(CDec(d), count)
            Label10.Text() = Strings.Format(CDec(c), count)
        Else
            Label9.Text() = "00.00"
            Label10.Text() = "00.00"
        End If
        ' Because of the ElseIf, Label10 is reset to "00.00" only when Label9 is not zero.
        If Val(Label9.Text) = 0 Then
            Label9.Text() = "00.00"
        ElseIf Val(Label10.Text) = 0 Then
            Label10.Text() = "00.00"

        End If
        ' The net figure adds the grid totals to the account's stored totals. With bd 150, bc 30,
        ' d 20 and c 200, hh = 170 - 230 = -60, so Label12 shows 60 and Label11 shows "00.00".
        hh = (bd + d) - (bc + c)
        If hh > 0 Then

            Label11.Text() = Strings.Format(CDec(hh), count)
            Label12.Text() = "00.00"
        ElseIf hh < 0 Then

            Label12.Text() = Strings.Format(CDec(Math.Abs(hh)), count)
            Label11.Text() = "00.00"
        Else
            Label11.Text() = "00.00"
            Label12.Text() = "00.00"
        End If
    End Sub
    ''' <summary>
    ''' Prepares the grid when it gains focus, so the first row has zeros before any cell-change
    ''' logic reads it.
    ''' </summary>
    Private Sub DataGrid1_Enter(sender As Object, e As EventArgs) Handles DataGrid1.Enter
        Dim col_number As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row_number As Integer = DataGrid1.CurrentCell.RowNumber
        ' Mono's DataGrid adds the new row only when typing starts; on Windows it stands there when the grid is entered.
        If row_number = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count Then BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).AddNew()
        ' Only row 0 is seeded here; later rows get their zeros from the cell-change handler.
        If row_number = 0 And DataGrid1.Item(row_number, 0).ToString = "" Then
            DataGrid1.Item(row_number, 0) = 0
            DataGrid1.Item(row_number, 1) = 0

        End If
    End Sub
    ''' <summary>
    ''' Resolves the typed account when TextBox3 loses focus. It uses the same substring query as
    ''' the grid, on a new connection for each call.
    ''' </summary>
    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        Try
            Dim ds As New DataSet
            If TextBox3.Text.Trim = "" Then Exit Sub
            Dim acount As String = TextBox3.Text.Trim
            ListBox2.Items.Clear()
            Dim strSQL As String = "select * from treetable where acom like @acom and cchek <> 2 order by aname asc"
            Dim command As New SqlCommand(strSQL, New SqlConnection(CSUD))
            command.Parameters.AddWithValue("@acom", "%" & acount & "%")
            ' data_adapter1, data_set1 and kk1 are shared with TextChanged and new_balance, and
            ' each call replaces them.
            data_adapter1 = New SqlDataAdapter(command)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' With no match, the GroupBox12 prompt appears only if TextChanged has already set
            ' acount_exist1 to 1.
            If kk1 < 0 Then

                If acount_exist1 = 1 Then

                    ListBox2.Visible = False
                    GroupBox12.Visible = True
                    Button21.Select()

                End If
            ElseIf kk1 = 0 Then
                ' A single match fills in the full code, loads its balance and moves on to
                ' TextBox2.
                data_row1 = data_set1.Tables(0).Rows(kk1)
                TextBox3.Text() = data_row1("acom")
                new_balance(TextBox3.Text.Trim)
                ListBox2.Visible = False
                TextBox2.Focus()


            ElseIf kk1 > 0 Then

                ' With several matches, ListBox2 is filled and focused; its Enter handler then
                ' preselects the first entry.
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()

                ListBox2.Focus()



            End If
        Catch er1 As Exception
            MsgBox(er1.Message, MsgBoxStyle.Exclamation, "DorroRio - A2087")

        End Try


    End Sub

    ''' <summary>
    ''' Repeats the lookup on every edit, so the candidate list follows the typing.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            Dim ds As New DataSet

            If TextBox3.Text.Trim = "" Then Exit Sub
            Dim acount As String = TextBox3.Text.Trim

            ListBox2.Items.Clear()
            Dim strSQL As String = "select * from treetable where acom like @acom and cchek <> 2 order by aname asc"
            Dim command As New SqlCommand(strSQL, New SqlConnection(CSUD))
            command.Parameters.AddWithValue("@acom", "%" & acount & "%")
            data_adapter1 = New SqlDataAdapter(command)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' acount_exist1 records that nothing matched, which the Leave handler later acts on.
            If kk1 < 0 Then

                ListBox2.Visible = False
                acount_exist1 = 1
                Exit Sub
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Assigning the full code raises TextChanged again whenever it differs from the
                ' typed text, so the lookup reruns with the complete code.
                TextBox3.Text() = data_row1("acom")
                new_balance(TextBox3.Text.Trim)
                ListBox2.Visible = False
                TextBox2.Focus()

            ElseIf kk1 > 0 Then

                ' The upper bound is read once when the loop starts, so reusing kk1 as the counter
                ' still visits every row; afterwards kk1 holds the row count.
                For kk1 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(kk1)

                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ' Unlike the Leave handler, the list is shown without taking focus, so typing can
                ' continue.
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If

        Catch er1 As Exception
            MsgBox(er1.Message, MsgBoxStyle.Exclamation, "DorroRio - A2086")

        End Try

    End Sub

    ''' <summary>
    ''' The style check stops a new Font from being built on every mouse-move event; the sibling
    ''' label handlers below follow the same pattern.
    ''' </summary>
    Private Sub Label20_MouseMove(sender As Object, e As MouseEventArgs) Handles Label20.MouseMove
        If Label20.Font.Style <> (FontStyle.Underline Or FontStyle.Bold) Then Label20.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub

    Private Sub Label24_MouseMove(sender As Object, e As MouseEventArgs) Handles Label24.MouseMove
        If Label24.Font.Style <> (FontStyle.Underline Or FontStyle.Bold) Then Label24.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Moving over Label21 puts bold-only text back on all six hover labels, undoing the underline.
    ''' </summary>
    Private Sub Label21_MouseMove(sender As Object, e As MouseEventArgs) Handles Label21.MouseMove
        If Label20.Font.Style <> FontStyle.Bold Then Label20.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        If Label24.Font.Style <> FontStyle.Bold Then Label24.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        If Label25.Font.Style <> FontStyle.Bold Then Label25.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        If Label26.Font.Style <> FontStyle.Bold Then Label26.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)

        If Label27.Font.Style <> FontStyle.Bold Then Label27.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        If Label48.Font.Style <> FontStyle.Bold Then Label48.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

    Private Sub Label25_MouseMove(sender As Object, e As MouseEventArgs) Handles Label25.MouseMove
        If Label25.Font.Style <> (FontStyle.Underline Or FontStyle.Bold) Then Label25.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub

    Private Sub Label48_MouseMove(sender As Object, e As MouseEventArgs) Handles Label48.MouseMove
        If Label48.Font.Style <> (FontStyle.Underline Or FontStyle.Bold) Then Label48.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label26_MouseMove(sender As Object, e As MouseEventArgs) Handles Label26.MouseMove
        If Label26.Font.Style <> (FontStyle.Underline Or FontStyle.Bold) Then Label26.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub

    Private Sub Label27_MouseMove(sender As Object, e As MouseEventArgs) Handles Label27.MouseMove
        If Label27.Font.Style <> (FontStyle.Underline Or FontStyle.Bold) Then Label27.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Label20_Click runs when xxxl is 1, k equals h + 1 and at least one row has been visited;
    ''' action is set to 3 only after that call returns. In every other case xxxl is set to 1 and
    ''' the form closes.
    ''' </summary>
    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            Label20_Click(sender, e)
            action = 3
        Else
            xxxl = 1
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen code to the current row, recalculates with raseed, closes the panel and
    ''' re-enables the grid.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Dim col_number As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row_number As Integer = DataGrid1.CurrentCell.RowNumber


        DataGrid1.Item(row_number, 4) = ListBox1.SelectedItem
        raseed()

        ' e1 is never assigned, so Label29_MouseMove receives Nothing as its event data.
        Dim e1 As MouseEventArgs
        Label29_MouseMove(sender, e1)
        TextBox10.Text() = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled() = True
        DataGrid1.Select()
        DataGrid1.Focus()

        ' Moving to column 5 runs the cell-change lookup again for the chosen code. A single match
        ' refreshes the totals, and among several the exact-match check ends the handler.
        DataGrid1.CurrentCell = New DataGridCell(row_number, 5)
    End Sub
    ''' <summary>
    ''' When the list holds exactly one candidate, entering it applies that candidate at once.
    ''' Unlike the double-click path, raseed is not called.
    ''' </summary>
    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        Dim col_number As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row_number As Integer = DataGrid1.CurrentCell.RowNumber

        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                DataGrid1.Item(row_number, 4) = ListBox1.SelectedItem
                Dim e1 As MouseEventArgs
                Label29_MouseMove(sender, e1)
                TextBox10.Text() = ""
                ListBox1.Items.Clear()
                GroupBox3.Visible = False
                DataGrid1.Enabled() = True
                DataGrid1.Focus()
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(row_number, 5)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter applies the selection through the double-click path, and Escape goes through
    ''' Label45_Click.
    ''' </summary>
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Label45_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Preselects the first candidate; a single candidate is applied straight away and its balance
    ''' is loaded.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter

        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                TextBox3.Text() = ListBox2.SelectedItem

                new_balance(TextBox3.Text.Trim)
                ListBox2.Visible = False
                TextBox2.Focus()
            End If
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox2_DoubleClick(sender, e)
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            ListBox2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaving the list by any route hides it and returns focus to TextBox2.
    ''' </summary>
    Private Sub ListBox2_Leave(sender As Object, e As EventArgs) Handles ListBox2.Leave
        ListBox2.Visible = False
        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Copies the chosen code into TextBox3, loads its balance and moves on to TextBox2.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        TextBox3.Text() = ListBox2.SelectedItem

        new_balance(TextBox3.Text.Trim)
        ListBox2.Visible = False
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Loads the stored debt and credit totals of one account into bd and bc, shows its balance,
    ''' then reads depo and credeb from treetable.
    ''' </summary>
    Sub new_balance(ByVal acount As String)
        Try
            ' The table name comes from passing the account through Modify_table three times. It
            ' is concatenated into the query, so the result must be a valid table name.
            name1 = Modify_table(acount)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            strSQL1 = "select * from " & name1 & " order by dedate"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' For an empty table both labels show "00.00" and the method returns before bd and bc
            ' are reset and before the treetable read, so those keep their earlier values.
            If kk1 < 0 Then
                Label17.Text() = "00.00"
                Label18.Text() = "00.00"
                TextBox2.Focus()
                Exit Sub
            End If
            bd = 0
            bc = 0
            ' Val turns each debt and credit cell into a number; text that cannot be read adds 0.
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                bd = bd + Val(data_row1("debt"))
                bc = bc + Val(data_row1("credit"))
            Next
            ' With debt rows of 100 and 50 and one credit of 30, bd is 150, bc is 30 and balance1
            ' is 120, which is formatted with the count format string.
            balance1 = (bd - bc)
            If balance1 <> 0 Then
                balance1 = Strings.Format(CDec(balance1), count)
            End If

            ' A positive balance goes to Label18 and a negative one, as its absolute value, to
            ' Label17.
            If balance1 > 0 Then
                Label18.Text() = balance1
                Label17.Text() = "00.00"
            ElseIf balance1 < 0 Then
                Label18.Text() = "00.00"
                Label17.Text() = Math.Abs(balance1)
            ElseIf balance1 = 0 Then
                Label18.Text() = "00.00"
                Label17.Text() = "00.00"
            End If
            ' Exact match on acom; if several rows match, depo and credeb come from the last one
            ' returned.
            strSQL2 = "select * from treetable where acom = @acom"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", acount)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                gdep = data_row2("depo")
                gkin = data_row2("credeb")
            End If
            TextBox2.Focus()


        Catch ex10 As Exception
            MsgBox(ex10.Message, MsgBoxStyle.Exclamation, "DorroRio - A2018")
        End Try
    End Sub
    ''' <summary>
    ''' Sets new_number to the bnumber of the last row when the table is ordered by bnumber, which
    ''' is the largest, and copies it into h.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Dim strSQL As String
        Dim ds As New DataSet
        Dim rowcount As Integer
        strSQL = "select * from " & table_name & " order by bnumber"
        Dim Connec As New SqlConnection(CSUD)
        Dim Data_Adapt1 As New SqlDataAdapter(strSQL, CSUD)
        ds = New DataSet
        Data_Adapt1.Fill(ds)

        rowcount = ds.Tables(0).Rows.Count - 1
        ' For an empty table new_number becomes 0 and h is left unchanged.
        If rowcount < 0 Then
            new_number = 0
            Exit Sub
        End If
        data_row = ds.Tables(0).Rows(rowcount)
        new_number = CInt(data_row("bnumber"))
        h = new_number
    End Sub

End Class
