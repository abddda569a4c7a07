' Runs a form with three editable grids, an account lookup and a currency picker. Editing a cell
' in the first grid recomputes its columns 5 to 7 and puts their total in Label12, whose
' TextChanged handler keeps Label15 equal to Label12 plus Label13. Editing the third grid
' recomputes columns 6 and 7, puts the column 7 total in Label10 and then calls ref_invoice.
' Typing in TextBox2 searches active treetable accounts into ListBox3, and choosing one runs
' new_balance, which shows debt minus credit in Label29. Handlers share the class-level adapters,
' rows and counters, so each query overwrites the last one's results.
Imports System.Data.SqlClient
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Last row index, inclusive, for the loops over the first grid (cr11) and the third grid
    ''' (cr13). A value past the last real row makes Item throw partway through a loop.
    ''' </summary>
    Dim cr11 As Integer, cr13 As Integer
    Dim strSQL As String
    ''' <summary>
    ''' Adapters and rows shared across handlers; data_row2 is overwritten by the TextBox2 searches,
    ''' the currency loader and Label20_Click alike.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    Dim data_row As DataRow
    Dim kk As Integer
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_row2, data_row1 As DataRow
    Dim strSQL1 As String
    ''' <summary>
    ''' The kk counters hold Rows.Count - 1, so -1 means no rows, 0 means exactly one and anything
    ''' higher means several.
    ''' </summary>
    Dim kk2 As Integer, kk1 As Integer, uu2 As Integer, uu As Integer, uu1 As Integer, m_count As Integer
    ''' <summary>
    ''' Debt total, credit total and their difference from the last new_balance run; they keep those
    ''' values until the next run.
    ''' </summary>
    Dim bd As Decimal
    Dim bc As Decimal
    Dim balance As Decimal
    ''' <summary>
    ''' Passed to new_balance as its Integer num argument, so it is converted implicitly from String
    ''' at each call.
    ''' </summary>
    Public now_orderz As String


    ''' <summary>
    ''' Label13_TextChanged below does the same sum, so a change to either label refreshes Label15.
    ''' A label that CDbl can't parse throws, and the empty catch leaves Label15 at its old value.
    ''' </summary>
    Private Sub Label12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.TextChanged
        Try
            Label15.Text = CDbl(Label13.Text.Trim) + CDbl(Label12.Text.Trim)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Label13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.TextChanged
        Try
            Label15.Text = CDbl(Label13.Text.Trim) + CDbl(Label12.Text.Trim)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Any exception, such as cr11 pointing past the last row, is swallowed. Rows already processed
    ''' keep their new values, and Label12 is not updated.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave

        Try
            lap_datagridveiw1()

            Dim dd As Decimal
            ' Worked example: column 2 = 3, column 4 = 2.5 and TextBox6 = 4 give column 5 = 7.5,
            ' column 6 = 10 and column 7 = 10 × 3 = 30. Val turns empty or non-numeric cells into
            ' 0.
            For i As Integer = 0 To cr11
                dd = (Val(DataGridView1.Item(2, i).Value) * Val(DataGridView1.Item(4, i).Value))
                ' Each product goes through the countn format string and is parsed back, so cells
                ' keep only what that format shows.
                dd = CDbl(dd.ToString(Drarador.Module1.countn))
                DataGridView1.Item(5, i).Value = dd
                Dim q As Decimal = Val(DataGridView1.Item(4, i).Value) * Val(TextBox6.Text.Trim)
                q = CDbl(q.ToString(Drarador.Module1.countn))
                DataGridView1.Item(6, i).Value = q
                ' Column 6 is read back from the cell, so column 7 is built on the formatted value
                ' rather than on the raw product.
                dd = (Val(DataGridView1.Item(6, i).Value) * Val(DataGridView1.Item(2, i).Value))
                dd = CDbl(dd.ToString(Drarador.Module1.countn))
                DataGridView1.Item(7, i).Value = dd
            Next
            Dim sf As Decimal = 0
            Dim s As Decimal

            For i = 0 To cr11
                s = CDec(DataGridView1.Rows(i).Cells(7).Value)
                sf = sf + s
            Next
            ' Assigning Label12 fires Label12_TextChanged, which updates Label15 as well.
            Label12.Text = CDbl(sf.ToString(Drarador.Module1.countn))
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click
        Call Button2_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Row numbers and row colouring are redone after any deletion so they stay in step with the
    ''' remaining rows.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        DataGridView1.Select()
        Call AutoNumberDataGridRows(Me.DataGridView1)
        Call coloring_rows_DataGridView(Me.DataGridView1)
    End Sub
    Private Sub DataGridView2_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView2.RowsRemoved
        Call AutoNumberDataGridRows(Me.DataGridView2)
        Call coloring_rows_DataGridView(Me.DataGridView2)
    End Sub
    ''' <summary>
    ''' Works on the row being edited: column 6 = column 4 × column 5, then column 7 = column 6 ×
    ''' column 2. The total of column 7 goes to Label10, then ref_invoice runs. For example, 2 × 1.5
    ''' = 3 in column 6, and 3 × 4 = 12 in column 7.
    ''' </summary>
    Private Sub DataGridView3_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEndEdit
        uu1 = DataGridView3.CurrentRow.Index
        Dim a, b, d, f1, g, h As Decimal
        Try
            a = CDbl(DataGridView3.Item(4, uu1).Value)
            b = CDbl(DataGridView3.Item(5, uu1).Value)
        Catch ex As Exception
            ' Nothing is the Decimal default, so an unparseable cell in column 4 or 5 makes the
            ' product 0 instead of stopping the handler.
            a = Nothing
            b = Nothing
        End Try
        d = (Val(a) * Val(b))
        DataGridView3.Item(6, uu1).Value = CDbl(Format(d, Drarador.Module1.countn))
        ' Re-read from the cell so column 7 uses the formatted column 6 value.
        d = CDbl(DataGridView3.Item(6, uu1).Value)
        f1 = CDbl(DataGridView3.Item(2, uu1).Value)
        g = (Val(d) * Val(f1))
        DataGridView3.Item(7, uu1).Value = CDbl(Format(g, Drarador.Module1.countn))
        h = 0
        Dim z As Decimal
        For i = 0 To cr13
            z = CDec(DataGridView3.Rows(i).Cells(7).Value)
            h = h + z
        Next
        Label10.Text = CDbl(Format(h, Drarador.Module1.countn))
        Call ref_invoice()
    End Sub
    Private Sub DataGridView3_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView3.RowsRemoved
        Call AutoNumberDataGridRows(Me.DataGridView3)
        Call coloring_rows_DataGridView(Me.DataGridView3)
    End Sub
    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click
        Call ListBox2_DoubleClick(sender, e)
    End Sub
    ''' <summary>
    ''' Closes the GroupBox1 picker without a choice: clears its search box and list, gives control
    ''' back to the second grid and blanks column 3 of the current row. With no current row, the
    ''' exception is swallowed after the earlier steps have run.
    ''' </summary>
    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click
        Try
            TextBox8.Text = ""
            ListBox2.Items.Clear()
            GroupBox1.Visible = False
            DataGridView2.Enabled = True
            DataGridView2.Focus()
            uu2 = DataGridView2.CurrentRow.Index
            DataGridView2.Item(3, uu2).Value = ""
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' An exact match is checked first. Exactly one exact match hides the list, because the typed
    ''' text is already a full account. Zero or several exact matches fall through to the partial
    ''' LIKE search.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            If TextBox2.Text.Trim = "" Then Exit Sub
            ListBox3.Items.Clear()
            Dim ac As String = TextBox2.Text.Trim
            strSQL1 = "select * from treetable where acom = @ac and cchek = 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@ac", ac)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                ListBox3.Visible = False
                ' Only when ComboBox1 shows the آجل option is the typed account copied into
                ' ComboBox4. Both exit points repeat this.
                If ComboBox1.Text = "آجل" Then ComboBox4.Text = TextBox2.Text.Trim
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom like @ac and cchek = 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@ac", "%" & ac & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' No partial match either: the list is hidden and the caret returns to the end of the
            ' text so typing can go on.
            If kk2 < 0 Then
                ListBox3.Visible = False
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
                Exit Sub
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox3.Items.Add(data_row2("acom"))
                ListBox3.Visible = True
                ListBox3.BringToFront()
            ElseIf kk2 > 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row2("acom"))
                Next i
                ListBox3.Visible = True
                ListBox3.BringToFront()
            End If
            If ComboBox1.Text = "آجل" Then ComboBox4.Text = TextBox2.Text.Trim
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2140")
        End Try
    End Sub
    ''' <summary>
    ''' On leaving the box, a single partial match is completed to its full account name and its
    ''' balance is shown. Several matches move focus into ListBox3 so one can be chosen.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        Try
            ' Unlike TextChanged, this test does not trim, so text made only of spaces reaches the
            ' query as %% and lists every active account.
            If TextBox2.Text = "" Then Exit Sub
            Dim ac As String = TextBox2.Text.Trim
            ListBox3.Items.Clear()
            strSQL1 = "select * from treetable where acom like @ac and cchek = 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@ac", "%" & ac & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox3.Visible = False
                Exit Sub
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Setting Text fires TextBox2_TextChanged again, which now finds the exact match
                ' and hides the list before new_balance runs.
                TextBox2.Text = data_row2("acom")
                new_balance(TextBox2.Text.Trim, now_orderz, date2)
                ListBox3.Visible = False

            ElseIf kk2 > 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row2("acom"))
                Next i
                ListBox3.Visible = True
                ListBox3.BringToFront()
                ListBox3.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2142")
        End Try

    End Sub
    ''' <summary>
    ''' Sums every debt and credit row of the account's own table and shows debt minus credit in
    ''' Label29. An empty name clears Label29, and a table with no rows shows 0. Both cases move
    ''' focus to TextBox7. Any failure, such as a missing table, shows the A2141 message and leaves
    ''' Label29 as it was.
    ''' </summary>
    Sub new_balance(ByVal acount As String, ByVal num As Integer, ByVal date_chek As String)
        Try
            If acount = "" Then
                Label29.Text = ""
                TextBox7.Focus()
                Exit Sub
            End If
            Dim nac As String
            ' The table name is the account name passed through Modify_table three times, each
            ' pass taking the previous result.
            nac = Drarador.Module1.Modify_table(acount)
            nac = Drarador.Module1.Modify_table(nac)
            nac = Drarador.Module1.Modify_table(nac)

            strSQL1 = "select * from " & nac & " order by dedate asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                Label29.Text = "0"
                TextBox7.Focus()
                Exit Sub
            End If
            bd = 0
            bc = 0
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                bd += data_row1("debt")
                bc += data_row1("credit")
            Next i
            ' Example: debts of 500 and 200 and a credit of 300 give balance 400. A non-zero
            ' balance is run through the count format and parsed back into the Decimal field.
            balance = bd - bc
            If balance <> 0 Then
                balance = Format(balance, Drarador.Module1.count)
            Else
                balance = 0
            End If
            Label29.Text = balance
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2141")
        End Try
    End Sub
    Private Sub ToolStripTextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Enter
    End Sub
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Val yields 0 for empty or non-numeric text, so load_fa then gets 0.
            Call load_fa(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub
    ''' <summary>
    ''' With nothing selected, TextBox2 becomes empty and new_balance clears Label29.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.DoubleClick
        TextBox2.Text = ListBox3.SelectedItem
        Call new_balance(TextBox2.Text.Trim, now_orderz, date2)
        ListBox3.Visible = False
        TextBox7.Focus()
    End Sub
    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Enter
        ' Entering the list preselects its first item. With exactly one item, that account is
        ' taken at once without waiting for Enter.
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)
            If ListBox3.Items.Count = 1 Then
                TextBox2.Text = ListBox3.SelectedItem
                Call new_balance(TextBox2.Text.Trim, now_orderz, date2)
                ListBox3.Visible = False
                TextBox7.Focus()
            End If
        End If
    End Sub
    Private Sub ListBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox3.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Call ListBox3_DoubleClick(sender, e)
        End If
        ' Escape leaves TextBox2 as typed and selects all its text so it can be retyped.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListBox3.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub
    Private Sub amllau()
        Try
            Dim data_set As New DataSet
            Dim strSQL As String, kk1 As Integer = 0
            ' The grid stays disabled while the picker is open. It is re-enabled on an empty
            ' currency list or an error, on Escape, or after a pick in column 1.
            DataGridView2.Enabled = False

            ListBox1.Items.Clear()
            strSQL = "select * from currency "
            Dim connection As New SqlConnection(CSUD)
            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)

            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk1 = data_set.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                DataGridView2.Enabled = True
                Exit Sub
            End If
            For i As Integer = 0 To kk1
                data_row2 = data_set.Tables(0).Rows(i)
                ' Only currency names are listed; ListBox1_DoubleClick looks each one up again by
                ' name when it is picked.
                ListBox1.Items.Add(data_row2("cname"))

            Next
            GroupBox2.Visible = True
            GroupBox2.BringToFront()
            ListBox1.SetSelected(0, True)
            ListBox1.Focus()
        Catch ex As Exception
            DataGridView2.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2363")
        End Try
    End Sub
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Call ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            GroupBox2.Visible = False
            DataGridView2.Enabled = True
            DataGridView2.Focus()
        End If
    End Sub
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim por As Integer = DataGridView2.CurrentCell.ColumnIndex
        uu = DataGridView2.CurrentRow.Index
        ' A pick acts only when the current cell is in column 1. In any other column, nothing
        ' happens and the grid stays disabled.
        If por = 1 Then
            DataGridView2.Item(1, uu).Value = ListBox1.SelectedItem.ToString.Trim
            strSQL = "select * from currency where cname = @cname"

            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@cname", DataGridView2.Item(1, uu).Value)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ' With several currencies of the same name, the last row's cnumber goes into column 2.
            ' With none, column 1 is overwritten with 1.
            If kk >= 0 Then
                data_row = data_set.Tables(0).Rows(kk)
                DataGridView2.Item(2, uu).Value = data_row("cnumber")
            Else
                DataGridView2.Item(1, uu).Value = 1
            End If

            GroupBox2.Visible = False
            DataGridView2.Enabled = True
            DataGridView2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Lists every active account, ordered by fraction rather than by name, so a choice can be made
    ''' without typing. The choice itself goes through the ListBox3 handlers.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        Try
            ListBox3.Visible = True
            ListBox3.BringToFront()
            Dim data_set As New DataSet
            Dim strSQL As String, ii As Integer

            Dim Tx As String = TextBox2.Text.Trim
            ListBox3.Items.Clear()
            strSQL = "select * from treetable where cchek = 1 order by fraction asc"
            data_set = New DataSet
            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
            data_adapter.Fill(data_set)
            For i = 0 To data_set.Tables(0).Rows.Count - 1
                data_row2 = data_set.Tables(0).Rows(i)
                ListBox3.Items.Add(data_row2("acom"))
            Next
            ListBox3.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2144")
        End Try
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim forma As New Form72
        ' Form72 opens only when m_count is 0. This form closes in either case.
        If m_count = 0 Then forma.Show()
        Me.Close()
    End Sub
End Class
