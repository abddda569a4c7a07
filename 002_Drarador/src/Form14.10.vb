' Drives the balance-voucher screen's account pickers, printing, deletion and confirmation panels,
' working on bond6 rows of the balance kind and on the account tree in treetable. Account lists
' come from LIKE searches on treetable.acom filtered by cchek, and are copied into ListBox1,
' ListBox2 or ListBox3 one row at a time through the shared data_row. Printing copies the
' voucher's bond6 rows into tbill and tbill1 through insert_record3 and insert_record4, then opens
' Form18 after setting bond_kind. The Yes/No panels hide themselves and, where a shared flag such
' as bond, fir or action is set, run the deferred step after clearing that flag. Hover handlers
' switch label fonts between 14-point bold underlined and 13-point regular to mark the choice
' under the pointer.
Imports System.Data.SqlClient
Partial Public Class Form14
    Inherits System.Windows.Forms.Form

#Region "   name bill "

    ''' <summary>
    ''' When the parent-account box loses focus, ListBox3 lists the accounts whose acom contains the
    ''' typed text and whose cchek is not 1. If nothing matches, it lists every account with cchek
    ''' not 1 instead, so the user still gets a list to pick from. Focus moves to ListBox3 in both
    ''' cases.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Leave
        Dim dc As New DataSet, zzz As String, str0, str As String
        zzz = TextBox5.Text
        ListBox3.Items.Clear()
        ' This list excludes cchek 1, while ListBox1 and ListBox2 exclude cchek 2, so the two
        ' kinds of picker draw from different account sets.
        str = "select * from treetable where acom like @acom AND cchek <> 1 order by aname asc"
        Try
            Dim ds1 As New SqlDataAdapter(str, CSUD)
            ' The text is wrapped in % on both sides, so 'ab' matches 'xabx' and an empty TextBox5
            ' matches every non-null acom. It is passed as a parameter, so a quote in the text
            ' does not break the statement.
            ds1.SelectCommand.Parameters.AddWithValue("@acom", "%" & zzz & "%")
            ' Mapping the default result name "Table" to treetable is what lets
            ' dc.Tables("treetable") below find the filled table.
            ds1.TableMappings.Add("Table", "treetable")
            ds1.Fill(dc)
            Dim ddd As DataTable = dc.Tables("treetable")
            Dim dw As New DataView(ddd)
            ListBox3.Visible = True
            ' dr is the last row index, so -1 means no match and 0 means one row; the loops below
            ' run from 0 to dr.
            Dim dr As Integer = dc.Tables("treetable").Rows.Count - 1
            If dr < 0 Then
                ListBox3.Items.Clear()
                ' Fallback with no LIKE filter, so a mistyped name gives the full list rather than
                ' an empty one.
                str0 = "select * from treetable where cchek <> 1  order by aname asc"
                Dim ds As New SqlDataAdapter(str0, CSUD)
                ds.TableMappings.Add("Table", "treetable")
                ' Starts from a fresh DataSet rather than adding rows to the empty treetable left
                ' by the first Fill.
                dc = New DataSet
                ds.Fill(dc)
                Dim dar As DataTable = dc.Tables("treetable")
                Dim dar1 As New DataView(dar)
                ListBox3.Visible = True
                dr = dc.Tables("treetable").Rows.Count - 1
                For i = 0 To dr

                    ' data_row is shared across the form, so after this loop it still holds the
                    ' last row read.
                    data_row = dc.Tables("treetable").Rows(i)
                    ListBox3.Items.Add(data_row.Item("acom"))

                Next i
                ListBox3.Focus()
                Exit Sub
            Else
                For i = 0 To dr
                    data_row = dc.Tables("treetable").Rows(i)
                    ListBox3.Items.Add(data_row.Item("acom"))
                Next i
                ListBox3.Focus()
            End If
        Catch exc As Exception
            ' A database error is shown as its message and ListBox3 stays as it was cleared above.
            MessageBox.Show(exc.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Resets the fonts of Label41 to Label43, then runs the ListBox1 double-click handler.
    ''' </summary>
    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click
        Label34_MouseMove(sender, Nothing)
        ListBox1_DoubleClick(sender, e)
    End Sub
    ''' <summary>
    ''' Shows the new-account panel GroupBox2 in place of GroupBox3. MenuItem3, which runs
    ''' Label60_Click, is enabled and Label20 with MenuItem7 disabled until Label36_Click swaps them
    ''' back.
    ''' </summary>
    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label41.Click
        Label34_MouseMove(sender, Nothing)
        Label20.Enabled = False
        MenuItem3.Enabled = True
        MenuItem7.Enabled = False
        GroupBox3.Visible = False

        GroupBox2.Visible = True
        TextBox6.Focus()
    End Sub
    ''' <summary>
    ''' Cancels the account pick: clears the search, hides GroupBox3 and blanks the current grid row
    ''' to 0, 0 and an empty account, leaving the cursor on its first column.
    ''' </summary>
    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click
        Dim f, i As Integer
        Label34_MouseMove(sender, Nothing)
        ' When TextBox10 held text, clearing it fires TextBox10_TextChanged, which refills
        ' ListBox1 with every account; the Clear on the next line is what leaves the list empty.
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        f = DataGrid1.CurrentCell.ColumnNumber
        i = DataGrid1.CurrentCell.RowNumber
        ' Column 2 holds the account name that Label29_Click turns into a ledger table name, so
        ' blanking it detaches the row from any account.
        DataGrid1.Item(i, 0) = 0
        DataGrid1.Item(i, 1) = 0
        DataGrid1.Item(i, 2) = ""
        DataGrid1.CurrentCell = New DataGridCell(i, 0)
    End Sub
#End Region
    ''' <summary>
    ''' Each menu item only forwards to the label handler for the same action. Label26_Click and
    ''' Label29_Click enable and disable each label together with its menu item, which keeps the two
    ''' paths in step.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Label24_Click(sender, e)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Label25_Click(sender, e)

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Label26_Click(sender, e)

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Label27_Click(sender, e)
    End Sub

    ''' <summary>
    ''' MenuItem3 adds the account straight through Label60_Click, without the GroupBox8 question
    ''' that Label35_Click shows.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Label60_Click(sender, e)
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Label20_Click(sender, e)
    End Sub
