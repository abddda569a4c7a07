' Builds an account-balance report. Accounts are chosen from treetable by name, group, agent or
' subtree. For each one, the code sums the debit and credit rows of that account's own ledger
' table between two dates, can add an opening balance, and writes one grid row if the account
' passes the sign filter. ToolStripButton1_Click picks the accounts and calls rep_row once per
' account. rep_row appends rows and advances the shared index rowi11, and lap_datagridveiw1 then
' records the last filled row in cr11 so the totals can be summed. Printing copies the grid into
' the caltevik table, stores a header picture through r_print_photo, and picks a report layout
' from the visible columns. Adapters, data sets and counters are form-level fields that several
' handlers reuse, so one handler's query overwrites what another left there.
Imports System.Data.SqlClient
Public Class Form180
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Adapters, data sets and rows are paired by their numeric suffix. Each query creates a fresh
    ''' adapter and data set, and the same pair is reused by different methods, so nothing left in
    ''' them is meant to survive into the next call.
    ''' </summary>
    Dim data_adapter8 As SqlDataAdapter
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set8 As New DataSet
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row As DataRow
    Dim data_row8 As DataRow
    Dim data_row7 As DataRow
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL7 As String
    Dim strSQL8 As String
    Dim strSQL6 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kkN holds the last row index of its query's first table, which is the row count minus
    ''' one. So -1 means no rows and 0 means exactly one, and a loop from 0 to kkN does not run at
    ''' all on -1.
    ''' </summary>
    Dim kk8 As Integer
    Dim kk7 As Integer
    Dim kk6 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer

    Dim todydate As String
    Dim strtdate As String
    Dim enddate As String
    Dim now_date As String
    Dim item As ListViewItem
    ''' <summary>
    ''' Index of the last grid row whose second cell is filled. lap_datagridveiw1 sets it for the
    ''' totals and ToolStripButton2_Click overwrites it for printing; -1 means no filled rows.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Index of the grid row that rep_row wrote last. It starts at -1 so the first added row
    ''' becomes index 0, and ToolStripButton1_Click resets it because the grid is cleared at the
    ''' same time.
    ''' </summary>
    Dim rowi11 As Integer = -1
    ''' <summary>
    ''' r_tot12 is the current account's period net, debits minus credits in range. r_tot121 adds up
    ''' r_tot12 over the rows rep_row keeps, while ii_r_tot1 and ii_tot_180 collect opening and
    ''' closing balances.
    ''' </summary>
    Dim r_tot12 As Decimal
    Dim r_tot121 As Decimal
    Dim ii_tot_180 As Decimal
    Dim ii_r_tot1 As Decimal
    ''' <summary>
    ''' Account number, taken from Column9, of the row last released with the mouse; the
    ''' double-click handler looks it up.
    ''' </summary>
    Dim mhm1 As String
    ''' <summary>
    ''' Prepares the form: applies the menu renderer, sets column visibility, seeds 200 blank rows
    ''' so the grid looks filled before any run, sets the date range from ffdate to now, and fills
    ''' the three filter lists. Any failure along the way stops the remaining steps and is shown in
    ''' a message box.
    ''' </summary>
    Private Sub Form180_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            showww_col()
            ' Blank rows are added before striping and numbering so those two helpers act on them;
            ' ToolStripButton1_Click clears them before writing results.
            DataGridView1.Rows.Add(200)
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now()
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ComboBox3.Items.Clear()
            ' Groups come from libraa12 in taa01 order. The taa04 text listed here is what the
            ' group branch of the report compares with treetable.trea16.
            strSQL1 = "select * from libraa12 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For ii = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(ii)
                ' The blank entry is added only when the query returns rows, so an empty table
                ' leaves the list with no items at all. When present, choosing the blank entry
                ' clears this filter.
                If ii = 0 Then
                    ComboBox3.Items.Add("")
                End If
                ComboBox3.Items.Add(data_row1("taa04"))
            Next ii
            ComboBox1.Items.Clear()
            ' Agents are employees flagged agent = 1. The chosen ename is later matched against
            ' treetable.trea14.
            strSQL1 = "select * from employee where agent = 1 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For ii = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(ii)
                If ii = 0 Then
                    ComboBox1.Items.Add("")
                End If
                ComboBox1.Items.Add(data_row1("ename"))
            Next ii
            ComboBox5.Items.Clear()
            strSQL8 = "select * from drarador026 "
            data_adapter8 = New SqlDataAdapter(strSQL8, CSUD)
            data_set8 = New DataSet
            data_adapter8.Fill(data_set8)
            kk8 = data_set8.Tables(0).Rows.Count - 1
            For ii = 0 To kk8
                data_row8 = data_set8.Tables(0).Rows(ii)
                If ii = 0 Then
                    ' This sentinel first entry must match, character for character, the literal
                    ' that rep_row compares against. Any other text is used as a branch value for
                    ' acunt11.
                    ComboBox5.Items.Add("عرض الكل")
                End If
                Me.ComboBox5.Items.Add(data_row8("taa01"))
            Next ii
            ComboBox5.Text = "عرض الكل"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4313")
        End Try
    End Sub

    ''' <summary>
    ''' Remembers the account number of the current row, read from Column9 where rep_row stores it.
    ''' The MouseUp of a double-click's first click runs before MouseDoubleClick, so mhm1 already
    ''' names the row being double-clicked.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then
                Return
            End If
            Dim columnIndex As Integer
            Dim rowIndex As Integer
            ' CurrentCell or CurrentRow can be Nothing when the click lands outside the cells. The
            ' inner Catch then returns and leaves mhm1 as it was.
            Try
                columnIndex = DataGridView1.CurrentCell.ColumnIndex
                rowIndex = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Return
            End Try
            ' On blank padding rows Column9 is empty, so mhm1 becomes Nothing and the double-click
            ' lookup sends an empty string.
            mhm1 = DataGridView1.Rows(rowIndex).Cells("Column9").Value
ch21:
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4907")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detailed statement, Form16, for the remembered account with the same date range.
    ''' It goes ahead only when exactly one treetable row has that number (kk1 = 0); no match or
    ''' duplicates do nothing.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        Try
            strSQL1 = "select * from treetable where anumber = @anumber "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@anumber", If(mhm1, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                data_row = data_set2.Tables(0).Rows(kk1)
                ' Form16 is shown first, then its dates and account name are filled in. Its
                ' ToolStripButton1 is clicked last, so that click runs with the copied values.
                Dim rep As New Form16
                rep.Show()
                rep.DateTimePicker1.Value = DateTimePicker1.Value
                rep.DateTimePicker2.Value = DateTimePicker2.Value
                rep.TextBox1.Text = data_row("acom")
                rep.ToolStripButton1.PerformClick()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4906")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers of dgv, skipping the grid's new-row
    ''' placeholder so the count matches real rows. The header width is set on DataGridView1 itself,
    ''' whichever grid is passed.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62
            Dim counter As Integer = 1
            ' Number the row headers.
            For Each rw As DataGridViewRow In dgv.Rows
                If Not rw.IsNewRow Then
                    rw.HeaderCell.Value = counter.ToString()
                    counter = counter + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Stripes rows in turn, Lavender at index 0, so even indexes are Lavender and odd ones White;
    ''' kk remembers which color the previous row took. Colors belong to each row object, so they
    ''' must be reapplied after every rebuild or sort.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim kk As Integer
            For ii = 0 To dgv.Rows.Count - 1
                If (ii = 0) Then
                    dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Lavender
                    kk = 1
                Else
                    If kk = 1 Then
                        dgv.Rows(ii).DefaultCellStyle.BackColor = Color.White
                        kk = 0
                    Else
                        dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Lavender
                        kk = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

  
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Live search as the user types: every account whose acom contains the trimmed text anywhere
    ''' is listed in ListBox1, sorted by aname, and the list is brought over the other controls.
    ''' Empty text or no match hides the list. The text sits inside the LIKE pattern, so % or _
    ''' typed by the user still act as wildcards.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            Dim tt As String
            tt = TextBox1.Text.Trim
            ListBox1.Items.Clear()
            If tt = "" Then
                ListBox1.Visible = False
                Return
            End If
            strSQL2 = "select * from treetable where acom like '%' + @acom + '%' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", tt)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 >= 0 Then
                For ii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(ii)
                    ListBox1.Items.Add(data_row2("acom"))
                Next ii
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
ch21:
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4314")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen account into TextBox1 and hides the list. Order matters: setting the text
    ''' fires TextChanged, which may show the list again, so hiding it afterwards is what leaves it
    ''' closed.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Preselects the first entry when the list gains focus, so pressing Enter right away has an
    ''' item to take. An empty list is left alone because SetSelected(0) needs at least one item.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count < 1 Then Return
        ListBox1.SetSelected(0, True)
    End Sub
    ''' <summary>
    ''' Enter (13) acts like a double-click. Escape (27) closes the list and gives focus back to
    ''' TextBox1 with its text selected for retyping.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible() = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Escape in the text box clears both the list and the text. Clearing the text also fires
    ''' TextChanged, which hides the list again.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox1.Items.Clear()
            ListBox1.Visible() = False
            TextBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs the report. It resets totals and the row index, turns both pickers into yyyy/MM/dd
    ''' strings that every ledger query compares with dedate, and clears the grid. It then picks one
    ''' of five account selections from which of TextBox1 (account), ComboBox3 (group) and ComboBox1
    ''' (agent) are filled, calling rep_row once per account. If no pattern matches, for example
    ''' when all three are empty, no account is processed and the totals come out zero.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Cursor = Cursors.WaitCursor
            r_tot121 = 0
            ii_r_tot1 = 0
            ii_tot_180 = 0
            rowi11 = -1
            ' Both date strings are set before any rep_row call because rep_row reads them from
            ' these fields.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            DataGridView1.Rows.Clear()
            r_tot12 = 0
            showww_col()
            Dim tt, tt1, fra, tt10, tt11 As String
            ' Account name only: an exact match on acom. If several rows share the name, kk2
            ' points at the last one and that row is used.
            If TextBox1.Text.Trim <> "" And ComboBox3.Text = "" And ComboBox1.Text = "" Then
                tt = TextBox1.Text.Trim
                If tt = "" Then
                    Return
                End If
                strSQL2 = "select * from treetable where acom = @acom "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", tt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    MsgBox("الرجاء التحقق من اسم الحساب", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TextBox1.Select()
                    TextBox1.Focus()
                    Return
                ElseIf kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' A cchek of "0" or "1" marks an account reported on its own. Any other value
                    ' is treated as a parent, and every account whose fraction starts with the
                    ' parent's fraction and has cchek 0 or 1 is reported instead. AND binds
                    ' tighter than OR, so the query reads (prefix and cchek 0) or (prefix and
                    ' cchek 1). Example: a parent with fraction 12 pulls in 121, 1203 and so on,
                    ' in fraction order.
                    If data_row2("cchek") = "1" Or data_row2("cchek") = "0" Then
                        Call rep_row(data_row2("anumber"), data_row2("aname"), data_row2("acom"), data_row2("aprim"))
                    Else
                        fra = data_row2("fraction")
                        strSQL3 = "select * from treetable where fraction like @fra + '%' and cchek = '0' or fraction like @fra + '%' and cchek = '1' " & _
                        "order by fraction"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@fra", fra)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For ii = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ii)
                            ' Children are passed the parent's aprim, not their own, so Column10
                            ' shows the parent's value on each of their rows.
                            Call rep_row(data_row3("anumber"), data_row3("aname"), data_row3("acom"), data_row2("aprim"))
                        Next ii
                    End If
                End If
            ElseIf TextBox1.Text.Trim = "" And ComboBox3.Text <> "" And ComboBox1.Text = "" Then
                tt = ComboBox3.Text
                strSQL2 = "select * from treetable where trea16 = @trea16 order by fraction"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea16", tt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For ii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(ii)
                    Call rep_row(data_row2("anumber"), data_row2("aname"), data_row2("acom"), data_row2("aprim"))
                Next ii
            ElseIf TextBox1.Text.Trim <> "" And ComboBox3.Text <> "" Then
                tt = ComboBox3.Text
                tt1 = TextBox1.Text.Trim
                strSQL2 = "select * from treetable where trea16 = @trea16 and aprim = @aprim order by fraction"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea16", tt)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@aprim", tt1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For ii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(ii)
                    Call rep_row(data_row2("anumber"), data_row2("aname"), data_row2("acom"), data_row2("aprim"))
                Next ii
            ElseIf TextBox1.Text.Trim = "" And ComboBox3.Text = "" And ComboBox1.Text <> "" Then
                tt10 = ComboBox1.Text.Trim
                strSQL2 = "select * from treetable where trea14 = @trea14 order by fraction"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea14", tt10)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For ii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(ii)
                    Call rep_row(data_row2("anumber"), data_row2("aname"), data_row2("acom"), data_row2("aprim"))
                Next ii
            ElseIf TextBox1.Text.Trim <> "" And ComboBox3.Text = "" And ComboBox1.Text <> "" Then
                tt = TextBox1.Text.Trim
                tt11 = ComboBox1.Text.Trim
                If tt = "" Then
                    Return
                End If
                strSQL2 = "select * from treetable where acom = @acom "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", tt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    MsgBox("الرجاء التحقق من اسم الحساب", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TextBox1.Select()
                    TextBox1.Focus()
                    Return
                ElseIf kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    If data_row2("cchek") = "1" Or data_row2("cchek") = "0" Then
                        Call rep_row(data_row2("anumber"), data_row2("aname"), data_row2("acom"), data_row2("aprim"))
                    Else
                        fra = data_row2("fraction")
                        strSQL3 = "select * from treetable where fraction like @fra + '%' and cchek = '0' and trea14 = @trea14 or fraction like @fra + '%' and cchek = '1' and trea14 = @trea14 " & _
                        "order by fraction"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@fra", fra)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@trea14", tt11)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For ii = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ii)
                            Call rep_row(data_row3("anumber"), data_row3("aname"), data_row3("acom"), data_row2("aprim"))
                        Next ii
                    End If
                End If
            End If
            ' The running totals built inside rep_row are dropped here and rebuilt from the grid,
            ' so the labels cover exactly the rows written. cr11 comes from lap_datagridveiw1;
            ' with no rows it is -1 and the loop body never runs.
            Call lap_datagridveiw1()
            ii_r_tot1 = 0
            r_tot121 = 0
            ii_tot_180 = 0
            For v = 0 To cr11
                ' These cells hold the text that rep_row produced with Format and countn, and
                ' late-bound addition converts it back to numbers. Example: Column2 values of 70,
                ' 0 and -20 give 50 in Label9.
                ii_r_tot1 = ii_r_tot1 + DataGridView1.Rows(v).Cells("Column2").Value
                r_tot121 = r_tot121 + DataGridView1.Rows(v).Cells("Column3").Value
                ii_tot_180 = ii_tot_180 + DataGridView1.Rows(v).Cells("Column11").Value
            Next
            Label9.Text = Format(ii_r_tot1, countn)
            Label2.Text = Format(r_tot121, countn)
            Label11.Text = Format(ii_tot_180, countn)
            ' Striping and numbering are redone after writing so they cover the rows rep_row
            ' added.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4315")
        Finally
            ' Restoring the cursor in Finally resets it on errors, on the early Returns of the
            ' name checks, and on the normal Exit Sub alike.
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Computes one account's balances and, if the account passes the filters, appends a grid row.
    ''' t1 to t4 are the account's number, aname, acom and aprim. t3, passed three times through
    ''' Modify_table, gives the name of the account's ledger table, which is joined into every query
    ''' here, while dates and branch go in as parameters. The opening balance t41, period debit t42,
    ''' period credit t43, net r_tot12 = t42 - t43 and closing t44 = r_tot12 + t41 drive both the
    ''' row's contents and the filter.
    ''' </summary>
    Sub rep_row(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            Dim t33 As String
            Dim t5, t6, t7 As String
            Dim t41, t42, t43, t44, t9, tpayal As Decimal
            t33 = Modify_table(t3)
            t33 = Modify_table(t33)
            t33 = Modify_table(t33)
            ' Opening balance, only when CheckBox5 is ticked: debt minus credit summed over every
            ' ledger row dated before the start date, for one branch (acunt11) or all. Example:
            ' earlier rows with debt 100 and credit 30 give t41 = 70. With the box clear, or no
            ' earlier rows, t41 is zero.
            If CheckBox5.Checked = True Then
                If ComboBox5.Text = "عرض الكل" Then
                    strSQL4 = "select * from " & t33 & " where dedate < @strtdate order by dedate,bkind,orderz"
                Else
                    strSQL4 = "select * from " & t33 & " where acunt11 = @branch and dedate < @strtdate order by dedate,bkind,orderz"
                End If
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                ' @branch is added whichever query text was chosen; only the branch form of the
                ' query refers to it.
                data_adapter4.SelectCommand.Parameters.AddWithValue("@branch", ComboBox5.Text)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 >= 0 Then
                    Dim t40 As Decimal = 0
                    For ii = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(ii)
                        ' Val parses the leading number of each value, so text it cannot read adds
                        ' 0.
                        t40 = CDec(t40) + Val(data_row4("debt")) - Val(data_row4("credit"))
                    Next ii
                    t41 = t40
                Else
                    t41 = Decimal.Zero
                End If
            Else
                t41 = Decimal.Zero
            End If
            ' Period rows are those dated from the start date to the end date inclusive, for one
            ' branch or all.
            If ComboBox5.Text = "عرض الكل" Then
                strSQL5 = "select * from " & t33 & " where dedate >= @strtdate and dedate <= @enddate order by dedate ,bkind,orderz"
            Else
                strSQL5 = "select * from " & t33 & " where acunt11 = @branch and dedate >= @strtdate and dedate <= @enddate order by dedate ,bkind,orderz"
            End If
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@branch", ComboBox5.Text)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            t42 = 0
            t43 = 0
            ' Debits and credits are summed apart because the percentage below needs each one.
            ' Example: debts of 500 and credits of 200 give r_tot12 = 300; with t41 = 70, the
            ' closing balance t44 is 370.
            For ii = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(ii)
                t42 = CDec(t42) + Val(data_row5("debt"))
                t43 = CDec(t43) + Val(data_row5("credit"))
            Next ii
            r_tot12 = t42 - t43
            t44 = r_tot12 + t41
            ' These two totals grow only when CheckBox1 is ticked or the period net is non-zero.
            ' ToolStripButton1_Click afterwards replaces them with sums read from the grid.
            If CheckBox1.Checked = True Then
                ii_r_tot1 = ii_r_tot1 + t41
                ii_tot_180 = ii_tot_180 + t44
            ElseIf CheckBox1.Checked = False And r_tot12 <> 0 Then
                ii_r_tot1 = ii_r_tot1 + t41
                ii_tot_180 = ii_tot_180 + t44
            End If
            ' Latest pure debit up to the end date: rows with credit 0 and a positive debt, in
            ' date and orderz order, so the final row (index kk6) is the most recent. Its amount
            ' and date fill tpayal and t5; if there is none, the amount is 0 and the date empty.
            If ComboBox5.Text = "عرض الكل" Then
                strSQL6 = "select * from " & t33 & " where credit = '0' and debt >'0' and dedate <= @enddate order by dedate ,orderz asc"
            Else
                strSQL6 = "select * from " & t33 & " where acunt11 = @branch and credit = '0' and debt >'0' and dedate <= @enddate order by dedate ,orderz asc"
            End If
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@branch", ComboBox5.Text)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count() - 1
            If kk6 >= 0 Then
                data_row6 = data_set6.Tables(0).Rows(kk6)
                tpayal = data_row6("debt")
                t5 = data_row6("dedate")
            Else
                tpayal = 0
                t5 = ""
            End If
            ' Same lookup for the latest pure credit entry, filling t9 and t6.
            If ComboBox5.Text = "عرض الكل" Then
                strSQL7 = "select * from " & t33 & " where debt = '0' and credit >'0' and dedate <= @enddate order by dedate ,orderz asc"
            Else
                strSQL7 = "select * from " & t33 & " where acunt11 = @branch and debt = '0' and credit >'0' and dedate <= @enddate order by dedate ,orderz asc"
            End If
            data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
            data_adapter7.SelectCommand.Parameters.AddWithValue("@branch", ComboBox5.Text)
            data_adapter7.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set7 = New DataSet
            data_adapter7.Fill(data_set7)
            kk7 = data_set7.Tables(0).Rows.Count() - 1
            If kk7 >= 0 Then
                data_row7 = data_set7.Tables(0).Rows(kk7)
                t9 = data_row7("credit")
                t6 = data_row7("dedate")
            Else
                t9 = 0
                t6 = ""
            End If
            ' t7 is period credits as a percentage of period debits, two decimals, prefixed with a
            ' percent sign. Example: 200 over 500 gives 40.00, stored as %40.00. With no period
            ' debits it is the fixed text 00.00, which avoids dividing by zero.
            If t42 <> 0 Then
                t7 = Format(((t43 * 100) / t42), "n2")
            Else
                t7 = "00.00"
            End If
            t7 = "%" + t7
            ' Row filter. With CheckBox5 ticked the sign is judged on the closing balance t44,
            ' otherwise on the period net r_tot12. RadioButton1 keeps positives, RadioButton2
            ' keeps negatives, and RadioButton3 keeps everything except a zero closing balance
            ' while CheckBox1 is clear. An account that fails is not written, and r_tot121 grows
            ' only with kept rows.
            If CheckBox5.Checked = True Then
                If RadioButton1.Checked = True And t44 > 0 Then
                    ' rowi11 is advanced in step with Rows.Add so it names the row just added. The
                    ' two must stay paired, or the cells land on the wrong row.
                    rowi11 = rowi11 + 1
                    DataGridView1.Rows.Add()
                    ' Column9 gets the account number that the mouse handlers read back; the
                    ' amounts are stored already formatted with countn.
                    DataGridView1.Rows(rowi11).Cells("Column10").Value = t4
                    DataGridView1.Rows(rowi11).Cells("Column9").Value = t1
                    DataGridView1.Rows(rowi11).Cells("Column1").Value = t2
                    DataGridView1.Rows(rowi11).Cells("Column2").Value = Format(t41, countn)
                    DataGridView1.Rows(rowi11).Cells("Column3").Value = Format(r_tot12, countn)
                    DataGridView1.Rows(rowi11).Cells("Column11").Value = Format(t44, countn)
                    DataGridView1.Rows(rowi11).Cells("Column4").Value = Format(tpayal, countn)
                    DataGridView1.Rows(rowi11).Cells("Column5").Value = t5
                    DataGridView1.Rows(rowi11).Cells("Column6").Value = Format(t9, countn)
                    DataGridView1.Rows(rowi11).Cells("Column7").Value = t6
                    DataGridView1.Rows(rowi11).Cells("Column8").Value = t7
                    r_tot121 = r_tot121 + r_tot12
                ElseIf RadioButton2.Checked = True And t44 < 0 Then
                    rowi11 = rowi11 + 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(rowi11).Cells("Column10").Value = t4
                    DataGridView1.Rows(rowi11).Cells("Column9").Value = t1
                    DataGridView1.Rows(rowi11).Cells("Column1").Value = t2
                    DataGridView1.Rows(rowi11).Cells("Column2").Value = Format(t41, countn)
                    DataGridView1.Rows(rowi11).Cells("Column3").Value = Format(r_tot12, countn)
                    DataGridView1.Rows(rowi11).Cells("Column11").Value = Format(t44, countn)
                    DataGridView1.Rows(rowi11).Cells("Column4").Value = Format(tpayal, countn)
                    DataGridView1.Rows(rowi11).Cells("Column5").Value = t5
                    DataGridView1.Rows(rowi11).Cells("Column6").Value = Format(t9, countn)
                    DataGridView1.Rows(rowi11).Cells("Column7").Value = t6
                    DataGridView1.Rows(rowi11).Cells("Column8").Value = t7
                    r_tot121 = r_tot121 + r_tot12
                ElseIf RadioButton3.Checked = True Then
                    If CheckBox1.Checked = False And t44 = 0 Then
                    Else
                        rowi11 = rowi11 + 1
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(rowi11).Cells("Column10").Value = t4
                        DataGridView1.Rows(rowi11).Cells("Column9").Value = t1
                        DataGridView1.Rows(rowi11).Cells("Column1").Value = t2
                        DataGridView1.Rows(rowi11).Cells("Column2").Value = Format(t41, countn)
                        DataGridView1.Rows(rowi11).Cells("Column3").Value = Format(r_tot12, countn)
                        DataGridView1.Rows(rowi11).Cells("Column11").Value = Format(t44, countn)
                        DataGridView1.Rows(rowi11).Cells("Column4").Value = Format(tpayal, countn)
                        DataGridView1.Rows(rowi11).Cells("Column5").Value = t5
                        DataGridView1.Rows(rowi11).Cells("Column6").Value = Format(t9, countn)
                        DataGridView1.Rows(rowi11).Cells("Column7").Value = t6
                        DataGridView1.Rows(rowi11).Cells("Column8").Value = t7
                        r_tot121 = r_tot121 + r_tot12
                    End If
                End If
            Else
                ' Here t41 is zero, so t44 equals r_tot12, and the RadioButton3 test on t44 agrees
                ' with the r_tot12 tests used by the other two options.
                If RadioButton1.Checked = True And r_tot12 > 0 Then
                    rowi11 = rowi11 + 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(rowi11).Cells("Column10").Value = t4
                    DataGridView1.Rows(rowi11).Cells("Column9").Value = t1
                    DataGridView1.Rows(rowi11).Cells("Column1").Value = t2
                    DataGridView1.Rows(rowi11).Cells("Column2").Value = Format(t41, countn)
                    DataGridView1.Rows(rowi11).Cells("Column3").Value = Format(r_tot12, countn)
                    DataGridView1.Rows(rowi11).Cells("Column11").Value = Format(t44, countn)
                    DataGridView1.Rows(rowi11).Cells("Column4").Value = Format(tpayal, countn)
                    DataGridView1.Rows(rowi11).Cells("Column5").Value = t5
                    DataGridView1.Rows(rowi11).Cells("Column6").Value = Format(t9, countn)
                    DataGridView1.Rows(rowi11).Cells("Column7").Value = t6
                    DataGridView1.Rows(rowi11).Cells("Column8").Value = t7
                    r_tot121 = r_tot121 + r_tot12
                ElseIf RadioButton2.Checked = True And r_tot12 < 0 Then
                    rowi11 = rowi11 + 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(rowi11).Cells("Column10").Value = t4
                    DataGridView1.Rows(rowi11).Cells("Column9").Value = t1
                    DataGridView1.Rows(rowi11).Cells("Column1").Value = t2
                    DataGridView1.Rows(rowi11).Cells("Column2").Value = Format(t41, countn)
                    DataGridView1.Rows(rowi11).Cells("Column3").Value = Format(r_tot12, countn)
                    DataGridView1.Rows(rowi11).Cells("Column11").Value = Format(t44, countn)
                    DataGridView1.Rows(rowi11).Cells("Column4").Value = Format(tpayal, countn)
                    DataGridView1.Rows(rowi11).Cells("Column5").Value = t5
                    DataGridView1.Rows(rowi11).Cells("Column6").Value = Format(t9, countn)
                    DataGridView1.Rows(rowi11).Cells("Column7").Value = t6
                    DataGridView1.Rows(rowi11).Cells("Column8").Value = t7
                    r_tot121 = r_tot121 + r_tot12
                ElseIf RadioButton3.Checked = True Then
                    If CheckBox1.Checked = False And t44 = 0 Then
                    Else
                        rowi11 = rowi11 + 1
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(rowi11).Cells("Column10").Value = t4
                        DataGridView1.Rows(rowi11).Cells("Column9").Value = t1
                        DataGridView1.Rows(rowi11).Cells("Column1").Value = t2
                        DataGridView1.Rows(rowi11).Cells("Column2").Value = Format(t41, countn)
                        DataGridView1.Rows(rowi11).Cells("Column3").Value = Format(r_tot12, countn)
                        DataGridView1.Rows(rowi11).Cells("Column11").Value = Format(t44, countn)
                        DataGridView1.Rows(rowi11).Cells("Column4").Value = Format(tpayal, countn)
                        DataGridView1.Rows(rowi11).Cells("Column5").Value = t5
                        DataGridView1.Rows(rowi11).Cells("Column6").Value = Format(t9, countn)
                        DataGridView1.Rows(rowi11).Cells("Column7").Value = t6
                        DataGridView1.Rows(rowi11).Cells("Column8").Value = t7
                        r_tot121 = r_tot121 + r_tot12
                    End If
                End If
            End If
chek21:
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4316")
        End Try
    End Sub

    ''' <summary>
    ''' The body is empty, so the opening-balance columns and labels change only the next time
    ''' showww_col runs, for example at the start of a report run.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged

    End Sub
    
    ''' <summary>
    ''' Each column checkbox reapplies visibility straight away through showww_col.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        showww_col()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        showww_col()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        showww_col()
    End Sub

   
    ''' <summary>
    ''' Maps each checkbox to the columns it controls. CheckBox5 covers the opening and closing
    ''' balance columns (Column2, Column11) and their total labels, CheckBox2 the last debit amount
    ''' and date (Column4, Column5), CheckBox3 the last credit pair (Column6, Column7), and
    ''' CheckBox4 the percentage (Column8). ToolStripButton2_Click reads these Visible flags to
    ''' choose the report layout, so the two must stay in step.
    ''' </summary>
    Sub showww_col()
        If CheckBox5.Checked = True Then
            Column2.Visible = True
            Column11.Visible = True
            Label10.Visible = True
            Label9.Visible = True
            Label12.Visible = True
            Label11.Visible = True
        Else
            Column2.Visible = False
            Column11.Visible = False
            Label10.Visible = False
            Label9.Visible = False
            Label12.Visible = False
            Label11.Visible = False
        End If
        If CheckBox2.Checked = True Then
            Column4.Visible = True
            Column5.Visible = True
        Else
            Column4.Visible = False
            Column5.Visible = False
        End If

        If CheckBox3.Checked = True Then
            Column6.Visible = True
            Column7.Visible = True
        Else
            Column6.Visible = False
            Column7.Visible = False
        End If
        If CheckBox4.Checked = True Then
            Column8.Visible = True
        Else
            Column8.Visible = False
        End If
        ' Column10, holding aprim, shows only for a group-only selection. Its visibility is
        ' decided at the time showww_col runs, which is at the start of each report run.
        If TextBox1.Text.Trim = "" And ComboBox3.Text <> "" Then
            Column10.Visible = True
        Else
            Column10.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Prepares and previews the printed report. It calls delet_caltevik_n for caltevik with
    ''' hamza40 and tarkhname, then inserts one caltevik row per grid row carrying header fields,
    ''' filter values, totals and a 1-based row number. Next it stores the header picture, puts an
    ''' rdlc layout name in lode_rep based on which columns are visible, and shows Form76.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' Count minus 2 stops one row short of the grid's last row. The copy loop then runs
            ' over rows 0 to cr11, replacing the value set by lap_datagridveiw1.
            cr11 = DataGridView1.Rows.Count - 2
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim bbb, ccc As String
            ' ccc holds a fixed caption when bas63 is empty or 0 and is empty otherwise; it is
            ' sent with every row.
            If bas63 = "" Then
                ccc = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                ccc = "برنامج ليبرا للمحاسبة"
            Else
                ccc = ""
            End If
            bbb = "تقرير اظهار ارصدة الحسابات"
            ' Header settings for this report are found by the title bbb and the current user. A
            ' null user_name is sent as an empty string.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", bbb)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For ii = 0 To cr11
                Dim t300 As Integer = ii + 1
                ' Exactly one settings row (kk3 = 0) supplies the 50 header fields, except the
                ' fortieth, which always takes tarkhname, the same value passed with hamza40 to
                ' delet_caltevik_n at the top. No settings row, or several, send blanks in those
                ' places instead.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' After the header fields come ccc, the account text, the group, the two date
                    ' strings and the period total from Label2. Then come the grid cells in column
                    ' order 10, 9, 1, 2, 3, 4, 5, 6, 7, 8, then t300, then Column11, then the
                    ' opening and closing totals from Label9 and Label11, and the rest is padding.
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), _
                    data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), _
                    data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), _
                    data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), _
                    data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), _
                    data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), _
                    data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), _
                    data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), _
                    data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), _
                    data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), _
                    data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), _
                    data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), _
                    data_row("hamza50"), ccc, TextBox1.Text.Trim, ComboBox3.Text.Trim, strtdate, enddate, _
                    Label2.Text, DataGridView1.Rows(ii).Cells("Column10").Value, _
                    DataGridView1.Rows(ii).Cells("Column9").Value, DataGridView1.Rows(ii).Cells("Column1").Value, _
                    DataGridView1.Rows(ii).Cells("Column2").Value, DataGridView1.Rows(ii).Cells("Column3").Value, _
                    DataGridView1.Rows(ii).Cells("Column4").Value, DataGridView1.Rows(ii).Cells("Column5").Value, _
                    DataGridView1.Rows(ii).Cells("Column6").Value, DataGridView1.Rows(ii).Cells("Column7").Value, _
                    DataGridView1.Rows(ii).Cells("Column8").Value, t300, DataGridView1.Rows(ii).Cells("Column11").Value, _
                    Label9.Text, Label11.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, _
                    "", "", "", "", "", "", "", "", "", "", ccc, TextBox1.Text.Trim, ComboBox3.Text.Trim, strtdate, enddate, _
                    Label2.Text, DataGridView1.Rows(ii).Cells("Column10").Value, _
                    DataGridView1.Rows(ii).Cells("Column9").Value, DataGridView1.Rows(ii).Cells("Column1").Value, _
                    DataGridView1.Rows(ii).Cells("Column2").Value, DataGridView1.Rows(ii).Cells("Column3").Value, _
                    DataGridView1.Rows(ii).Cells("Column4").Value, DataGridView1.Rows(ii).Cells("Column5").Value, _
                    DataGridView1.Rows(ii).Cells("Column6").Value, DataGridView1.Rows(ii).Cells("Column7").Value, _
                    DataGridView1.Rows(ii).Cells("Column8").Value, t300, DataGridView1.Rows(ii).Cells("Column11").Value, _
                    Label9.Text, Label11.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next ii
            ' The header picture is stored before the layout is picked; r_print_photo replaces the
            ' whole contents of hamzaphp each time.
            Call r_print_photo(bbb)
            ' Layout choice: the first visibility pattern that matches wins, and any pattern not
            ' listed falls back to Report201.rdlc. With Column10 visible, both outcomes are
            ' Report201.rdlc. Example: every column visible except Column8 (CheckBox4 clear) and
            ' Column10 selects Report196.rdlc.
            If Column10.Visible = True Then
                If Column10.Visible = True And Column9.Visible = True And Column1.Visible = True And Column2.Visible = True _
                    And Column3.Visible = True And Column4.Visible = True And Column5.Visible = True _
                    And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True Then
                    lode_rep = "Report201.rdlc"
                Else
                    lode_rep = "Report201.rdlc"
                End If
            ElseIf Column10.Visible = False Then
                If Column9.Visible = True And Column1.Visible = True And Column2.Visible = True _
                    And Column3.Visible = True And Column4.Visible = True And Column5.Visible = True _
                    And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True Then
                    lode_rep = "Report192.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = True _
                    And Column3.Visible = True And Column4.Visible = True And Column5.Visible = True _
                    And Column6.Visible = True And Column7.Visible = True And Column8.Visible = False Then
                    lode_rep = "Report196.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = False _
                   And Column3.Visible = True And Column4.Visible = True And Column5.Visible = True _
                   And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True Then
                    lode_rep = "Report197.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = False _
                   And Column3.Visible = True And Column4.Visible = True And Column5.Visible = True _
                   And Column6.Visible = True And Column7.Visible = True And Column8.Visible = False Then
                    lode_rep = "Report198.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = True _
                    And Column3.Visible = True And Column4.Visible = False And Column5.Visible = False _
                    And Column6.Visible = False And Column7.Visible = False And Column8.Visible = True Then
                    lode_rep = "Report199.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = False _
                   And Column3.Visible = True And Column4.Visible = False And Column5.Visible = False _
                   And Column6.Visible = False And Column7.Visible = False And Column8.Visible = True Then
                    lode_rep = "Report200.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = False _
                    And Column3.Visible = True And Column11.Visible = False And Column4.Visible = False And Column5.Visible = False _
                    And Column6.Visible = False And Column7.Visible = False And Column8.Visible = False Then
                    lode_rep = "Report201.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = True _
                    And Column3.Visible = True And Column11.Visible = True And Column4.Visible = False And Column5.Visible = False _
                    And Column6.Visible = False And Column7.Visible = False And Column8.Visible = False Then
                    lode_rep = "Report208.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = False _
                   And Column3.Visible = True And Column4.Visible = False And Column5.Visible = False _
                   And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True Then
                    lode_rep = "Report202.rdlc"
                ElseIf Column9.Visible = True And Column1.Visible = True And Column2.Visible = False _
                   And Column3.Visible = True And Column4.Visible = False And Column5.Visible = False _
                   And Column6.Visible = True And Column7.Visible = True And Column8.Visible = False Then
                    lode_rep = "Report203.rdlc"
                Else
                    lode_rep = "Report201.rdlc"
                End If
            End If
            ' lode_rep is assigned before Form76 is created and shown.
            Dim rpp002 As New Form76
            rpp002.Text = "معاينة اظهار أرصدة الحسابات"
            rpp002.Show()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4319")
        End Try
    End Sub
    ''' <summary>
    ''' Finds the last grid row whose second cell is filled and stores its index in cr11. It scans
    ''' from row 0 and stops at the first empty cell; a Nothing value compares equal to "" in Visual
    ''' Basic. Reading past the last row throws, and the empty Catch then ends the scan with cr11 at
    ''' the last index reached. Example: three written rows followed by the placeholder give cr11 =
    ''' 2.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            Dim cc As String
            cr11 = -1
            For i = 0 To 1000000000
                cc = DataGridView1.Rows(i).Cells(1).Value
                If cc = "" Then
                    Exit Sub
                End If
                cr11 = cr11 + 1
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the single picture kept in hamzaphp. All its rows are deleted, and the picture
    ''' stored in hamzaph under the report title is loaded, or wph.jpg from the pp1 folder when
    ''' there is not exactly one match. The picture is shown in PictureBox1, re-encoded in its own
    ''' format and inserted as the only hamzaphp row.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim bb As String
            Call delet_hamzaphp("hamzaphp")
            bb = r_photo
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(bb, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' The previous picture is set aside and disposed only after the new one is assigned,
            ' so PictureBox1 never holds a disposed image.
            Dim old_img As Image = PictureBox1.Image
            If kk4 = 0 Then
                Dim ccc() As Byte
                ccc = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                ' This stream is left open because an image made with Image.FromStream needs its
                ' stream for as long as the image exists.
                Dim mstream As New System.IO.MemoryStream(ccc)
                PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
            Else
                PictureBox1.Image = System.Drawing.Bitmap.FromFile(pp1 & "wph.jpg")
            End If
            If old_img IsNot Nothing Then old_img.Dispose()

            Dim mstream003 As New System.IO.MemoryStream()

            ' Saving in RawFormat keeps the picture's original encoding, so a JPEG is stored as
            ' JPEG bytes.
            PictureBox1.Image.Save(mstream003, PictureBox1.Image.RawFormat)

            Dim arrImage14() As Byte = mstream003.ToArray()

            mstream003.Close()

            Dim connection14 As New SqlConnection(CSUD)

            Dim command15 As New SqlCommand()

            Dim strSQL51 As String


            strSQL51 = "INSERT INTO hamzaphp(Photo)VALUES " & _
            "(@Photo)"

            Dim myCmd15 As SqlCommand = New SqlCommand(strSQL51, connection14)

            ' The bytes are sent as an Image-typed parameter, so the binary data never appears in
            ' the SQL text.
            myCmd15.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage14

            ' The connection is closed in Finally even when the insert fails; the error then
            ' reaches the outer Catch and is shown.
            Try
                connection14.Open()

                myCmd15.ExecuteNonQuery()
            Finally
                connection14.Close()
            End Try
chek7:
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4322")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2; a null t2 is sent as an empty
    ''' string. Table and column names are joined into the SQL text and only the value is a
    ''' parameter. The connection on the shared oCmd is opened before the Try, so an open failure
    ''' goes to the caller's handler rather than to this one.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL5 As String
        strSQL5 = "delete from " + table_name + " where " + t1 + " = @value"
        Dim command5 As New SqlCommand(strSQL5, oCmd.Connection)
        command5.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            command5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4321")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties table_name completely; r_print_photo relies on this so that hamzaphp ends with only
    ''' the picture it inserts.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL5 As String
        strSQL5 = "delete from " + table_name
        Dim command5 As New SqlCommand(strSQL5, oCmd.Connection)
        Try
            command5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sorting moves row objects, so stripes and header numbers are reapplied to match the new
    ''' order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As System.EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' Lists the parent accounts, those whose cchek is neither '0' nor '1', in fraction order, and
    ''' moves focus to the list. Enter or a double-click then puts one into TextBox1, and a report
    ''' run on it covers its whole subtree.
    ''' </summary>
    Private Sub Label8_Click(sender As System.Object, e As System.EventArgs) Handles Label8.Click
        Try
            ListBox1.Items.Clear()
            strSQL1 = "select * from treetable where cchek <> '0' and cchek <> '1' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                For ii = 0 To kk1
                    data_row = data_set2.Tables(0).Rows(ii)
                    ListBox1.Items.Add(data_row("acom"))
                Next ii
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Focus()
            Else
                ListBox1.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4411")
        End Try
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
   
    End Sub

    ''' <summary>
    ''' Picking an agent clears the group because the report's agent selections need ComboBox3
    ''' empty. Choosing the blank agent entry leaves the group as it is.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text.Trim <> "" Then
            ComboBox3.Text = ""
        End If
    End Sub
End Class
