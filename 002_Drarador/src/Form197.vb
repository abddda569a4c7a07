' Builds an aging table of account debit balances. ToolStripButton1_Click turns the report date
' and a period length into seven back-to-back date windows. It picks accounts by name, by a
' category from libraa12 or by an agent, and calls rep_row once per account. rep_row queries that
' account's ledger table, spreads its balance over the windows and adds one grid row. The window
' dates, column captions and row counter are form fields, so rep_row and the print button depend
' on ToolStripButton1 having run first. ToolStripButton2 writes the grid, totals and captions into
' the caltevik table, stores a header image and opens Form76.
Imports System
Imports System.IO
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.IO.Ports
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Public Class Form197
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' The adapters, datasets and rows below are shared by all handlers. Each query replaces the
    ''' adapter and dataset of its number, so a row read from one is valid only until the next query
    ''' with that number; rep_row and r_print_photo both use the fourth set.
    ''' </summary>
    Private data_adapter7 As SqlDataAdapter
    Private data_adapter6 As SqlDataAdapter
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Private data_row As DataRow
    Private data_row7 As DataRow
    Private data_row6 As DataRow
    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow
    Private strSQL7, strSQL6, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    ''' <summary>
    ''' Each kk holds Rows.Count - 1, the last row index, so an empty result gives -1 and a loop
    ''' "For 0 To kk" runs no times.
    ''' </summary>
    Dim kk7, kk6, kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' Start (_fist) and end (_end) dates of the seven windows, as yyyy/MM/dd text.
    ''' ToolStripButton1_Click fills them and rep_row reads them; f7_fist has no partner because the
    ''' oldest window is open-ended and ends on that date.
    ''' </summary>
    Dim f1_fist, f1_end As String
    Dim f2_fist, f2_end As String
    Dim f3_fist, f3_end As String
    Dim f4_fist, f4_end As String
    Dim f5_fist, f5_end As String
    Dim f6_fist, f6_end As String
    Dim f7_fist As String
    ''' <summary>
    ''' Index of the last grid row rep_row wrote; -1 means no row yet, so the next Rows.Add lands at
    ''' index 0.
    ''' </summary>
    Dim rowi11 As Integer
    ''' <summary>
    ''' p_name_c1 to p_name_c7 are the bucket captions sent to the printed report by
    ''' ToolStripButton2; acc_nname is the account number of the grid row last released by the mouse
    ''' and is used by ToolStripMenuItem3_Click.
    ''' </summary>
    Dim p_name_c1, p_name_c2 As String
    Dim p_name_c3, p_name_c4 As String
    Dim p_name_c5, p_name_c6 As String
    Dim p_name_c7, acc_nname As String
    Private Sub Form197_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' Adds 200 blank striped and numbered rows so the grid looks filled before the first
            ' run; ToolStripButton1_Click clears them.
            DataGridView1.Rows.Add(200)
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ComboBox3.Items.Clear()
            ' ComboBox3 lists taa04 values in taa01 order, which RadioButton2 matches against
            ' treetable.trea16. The leading blank item is added only when the table has rows.
            strSQL1 = "select * from libraa12 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For k = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(k)
                If k = 0 Then
                    ComboBox3.Items.Add("")
                End If
                ComboBox3.Items.Add(data_row1("taa04"))
            Next
            ComboBox1.Items.Clear()
            ' ComboBox1 lists the names of employees flagged as agents, which RadioButton3 matches
            ' against treetable.trea14.
            strSQL1 = "select * from employee where agent = 1 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For k = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(k)
                If k = 0 Then
                    ComboBox1.Items.Add("")
                End If
                ComboBox1.Items.Add(data_row1("ename"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "DorroRio - A4458")
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form16 for the account last picked in the grid, fills in its name and date range, and
    ''' triggers its own ToolStripButton1.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Try
            Dim namefo As New Form16
            ' Show runs before the controls are set, so the new form has loaded before its fields
            ' are filled and its button clicked.
            namefo.Show()
            ' A missing acc_nname becomes "", which can only match an empty anumber. If several
            ' rows match, the last one's acom is used, and rows with cchek 2 are left out.
            strSQL1 = "select * from treetable where anumber = @anumber AND cchek <> 2 order by anumber "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@anumber", If(acc_nname, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                namefo.TextBox1.Text = data_row2("acom")
            Else
                namefo.TextBox1.Text = ""
            End If
            ' The range runs from the shared ffdate to now. PerformClick then runs Form16's button
            ' handler as if the user had clicked it.
            namefo.DateTimePicker1.Text = ffdate
            namefo.DateTimePicker2.Value = Now
            namefo.CheckBox2.Checked = True
            namefo.ToolStripButton1.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "DorroRio - A5401")
        End Try
    End Sub
    ''' <summary>
    ''' Header numbers follow row order and skip the new-row placeholder; call again after rows are
    ''' added or removed.
    ''' </summary>
    Sub AutoNumberDataGridRows(dgv As DataGridView)
        ' For each row in the DGV, set the HeaderCell text to
        ' the row index + 1 (so that it starts with 1, not 0)
        Try
            ' Sets the header width on DataGridView1 itself, whichever grid is passed in.
            DataGridView1.RowHeadersWidth = 62
            Dim i As Integer = 1

            For Each dgr As DataGridViewRow In dgv.Rows
                ' Make sure we're not numbering the '*' row
                If Not dgr.IsNewRow Then
                    dgr.HeaderCell.Value = i.ToString()
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Remembers the account number (Column10, written by rep_row) of the current row for
    ''' ToolStripMenuItem3_Click. If there is no current cell or the read fails, acc_nname keeps its
    ''' previous value.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim k_cel1, k_row1 As Integer
            Try
                k_cel1 = DataGridView1.CurrentCell.ColumnIndex
                k_row1 = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                acc_nname = DataGridView1.Rows(k_row1).Cells("Column10").Value
            Catch ex As Exception
                Exit Sub
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "DorroRio - A2592")
        End Try
    End Sub
    ''' <summary>
    ''' Stripes rows from the top: indexes 0, 2, 4… are Lavender and 1, 3, 5… are White, with j1
    ''' flipping on each row. Colors are set per row, so it must run again after the grid is
    ''' refilled.
    ''' </summary>
    Sub coloring_rows_DataGridView(dgv As DataGridView)
        Try
            Dim j1 As Integer
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    j1 = 1
                Else
                    If j1 = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                        j1 = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        j1 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "DorroRio - A2135")
        End Try

    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Live search: every edit reruns a contains-match on acom and lists the hits sorted by aname;
    ''' blank input or no hits hides the list.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim t As String = TextBox1.Text.Trim
            ListBox1.Items.Clear()
            If t = "" Then
                ListBox1.Visible = False
            Else
                strSQL2 = "select * from treetable where acom like @acom order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                ' Wrapping the trimmed text in % makes LIKE match it anywhere in acom; typing "ab"
                ' finds both "abc" and "xab".
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & t & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox1.Visible = False
                ElseIf kk2 >= 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2("acom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "DorroRio - A4459")
        End Try
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Escape (character 27) hides the suggestions and clears the text; clearing the text also
        ' fires TextChanged, which keeps the list hidden.
        If e.KeyChar = Chr(27) Then
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            TextBox1.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Setting Text fires TextChanged, which reruns the search and can show the list again; hiding
    ''' it afterwards is what leaves it closed.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
    End Sub
    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        ' Preselects the first entry so Enter works at once when focus arrives from Label8_Click.
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
        End If

    End Sub
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter (13) acts like a double-click; Escape (27) closes the list and returns to the text
        ' box with its text selected for retyping.
        If e.KeyChar = Chr(13) Then
            Call ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If

    End Sub
    ''' <summary>
    ''' Runs the aging report. It builds the seven windows and their captions, chooses accounts by
    ''' the checked mode, calls rep_row for each, then restripes, renumbers and totals the grid.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim tarkh_h1 As String
            Dim acc_fraction As String
            Dim datz As New DateTimePicker
            ' Dates go out as yyyy/MM/dd text because rep_row compares them with dedate as
            ' strings.
            tarkh_h1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim wjh13 As String = Format(DateTimePicker1.Value, "MM/dd")
            ' The picker only serves as a date holder so AddDays can be applied to the report date
            ' D.
            datz.Value = tarkh_h1
            Dim k As Integer
            Dim oo As Integer
            Dim tic, tac, tcc, ttc, tec, ttct, taht As String
            ' k becomes minus the period length n whatever sign is typed; non-numeric text gives n
            ' = 0. oo is the running day offset from D.
            k = Val(TextBox2.Text.Trim)
            k = Math.Abs(k)
            k = k * -1
            oo = k
            f1_end = tarkh_h1
            ' Window 1 is D-n to D, both ends included. With n = 30 the windows are D-30..D,
            ' D-61..D-31, D-92..D-62, D-123..D-93, D-154..D-124 and D-185..D-155. The last one
            ' covers every date up to D-186.
            f1_fist = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            Dim wjh14 As String = Format(datz.Value.AddDays(oo), "MM/dd")
            ' Header captions show n times the window number and the MM/dd range; the p_name_c
            ' versions hold the same parts in another order for the printed report.
            tic = Math.Abs(k) & " يوم " & wjh13 & "-" & wjh14
            p_name_c1 = " يوم " & Math.Abs(k) & " " & wjh14 & "-" & wjh13
            ' Each later window ends one day before the previous start (oo - 1) and starts n days
            ' earlier (oo + k), so windows never overlap or leave gaps.
            oo = oo - 1
            f2_end = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh14 = Format(datz.Value.AddDays(oo), "MM/dd")
            oo = oo + k
            f2_fist = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh13 = Format(datz.Value.AddDays(oo), "MM/dd")
            tac = (Math.Abs(k) * 2) & " يوم " & wjh14 & "-" & wjh13
            p_name_c2 = " يوم " & (Math.Abs(k) * 2) & " " & wjh13 & "-" & wjh14
            oo = oo - 1
            f3_end = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh14 = Format(datz.Value.AddDays(oo), "MM/dd")
            oo = oo + k
            f3_fist = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh13 = Format(datz.Value.AddDays(oo), "MM/dd")
            tcc = (Math.Abs(k) * 3) & " يوم " & wjh14 & "-" & wjh13
            p_name_c3 = " يوم " & (Math.Abs(k) * 3) & " " & wjh13 & "-" & wjh14
            oo = oo - 1
            f4_end = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh14 = Format(datz.Value.AddDays(oo), "MM/dd")
            oo = oo + k
            f4_fist = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh13 = Format(datz.Value.AddDays(oo), "MM/dd")
            ttc = (Math.Abs(k) * 4) & " يوم " & wjh14 & "-" & wjh13
            p_name_c4 = " يوم " & (Math.Abs(k) * 4) & " " & wjh13 & "-" & wjh14
            oo = oo - 1
            f5_end = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh14 = Format(datz.Value.AddDays(oo), "MM/dd")
            oo = oo + k
            f5_fist = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh13 = Format(datz.Value.AddDays(oo), "MM/dd")
            tec = (Math.Abs(k) * 5) & " يوم " & wjh14 & "-" & wjh13
            p_name_c5 = " يوم " & (Math.Abs(k) * 5) & " " & wjh13 & "-" & wjh14
            oo = oo - 1
            f6_end = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh14 = Format(datz.Value.AddDays(oo), "MM/dd")
            oo = oo + k
            f6_fist = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh13 = Format(datz.Value.AddDays(oo), "MM/dd")
            ttct = (Math.Abs(k) * 6) & " يوم " & wjh14 & "-" & wjh13
            p_name_c6 = " يوم " & (Math.Abs(k) * 6) & " " & wjh13 & "-" & wjh14
            oo = oo - 1
            ' After six windows oo is -6n-6; everything on or before that date falls into the
            ' seventh, open-ended bucket.
            f7_fist = Format(datz.Value.AddDays(oo), "yyyy/MM/dd")
            wjh14 = Format(datz.Value.AddDays(oo), "MM/dd")
            taht = "أكثر من " & (Math.Abs(k) * 7) & " يوم قبل تاريخ " & wjh14
            p_name_c7 = " يوم " & (Math.Abs(k) * 7) & " قبل تاريخ " & wjh14
            ' Rows are cleared and rowi11 reset before any rep_row call, because rep_row writes to
            ' index rowi11 + 1 just after its own Rows.Add.
            DataGridView1.Rows.Clear()
            rowi11 = -1
            Me.Column3.HeaderText = tic
            Me.Column4.HeaderText = tac
            Me.Column5.HeaderText = tcc
            Me.Column6.HeaderText = ttc
            Me.Column7.HeaderText = tec
            Me.Column8.HeaderText = ttct
            Me.Column9.HeaderText = taht
            ' Columns 3 to 9 are the seven bucket columns whose captions were just set.
            DataGridView1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            DataGridView1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            DataGridView1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            DataGridView1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            DataGridView1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            DataGridView1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            DataGridView1.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
            ' Mode 1 reports a single account, matched exactly on acom.
            If RadioButton1.Checked = True Then
                Dim t11 As String = TextBox1.Text.Trim
                ' An empty name leaves before any query; the Finally block still restores the
                ' cursor and progress bar.
                If t11 = "" Then
                    Exit Sub
                End If
                strSQL2 = "select * from treetable where acom = @acom "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", t11)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    MsgBox("الرجاء التحقق من اسم الحساب", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    TextBox1.Select()
                    TextBox1.Focus()
                ElseIf kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' Accounts with cchek 0 or 1 are aged directly. Any other value is treated as
                    ' a group: its fraction is used as a prefix to find the accounts beneath it.
                    If data_row2("cchek") = "1" Or data_row2("cchek") = "0" Then
                        Call rep_row(data_row2("anumber"), data_row2("aname"), data_row2("acom"))
                    Else
                        acc_fraction = data_row2("fraction")
                        ' AND binds tighter than OR, so this reads (prefix and cchek 0) or (prefix
                        ' and cchek 1); both halves need the prefix.
                        strSQL3 = "select * from treetable where fraction like @fraction and cchek = '0' or fraction like @fraction and cchek = '1' order by fraction"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@fraction", acc_fraction & "%")
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For g = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(g)
                            Call rep_row(data_row3("anumber"), data_row3("aname"), data_row3("acom"))
                            ' Sppr gets the current and last index, and the progress bar then
                            ' shows the shared ppr value.
                            Call Sppr(g, kk3)
                            ProgressBar1.Value = ppr
                        Next
                    End If
                End If
            ElseIf RadioButton2.Checked = True Then
                ' Mode 2 ages every account whose trea16 equals the ComboBox3 text, in fraction
                ' order; blank text matches only blank trea16.
                Dim t11 As String = ComboBox3.Text.Trim
                strSQL3 = "select * from treetable where trea16 = @trea16 order by fraction"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@trea16", t11)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For g = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(g)
                    Call rep_row(data_row3("anumber"), data_row3("aname"), data_row3("acom"))
                    Call Sppr(g, kk3)
                    ProgressBar1.Value = ppr
                Next
            ElseIf RadioButton3.Checked = True Then
                ' Mode 3 does the same for trea14 against the chosen agent name.
                Dim t11 As String = ComboBox1.Text.Trim
                strSQL3 = "select * from treetable where trea14 = @trea14 order by fraction"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@trea14", t11)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For g = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(g)
                    Call rep_row(data_row3("anumber"), data_row3("aname"), data_row3("acom"))
                    Call Sppr(g, kk3)
                    ProgressBar1.Value = ppr
                Next
            End If
            ' Restriping and renumbering come after the fill because the grid was cleared.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ' Sums the balance column and all seven bucket columns over every grid row. Blank
            ' cells, which hold zero buckets, count as 0 through Val.
            Dim v1, v2, v3, v4, v5, v6, v7, v8 As Decimal
            For s = 0 To DataGridView1.Rows.Count - 1
                v1 = v1 + Val(DataGridView1.Rows(s).Cells("Column2").Value)
                v2 = v2 + Val(DataGridView1.Rows(s).Cells("Column3").Value)
                v3 = v3 + Val(DataGridView1.Rows(s).Cells("Column4").Value)
                v4 = v4 + Val(DataGridView1.Rows(s).Cells("Column5").Value)
                v5 = v5 + Val(DataGridView1.Rows(s).Cells("Column6").Value)
                v6 = v6 + Val(DataGridView1.Rows(s).Cells("Column7").Value)
                v7 = v7 + Val(DataGridView1.Rows(s).Cells("Column8").Value)
                v8 = v8 + Val(DataGridView1.Rows(s).Cells("Column9").Value)
            Next
            ' Label order follows column order: Label2 is the balance, then Label10, 7, 9, 6, 5,
            ' 4, 3 for buckets 1 to 7. ToolStripButton2 passes them in the same order.
            Label2.Text = v1
            Label10.Text = v2
            Label7.Text = v3
            Label9.Text = v4
            Label6.Text = v5
            Label5.Text = v6
            Label4.Text = v7
            Label3.Text = v8
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "DorroRio - A4460")
        Finally
            ' Runs on success, on error and on the early Exit Sub alike.
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0

        End Try
    End Sub
    ''' <summary>
    ''' Ages one account: t1 is its number, t2 its name, t3 its acom. It reads the account's ledger
    ''' up to the report date for the balance, fills seven bucket amounts by the method chosen with
    ''' RadioButton4 or RadioButton5, and adds a grid row unless the balance filter rejects it.
    ''' </summary>
    Sub rep_row(t1 As String, t2 As String, t3 As String)
        Try
            Dim mtbname As String
            Dim sum1, sum3, sum4, sum5, sum6, sum7 As Decimal
            Dim sum_6, sum_12, sum8, sum9, sum14, sum10, sum11, sum15, sum_10, sum_11, sum_15, sum12_new, sum13_new, sum_17 As Decimal
            Dim sum12, sum13, sum02, sum2_new, sum7_new, sum7_tab10, sum6_tab10, sum5_tab10, sum4_tab10, sum3_tab10, sum2_tab10, sum1_tab10, sum8_tab10 As Decimal
            Dim jms1, jms2, jms3, jms4, jms5, jms6, jms7 As String
            If t3 = "Sample Trading  -000000000" Then
                t3 = t3
            End If
            ' The ledger table name comes from acom passed through Modify_table three times, each
            ' pass taking the previous result.
            mtbname = Modify_table(t3)
            mtbname = Modify_table(mtbname)
            mtbname = Modify_table(mtbname)
            ' The table name is joined straight into the SQL and the date limits are compared as
            ' yyyy/MM/dd text against dedate.
            strSQL4 = "select * from " & mtbname & " where dedate <= '" & f1_end & "' order by dedate,bkind,orderz"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            sum02 = 0 : sum2_new = 0
            For r1 = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(r1)
                sum02 = sum02 + Val(data_row4("debt"))
                sum2_new = sum2_new + Val(data_row4("credit"))
            Next
            ' sum12 is total debt minus total credit up to the report date; a positive value is a
            ' debit balance. It fills Column2 and drives the row filter.
            sum12 = sum02 - sum2_new
            ' Method A nets debt against credit inside each window. A window with a debit surplus
            ' keeps it as its bucket; a credit surplus is added to sum8_tab10 and the bucket
            ' becomes 0.
            If RadioButton4.Checked = True Then
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f1_fist & "' and dedate <= '" & f1_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum3 = 0 : sum4 = 0 : sum5 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum3 = sum3 + Val(data_row4("debt"))
                    sum4 = sum4 + Val(data_row4("credit"))
                Next
                ' Example: debt 300 and credit 120 give bucket 180, while debt 50 and credit 90
                ' give bucket 0 and add -40 to sum8_tab10.
                sum5 = sum3 - sum4
                If sum3 >= sum4 Then
                    sum1_tab10 = Math.Abs(sum5)
                ElseIf sum3 < sum4 Then
                    sum8_tab10 = sum8_tab10 + sum5
                    sum1_tab10 = 0
                End If
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f2_fist & "' and dedate <= '" & f2_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum6 = 0 : sum7 = 0 : sum13 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum6 = sum6 + Val(data_row4("debt"))
                    sum7 = sum7 + Val(data_row4("credit"))
                Next
                sum13 = sum6 - sum7
                If sum6 >= sum7 Then
                    sum2_tab10 = Math.Abs(sum13)
                ElseIf sum6 < sum7 Then
                    sum8_tab10 = sum8_tab10 + sum13
                    sum2_tab10 = 0
                End If
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f3_fist & "' and dedate <= '" & f3_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum_6 = 0 : sum7_new = 0 : sum_12 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum_6 = sum_6 + Val(data_row4("debt"))
                    sum7_new = sum7_new + Val(data_row4("credit"))
                Next
                sum_12 = sum_6 - sum7_new
                If sum_6 >= sum7_new Then
                    sum3_tab10 = Math.Abs(sum_12)
                ElseIf sum_6 < sum7_new Then
                    sum8_tab10 = sum8_tab10 + sum_12
                    sum3_tab10 = 0
                End If
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f4_fist & "' and dedate <= '" & f4_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum8 = 0 : sum9 = 0 : sum14 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum8 = sum8 + Val(data_row4("debt"))
                    sum9 = sum9 + Val(data_row4("credit"))
                Next
                sum14 = sum8 - sum9
                If sum8 >= sum9 Then
                    sum4_tab10 = Math.Abs(sum14)
                ElseIf sum8 < sum9 Then
                    sum8_tab10 = sum8_tab10 + sum14
                    sum4_tab10 = 0
                End If
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f5_fist & "' and dedate <= '" & f5_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum10 = 0 : sum11 = 0 : sum15 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum10 = sum10 + Val(data_row4("debt"))
                    sum11 = sum11 + Val(data_row4("credit"))
                Next
                sum15 = sum10 - sum11
                If sum10 >= sum11 Then
                    sum5_tab10 = Math.Abs(sum15)
                ElseIf sum10 < sum11 Then
                    sum8_tab10 = sum8_tab10 + sum15
                    sum5_tab10 = 0
                End If
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f6_fist & "' and dedate <= '" & f6_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum_10 = 0 : sum_11 = 0 : sum_15 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum_10 = sum_10 + Val(data_row4("debt"))
                    sum_11 = sum_11 + Val(data_row4("credit"))
                Next
                sum_15 = sum_10 - sum_11
                If sum_10 >= sum_11 Then
                    sum6_tab10 = Math.Abs(sum_15)
                ElseIf sum_10 < sum_11 Then
                    sum8_tab10 = sum8_tab10 + sum_15
                    sum6_tab10 = 0
                End If
                ' The oldest bucket takes every ledger line on or before f7_fist, not a bounded
                ' range.
                strSQL4 = "select * from " & mtbname & " where dedate <= '" & f7_fist & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum12_new = 0 : sum13_new = 0 : sum_17 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum12_new = sum12_new + Val(data_row4("debt"))
                    sum13_new = sum13_new + Val(data_row4("credit"))
                Next
                sum_17 = sum12_new - sum13_new
                If sum12_new >= sum13_new Then
                    sum7_tab10 = Math.Abs(sum_17)
                ElseIf sum12_new < sum13_new Then
                    sum8_tab10 = sum8_tab10 + sum_17
                    sum7_tab10 = 0
                End If
                ' sum8_tab10 now holds the total credit surplus across windows as a positive
                ' amount. The cascade below takes it from the buckets, oldest first.
                sum8_tab10 = Math.Abs(sum8_tab10)
            ElseIf RadioButton5.Checked = True Then
                strSQL4 = "select * from " & mtbname & " where dedate <= '" & f7_fist & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum12_new = 0 : sum13_new = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum12_new = sum12_new + Val(data_row4("debt"))
                    sum13_new = sum13_new + Val(data_row4("credit"))
                Next
                sum_17 = sum12_new - sum13_new
                ' sum1 is the credit not yet applied. Example: credit 500 and oldest-first debts
                ' of 300, 100 and 400 give buckets 0 (200 left), 0 (100 left) and 300 (0 left);
                ' newer windows keep their full debts.
                sum1 = sum2_new
                If sum12_new >= sum1 Then
                    sum7_tab10 = Math.Abs(sum12_new - sum1)
                    sum1 = sum12_new - sum2_new
                    sum1 = 0
                ElseIf sum12_new < sum1 Then
                    sum1 = sum1 - sum12_new
                    sum7_tab10 = 0
                End If
                sum1 = Math.Abs(sum1)
                ' From here on only debts are summed, since all credit is already in sum1.
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f6_fist & "' and dedate <= '" & f6_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum_10 = 0 : sum_11 = 0 : sum_15 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum_10 = sum_10 + Val(data_row4("debt"))
                Next
                If sum_10 >= sum1 Then
                    sum6_tab10 = Math.Abs(sum_10 - sum1)
                    sum1 = sum_10 - sum1
                    sum1 = 0
                ElseIf sum_10 < sum1 Then
                    sum1 = sum1 - sum_10
                    sum6_tab10 = 0
                End If
                sum1 = Math.Abs(sum1)
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f5_fist & "' and dedate <= '" & f5_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum10 = 0 : sum11 = 0 : sum15 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum10 = sum10 + Val(data_row4("debt"))
                Next
                If sum10 >= sum1 Then
                    sum5_tab10 = Math.Abs(sum10 - sum1)
                    sum1 = sum10 - sum1
                    sum1 = 0
                ElseIf sum10 < sum1 Then
                    sum1 = sum1 - sum10
                    sum5_tab10 = 0
                End If
                sum1 = Math.Abs(sum1)
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f4_fist & "' and dedate <= '" & f4_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum8 = 0 : sum9 = 0 : sum14 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum8 = sum8 + Val(data_row4("debt"))
                Next
                If sum8 >= sum1 Then
                    sum4_tab10 = Math.Abs(sum8 - sum1)
                    sum1 = sum8 - sum1
                    sum1 = 0
                ElseIf sum8 < sum1 Then
                    sum1 = sum1 - sum8
                    sum4_tab10 = 0
                End If
                sum1 = Math.Abs(sum1)
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f3_fist & "' and dedate <= '" & f3_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum_6 = 0 : sum7_new = 0 : sum_12 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum_6 = sum_6 + Val(data_row4("debt"))
                Next
                sum_12 = sum_6 - sum7_new
                If sum_6 >= sum1 Then
                    sum3_tab10 = Math.Abs(sum_6 - sum1)
                    sum1 = sum_6 - sum1
                    sum1 = 0
                ElseIf sum_6 < sum1 Then
                    sum1 = sum1 - sum_6
                    sum3_tab10 = 0
                End If
                sum1 = Math.Abs(sum1)
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f2_fist & "' and dedate <= '" & f2_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum6 = 0 : sum7 = 0 : sum13 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum6 = sum6 + Val(data_row4("debt"))
                Next
                sum13 = sum6 - sum7
                If sum6 >= sum1 Then
                    sum2_tab10 = Math.Abs(sum6 - sum1)
                    sum1 = sum6 - sum1
                    sum1 = 0
                ElseIf sum6 < sum1 Then
                    sum1 = sum1 - sum6
                    sum2_tab10 = 0
                End If
                sum1 = Math.Abs(sum1)
                ' Credit still unapplied after this newest window is not shown in any bucket.
                ' sum8_tab10 stays 0 in this method, so the cascade below keeps the buckets as
                ' they are.
                strSQL4 = "select * from " & mtbname & " where dedate >= '" & f1_fist & "' and dedate <= '" & f1_end & "' order by dedate,bkind,orderz"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                sum3 = 0 : sum4 = 0 : sum5 = 0
                For r1 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(r1)
                    sum3 = sum3 + Val(data_row4("debt"))
                Next
                sum5 = sum3 - sum4
                If sum3 >= sum1 Then
                    sum1_tab10 = Math.Abs(sum3 - sum1)
                    sum1 = sum3 - sum1
                    sum1 = 0
                ElseIf sum6 < sum1 Then
                    sum1 = sum1 - sum3
                    sum1_tab10 = 0
                End If
                sum1 = Math.Abs(sum1)
            End If
            ' Applies the method-A credit surplus from the oldest bucket toward the newest. Each
            ' bucket that is fully used up becomes 0 and the rest carries on to the next newer
            ' bucket.
            If sum8_tab10 <= 0 Then
                jms1 = sum1_tab10
                jms2 = sum2_tab10
                jms3 = sum3_tab10
                jms4 = sum4_tab10
                jms5 = sum5_tab10
                jms6 = sum6_tab10
                jms7 = sum7_tab10
            ElseIf sum8_tab10 > 0 And sum8_tab10 <= sum7_tab10 Then
                jms1 = sum1_tab10
                jms2 = sum2_tab10
                jms3 = sum3_tab10
                jms4 = sum4_tab10
                jms5 = sum5_tab10
                jms6 = sum6_tab10
                jms7 = sum7_tab10 - sum8_tab10
            Else
                sum8_tab10 = sum8_tab10 - sum7_tab10
                jms7 = 0
                If sum8_tab10 <= sum6_tab10 Then
                    jms1 = sum1_tab10
                    jms2 = sum2_tab10
                    jms3 = sum3_tab10
                    jms4 = sum4_tab10
                    jms5 = sum5_tab10
                    jms6 = sum6_tab10 - sum8_tab10
                ElseIf sum8_tab10 > sum6_tab10 Then
                    sum8_tab10 = sum8_tab10 - sum6_tab10
                    jms6 = 0
                    If sum8_tab10 <= sum5_tab10 Then
                        jms1 = sum1_tab10
                        jms2 = sum2_tab10
                        jms3 = sum3_tab10
                        jms4 = sum4_tab10
                        jms5 = sum5_tab10 - sum8_tab10
                    ElseIf sum8_tab10 > sum5_tab10 Then
                        sum8_tab10 = sum8_tab10 - sum5_tab10
                        jms5 = 0
                        If sum8_tab10 <= sum4_tab10 Then
                            jms1 = sum1_tab10
                            jms2 = sum2_tab10
                            jms3 = sum3_tab10
                            jms4 = sum4_tab10 - sum8_tab10
                        ElseIf sum8_tab10 > sum4_tab10 Then
                            sum8_tab10 = sum8_tab10 - sum4_tab10
                            jms4 = 0
                            If sum8_tab10 <= sum3_tab10 Then
                                jms1 = sum1_tab10
                                jms2 = sum2_tab10
                                jms3 = sum3_tab10 - sum8_tab10
                            ElseIf sum8_tab10 > sum3_tab10 Then
                                sum8_tab10 = sum8_tab10 - sum3_tab10
                                jms3 = 0
                                If sum8_tab10 <= sum2_tab10 Then
                                    jms1 = sum1_tab10
                                    jms2 = sum2_tab10 - sum8_tab10
                                ElseIf sum8_tab10 > sum2_tab10 Then
                                    sum8_tab10 = sum8_tab10 - sum2_tab10
                                    jms2 = 0
                                    If sum8_tab10 <= sum1_tab10 Then
                                        jms1 = sum1_tab10 - sum8_tab10
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
888:
            ' Buckets whose text is exactly "0" are shown blank so only amounts owed stand out;
            ' the totals read blanks as 0.
            If jms1 = "0" Then
                jms1 = ""
            End If
            If jms2 = "0" Then
                jms2 = ""
            End If
            If jms3 = "0" Then
                jms3 = ""
            End If
            If jms4 = "0" Then
                jms4 = ""
            End If
            If jms5 = "0" Then
                jms5 = ""
            End If
            If jms6 = "0" Then
                jms6 = ""
            End If
            If jms7 = "0" Then
                jms7 = ""
            End If
            ' With CheckBox1 clear, accounts with a zero or credit balance are left out; checking
            ' it lists every account.
            If CheckBox1.Checked = False And sum12 <= 0 Then
            ElseIf CheckBox1.Checked = True Or sum12 > 0 Then
                ' Rows.Add appends at the end, which is index rowi11 + 1 because the grid was
                ' cleared before the run.
                rowi11 = rowi11 + 1
                DataGridView1.Rows.Add()
                DataGridView1.Rows(rowi11).Cells("Column10").Value = t1
                DataGridView1.Rows(rowi11).Cells("Column1").Value = t2
                DataGridView1.Rows(rowi11).Cells("Column2").Value = sum12
                DataGridView1.Rows(rowi11).Cells("Column3").Value = jms1
                DataGridView1.Rows(rowi11).Cells("Column4").Value = jms2
                DataGridView1.Rows(rowi11).Cells("Column5").Value = jms3
                DataGridView1.Rows(rowi11).Cells("Column6").Value = jms4
                DataGridView1.Rows(rowi11).Cells("Column7").Value = jms5
                DataGridView1.Rows(rowi11).Cells("Column8").Value = jms6
                DataGridView1.Rows(rowi11).Cells("Column9").Value = jms7
            End If
999:
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbExclamation, "DorroRio - A4461")
        End Try
    End Sub

    ''' <summary>
    ''' Each mode enables only its own input and blanks all three, so a value chosen in another mode
    ''' is never used by ToolStripButton1_Click.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            TextBox1.Text = ""
            TextBox1.Enabled = True
            TextBox1.Select()
            TextBox1.Focus()
            ComboBox3.Text = ""
            ComboBox3.Enabled = False
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
        End If
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox1.Text = ""
            TextBox1.Enabled = False
            ComboBox3.Text = ""
            ComboBox3.Enabled = True
            ComboBox3.Select()
            ComboBox3.Focus()
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
        End If
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            TextBox1.Text = ""
            TextBox1.Enabled = False
            ComboBox3.Text = ""
            ComboBox3.Enabled = False
            ComboBox1.Text = ""
            ComboBox1.Enabled = True
            ComboBox1.Select()
            ComboBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists every group account (cchek other than 0 or 1) in fraction order and focuses the list
    ''' so Enter or a double-click can copy one into TextBox1.
    ''' </summary>
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Try
            ListBox1.Items.Clear()
            strSQL1 = "select * from treetable where cchek <> '0' and cchek <> '1' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                For k = 0 To kk1
                    data_row = data_set2.Tables(0).Rows(k)
                    ListBox1.Items.Add(data_row("acom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Focus()
            Else
                ListBox1.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4462")
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Sends the current grid to the report: clears earlier caltevik rows for tarkhname, inserts
    ''' one row per grid line with captions, criterion and totals, prepares the header image and
    ''' opens the preview.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Dim t1 As String
            Dim t2 As String
            Dim t3 As String
            Dim t4 As String
            Dim t5 As String
            Dim t6 As String
            Dim t7 As String
            Dim t8 As String
            Dim t9 As String
            Dim t11 As String
            Dim t12 As String
            Dim s As Integer
            Dim j As Integer
            Dim k1 As Integer
            ' Rows 0 through Rows.Count - 2 are written, so the final grid row is left out.
            k1 = DataGridView1.Rows.Count - 2

            Dim tarkh_h1 As String
            tarkh_h1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' tarkhname also goes into the 40th value of every insert below, the hamza40 position,
            ' so rows from an earlier print with that value are removed first.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' The fixed caption is used only when bas63 is empty or 0; otherwise t1 is blank.
            If bas63 = "" Then
                t1 = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                t1 = "برنامج ليبرا للمحاسبة"
            Else
                t1 = ""
            End If
            t3 = p_name_c1
            t4 = p_name_c2
            t5 = p_name_c3
            t6 = p_name_c4
            t7 = p_name_c5
            t8 = p_name_c6
            t9 = p_name_c7
            t2 = "تقرير اعمار الذمم المالية"
            ' Looks up the stored settings row for this report title and the current user (a
            ' missing user_name becomes "").
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", t2)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' t11 is the checked mode's label and t12 its value, which go into the report as the
            ' selection criterion.
            If RadioButton1.Checked = True Then
                t11 = RadioButton1.Text : t12 = TextBox1.Text.Trim
            ElseIf RadioButton2.Checked = True Then
                t11 = RadioButton2.Text : t12 = ComboBox3.Text
            ElseIf RadioButton3.Checked = True Then
                t11 = RadioButton3.Text : t12 = ComboBox1.Text
            End If
            For s = 0 To k1
                j = s + 1
                ' The stored hamza1 to hamza50 values (40 excepted) are copied only when exactly
                ' one settings row matched; no match, or more than one, sends blanks in those
                ' positions.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' j is a 1-based serial number. The order of values after the settings values
                    ' must match what Insert_record_caltevik expects: criterion, date, period
                    ' length, serial, account columns, totals and the seven captions.
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), t1, t11, t12, tarkh_h1, Val(TextBox2.Text.Trim), j, DataGridView1.Rows(s).Cells("Column10").Value, DataGridView1.Rows(s).Cells("Column1").Value, DataGridView1.Rows(s).Cells("Column2").Value, DataGridView1.Rows(s).Cells("Column3").Value, DataGridView1.Rows(s).Cells("Column4").Value, DataGridView1.Rows(s).Cells("Column5").Value, DataGridView1.Rows(s).Cells("Column6").Value, DataGridView1.Rows(s).Cells("Column7").Value, DataGridView1.Rows(s).Cells("Column8").Value, DataGridView1.Rows(s).Cells("Column9").Value, Label2.Text, Label10.Text, Label7.Text, Label9.Text, Label6.Text, Label5.Text, Label4.Text, Label3.Text, t3, t4, t5, t6, t7, t8, t9, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", t1, t11, t12, tarkh_h1, Val(TextBox2.Text.Trim), j, DataGridView1.Rows(s).Cells("Column10").Value, DataGridView1.Rows(s).Cells("Column1").Value, DataGridView1.Rows(s).Cells("Column2").Value, DataGridView1.Rows(s).Cells("Column3").Value, DataGridView1.Rows(s).Cells("Column4").Value, DataGridView1.Rows(s).Cells("Column5").Value, DataGridView1.Rows(s).Cells("Column6").Value, DataGridView1.Rows(s).Cells("Column7").Value, DataGridView1.Rows(s).Cells("Column8").Value, DataGridView1.Rows(s).Cells("Column9").Value, Label2.Text, Label10.Text, Label7.Text, Label9.Text, Label6.Text, Label5.Text, Label4.Text, Label3.Text, t3, t4, t5, t6, t7, t8, t9, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' lode_rep names the report definition and is set before Form76 is shown.
            Call r_print_photo(t2)
            lode_rep = "Report207.rdlc"
            Dim namefo As New Form76
            namefo.Text = "معاينة اظهار أرصدة الحسابات"
            namefo.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4463")
        End Try
    End Sub
    ''' <summary>
    ''' Puts a single header image into hamzaphp: the picture stored under r_photo in hamzaph, or
    ''' else wph.jpg from the pp1 folder.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            ' hamzaphp is emptied first so it ends up holding only the image inserted below.
            Call delet_hamzaphp("hamzaphp")
            Dim k As Integer
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            k = data_set4.Tables(0).Rows.Count - 1
            Dim oldImg As Image = PictureBox1.Image
            ' Only exactly one stored match is used; none or several fall back to the default
            ' file.
            If k = 0 Then
                Dim imgbyte() As Byte = data_set4.Tables(0).Rows(k)("photo")
                ' The stream is left open because an image made by Image.FromStream needs its
                ' stream for as long as the image is in use.
                Dim ms As New System.IO.MemoryStream(imgbyte)
                PictureBox1.Image = Image.FromStream(ms)
            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The old image is disposed only after the PictureBox holds the new one, so the
            ' control never shows a disposed image.
            If oldImg IsNot Nothing Then
                oldImg.Dispose()
            End If
            Dim ms1 As New MemoryStream
            ' Re-encodes the image in its own format to get the bytes that are stored.
            PictureBox1.Image.Save(ms1, PictureBox1.Image.RawFormat)
            Dim data As [Byte]() = ms1.ToArray()
            ms1.Close()
            Dim conn As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand
            ' The bytes go in as an Image-typed parameter; the connection is closed in Finally
            ' even if the insert fails.
            Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd1 As New SqlCommand(sql, conn)
            cmd1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = data
            Try
                conn.Open()
                cmd1.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4465")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2; the table and column names are
    ''' joined into the SQL and only the value is a parameter, with a missing t2 becoming "".
    ''' </summary>
    Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strCommand = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oCmd3 As New SqlClient.SqlCommand(strCommand, oCmd.Connection)
        oCmd3.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4464")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the named table, with no condition.
    ''' </summary>
    Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strCommand = "delete from " & table_name
        Dim oCmd3 As New SqlClient.SqlCommand(strCommand, oCmd.Connection)
        Try
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