#Region " bond6 "
    ''' <summary>
    ''' Builds the print data for the voucher number in TextBox1. Each bond6 line goes into tbill
    ''' and one header row into tbill1, then Form18 is opened.
    ''' </summary>
    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click
        Dim asd As New DataSet, i, q, n As Integer, val_bond, k_bond, c_code, z_val, x_val, d_val As String, str1 As String
        str1 = "select * from bond6 where bnumber = @bnumber"
        Dim ddd As New SqlConnection(CSUD), dbw As New SqlDataAdapter(str1, CSUD)
        ddd.Open()
        ' Modify_num turns the typed number into the form stored in bnumber, the same conversion
        ' Label26_Click and Label29_Click apply for bond6.
        dbw.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(TextBox1.Text))
        asd = New DataSet : dbw.Fill(asd)
        ddd.Close()
        n = asd.Tables(0).Rows.Count - 1
        ' No rows for this number: the handler returns before touching ListBox7, ListBox8, tbill
        ' or tbill1.
        If n < 0 Then Exit Sub
        ' ListBox7 serves as a flat buffer of five items per line (debt, credit, account,
        ' declaration, date), and ListBox8 holds the five header fields.
        ListBox7.Items.Clear() : ListBox8.Items.Clear()
        For i = 0 To n
            data_row = asd.Tables(0).Rows(i)
            k_bond = data_row.Item("debt").ToString : val_bond = data_row.Item("credit").ToString
            ' A zero amount becomes a single space so the line shows a blank instead of 0; debt
            ' 150 with credit 0 gives "150" and " ". Both amounts must convert with CDbl, and an
            ' empty value throws out of this handler.
            If CDbl(k_bond) = 0 Then k_bond = " "
            If CDbl(val_bond) = 0 Then val_bond = " "
            ListBox7.Items.Add(k_bond) : ListBox7.Items.Add(val_bond)
            ListBox7.Items.Add(data_row.Item("acount").ToString.Trim)
            ListBox7.Items.Add(data_row.Item("declaration"))
            ListBox7.Items.Add(data_row.Item("dedate"))
        Next
        ' After the loop data_row is the last line read, so the header fields come from that row;
        ' this needs at least one row, which the n < 0 check ensures.
        ListBox8.Items.Add(data_row.Item("bnote"))
        ListBox8.Items.Add(data_row.Item("dedate"))
        ' dai_num decides whether the voucher number is printed; any other value adds an empty
        ' item so ListBox8 still has five entries and the indexes passed to insert_record4 stay
        ' fixed.
        If dai_num = 1 Then
            ListBox8.Items.Add(data_row.Item("bnumber").ToString.Trim)
        Else
            ListBox8.Items.Add("")
        End If
        ListBox8.Items.Add(data_row.Item("bkind"))
        ListBox8.Items.Add(data_row.Item("gacount"))
        ' Item 5*q starts line q in the buffer: for q = 2 the items 10 to 14 hold its debt,
        ' credit, account, declaration and date.
        For q = 0 To n
            insert_record3("tbill", ListBox7.Items.Item(5 * q), ListBox7.Items.Item(5 * q + 1), ListBox7.Items.Item(5 * q + 2), ListBox7.Items.Item(5 * q + 3), ListBox7.Items.Item(5 * q + 4))
        Next q
        ' dai_exbal and dai_nobal decide whether the Label11/Label12 and Label9/Label10 figures go
        ' into tbill1; when a flag is off, empty strings take those places. Label9 and Label10 are
        ' also passed in every case as the last two arguments.
        If dai_exbal = 1 Then
            x_val = Label11.Text : z_val = Label12.Text
        Else
            x_val = "" : z_val = ""
        End If
        If dai_nobal = 1 Then
            c_code = Label9.Text : d_val = Label10.Text
        Else
            c_code = "" : d_val = ""
        End If
        insert_record4("tbill1", ListBox8.Items.Item(0), ListBox8.Items.Item(1), ListBox8.Items.Item(2), ListBox8.Items.Item(3), ListBox8.Items.Item(4), dai_nam, dai_note, x_val, z_val, c_code, d_val, Label9.Text, Label10.Text)
        Dim ssq = New Form18
        bond_kind = "bond6"
        ssq.Text = "معاينة سند ميزانية"
        ssq.Show()
    End Sub
    ''' <summary>
    ''' Lists every account with cchek not 2 in ListBox2, with no text filter, and moves focus
    ''' there.
    ''' </summary>
    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click
        Dim dct As New DataSet, str, str1 As String, sr, dr As Integer
        ListBox2.Items.Clear()
        str = "select * from treetable where cchek <> 2 order by aname asc"
        Try
            Dim ds1 As New SqlDataAdapter(str, CSUD)
            ds1.TableMappings.Add("Table", "treetable")
            ds1.Fill(dct)
            dr = dct.Tables("treetable").Rows.Count - 1
            ListBox2.Visible = True
            For i = 0 To dr

                data_row = dct.Tables("treetable").Rows(i)
                ListBox2.Items.Add(data_row.Item("acom"))

            Next i
            ListBox2.Focus()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Runs the parent-account search of TextBox5_Leave again when Label22 is clicked.
    ''' </summary>
    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click
        TextBox5_Leave(sender, e)
    End Sub
    ''' <summary>
    ''' Searches as the user types: accounts with cchek not 2 whose acom contains TextBox10's text
    ''' go into ListBox1. Exactly one match completes TextBox10 with that acom.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Dim dc As New DataSet, zzz, str As String
        zzz = TextBox10.Text
        ListBox1.Items.Clear()
        str = "select * from treetable where acom like @acom AND cchek <> 2 order by aname asc"
        Try
            Dim ds1 As New SqlDataAdapter(str, CSUD)
            ds1.SelectCommand.Parameters.AddWithValue("@acom", "%" & zzz & "%")
            ds1.TableMappings.Add("Table", "treetable")
            ds1.Fill(dc)
            Dim ddd As DataTable = dc.Tables("treetable")
            Dim dw As New DataView(ddd)
            Dim dr As Integer = dc.Tables("treetable").Rows.Count - 1
            ' No match: ListBox1 stays empty and the caret goes back to the end of the text so
            ' typing can continue.
            If dr < 0 Then TextBox10.Focus() : TextBox10.SelectionStart = TextBox10.Text.Length : TextBox10.SelectionLength = 0 : Exit Sub
            If dr = 0 Then
                data_row = dc.Tables("treetable").Rows(dr)
                ' Assigning the match to TextBox10.Text fires this handler again with the whole
                ' acom as the search text, before this call adds its own item to ListBox1.
                TextBox10.Text = data_row.Item("acom")
                ListBox1.Items.Add(data_row.Item("acom"))
                Exit Sub
            End If
            If dr > 0 Then
                For i = 0 To dr
                    data_row = dc.Tables("treetable").Rows(i)
                    ListBox1.Items.Add(data_row.Item("acom"))
                Next i
                ' Focus and caret go back to the end of TextBox10 so the user keeps typing while
                ' ListBox1 shows the candidates.
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch exc As Exception
            MessageBox.Show(exc.Message)
            Exit Sub
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Yes in GroupBox7: clears updat, then for each flag that is set runs its step (enter
    ''' TextBox1, first, previous, next, last, new or exit). In each single-line If the flag is
    ''' cleared before the handler runs, so it is already 0 inside that handler.
    ''' </summary>
    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click
        Label57_MouseMove(sender, Nothing)
        GroupBox7.Visible = False : updat = 0
        If bond = 1 Then bond = 0 : TextBox1_Enter(sender, e)
        If fir = 1 Then fir = 0 : Label15_Click(sender, e)
        If prev = 1 Then prev = 0 : Label13_Click(sender, e)
        If nex = 1 Then nex = 0 : Label14_Click(sender, e)
        If last = 1 Then last = 0 : Label16_Click(sender, e)
        If new1 = 1 Then new1 = 0 : Label26_Click(sender, e)
        If exi = 1 Then exi = 0 : Label27_Click(sender, e)
    End Sub

    ''' <summary>
    ''' No in GroupBox7: only hides the panel; updat and the pending flags keep their values.
    ''' </summary>
    Private Sub Label54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label54.Click
        Label57_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
    End Sub

    ''' <summary>
    ''' Confirm in GroupBox6: clears xxxl and runs the step stored in action (1 previous through
    ''' Label13, 2 first through Label15, 3 exit through Label27). Any other value runs nothing, and
    ''' action always ends at 0.
    ''' </summary>
    Private Sub Label39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label39.Click
        Label53_MouseMove(sender, Nothing)
        GroupBox6.Visible = False : xxxl = 0
        If action = 1 Then
            Label13_Click(sender, e)
        ElseIf action = 2 Then
            Label15_Click(sender, e)
        ElseIf action = 3 Then
            Label27_Click(sender, e)
        End If
        action = 0
    End Sub

    Private Sub Label45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label45.Click
        Label47_MouseMove(sender, Nothing)
        GroupBox4.Visible = False
    End Sub

    ''' <summary>
    ''' Closes GroupBox5, the panel namenum's clash leads to, and restores Label48's font.
    ''' </summary>
    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click
        GroupBox5.Visible = False
        Label50_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' The label under the pointer gets 14-point bold underlined Traditional Arabic, and a paired
    ''' reset handler (Label1, Label33, Label34, Label47, Label50, Label53, Label57, Label62) puts
    ''' its group back to 13-point regular.
    ''' </summary>
    Private Sub Label29_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label29.MouseMove
        Label29.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label30_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label30.MouseMove
        Label30.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub


    Private Sub Label1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Label29.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label30.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Label35_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label35.MouseMove
        Label35.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label36_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseMove
        Label36.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub


    Private Sub Label33_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label33.MouseMove
        Label35.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label36.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Label42_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label42.MouseMove
        Label42.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label41_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label41.MouseMove
        Label41.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label43_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label43.MouseMove
        Label43.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Click handlers call this with Nothing for e; neither argument is read, so only the three
    ''' fonts change.
    ''' </summary>
    Private Sub Label34_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label34.MouseMove
        Label41.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label42.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label43.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label45_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label45.MouseMove
        Label45.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label47_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label47.MouseMove
        Label45.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label48_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label48.MouseMove
        Label48.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label50_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label50.MouseMove
        Label48.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label51_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label51.MouseMove
        Label51.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label39_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label39.MouseMove
        Label39.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label53_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label53.MouseMove
        Label51.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label39.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Label55, Label58, Label57, Label59, Label60 and Label62 MouseMove carry no Handles clause;
    ''' the Label57 and Label62 versions are called by the click handlers to reset fonts.
    ''' </summary>
    Private Sub Label55_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label55.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label58_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label58.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label54_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label54.MouseMove
        Label54.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label57_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label55.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label54.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label58.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' No in GroupBox8: hides it without adding the account, so GroupBox2 stays open with its
    ''' fields filled.
    ''' </summary>
    Private Sub Label59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label59.Click
        Label62_MouseMove(sender, Nothing)
        GroupBox8.Visible = False
    End Sub
    Private Sub Label59_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label59.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label60_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label60.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label62_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label59.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label60.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub



    ''' <summary>
    ''' Opens a new balance voucher: the next number from bond6, an empty grid, the default box
    ''' and its balance, as Form9 does for bond4.
    ''' </summary>
    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        Try
            ' When round_data is 2 no new voucher is opened and the form keeps its current state.
            If round_data = 2 Then
                Exit Sub
            End If
            first = 0
            Label20.Enabled = False
            Label25.Enabled = False
            Label24.Enabled = False
            Label40.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
            MenuItem8.Enabled = False
            DateTimePicker1.Value = new_date
            ' get_number sets new_number from bond6, and the new voucher takes the next one: 41
            ' when new_number is 40.
            get_number("bond6")
            ' lin = -1 means no saved lines, so the delete loop in Label29_Click, For i = 0 To
            ' lin, runs zero times for this voucher.
            lin = -1
            TextBox1.Text = new_number + 1
            Label16.Enabled = False
            Label15.Enabled = True
            Label14.Enabled = False
            Label13.Enabled = True
            k = Val(TextBox1.Text)
            ' The filter names the balance kind and the new number, so the grid loads that
            ' voucher's rows, none for a number not yet saved, with the column layout from
            ' m_FieldInfos.
            InitializeForm(" ", CSUD, "from bond6", "where bond6.bkind = 'ميزانية '  and bond6.bnumber = '" & Modify_num(k) & "'", "", "")
            Dim select_clause As String = ""
            ' Each DbName is added after a comma, with an alias to DisplayName when the two
            ' differ; Substring(1) then drops the leading comma, so fields debt and credit give
            ' "select debt,credit".
            For Each field_info As FieldInfo In m_FieldInfos
                select_clause = select_clause & "," & field_info.DbName
                If field_info.DbName <> field_info.DisplayName Then
                    select_clause = select_clause & "as [" & field_info.DisplayName & "]"
                End If
            Next
            select_clause = "select " & select_clause.Substring(1)
            ' The remaining clauses come from InitializeForm through m_FromClause, m_JoinClause,
            ' m_GroupBy and m_OrderBy, joined with single spaces.
            Dim sql As String = select_clause & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
            data_adapter = New SqlDataAdapter(sql, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            ' Clearing the bindings first keeps the new date from being written into a record the
            ' picker was bound to.
            DateTimePicker1.DataBindings.Clear()
            DateTimePicker1.Value = Now
            TextBox2.Text = ""
            ComboBox19.Text = ""
            TextBox3.Text = bal_box
            new_balance(bal_box)
            f = DataGrid1.VisibleRowCount
            c = 0
            d = 0
            ' Totals restart at 00.00; Label9 to Label12 are the figures Label40_Click passes to
            ' tbill1.
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            Label78.Text = user_name
            DomainUpDown1.Text = "1"
            If ubala = 0 Or demo = 1 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If ubald = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ubalu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ubalp = 0 Then
                Label40.Enabled = False
                MenuItem8.Enabled = False
            End If
            ' For voucher 1 or below there is nothing earlier, so first and previous are disabled
            ' as well.
            If Val(TextBox1.Text) <= 1 Then
                Label15.Enabled = False
                Label13.Enabled = False
            End If
            DataGrid1.Select()
            DataGrid1.Focus()
            ' Cell (0, 0) puts the cursor on the first amount of the first row, which
            ' DataGrid1_Enter seeds with zeros.
            DataGrid1.CurrentCell = New DataGridCell(0, 0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2017")
        End Try
    End Sub

    ''' <summary>
    ''' Delete confirmed in GroupBox1: the voucher's rows leave bond6, the line and box ledgers and
    ''' daily; the previous voucher is then shown.
    ''' </summary>
    Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label29.Click
        Try
            Label1_MouseMove(sender, Nothing)
            GroupBox1.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 20
            ' Each grid row 0..lin names an account in column 2; Modify_table applied three times
            ' gives its ledger table name, the same conversion Label60_Click uses when it creates
            ' that table.
            For i = 0 To lin
                name1 = Modify_table(DataGrid1.Item(i, 2).ToString)
                name1 = Modify_table(name1)
                name1 = Modify_table(name1)
                delet_record(name1, "bnumber", old_number, "ميزانية")
            Next
            ProgressBar1.Value = 60
            ' bond6 is matched on Modify_num(old_number), while the ledger tables are matched on
            ' old_number as it is.
            delet_record("bond6", "bnumber", Modify_num(old_number), "ميزانية")
            name2 = Modify_table(old_name)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            delet_record(name2, "bnumber", old_number, "ميزانية")
            ' daily rows are matched on bkind holding kind and number together, e.g. "ميزانية 12"
            ' for voucher 12.
            delet_record1("daily", "bkind", "ميزانية " & old_number)
            ' Steps back one number to show the previous voucher, held at 1: deleting voucher 1
            ' shows number 1 again.
            TextBox1.Text = Val(old_number) - 1
            If TextBox1.Text = 0 Then
                TextBox1.Text = 1
            End If
            ' get_number runs after the deletes, so new_number is read from the reduced bond6.
            get_number("bond6")
            ProgressBar1.Value = 90
            ' TextBox1_Leave loads the voucher now in TextBox1 and Label30_Click clears Label28;
            ' the permission flags are then applied again.
            TextBox1_Leave(sender, e)
            Label30_Click(sender, e)
            ' Each permission flag at 0 disables a label together with its menu item, so neither
            ' path to that action stays open; demo = 1 also blocks Label20.
            If ubala = 0 Or demo = 1 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If ubald = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ubalu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ubalp = 0 Then
                Label40.Enabled = False
                MenuItem8.Enabled = False
            End If
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2341")
        End Try
    End Sub

    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        Label1_MouseMove(sender, Nothing)
        GroupBox1.Visible = False
        Label28.Text = ""
    End Sub

    ''' <summary>
    ''' OK of the new-account panel GroupBox2: asks in GroupBox8, whose Label60 adds the account.
    ''' </summary>
    Private Sub Label35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label35.Click
        Label33_MouseMove(sender, Nothing)
        GroupBox8.Visible = True
        GroupBox8.BringToFront()
        Button3.Select()
    End Sub

    ''' <summary>
    ''' Closes the new-account panel GroupBox2 and empties its fields.
    ''' </summary>
    Private Sub Label36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label36.Click
        Label33_MouseMove(sender, Nothing)
        TextBox6.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        Label20.Enabled = True
        MenuItem7.Enabled = True
        MenuItem3.Enabled = False
        GroupBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Adds the account of GroupBox2 (number TextBox6, name TextBox4, parent TextBox5) to treetable
    ''' with its own ledger table. namenum stops on a used number or name (GroupBox5); sfraction
    ''' gives the code and level under the parent and the fields the account takes from it.
    ''' </summary>
    Private Sub Label60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label60.Click
        Label62_MouseMove(sender, Nothing)
        GroupBox8.Visible = False
        Try
            ' nu and na are reset before namenum so a 1 left from an earlier attempt does not stop
            ' this one.
            nu = 0
            na = 0
            namenum(TextBox6.Text.Trim, TextBox4.Text.Trim)
            If nu = 1 Or na = 1 Then
                Exit Sub
            End If
            ' sfraction must run before insert_record8, whose code, level and inherited values it
            ' supplies through shared variables.
            sfraction(TextBox5.Text.Trim, TextBox6.Text.Trim)
            ' date1 is the picker's date as text in yyyy/MM/dd form.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' acom is the name, two spaces, a dash and the number: name Cash with number 101 gives
            ' "Cash  -101", the text the searches above match against.
            Dim new_acom As String = TextBox4.Text.Trim & "  -" & TextBox6.Text.Trim
            name1 = Modify_table(new_acom)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            insert_table(name1)
            insert_record8("treetable", TextBox6.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, en, new_acom, des, level1, date1, 0, fi, em1, em2, em2, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, depo, fkin, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' A successful add closes and clears GroupBox2 through Label36_Click; after a clash or
            ' an exception the panel keeps its entries.
            Label36_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1724")
        End Try
    End Sub

    ''' <summary>
    ''' Seeds the first grid row with zero amounts when the grid gets focus, as in Form3.
    ''' </summary>
    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        Dim myRow As Integer = DataGrid1.CurrentCell.RowNumber
        ' Mono's DataGrid adds the new row only when typing starts; on Windows it stands there when the grid is entered.
        If myRow = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count Then BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).AddNew()
        ' Only the first row, and only while its first cell is empty, so entering the grid again
        ' does not overwrite typed amounts.
        If myRow = 0 And DataGrid1.Item(myRow, 0).ToString = "" Then
            DataGrid1.Item(myRow, 0) = 0
            DataGrid1.Item(myRow, 1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared acoex to 1 when no treetable row has exactly this acom. When a row exists
    ''' acoex is left unchanged, so a caller must reset it before calling. A Nothing name is
    ''' searched as an empty string.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim data_set As New DataSet
        Dim data_adapter As SqlDataAdapter = New SqlDataAdapter("select * from treetable where acom = @acom", CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))
        data_adapter.Fill(data_set)
        If (data_set.Tables(0).Rows.Count - 1) < 0 Then
            acoex = 1
        End If
    End Sub
End Class
