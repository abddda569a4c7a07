' Backs an opening-balance entry screen built around DataGrid1. Its columns are debit (0), credit
' (1), currency name (2), rate (3), account (4) and description (5). DataGrid1_CurrentCellChanged
' drives the grid: it fills default values, keeps one side of each row, looks up accounts and
' currencies in SQL Server and recomputes the totals shown in Label6–Label9 and Label58–Label59.
' Label12_Click copies the stored bond1 opening rows into tbill and tbill1, using ListBox6 and
' ListBox7 as staging lists, and then opens a preview form. Form-level flags such as xx, lin,
' last, first and new_acounts carry state between grid events, so the order of those events
' matters. The remaining handlers give labels and buttons a hover style and hide group boxes.
Imports System.Data.SqlClient


Partial Public Class Form98
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads every bond1 row with bnumber 0 and stages each one as five consecutive ListBox6 items:
    ''' debit, credit, trimmed account, declaration and date. It then stages five header items in
    ''' ListBox7 and writes them through insert_record2 and insert_record4 before showing Form18.
    ''' </summary>
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        Dim tm As New DataSet
        Dim ii, rec As Integer

        Dim strSQL As String = "select * from bond1 where bnumber = 0"


        Dim connection1 As SqlConnection = New SqlConnection(Module1.CSUD)
        connection1.Open()

        Dim adapter As New SqlDataAdapter(strSQL, Module1.CSUD)


        tm = New DataSet
        adapter.Fill(tm)
        connection1.Close()

        ' rec is the last row index, for example 3 rows give rec = 2. With no rows the method
        ' returns before the list boxes are cleared, so their earlier contents remain.
        rec = tm.Tables(0).Rows.Count - 1
        If rec < 0 Then
            Exit Sub
        End If

        Dim debts, creds As String

        ListBox6.Items.Clear()
        ListBox7.Items.Clear()

        For ii = 0 To rec

            data_row = tm.Tables(0).Rows(ii)
            debts = data_row("debt").ToString()
            creds = data_row("credit").ToString()
            ' The comparison converts the string to a number, so a zero amount is shown as four
            ' spaces and only the non-zero side of each entry appears.
            If debts = 0 Then
                debts = "    "
            End If
            If creds = 0 Then
                creds = "    "
            End If

            ListBox6.Items.Add(debts)
            ListBox6.Items.Add(creds)
            ListBox6.Items.Add((data_row("acount").ToString()).Trim())
            ListBox6.Items.Add(data_row("declaration"))
            ListBox6.Items.Add(data_row("dedate"))

        Next

        ' These header values come from data_row as the last loop pass left it, so bnote, dedate
        ' and bkind are taken from the last bond1 row read.
        ListBox7.Items.Add(data_row("bnote"))
        ListBox7.Items.Add(data_row("dedate"))
        ListBox7.Items.Add("سند قيد افتتاحي")
        ListBox7.Items.Add(data_row("bkind"))
        ListBox7.Items.Add("    ")


        For ii = 0 To rec

            ' Row ii occupies ListBox6 items 5*ii to 5*ii+4. For ii = 2 that is items 10 to 14,
            ' passed in order as debit, credit, account, declaration and date.
            insert_record2("tbill", ListBox6.Items(5 * ii), ListBox6.Items(5 * ii + 1), ListBox6.Items(5 * ii + 2), ListBox6.Items(5 * ii + 3), ListBox6.Items(5 * ii + 4))

        Next

        ' Besides the five ListBox7 items, the header gets comp_name, a fixed Arabic description,
        ' four empty strings and the current grid totals from Label6 and Label7.
        insert_record4("tbill1", ListBox7.Items(0), ListBox7.Items(1), ListBox7.Items(2), ListBox7.Items(3), ListBox7.Items(4), comp_name, "هذا هو سند القيد البدائي", "", "", "", "", Label6.Text, Label7.Text)

        Dim m1 As New Form18
        ' bond_kind is a module-level value and is set before Form18 is shown.
        Drarador.Module1.bond_kind = "bond10"
        m1.Text = "معاينة سند القيد الافتتاحي"
        m1.Show()

    End Sub

    ''' <summary>
    ''' Each edit of TextBox5 re-runs a contains-search on account names (acom) in treetable,
    ''' leaving out rows with cchek = 2, and lists the matches in ListBox1 ordered by aname. Blank
    ''' text returns without clearing ListBox1.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged


        Try

            Dim strSQL As String
            Dim tm As String

            tm = TextBox5.Text.Trim

            If tm = "" Then
                Exit Sub
            End If

            ListBox1.Items.Clear()


            strSQL = "select * from treetable where cchek <> 2 AND acom like @acom order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL, Module1.CSUD)
            ' The typed text is wrapped in % for a contains match, so any % or _ the user types
            ' also acts as a LIKE wildcard.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", "%" & tm & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            Dim kk As Integer

            kk = data_set1.Tables(0).Rows.Count - 1

            ' With no match ListBox1 stays empty. In both branches the caret is put back at the
            ' end of TextBox5 so typing can continue, and the ElseIf branch covers every remaining
            ' case.
            If kk < 0 Then

                TextBox5.Select()
                TextBox5.Focus()
                TextBox5.SelectionStart = TextBox5.Text.Length
                TextBox5.SelectionLength = 0
                Exit Sub

            ElseIf kk >= 0 Then

                For i = 0 To kk

                    data_row1 = data_set1.Tables(0).Rows(i)

                    ListBox1.Items.Add(data_row1("acom"))

                Next

                TextBox5.Select()
                TextBox5.Focus()
                TextBox5.SelectionStart = TextBox5.Text.Length
                TextBox5.SelectionLength = 0

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4816")

        End Try


    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' The picture acts as a second trigger for the TextBox4 leave logic.
        TextBox4_Leave(sender, e)
    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click
        ' e1 is passed as Nothing. The MouseMove handlers shown here never read their event
        ' argument, so calling them this way only resets the label font.
        GroupBox4.Visible = False
        Dim e1 As MouseEventArgs
        Label32_MouseMove(sender, e1)
    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click
        Dim e1 As MouseEventArgs
        Label29_MouseMove(sender, e1)
        GroupBox3.Visible = False
    End Sub

    Private Sub Label35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label35.Click
        Dim e1 As MouseEventArgs
        Label36_MouseMove(sender, e1)
        GroupBox5.Visible = False
    End Sub

    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click
        Dim e1 As MouseEventArgs
        Label41_MouseMove(sender, e1)
        GroupBox6.Visible = False
    End Sub

    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click
        Dim e1 As MouseEventArgs
        Label45_MouseMove(sender, e1)
        GroupBox7.Visible = False
    End Sub

    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        ' Hover pattern used throughout: MouseMove on an action label makes it 14-point bold and
        ' underlined, and MouseMove on a companion label (here Label22) restores the group to
        ' 13-point regular.
        Label20.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseMove
        Label21.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label22.MouseMove
        ' Restores both Label20 and Label21, whichever of them was highlighted.
        Label20.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label21.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label23.MouseMove
        Label23.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label24.MouseMove
        Label24.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label25.MouseMove
        Label25.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label26.MouseMove
        ' One companion handler resets all three labels in the Label23–Label25 group.
        Label23.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label24.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label25.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label28.MouseMove
        Label28.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label29.MouseMove
        ' Label29 is the reset companion for Label28, which is also called from Label28_Click.
        Label28.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label31_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label31.MouseMove
        Label31.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label32_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label32.MouseMove
        ' Label32 is the reset companion for Label31, which is also called from Label31_Click.
        Label31.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label34_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label34.MouseMove
        Label34.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label35_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label35.MouseMove
        Label35.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label36_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseMove
        ' Resets the Label34 and Label35 pair, and is reused by Label35_Click.
        Label34.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label35.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label38_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label38.MouseMove
        Label38.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label39.MouseMove
        Label39.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label40.MouseMove
        Label40.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label41_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label41.MouseMove
        ' Resets the Label38–Label40 group. Label40_Click and the Button5 focus handlers reuse it.
        Label38.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label39.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label40.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label43_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label43.MouseMove
        Label43.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label44_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label44.MouseMove
        Label44.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label45_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label45.MouseMove
        ' Resets the Label43 and Label44 pair. Label44_Click and the Button3 and Button4 focus
        ' handlers reuse it.
        Label43.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label44.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter

        Dim cln, rown As Integer
        ' Windows' DataGrid adds the new row of an empty list as it takes the focus; Mono's does not.
        If BindingContext(DataGrid1.DataSource).Count = 0 Then BindingContext(DataGrid1.DataSource).AddNew()
        ' The current cell is read only after the add above, so an empty list still has a row 0 to
        ' work with.
        cln = DataGrid1.CurrentCell.ColumnNumber
        rown = DataGrid1.CurrentCell.RowNumber

        ' The defaults take the first account prepared for a new voucher (ListBox5 is filled only then).
        If rown = 0 And DataGrid1.Item(rown, 0).ToString() = "" And ListBox5.Items.Count > 0 Then

            ' Seeds row 0 only while its debit cell is blank, so coming back into the grid does
            ' not overwrite values already typed. It writes a zero debit and credit, the bas42
            ' currency, rate 1, the first ListBox5 account and a fixed Arabic description.
            DataGrid1.Item(rown, 0) = 0
            DataGrid1.Item(rown, 1) = 0
            DataGrid1.Item(rown, 2) = bas42
            DataGrid1.Item(rown, 3) = 1
            ' SelectedItem returns an item only after selection, so index 0 is selected before it
            ' is read.
            ListBox5.SetSelected(0, True)
            DataGrid1.Item(rown, 4) = ListBox5.SelectedItem
            DataGrid1.Item(rown, 5) = "رصيد افتتاحي"

        End If

    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged


        Try

            Dim coumn, row As Integer
            Dim numb As String

            ' Runs on every cell move. It fills defaults for new rows, keeps debit and credit
            ' exclusive, validates the account and currency typed in the row and then recomputes
            ' every total.
            coumn = DataGrid1.CurrentCell.ColumnNumber
            row = DataGrid1.CurrentCell.RowNumber
            ' xx = 1 marks that the cursor is on a different row from yy, which lets the
            ' default-filling blocks below run.
            If yy <> row Then
                xx = 1
            End If

            ' When ListBox5 holds prepared accounts and the cursor moves past them, for example to
            ' row 3 with three accounts, GroupBox9 asks before going on. Button1 and Label49_Click
            ' clear this check by setting new_acounts to 1.
            If ListBox5.Items.Count > 0 AndAlso row > ListBox5.Items.Count - 1 And new_acounts = 0 Then
                GroupBox9.Visible = True
                Button1.Select()
                Exit Sub
            End If

            Dim cm0, cm1 As Boolean
            cm0 = False
            cm1 = False

            ' cm0 and cm1 record that the user has just arrived in the credit or currency column,
            ' that is, that they have left the debit or credit column.
            If coumn = 1 Then
                cm0 = True
            End If

            If coumn = 2 Then
                cm1 = True
            End If


            ' A new row after the first, with both account and debit blank, gets the same defaults
            ' as row 0. The account comes from ListBox5 at the same index only in prepared-account
            ' mode (last and new_acounts both 0). Returning here skips the lookups and the total
            ' recompute for this move.
            If xx = 1 And row > 0 And DataGrid1.Item(row, 4).ToString() = "" And DataGrid1.Item(row, 0).ToString() = "" Then
                xx = 0

                DataGrid1.Item(row, 0) = 0
                DataGrid1.Item(row, 1) = 0
                DataGrid1.Item(row, 2) = bas42
                DataGrid1.Item(row, 3) = 1
                DataGrid1.Item(row, 5) = "رصيد افتتاحي"

                If last = 0 And new_acounts = 0 AndAlso row < ListBox5.Items.Count Then
                    DataGrid1.Item(row, 4) = ListBox5.Items(row)
                End If
                Exit Sub
            Else

                ' lin keeps the highest row index visited, and it gates the enabling of Label10
                ' and MenuItem7 below.
                If lin < row Then
                    lin = row
                End If

                If xx = 1 And DataGrid1.Item(row, 0).ToString() = "" Then
                    DataGrid1.Item(row, 0) = 0
                    DataGrid1.Item(row, 1) = 0
                    DataGrid1.Item(row, 2) = bas42
                    DataGrid1.Item(row, 3) = 1
                End If


                ' Keeps one side per row. Leaving a non-zero debit, for example 500, and moving to
                ' credit forces the credit to 0. Leaving a non-zero credit and moving to the
                ' currency column forces the debit to 0.
                If DataGrid1.Item(row, 0).ToString() <> "0" And DataGrid1.Item(row, 0).ToString() <> "" And cm0 Then
                    DataGrid1.Item(row, 1) = 0
                End If

                If DataGrid1.Item(row, 1).ToString() <> "0" And DataGrid1.Item(row, 1).ToString() <> "" And cm1 Then
                    DataGrid1.Item(row, 0) = 0
                End If

                If coumn = 1 And DataGrid1.Item(row, 0).ToString() = "" Then
                    DataGrid1.Item(row, 0) = 0
                End If

                ' Blank amount cells are filled with 0 so the Val and ToString reads below always
                ' see a value.
                If coumn = 4 And DataGrid1.Item(row, 1).ToString() = "" Then
                    DataGrid1.Item(row, 1) = 0
                End If

                If coumn = 4 And last = 0 And new_acounts = 0 Then
                    ' In prepared-account mode the account is already filled, so reaching column 4
                    ' jumps to the next row's debit. Setting CurrentCell raises this event again
                    ' for the new cell.
                    DataGrid1.CurrentCell = New DataGridCell(row + 1, 0)
                End If


                If lin >= 0 And first = 0 Then

                    ' Label10 and MenuItem7 stay disabled when ufbonda is 0, demo is 1 or
                    ' round_data is 2. Otherwise they are enabled once a row has been reached, as
                    ' long as first is 0.
                    If ufbonda = 0 Or demo = 1 Or round_data = 2 Then

                        Label10.Enabled = False
                        MenuItem7.Enabled = False

                    Else

                        Label10.Enabled = True
                        MenuItem7.Enabled = True

                    End If

                End If

            End If


            '    هنا ينتهي اعلاه

            If coumn = 5 And DataGrid1.Item(row, 4).ToString() <> "" Then

                Dim tm As DataSet
                Dim strSQL As String

                tm = New DataSet
                ' Reaching the description column with account text present validates that text
                ' against treetable. One match replaces the cell with the full acom. No match, or
                ' several matches without an exact one, disables the grid and opens GroupBox2 so
                ' the user can pick an account.
                numb = DataGrid1.Item(row, 4).ToString()

                strSQL = "select * from treetable where acom like @acom AND cchek <> 2 order by aname asc"

                Try

                    Dim con As New SqlDataAdapter(strSQL, Module1.CSUD)
                    con.SelectCommand.Parameters.AddWithValue("@acom", "%" & numb & "%")
                    ' The mapping names the filled table treetable, so it can be fetched by name
                    ' below.
                    con.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "treetable")})
                    con.Fill(tm)

                    Dim tbl_treetable As DataTable = tm.Tables("treetable")
                    Dim dtv_treetable As DataView = New DataView(tbl_treetable)

                    Dim ki As Integer

                    ki = tm.Tables(0).Rows.Count - 1

                    ListBox1.Items.Clear()

                    If ki = 0 Then

                        data_row = tm.Tables("treetable").Rows(ki)
                        DataGrid1.Item(row, 4) = data_row("acom")
                        Exit Sub

                    ElseIf ki < 0 Then

                        DataGrid1.Enabled = False
                        GroupBox2.Visible = True

                        ' Without the uacounta permission, Label12 and MenuItem5 are disabled
                        ' inside the picker.
                        If uacounta = 0 Then
                            Label12.Enabled = False
                            MenuItem5.Enabled = False
                        End If

                        GroupBox2.Focus()
                        ' Setting TextBox5.Text raises TextChanged when the text differs, which
                        ' reruns the account search and refills ListBox1.
                        TextBox5.Text = numb
                        TextBox5.Focus()
                        TextBox5.SelectAll()
                        Exit Sub

                    End If

                    For i = 0 To ki

                        data_row = tm.Tables("treetable").Rows(i)
                        ' An exact acom match ends validation with the cell unchanged. Any names
                        ' added to ListBox1 before that match stay in the list.
                        If numb = data_row("acom") Then
                            Exit Sub
                        End If
                        ListBox1.Items.Add(data_row("acom"))

                    Next

                    DataGrid1.Enabled = False
                    GroupBox2.Visible = True

                    If uacounta = 0 Then
                        Label12.Enabled = False
                        MenuItem5.Enabled = False
                    End If

                    GroupBox2.Focus()
                    TextBox5.Text = numb
                    TextBox5.Focus()
                    Exit Sub

                Catch ex As Exception

                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2112")

                End Try

            End If

            If coumn = 2 Or coumn = 3 Then

                ' Entering the currency or rate column runs a contains-search on the currency
                ' name. Exactly one match writes the full cname and, when the rate is 1 or less,
                ' replaces the rate with cnumber. Zero or several matches reset the row to bas42
                ' at rate "1".
                numb = DataGrid1.Item(row, 2).ToString()
                strSQL18 = "select * from currency where cname like @cname"

                data_adapter18 = New SqlDataAdapter(strSQL18, Module1.CSUD)
                data_adapter18.SelectCommand.Parameters.AddWithValue("@cname", "%" & numb & "%")
                data_set18 = New DataSet()

                data_adapter18.Fill(data_set18)

                kk18 = data_set18.Tables(0).Rows.Count - 1

                If kk18 = 0 Then

                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    DataGrid1.Item(row, 2) = data_row18("cname")

                    ' The rate text is converted to a number for the comparison, so a rate already
                    ' set above 1 is kept.
                    If DataGrid1.Item(row, 3).ToString() <= 1 Then
                        DataGrid1.Item(row, 3) = data_row18("cnumber")
                    End If

                Else

                    DataGrid1.Item(row, 2) = bas42
                    DataGrid1.Item(row, 3) = "1"

                End If

            End If

            lap_datagrid1()

            Dim total18 As String
            Dim total19 As Decimal
            ' c and d collect the debit and credit totals in ComboBox5's currency, and cr11 is
            ' used as the last row index to sum.
            c = 0
            d = 0

            Dim ff18 As Decimal

            For i = 0 To cr11
                total18 = DataGrid1.Item(i, 2)
                total19 = DataGrid1.Item(i, 3)

                ' Rows already in ComboBox5's currency are added as they are, and other rows are
                ' multiplied by their rate. For example, a debit of 100 at rate 3.75 adds 375 to
                ' c.
                If total18 = ComboBox5.Text Then
                    c = c + Val(DataGrid1.Item(i, 0).ToString())
                    d = d + Val(DataGrid1.Item(i, 1).ToString())
                ElseIf total18 <> ComboBox5.Text Then
                    c = c + (Val(DataGrid1.Item(i, 0).ToString()) * total19)
                    d = d + (Val(DataGrid1.Item(i, 1).ToString()) * total19)
                End If

            Next

            ProgressBar1.Value = 40
            Label6.Text = c.ToString(countn)
            Label7.Text = d.ToString(countn)

            ' The difference goes on the smaller side so the two sides can balance. With c = 1000
            ' and d = 600, Label9 shows 400 and Label8 shows 0. Converting through
            ' ToString(countn) and back to Decimal rounds ff18 to the countn format.
            If c - d > 0 Then
                ff18 = c - d
                ff18 = ff18.ToString(countn)
                Label9.Text = ff18
                ff18 = 0
                Label8.Text = ff18.ToString(countn)
            ElseIf c - d < 0 Then
                ff18 = (c - d) * (-1)
                ff18 = ff18.ToString(countn)
                Label8.Text = ff18
                ff18 = 0
                Label9.Text = ff18.ToString(countn)
            Else
                Label8.Text = "00.00"
                Label9.Text = "00.00"
            End If

            ProgressBar1.Value = 60

            Dim hh1, hh3, hh5, hh8, hh9 As Decimal

            ' The totals are read back from the label text, so the countn format must be one
            ' Decimal can parse. Continuing the example, Label58 = 1000 + 0 and Label59 = 600 +
            ' 400, so both show 1000.
            hh1 = Label6.Text
            hh3 = Label8.Text
            hh8 = hh1 + hh3
            hh8 = hh8.ToString(countn)
            Label58.Text = hh8.ToString(countn)

            hh5 = Label7.Text
            hh3 = Label9.Text
            hh9 = hh5 + hh3
            hh9 = hh9.ToString(countn)
            Label59.Text = hh9.ToString(countn)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2113")

        End Try

    End Sub

    Private Sub Label47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label47.Click
        ' Resets the label's hover style and hides GroupBox8.
        Dim e1 As MouseEventArgs
        Label48_MouseMove(sender, e1)
        GroupBox8.Visible = False

    End Sub

    Private Sub Label47_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label47.MouseMove
        Label47.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label48_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label48.MouseMove
        Label47.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label49.Click
        Dim row As Integer
        Dim e1 As MouseEventArgs
        row = DataGrid1.CurrentCell.RowNumber
        ' Moves the cursor back one row before new_acounts is set. The CurrentCellChanged event
        ' this raises therefore sees a row inside the prepared range and does not prompt again.
        ' Setting new_acounts to 1 then lets later rows go past the prepared accounts.
        DataGrid1.CurrentCell = New DataGridCell(row - 1, 0)

        Label51_MouseMove(sender, e1)
        GroupBox9.Visible = False
        new_acounts = 1

    End Sub

    Private Sub Label49_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label49.MouseMove
        Label49.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label51_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label51.MouseMove
        Label49.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The buttons repeat the matching label actions so the same choices work from the
        ' keyboard. Their Enter and Leave handlers copy the hover styling.
        Label49_Click(sender, e)
    End Sub

    Private Sub Button1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Dim e1 As MouseEventArgs
        Label49_MouseMove(sender, e1)
    End Sub

    Private Sub Button1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Dim e1 As MouseEventArgs
        Label51_MouseMove(sender, e1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Label47_Click(sender, e)
    End Sub

    Private Sub Button2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Dim e1 As MouseEventArgs
        Label47_MouseMove(sender, e1)
    End Sub

    Private Sub Button2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Dim e1 As MouseEventArgs
        Label48_MouseMove(sender, e1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Label43_Click(sender, e)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Label44_Click(sender, e)
    End Sub

    Private Sub Button3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Enter
        ' Resets the Label43 and Label44 group first so that only Label43 is highlighted while
        ' Button3 has focus.
        Dim e1 As MouseEventArgs
        Label45_MouseMove(sender, e1)
        Label43_MouseMove(sender, e1)
    End Sub

    Private Sub Button3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Leave
        Dim e1 As MouseEventArgs
        Label45_MouseMove(sender, e1)
    End Sub

    Private Sub Button4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Enter
        Dim e1 As MouseEventArgs
        ' Resets the Label43 and Label44 group first so that only Label44 is highlighted while
        ' Button4 has focus.
        Label45_MouseMove(sender, e1)
        Label44_MouseMove(sender, e1)
    End Sub

    Private Sub Button4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Leave
        Dim e1 As MouseEventArgs
        Label45_MouseMove(sender, e1)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Label38_Click(sender, e)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Label40_Click(sender, e)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Label39_Click(sender, e)
    End Sub

    Private Sub Button5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Enter
        Dim e1 As MouseEventArgs
        ' Resets the Label38–Label40 group first so that only Label38 is highlighted while Button5
        ' has focus.
        Label41_MouseMove(sender, e1)
        Label38_MouseMove(sender, e1)
    End Sub

    Private Sub Button5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Leave
        Dim e1 As MouseEventArgs
        Label41_MouseMove(sender, e1)
    End Sub

End Class
