' Shows one account's ledger between two dates and prints it. The account is chosen in TextBox1
' with the help of ListBox2, which is filled by typing (TextChanged), by leaving the box (Leave)
' or by Label9 (every account). close_lan decides whether acom or trea13 is shown. Choosing an
' account reads its latest bchek row into Label23, Label21 and DateTimePicker1, then calls
' ToolStripButton1 to load DataGridView2 through new_acounts. The doo flag stops TextChanged from
' searching while a chosen item is written into the box. CheckBox1's handler sets cdat and
' camount, which ToolStripButton1 resets only when kl is 0.
Imports System.Data.SqlClient

Partial Public Class Form96
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the ledger of the account in TextBox1 between the two dates, as Form16 does: the
    ''' title follows tb_book, and new_acounts fills DataGridView2 and writes the tbalance row.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' An empty account hides the list and leaves the grid as it is.
            If TextBox1.Text.Trim = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' The grid is cleared before each load so rows from an earlier account do not pile up.
            DataGridView2.Rows.Clear()
            ' The dates go into the form-level strtdate and enddate before the load; new_acounts
            ' itself is passed only the account and the table name.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            ' tb_book 2 stores the account through update_record and in tb_acou before loading.
            If tb_book = 2 Then
                update_record("basics", TextBox1.Text.Trim)
                tb_acou = TextBox1.Text.Trim
                Me.Text = " يومية الصندوق للحساب " & TextBox1.Text.Trim
            ElseIf tb_book = 1 Then
                Me.Text = "دفتر استاذ للحساب " & TextBox1.Text.Trim
            End If
            ' When kl is 0 the reconciliation date and amount fall back to ffdate and an empty
            ' amount. Otherwise the values last set by CheckBox1_CheckedChanged are kept.
            If kl = 0 Then
                cdat = ffdate
                camount = ""
            End If
            Call new_acounts(TextBox1.Text.Trim, "tebook")
            ' Colouring and row numbering run after the fill because they act on the rows already
            ' in the grid.
            coloring_rows_DataGridView(DataGridView2)
            Call AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1376")
        Finally
            ' The cursor is restored on success, on failure and on the early exit above.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints the shown ledger: the grid rows go into tebook (debt, credit, declaration, date,
    ''' number, balance, kind, currency, rate) and Form18 shows them with the "tebook10" report.
    ''' Form18 empties tebook and tbalance when it closes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' tebook sits in the print database (CSQD), as insert_record1 writes it.
            Dim cn As New SqlConnection(CSQD)
            ' tebook is emptied first so the print shows only the rows of this grid.
            Dim cmdd As New SqlCommand("delete from tebook", cn)
            Try
                cn.Open()
                cmdd.ExecuteNonQuery()
            Finally
                ' The connection closes even when the delete fails; the exception then reaches the
                ' outer Catch and nothing is printed.
                cn.Close()
            End Try
            For r As Integer = 0 To DataGridView2.Rows.Count - 1
                ' The grid's placeholder row for new entries is skipped.
                If DataGridView2.Rows(r).IsNewRow Then Continue For
                ' The arguments take grid columns 1, 2, 3, 0, 8, 4, 7, 5, 6, not the grid's own
                ' order. Convert.ToString turns an empty or DBNull cell into "".
                insert_record1("tebook", Convert.ToString(DataGridView2(1, r).Value), Convert.ToString(DataGridView2(2, r).Value), Convert.ToString(DataGridView2(3, r).Value),
                               Convert.ToString(DataGridView2(0, r).Value), Convert.ToString(DataGridView2(8, r).Value), Convert.ToString(DataGridView2(4, r).Value),
                               Convert.ToString(DataGridView2(7, r).Value), Convert.ToString(DataGridView2(5, r).Value), Convert.ToString(DataGridView2(6, r).Value))
            Next
            ' bond_kind is set before Form18 is created and shown, so that form can read which
            ' report to use.
            bond_kind = "tebook10"
            Dim frm_add As New Form18
            frm_add.Text = "معاينة " & Me.Text
            frm_add.Show()
        Catch ex As Exception
            ' 48 is the exclamation icon style.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A1867")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Label9 lists every account (as Form148's Label9 does) for a choice in ListBox2.
    ''' </summary>
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Try
            ListBox2.Items.Clear()
            Dim dv As New DataSet
            ' Accounts with cchek 2 are left out of the list.
            Dim da As New SqlDataAdapter("select * from treetable where cchek <> 2 order by aname asc", CSUD)
            da.Fill(dv)
            For r As Integer = 0 To dv.Tables(0).Rows.Count - 1
                ' close_lan "1" or "3" lists acom and "2" lists trea13; any other value adds
                ' nothing, yet the list is still shown.
                If close_lan = "1" Or close_lan = "3" Then
                    ListBox2.Items.Add(dv.Tables(0).Rows(r)("acom"))
                ElseIf close_lan = "2" Then
                    ListBox2.Items.Add(dv.Tables(0).Rows(r)("trea13"))
                End If
            Next
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2011")
        End Try
    End Sub

    ''' <summary>
    ''' MenuItem1 of ContextMenu1 opens the document of the clicked row, as ToolStripMenuItem3 of
    ''' the grid's ContextMenuStrip1 does.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        ToolStripMenuItem3_Click(sender, e)
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        ListBox2.Visible = False
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Resolves what was typed when focus leaves the box. A single exact match on acom or trea13 is
    ''' accepted as it is. Otherwise a substring search on trea9 decides: no match clears the box,
    ''' one match fills it and loads the ledger, several matches open the list.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            Dim data_set As New DataSet

            ListBox2.Items.Clear()
            Dim strSQL11, ee As String
            Dim kk, j2 As Integer
            ee = TextBox1.Text.Trim
            If ee = "" Then

                ListBox2.Visible = False
                Exit Sub
            Else
                ' AND binds tighter than OR, so this reads (acom = @ee AND cchek <> 2) OR (trea13
                ' = @ee AND cchek <> 2).
                strSQL11 = "select * from treetable where acom = @ee AND cchek <> 2 or trea13 = @ee AND cchek <> 2 order by aname asc"

                data_adapter1 = New SqlDataAdapter(strSQL11, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@ee", ee)
                data_set = New DataSet

                data_adapter1.Fill(data_set)

                kk = data_set.Tables(0).Rows.Count - 1

                ' Exactly one exact match means the text already names an account, so nothing more
                ' is done.
                If kk = 0 Then
                    ListBox2.Visible = False
                    Exit Sub

                End If

            End If


            Dim data_rw As DataRow

            If TextBox1.Text <> "" Then

                strSQL11 = "select * from treetable where trea9 like '%' + @ee + '%' AND cchek <> 2 order by aname asc"
            Else
                strSQL11 = "select * from treetable where cchek <> 2 order by fraction asc"
            End If

            data_adapter1 = New SqlDataAdapter(strSQL11, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@ee", ee)
            data_set = New DataSet

            data_adapter1.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1


            ' With no match, the text is cleared and selected for a new entry.
            If kk < 0 Then
                TextBox1.Focus()
                TextBox1.SelectAll()


                ListBox2.Visible = False
                TextBox1.Text = ""

            ElseIf kk = 0 Then
                data_rw = data_set.Tables(0).Rows(kk)
                If close_lan = "1" Or close_lan = "3" Then
                    ' Setting Text raises TextChanged, which runs its own search unless doo is
                    ' nonzero.
                    TextBox1.Text = data_rw.Item("acom")
                ElseIf close_lan = "2" Then
                    TextBox1.Text = data_rw.Item("trea13")
                End If

                ' Rows are ordered by bdate ascending, so the last row (kk1) is the latest
                ' reconciliation.
                query1 = "select * from bchek where acount = @acount order by bdate asc"
                data_adapter1 = New SqlDataAdapter(query1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                If kk1 < 0 Then
                    Label23.Text = ""
                    Label21.Text = ""
                Else
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    Label23.Text = data_row1.Item("bdate")
                    DateTimePicker1.Text = data_row1.Item("bdate")
                    Dim tt As Decimal = data_row1.Item("balance")
                    ' The balance is rounded by the pattern in countn, then CDbl turns it back
                    ' into a number, so trailing zeros drop: with pattern "0.00", 7.5 gives "7.50"
                    ' and then 7.5.
                    Label21.Text = CDbl(Format(tt, countn))
                    ' Checking the box raises CheckedChanged only if it was unchecked; that
                    ' handler then sets cdat and camount.
                    CheckBox1.Checked = True
                End If
                ListBox2.Visible = False
                ToolStripButton1_Click(sender, e)
            ElseIf kk > 0 Then


                For j2 = 0 To kk
                    data_rw = data_set.Tables(0).Rows(j2)
                    If close_lan = "1" Or close_lan = "3" Then
                        ListBox2.Items.Add(data_rw.Item("acom"))
                    ElseIf close_lan = "2" Then
                        ListBox2.Items.Add(data_rw.Item("trea13"))
                    End If

                Next

                ListBox2.Visible = True
                ListBox2.BringToFront()


                ListBox2.Focus()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1051")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        ' doo is nonzero only while ListBox2_DoubleClick writes the chosen item, so that write
        ' does not reopen the list.
        If doo <> 0 Then Exit Sub
        Try
            Dim dv As New DataSet
            Dim query1 As String
            Dim t1 As String

            t1 = TextBox1.Text.Trim()

            ListBox2.Items.Clear()
            If t1 = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            ' A one-character entry only empties the list; searching starts at two characters.
            If t1.Length > 1 Then

                query1 = "select * from treetable where acom = @t1 AND cchek <> 2 or trea13 = @t1 AND cchek <> 2 order by aname asc"

                Dim da21 As New SqlDataAdapter(query1, CSUD)
                da21.SelectCommand.Parameters.AddWithValue("@t1", t1)
                dv = New DataSet
                da21.Fill(dv)

                Dim hh2 As Integer = dv.Tables(0).Rows.Count - 1

                ' A single exact match on acom or trea13 needs no list.
                If hh2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                ' The list comes from the substring search on trea9, as Form16 does with RadioButton6.

                query1 = "select * from treetable where trea9 like '%' + @t1 + '%' AND cchek <> 2 order by aname asc"

                Dim da211 As New SqlDataAdapter(query1, CSUD)
                da211.SelectCommand.Parameters.AddWithValue("@t1", t1)
                dv = New DataSet
                da211.Fill(dv)

                hh2 = dv.Tables(0).Rows.Count - 1

                If hh2 < 0 Then
                    ListBox2.Visible = False
                    TextBox1.Focus()
                    ' The caret goes back to the end of the text so typing continues while the
                    ' list is shown.
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                ElseIf hh2 >= 0 Then

                    For i = 0 To hh2

                        data_row = dv.Tables(0).Rows(i)

                        If close_lan = "1" Or close_lan = "3" Then
                            ListBox2.Items.Add(data_row("acom"))
                        ElseIf close_lan = "2" Then
                            ListBox2.Items.Add(data_row("trea13"))
                        End If

                    Next
                    ListBox2.Visible = True

                    ListBox2.BringToFront()
                    ' Focus stays in the box, not in the list, so each keystroke refines the
                    ' search.
                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                End If


            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A1050")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' doo is raised only around this assignment, so TextChanged skips its search for the
            ' chosen text and then works again.
            doo = 1
            TextBox1.Text = (ListBox2.SelectedItem)
            doo = 0

            ListBox2.Visible = False

            query1 = "select * from bchek where acount = @acount order by bdate asc"
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim())
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then
                Label23.Text = ""
                Label21.Text = ""

            Else
                ' Takes the last row by bdate, the latest reconciliation. With no bchek row, the
                ' labels are cleared and CheckBox1 is left as it is.
                data_row1 = data_set1.Tables(0).Rows(kk1)

                Label23.Text = data_row1("bdate")
                DateTimePicker1.Text = data_row1("bdate")
                ' Val reads the stored balance, so a non-numeric value gives 0 rather than an
                ' exception.
                Dim balance_amountt As Decimal = Val(data_row1("balance"))
                Label21.Text = CDbl(Format(balance_amountt, countn))
                CheckBox1.Checked = True
            End If

            ' Loads the ledger of the chosen account.
            ToolStripButton1_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4102")

        End Try

    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter

        ' Entering the list preselects its first item. With exactly one item, the list hides and
        ' the item goes straight into TextBox1, but the ledger is not loaded here.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)

            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox1.Text = (ListBox2.SelectedItem)

            End If

        End If

    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress

        ' Enter (13) picks the item as a double-click would; Escape (27) closes the list and
        ' selects the typed text for correction.
        If e.KeyChar = ChrW(13) Then
            ListBox2_DoubleClick(sender, e)

        End If

        If e.KeyChar = ChrW(27) Then
            ListBox2.Visible = False

            TextBox1.Focus()
            TextBox1.SelectAll()

        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        Try
            ' These locals hide the form-level fields of the same names, so this handler leaves
            ' those fields untouched.
            Dim data_set1 As New DataSet()
            Dim data_row1 As DataRow
            Dim queryaa As String
            queryaa = "select * from bchek WHERE acount = @acount order by bdate asc"
            Dim data_adapter1 As New SqlDataAdapter(queryaa, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim())
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            Dim kk1 As Integer

            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' With no bchek row, cdat falls back to ffdate and camount is empty, and the labels
            ' and date picker stay as they are.
            If kk1 < 0 Then
                cdat = ffdate
                camount = ""
            Else
                data_row1 = data_set1.Tables(0).Rows(kk1)

                cdat = data_row1("bdate")

                ' A non-zero balance is formatted with the count pattern and zero becomes 0. The
                ' change is written only to the in-memory row, not to the database.
                If Val(data_row1("balance")) <> 0 Then
                    data_row1("balance") = Format(Val(data_row1("balance")), count)
                Else
                    data_row1("balance") = 0
                End If

                camount = data_row1("balance")

                ' Checked shows the latest reconciliation and starts the ledger at its date;
                ' unchecked moves the start date back to ffdate.
                If CheckBox1.Checked = True Then
                    Label23.Text = cdat
                    Label21.Text = camount
                    DateTimePicker1.Value = cdat
                Else
                    DateTimePicker1.Value = ffdate
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4101")

        End Try

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then

            ' Enter moves focus to ListBox2 so its Enter handler preselects the first item; a
            ' hidden list cannot take focus.
            ListBox2.Select()
            ListBox2.Focus()

        End If
        If e.KeyChar = ChrW(Keys.Escape) Then

            ' Clearing the text raises TextChanged, which hides the list for empty text; the next
            ' line hides it too.
            TextBox1.Text = ""
            ListBox2.Visible = False
        End If
    End Sub

End Class
