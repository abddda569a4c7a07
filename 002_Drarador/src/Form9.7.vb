' Handles entry of grid rows that hold two amount columns and an account code. Typed codes are
' matched against treetable, and running totals and a resulting balance are kept on labels.
' DataGrid1_CurrentCellChanged fills blank amount cells with 0, searches treetable with a
' substring pattern, and then either fills in a single match or opens the GroupBox3 picker fed by
' ListBox1; the ListBox1 handlers write the choice back and return to the grid. TextBox3 uses the
' same search with ListBox2, and new_balance then loads that account's stored totals into bd and
' bc, which the grid handler adds to the grid totals. Form-level fields such as xx, yy, lin, bd,
' bc and h are shared across handlers, so the grid balance uses whatever the last new_balance and
' get_number calls left there.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every cell move in DataGrid1. Several branches exit early; totals are refreshed only
    ''' on paths that reach label 10, either by falling through or by GoTo 10.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Dim k_colum, k_row As Integer
        Dim acm As String
        k_colum = DataGrid1.CurrentCell.ColumnNumber
        k_row = DataGrid1.CurrentCell.RowNumber
        ' updat is set to 1 on every cell move, before any branch can exit.
        updat = 1
        ' xx becomes 1 when the cell lands on a row other than yy, the row recorded by the last
        ' pass that got past the lookups; it gates the new-row defaults and the later lookup
        ' block.
        If yy <> k_row Then
            xx = 1
        End If
        ' A freshly reached row past the first, with no code and nothing in column 0, gets 0 in
        ' both amount cells, and the pass ends without totalling.
        If xx = 1 And k_row > 0 And DataGrid1(k_row, 2).ToString = "" And DataGrid1(k_row, 0).ToString = "" Then
            xx = 0
            DataGrid1(k_row, 0) = 0
            DataGrid1(k_row, 1) = 0
            Exit Sub
        End If
        ' lin keeps the highest row index visited and bounds the totalling loop; after visiting
        ' rows 0, 3 and 1 it stays 3.
        If lin < k_row Then lin = k_row
        If xx = 1 And DataGrid1(k_row, 0).ToString = "" Then DataGrid1(k_row, 0) = 0 : DataGrid1(k_row, 1) = 0
        Dim k_deen, k_daen As Boolean
        k_deen = False
        k_daen = False
        ' Typing 50 in column 0 and tabbing to column 1 sets column 1 to 0; typing 30 there and
        ' tabbing into column 2 sets column 0 to 0, leaving only the 30.
        If k_colum = 1 Then k_deen = True
        If k_colum = 2 Then k_daen = True
        If DataGrid1(k_row, 0).ToString <> "0" And DataGrid1(k_row, 0).ToString <> "" And k_deen = True Then DataGrid1(k_row, 1) = 0
        If DataGrid1(k_row, 1).ToString <> "0" And DataGrid1(k_row, 1).ToString <> "" And k_daen = True Then DataGrid1(k_row, 0) = 0
        ' Empty amount cells get 0 as the cursor enters them, so later text comparisons and Val
        ' see "0".
        If k_colum = 1 And DataGrid1(k_row, 0).ToString = "" Then DataGrid1(k_row, 0) = 0
        If k_colum = 2 And DataGrid1(k_row, 1).ToString = "" Then DataGrid1(k_row, 1) = 0

        ' Column 3 reached with no code disables the grid and opens the picker; acm is unassigned
        ' on this path, so TextBox10 starts empty.
        If k_colum = 3 And DataGrid1(k_row, 2).ToString = "" Then

            DataGrid1.Enabled = False
            GroupBox3.Visible = True
            GroupBox3.BringToFront()
            ' With uacounta = 0, Label46 and MenuItem3 are disabled while the picker is open.
            If uacounta = 0 Then
                Label46.Enabled = False
                MenuItem3.Enabled = False
            End If
            GroupBox3.Focus()
            TextBox10.Focus()
            TextBox10.Text = acm
            Exit Sub

        Else


            ' When lin >= 0 and first = 0, Label20 and MenuItem7 are enabled unless udailya is 0,
            ' demo is 1 or round_data is 2.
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

        ' The code is searched as a substring among treetable rows whose cchek is not 2, sorted by
        ' aname. One hit replaces the cell with the full code, calls raseed and jumps to the
        ' totals. No hit opens the picker with the typed text selected. Several hits end the pass
        ' if one equals the text exactly; otherwise all are listed in ListBox1 and the picker
        ' opens. Typing "12" with codes 112 and 120 lists both, while "120" with 120 and 1201
        ' stops at the exact match.
        If k_colum = 3 And DataGrid1(k_row, 2).ToString <> "" Then

            Dim strSQlselect As String
            Dim dtsauto As New DataSet
            Dim y As Integer
            acm = DataGrid1(k_row, 2).ToString
            strSQlselect = "select * from treetable where acom like @acm AND cchek <> 2 order by aname asc"
            Try
                Dim daauto1 As New SqlClient.SqlDataAdapter(strSQlselect, CSUD)
                daauto1.SelectCommand.Parameters.AddWithValue("@acm", "%" & acm & "%")
                ' Maps the adapter's default result name "Table" to "treetable" so the filled
                ' table can be read by that name.
                daauto1.TableMappings.Add("Table", "treetable")
                daauto1.Fill(dtsauto)

                Dim table1 As DataTable = dtsauto.Tables("treetable")
                Dim view1 As DataView = New DataView(table1)
                ' y is the last row index, so -1 means no match and 0 means exactly one.
                y = dtsauto.Tables("treetable").Rows.Count - 1

                ListBox1.Items.Clear()


                If y = 0 Then
                    data_row = dtsauto.Tables("treetable").Rows(y)
                    DataGrid1(k_row, 2) = data_row("acom")

                    raseed()
                    DataGrid1.Focus()


                    ' GoTo 10 skips the yy and f updates and goes straight to totalling.
                    GoTo 10
                ElseIf y < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label46.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acm
                    TextBox10.Focus()

                    TextBox10.SelectAll()


                    Exit Sub
                End If
                ' Rows are scanned in aname order; an exact match ends the handler with the grid
                ' still enabled and no picker shown.
                For i = 0 To y
                    data_row = dtsauto.Tables("treetable").Rows(i)

                    If acm = data_row("acom") Then

                        Exit Sub
                    End If

                    ListBox1.Items.Add(data_row("acom"))
                Next


                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                GroupBox3.BringToFront()
                If uacounta = 0 Then
                    Label46.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text = acm
                TextBox10.Focus()
                Exit Sub

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

        ' Entering column 2 while it holds a code calls raseed, then repeats the same search. Its
        ' single hit re-selects cell (k_row, 2), and its multiple-hit picker pre-selects the first
        ' entry.
        If k_colum = 2 And DataGrid1(k_row, 2).ToString <> "" Then raseed()

        If k_colum = 2 And DataGrid1(k_row, 2).ToString <> "" Then
            Dim strSQlselect As String
            Dim dtsauto As New DataSet
            Dim y As Integer
            acm = DataGrid1(k_row, 2).ToString
            strSQlselect = "select * from treetable where acom like @acm AND cchek <> 2 order by aname asc"
            Try
                Dim daauto1 As New SqlClient.SqlDataAdapter(strSQlselect, CSUD)
                daauto1.SelectCommand.Parameters.AddWithValue("@acm", "%" & acm & "%")
                daauto1.TableMappings.Add("Table", "treetable")
                daauto1.Fill(dtsauto)

                Dim table1 As DataTable = dtsauto.Tables("treetable")
                Dim view1 As DataView = New DataView(table1)
                y = dtsauto.Tables("treetable").Rows.Count - 1

                ListBox1.Items.Clear()


                If y = 0 Then
                    data_row = dtsauto.Tables("treetable").Rows(y)
                    DataGrid1(k_row, 2) = data_row("acom")
                    DataGrid1.Focus()
                    DataGrid1.CurrentCell = New DataGridCell(k_row, 2)
                    GoTo 10
                ElseIf y < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label46.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acm
                    TextBox10.Focus()

                    TextBox10.SelectAll()


                    Exit Sub
                End If
                For i = 0 To y
                    data_row = dtsauto.Tables("treetable").Rows(i)

                    If acm = data_row("acom") Then

                        Exit Sub
                    End If

                    ListBox1.Items.Add(data_row("acom"))
                Next


                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                GroupBox3.BringToFront()
                If uacounta = 0 Then
                    Label46.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text = acm
                TextBox10.Focus()
                ' Reaching this point needs at least two rows, none equal to the text, so ListBox1
                ' holds two or more items and index 0 is in range.
                ListBox1.SetSelected(0, True)
                Exit Sub
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        End If

        ' On the first pass over a new row from a column other than 2 or 3, an existing code is
        ' re-checked. An exact or single match goes to the totals, while no match or several
        ' inexact matches open the picker.
        If xx = 1 And DataGrid1(k_row, 2).ToString <> "" Then
            xx = 0
            Dim strSQlselect As String
            Dim dtsauto As New DataSet
            Dim y As Integer
            acm = DataGrid1(k_row, 2).ToString
            ListBox1.Items.Clear()

            strSQlselect = "select * from treetable where acom like @acm AND cchek <> 2 order by aname asc"
            Try
                Dim daauto1 As New SqlClient.SqlDataAdapter(strSQlselect, CSUD)
                daauto1.SelectCommand.Parameters.AddWithValue("@acm", "%" & acm & "%")
                daauto1.TableMappings.Add("Table", "treetable")
                daauto1.Fill(dtsauto)

                Dim table1 As DataTable = dtsauto.Tables("treetable")
                Dim view1 As DataView = New DataView(table1)
                y = dtsauto.Tables("treetable").Rows.Count - 1


                If y = 0 Then
                    data_row = dtsauto.Tables("treetable").Rows(y)
                    DataGrid1(k_row, 2) = data_row("acom")
                    DataGrid1.Focus()
                    GoTo 10
                ElseIf y < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label46.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acm
                    TextBox10.Focus()

                    TextBox10.SelectAll()


                    Exit Sub
                End If
                For i = 0 To y
                    data_row = dtsauto.Tables("treetable").Rows(i)
                    If acm = data_row("acom") Then
                        GoTo 10
                    End If
                    ListBox1.Items.Add(data_row("acom"))
                Next


                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                GroupBox3.BringToFront()
                If uacounta = 0 Then
                    Label46.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text = acm
                TextBox10.Focus()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

            ' Only the picker and error paths arrive here, and they end without totalling.
            Exit Sub
        End If
        ' yy records this row, so further moves within it leave xx at 0; f takes the grid's
        ' visible row count.
        yy = k_row
        f = DataGrid1.VisibleRowCount
10:     c = 0.0
        d = 0.0
        Try
            ' Val gives 0 for empty or non-numeric cells. If a cell read throws, for example when
            ' lin points past the grid's last row, lin is lowered by one and the partial sums are
            ' kept; the next pass uses the smaller bound.
            For i = 0 To lin
                d += Val(DataGrid1(i, 0).ToString)
                c += Val(DataGrid1(i, 1).ToString)

            Next

        Catch ex As Exception
            lin -= 1
        End Try
        ' Both labels show the formatted totals when either is positive; otherwise both read
        ' "00.00".
        If d > 0 Then
            Label9.Text = Format(d, count)
            Label10.Text = Format(c, count)
        ElseIf c > 0 Then
            Label9.Text = Format(d, count)
            Label10.Text = Format(c, count)
        Else
            Label9.Text = "00.00"
            Label10.Text = "00.00"
        End If

        ' A zero total in Label9, or else in Label10, is rewritten as the literal "00.00".
        If Val(Label9.Text) = 0 Then
            Label9.Text = "00.00"
        ElseIf Val(Label10.Text) = 0 Then
            Label10.Text = "00.00"
        End If
        ' hh adds the stored account totals from new_balance to the grid totals. For example, bd
        ' 900, bc 400, d 100 and c 0 give 600 in Label11, while bd 0, bc 300, d 100 and c 0 give
        ' -200, shown as 200 in Label12.
        hh = bd + d - (bc + c)
        If hh > 0 Then
            Label11.Text = Format(hh, count)
            Label12.Text = "00.00"
        ElseIf hh < 0 Then
            Label12.Text = Format(Math.Abs(hh), count)
            Label11.Text = "00.00"
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If

    End Sub

    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        Dim k_row, k_colum As Integer
        k_colum = DataGrid1.CurrentCell.ColumnNumber
        k_row = DataGrid1.CurrentCell.RowNumber
        ' Mono's DataGrid adds the new row only when typing starts; on Windows it stands there when the grid is entered.
        If k_row = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count Then BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).AddNew()
        ' Row 0 with an empty column 0 gets 0 in both amount cells on entry, the same default
        ' CurrentCellChanged gives to later rows.
        If k_row = 0 And DataGrid1(k_row, 0).ToString = "" Then DataGrid1(k_row, 0) = 0 : DataGrid1(k_row, 1) = 0
        Exit Sub


    End Sub

    ''' <summary>
    ''' Runs the same substring search on the account typed into TextBox3 when focus leaves it;
    ''' blank text does nothing.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Try
            Dim dtsauto As New DataSet
            If TextBox3.Text.Trim = "" Then Exit Sub
            Dim acm As String = TextBox3.Text.Trim
            ListBox2.Items.Clear()
            Dim strSQlselect As String = "select * from treetable where acom like @acm and cchek <> 2 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQlselect, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acm", "%" & acm & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' No match shows GroupBox12 only when acount_exist1 is 1, which TextBox3_TextChanged
            ' sets when its search finds nothing; otherwise the no-match case does nothing.
            If kk1 < 0 Then
                If acount_exist1 = 1 Then
                    ListBox2.Visible = False
                    GroupBox12.Visible = True
                    GroupBox12.BringToFront()
                    Button21.Select()
                    Exit Sub
                End If
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                TextBox3.Text = data_row1("acom")
                new_balance(TextBox3.Text.Trim)
                ListBox2.Visible = False
                TextBox2.Focus()
                Exit Sub
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2087")
        End Try
    End Sub

    ''' <summary>
    ''' Searches on every keystroke; clearing the text hides the list.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Try
            Dim dtsauto As New DataSet
            If TextBox3.Text.Trim = "" Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If
            Dim acm As String = TextBox3.Text.Trim
            Dim strSQlselect As String = "select * from treetable where acom like @acm and cchek <> 2 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQlselect, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acm", "%" & acm & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                acount_exist1 = 1
                Exit Sub
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Assigning the full code raises TextChanged again when it differs from the typed
                ' text, so the handler re-runs on the completed code before the balance loads.
                TextBox3.Text = data_row1("acom")
                new_balance(TextBox3.Text.Trim)
                ListBox2.Visible = False
                TextBox2.Focus()
                Exit Sub
            ElseIf kk1 > 0 Then
                ' The loop reuses kk1 as its counter; the bound is read once at loop start, so
                ' every row is visited and kk1 ends at the row count.
                For kk1 = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2086")
        End Try
    End Sub

    ''' <summary>
    ''' Both fonts are built once and shared by the hover handlers; moving over a menu label
    ''' underlines it, and moving over Label21 restores all six to plain.
    ''' </summary>
    Private ReadOnly menuHoverFont As New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    Private ReadOnly menuPlainFont As New Font("Traditional Arabic", 14, FontStyle.Bold)

    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label20.Font = menuHoverFont
    End Sub

    Private Sub Label24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label24.MouseMove
        Label24.Font = menuHoverFont
    End Sub

    Private Sub Label21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseMove
        Label20.Font = menuPlainFont
        Label24.Font = menuPlainFont
        Label25.Font = menuPlainFont
        Label26.Font = menuPlainFont
        Label27.Font = menuPlainFont
        Label48.Font = menuPlainFont
    End Sub

    Private Sub Label25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label25.MouseMove
        Label25.Font = menuHoverFont
    End Sub

    Private Sub Label48_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label48.MouseMove
        Label48.Font = menuHoverFont
    End Sub

    Private Sub Label26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label26.MouseMove
        Label26.Font = menuHoverFont
    End Sub

    Private Sub Label27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label27.MouseMove
        Label27.Font = menuHoverFont
    End Sub

    Private Sub Label27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label27.Click
        ' When xxxl is already 1, k equals h + 1 (h comes from get_number) and lin shows a tracked
        ' row, the click runs Label20_Click and then sets action to 3 instead of closing.
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            Label20_Click(sender, e)
            action = 3
            Exit Sub
        End If
        ' Otherwise xxxl is set to 1 before closing.
        xxxl = 1
        Close()
    End Sub

    ''' <summary>
    ''' Writes the chosen code into column 2 of the current row, calls raseed, closes the picker and
    ''' re-enables the grid.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim k_row, k_colum As Integer
        k_colum = DataGrid1.CurrentCell.ColumnNumber
        k_row = DataGrid1.CurrentCell.RowNumber
        DataGrid1(k_row, 2) = ListBox1.SelectedItem
        raseed()
        Dim mouse_e As System.Windows.Forms.MouseEventArgs
        Label29_MouseMove(sender, mouse_e)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Select()
        DataGrid1.Focus()
        ' Moving to column 3 raises CurrentCellChanged, whose column 3 lookup finds the now-exact
        ' code either as a single hit or as an exact match, so the picker does not reopen.
        DataGrid1.CurrentCell = New DataGridCell(k_row, 3)
    End Sub

    ''' <summary>
    ''' When the list takes focus, the first candidate is pre-selected; with exactly one candidate
    ''' it is accepted at once, written into column 2, and the cursor moves to column 3 with no
    ''' double-click.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        Dim k_row, k_colum As Integer
        k_colum = DataGrid1.CurrentCell.ColumnNumber
        k_row = DataGrid1.CurrentCell.RowNumber
        Dim mouse_e As System.Windows.Forms.MouseEventArgs
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                DataGrid1(k_row, 2) = ListBox1.SelectedItem
                Label29_MouseMove(sender, mouse_e)
                TextBox10.Text = ""
                ListBox1.Items.Clear()
                GroupBox3.Visible = False
                DataGrid1.Enabled = True
                DataGrid1.Focus()
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(k_row, 3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter accepts the selection the way a double-click does; Escape goes through Label45_Click.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            Label45_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' A single account candidate is accepted as soon as the list gains focus, loading its balance
    ''' and moving on to TextBox2.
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
    ''' Enter accepts the account as a double-click does; Escape only hides the list.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaving the list always hides it and returns focus to TextBox2, whether or not a choice was
    ''' made.
    ''' </summary>
    Private Sub ListBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Leave
        ListBox2.Visible = False
        TextBox2.Focus()
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        TextBox3.Text = ListBox2.SelectedItem
        new_balance(TextBox3.Text.Trim)
        ListBox2.Visible = False
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Loads an account's stored totals into bd and bc and its depo and credeb fields into gdep and
    ''' gkin; any error is reported in a message box.
    ''' </summary>
    Public Sub new_balance(ByVal acount As String)
        Try
            ' The code passes through Modify_table three times, each result feeding the next, and
            ' the final value names the table that holds the account's rows.
            name1 = Modify_table(acount)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            strSQL1 = "select * from " & name1 & " order by dedate"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' bd and bc are reset and re-summed from every row; they stay set for the grid handler
            ' to add to its totals.
            bd = 0
            bc = 0
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                bd += Val(data_row1("debt"))
                bc += Val(data_row1("credit"))
            Next
            ' For example, debt rows totalling 900 and credit rows totalling 400 give 500, shown
            ' in Label18. A result below zero shows its size in Label17.
            balance1 = bd - bc
            ' balance1 goes through Format with the count pattern before the sign test, so the
            ' labels and the test use the formatted value.
            If balance1 <> 0 Then
                balance1 = Format(balance1, count)
            End If
            If balance1 > 0 Then
                Label18.Text = balance1
                Label17.Text = "00.00"
            ElseIf balance1 < 0 Then
                Label18.Text = "00.00"
                Label17.Text = Math.Abs(balance1)
            ElseIf balance1 = 0 Then
                Label18.Text = "00.00"
                Label17.Text = "00.00"
            End If
            ' An exact match on acom; with several matches the last row's depo and credeb are
            ' kept, and with none gdep and gkin keep their earlier values.
            strSQL2 = "select * from treetable where acom = @acom"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", If(acount, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                gdep = data_row2("depo")
                gkin = data_row2("credeb")
            End If
            TextBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2018")
        End Try
    End Sub

    ''' <summary>
    ''' Reads every row of table_name sorted by bnumber and takes the last one as the highest.
    ''' bnumbers 3, 7 and 9 give new_number 9 and h 9, so Label27_Click then compares k with 10.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Dim data_set As New DataSet
        Dim last_row As Integer
        Dim strSQL As String = "select * from " & table_name & " order by bnumber"
        Dim connection As New SqlClient.SqlConnection(CSUD)
        Dim adapter As New SqlClient.SqlDataAdapter(strSQL, CSUD)
        data_set = New DataSet
        adapter.Fill(data_set)
        last_row = data_set.Tables(0).Rows.Count - 1
        ' An empty table sets new_number to 0 and leaves h unchanged.
        If last_row < 0 Then
            new_number = 0
            Exit Sub
        End If
        data_row = data_set.Tables(0).Rows(last_row)
        new_number = data_row("bnumber")
        h = new_number
    End Sub
End Class
