' Builds a stock-shortage grid for the materials in treetable1 and passes it on to a report
' preview. The material box (TextBox1) and the group box (TextBox3) resolve typed text to an mcom
' value through their pop-up lists. ToolStripButton1_Click turns the inputs into a list of
' material names in ListBox4 and calls list4 once per name. list4 reads that material's movement
' table, sums the opening and period quantities, compares the total with a limit and appends a
' grid row only when the total is at or below it. lap_datagridveiw1 must run after the grid is
' filled, because the totals, Button1 and ToolStripButton2_Click all loop up to its cr11 count.
Imports System.Data.SqlClient
Public Class Form99
    '1 treetable1  جدول المواد
    '2 stores1 جدول المستودعات  
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each numbered adapter, dataset, row, query string and kk counter forms a set that handlers
    ''' overwrite in turn: set 2 serves the material search, sets 20, 21 and 22 the report build,
    ''' set 3 the menu lookup and printing, and the unnumbered set the group search.
    ''' </summary>
    Dim data_adapter20 As SqlDataAdapter
    Dim data_adapter21 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_adapter22 As SqlDataAdapter
    Dim data_adapter As SqlDataAdapter
    Dim data_set20 As New DataSet
    Dim data_set21 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_set22 As New DataSet
    Dim data_set As New DataSet
    Dim data_row20 As DataRow
    Dim data_row21 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim data_row22 As DataRow
    Dim data_row As DataRow
    Dim strSQL20 As String
    Dim strSQL21 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    Dim strSQL22 As String
    Dim strSQL As String
    ''' <summary>
    ''' Every kk holds Rows.Count - 1, the index of the last returned row, so -1 means no rows and 0
    ''' means exactly one; the handlers branch on these three cases.
    ''' </summary>
    Dim kk20 As Integer
    Dim kk21 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim kk22 As Integer
    Dim kk As Integer
    Dim d, nameh As String
    Dim t1, d11 As String
    ''' <summary>
    ''' strtdate and enddate are set from the date pickers in yyyy/MM/dd form at the start of each
    ''' report run, then spliced into list4's queries and copied into the staged report rows.
    ''' </summary>
    Public enddate, strtdate, stokk1 As String
    ''' <summary>
    ''' mmco holds the last material name added to ListBox4; frac holds the mfraction prefix of the
    ''' chosen group.
    ''' </summary>
    Public mmco, frac As String
    ''' <summary>
    ''' amo1 is the form-level sum of movements in the period, written by list4; list4 declares its
    ''' own local amoo, so this amoo is not the one it uses.
    ''' </summary>
    Dim amo1, amoo As Decimal
    ''' <summary>
    ''' Index of the last grid row list4 wrote; ToolStripButton1_Click resets it to -1 so the first
    ''' row added gets index 0.
    ''' </summary>
    Public row1 As Integer
    ''' <summary>
    ''' Index of the last filled grid row as counted by lap_datagridveiw1, or -1 for an empty grid.
    ''' </summary>
    Public cr11 As Integer
    ''' <summary>
    ''' Hold the Column2 and Column1 values of the grid row last clicked, for
    ''' ToolStripMenuItem05_Click.
    ''' </summary>
    Private mhm1, mhm2 As String

    ''' <summary>
    ''' Column9 and Column3 are shown or hidden together; Column10 is left visible in both states.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked = True Then
            Column9.Visible = True
            Column3.Visible = True
            Column10.Visible = True
        Else
            Column9.Visible = False
            Column3.Visible = False
            Column10.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sends the listed rows to a new Form115. lap_datagridveiw1 first refreshes cr11, and the
    ''' target grid is cleared and sized to cr11 + 10 rows on the first pass. Each row's Column1 is
    ''' then copied, its Column3 value negated (4 becomes -4) and Column7 set to 0. With an empty
    ''' grid cr11 is -1, the loop body never runs and Form115 opens with its grid untouched.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim a1 As String
            Dim a3 As Decimal
            Dim ff1 = New Form115
            ff1.Show()
            lap_datagridveiw1()
            For a11 = 0 To cr11
                If a11 = 0 Then
                    ff1.DataGridView1.Rows.Clear()
                    ff1.DataGridView1.Rows.Add(cr11 + 10)
                End If

                a1 = DataGridView1.Rows(a11).Cells("Column1").Value
                Dim a2 As String = DataGridView1.Rows(a11).Cells("Column2").Value
                ' Val turns an empty or non-numeric cell into 0 instead of throwing.
                a3 = Val(DataGridView1.Rows(a11).Cells("Column3").Value)
                ff1.DataGridView1.Rows(a11).Cells("Column1").Value = a1
                ff1.DataGridView1.RefreshEdit()
                ff1.DataGridView1.Rows(a11).Cells("Column3").Value = (a3) * -1
                ff1.DataGridView1.Rows(a11).Cells("Column7").Value() = 0
                ff1.DataGridView1.EndEdit()

            Next
            ff1.DataGridView1.EndEdit()

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4756")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the store combo and syncs column visibility before the dates are set. When stores1 has
    ''' no rows, the form sets stor to 1, closes, opens Form62 instead and skips the rest of Load.
    ''' </summary>
    Private Sub Form99_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        strSQL2 = "select * from stores1 order by sdef asc"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = (data_set2.Tables(0).Rows.Count - 1)
        If kk2 < 0 Then
            MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            Dim ff1 = New Form62
            ' Mono's Show reads the handle of a maximized form after its Load, which Close has disposed of.
            WindowState = FormWindowState.Normal
            Me.Close()
            stor = 1
            ff1.Show()
            Exit Sub
        Else
            ' A single blank entry goes before the first store; its trimmed text is empty, which
            ' list4 treats as all stores.
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox2.Items.Add(" ")
                    ComboBox2.Items.Add(data_row2("sname"))
                Else
                    ComboBox2.Items.Add(data_row2("sname"))
                End If
            Next
        End If
        ' Calling the CheckBox1 handler once applies the designer's checked state to Column6,
        ' Column7, Label3 and Label5, which ToolStripButton2_Click later reads to pick the report
        ' file.
        CheckBox1_CheckedChanged(sender, e)
        ' The start date defaults to ffdate and the end date to the current moment.
        DateTimePicker1.Value = ffdate
        DateTimePicker2.Value = Now()
    End Sub
    ''' <summary>
    ''' Alternates Lavender and Ivory row backgrounds starting with Lavender on row 0, so even rows
    ''' are Lavender and odd rows Ivory; K carries the colour of the previous row.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim K As Integer

        Try
            For ax = 0 To dgv.Rows.Count - 1
                If ax = 0 Then
                    dgv.Rows(ax).DefaultCellStyle.BackColor = Color.Lavender
                    K = 1
                ElseIf K = 1 Then
                    dgv.Rows(ax).DefaultCellStyle.BackColor = Color.Ivory
                    K = 0
                Else
                    dgv.Rows(ax).DefaultCellStyle.BackColor = Color.Lavender
                    K = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2135")

        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the header cell of each real row, skipping the new-row
    ''' placeholder so it stays unnumbered. The header width is set on DataGridView1 whatever grid
    ''' is passed in.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 60
            Dim IntX As Integer = 1
            For Each dgvr As DataGridViewRow In dgv.Rows
                If Not dgvr.IsNewRow Then
                    dgvr.HeaderCell.Value = IntX.ToString
                    IntX += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2137")

        End Try
    End Sub
    ''' <summary>
    ''' Lists every treetable1 entry with mchek 1, 4 or 5 in ListBox3, sorted by mname; these are
    ''' the same kinds the material box searches.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Try
            d = TextBox1.Text.Trim()
            ListBox3.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                nameh = data_row2("mcom")
                ListBox3.Items.Add(nameh)
            Next
            ListBox3.Visible = True
            ListBox3.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2376")
        End Try
    End Sub

    ''' <summary>
    ''' Resolves a partial name when the box loses focus. No match sends focus back to the box. One
    ''' match replaces the text with its full mcom. Several matches fill ListBox3 and move focus
    ''' into it, so ListBox3_Enter preselects the first.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            d = TextBox1.Text.Trim()
            If d = "" Then Exit Sub
            ' AND binds tighter than OR, so each OR arm repeats the LIKE test and the query means
            ' mcom LIKE @d with mchek equal to 1, 4 or 5.
            strSQL2 = "select * from treetable1 where mcom like @d AND mchek = 1 or mcom like @d AND mchek = 4 or mcom like @d AND mchek = 5 order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            ' Wrapping the text in % makes this a contains search: "ab" matches "xaby".
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", "%" & d & "%")
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            If kk2 < 0 Then
                ListBox3.Items.Clear()
                ListBox3.Visible = False
                TextBox1.Select()
                TextBox1.Focus()
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox1.Text = data_row2("mcom")
                ListBox3.Visible = False
            ElseIf kk2 > 0 Then
                ListBox3.Items.Clear()
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    nameh = data_row2("mcom")
                    ListBox3.Items.Add(nameh)
                Next
                ListBox3.Visible = True
                ListBox3.BringToFront()
                ListBox3.Select()
                ListBox3.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2404")
        End Try
    End Sub

    ''' <summary>
    ''' Ignores text shorter than three characters. It first looks for an exact mnumber match;
    ''' exactly one hit fills in that material's mcom and runs the report at once. Otherwise it
    ''' falls back to the contains search on mcom and shows every match, even a single one, in
    ''' ListBox3 without moving focus.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            d = TextBox1.Text.Trim()
            If d = "" Then Exit Sub

            If d.Length < 3 Then
                ListBox3.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from treetable1 where mnumber = @d AND mchek = 1 or mnumber = @d AND mchek = 4 or mnumber = @d AND mchek = 5"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Assigning Text raises TextChanged again for the new text; that nested call
                ' finishes before the list is hidden and the report runs.
                TextBox1.Text = data_row2("mcom")
                ListBox3.Visible = False
                ToolStripButton1_Click(sender, e)
            Else
                strSQL2 = "select * from treetable1 where mcom like @d AND mchek = 1 or mcom like @d AND mchek = 4 or mcom like @d AND mchek = 5 order by mname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@d", "%" & d & "%")
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = (data_set2.Tables(0).Rows.Count - 1)
                If kk2 < 0 Then
                    ListBox3.Items.Clear()
                    ListBox3.Visible = False
                ElseIf kk2 >= 0 Then
                    ListBox3.Items.Clear()
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        nameh = data_row2("mcom")
                        ListBox3.Items.Add(nameh)
                    Next
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2374")
        End Try
    End Sub
    ''' <summary>
    ''' Enter runs the contains search and reports straight away on a single match, while two or
    ''' more matches only show ListBox3 for the user to choose. Escape clears the box and hides the
    ''' list.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                d = TextBox1.Text.Trim()
                strSQL2 = "select * from treetable1 where mcom like @d AND mchek = 1 or mcom like @d AND mchek = 4 or mcom like @d AND mchek = 5 order by mname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@d", "%" & d & "%")
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = (data_set2.Tables(0).Rows.Count - 1)
                If kk2 < 0 Then
                    ListBox3.Items.Clear()
                    ListBox3.Visible = False
                    ' Leaves the text selected so the next keystroke replaces it.
                    TextBox1.SelectAll()
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox1.Text = data_row2("mcom")
                    ToolStripButton1_Click(sender, e)
                ElseIf kk2 > 0 Then
                    ListBox3.Items.Clear()
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        nameh = data_row2("mcom")
                        ListBox3.Items.Add(nameh)
                    Next
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                End If
            ElseIf e.KeyChar = Chr(27) Then
                TextBox1.Text = ""
                ListBox3.Items.Clear()
                ListBox3.Visible = False
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2380")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the chosen name into TextBox1, closes the list and runs the report for that material.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.DoubleClick
        TextBox1.Text = ListBox3.SelectedItem
        ListBox3.Visible = False
        ListBox3.Items.Clear()
        ToolStripButton1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focusing the list preselects its first item so Enter works at once. With exactly one item
    ''' the choice is made immediately and the list is hidden, but the report is not run.
    ''' </summary>
    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox3.Enter
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)
            If ListBox3.Items.Count = 1 Then
                ListBox3.SetSelected(0, True)
                ListBox3.Visible = False
                TextBox1.Text = ListBox3.SelectedItem
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter reuses the double-click path; Escape hides the list and puts focus back in TextBox1
    ''' with its text selected.
    ''' </summary>
    Private Sub ListBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox3_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox3.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Returns 1 when the movement table derived from the material name can be queried, and 0 when
    ''' the query throws, for example because no such table exists. The name goes through
    ''' Modify_table three times, the same derivation list4 uses, so both address the same table.
    ''' The function has no declared return type, and the fetched rows are only loaded into
    ''' data_set22.
    ''' </summary>
    Public Function chek_mat(ByVal t1 As String)
        Try
            d11 = Modify_table(t1)
            d11 = Modify_table(d11)
            d11 = Modify_table(d11)
            strSQL22 = "select * from " & d11 & ""
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = (data_set22.Tables(0).Rows.Count - 1)
            chek_mat = 1
        Catch ex As Exception
            chek_mat = 0
        End Try
    End Function
    ''' <summary>
    ''' Builds the shortage grid. It clears the grid, ListBox4 and row1, fixes the date strings,
    ''' then fills ListBox4 with material names. Which names depends on which of material
    ''' (TextBox1), group (TextBox3) and store (ComboBox2) are filled; the store only matters later,
    ''' in list4. list4 runs once per name, and the filled rows are then counted, totalled, coloured
    ''' and numbered.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The item loop's own index: list4 loops on Module5's i.
        Dim i As Integer
        Try
            Me.Cursor = Cursors.WaitCursor
            ListBox4.Items.Clear()
            row1 = -1
            DataGridView1.Focus()
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            DataGridView1.Rows.Clear()
            ' A named material is checked with chek_mat first, so a name without a movement table
            ' stops here with a message; the Finally block still restores the cursor after Exit
            ' Sub.
            If TextBox1.Text.Trim <> "" And TextBox3.Text.Trim = "" And ComboBox2.Text.Trim = "" Then
                If chek_mat(TextBox1.Text.Trim()) = 0 Then
                    MsgBox("الرجاء التأكد من اسم المادة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ListBox4.Items.Add(TextBox1.Text.Trim)
            ElseIf TextBox1.Text.Trim <> "" And TextBox3.Text.Trim = "" And ComboBox2.Text.Trim <> "" Then
                If chek_mat(TextBox1.Text.Trim()) = 0 Then
                    MsgBox("الرجاء التأكد من اسم المادة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ListBox4.Items.Add(TextBox1.Text.Trim)
            ElseIf TextBox1.Text.Trim = "" And TextBox3.Text.Trim = "" And ComboBox2.Text.Trim <> "" Then
                ' With no material and no group, every mchek = 1 material is listed in mfraction
                ' order, whether or not a store is chosen.
                strSQL20 = "select * from treetable1 where mchek = 1 order by mfraction asc"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet()
                data_adapter20.Fill(data_set20)
                kk20 = (data_set20.Tables(0).Rows.Count - 1)
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    mmco = data_row20("mcom")
                    ListBox4.Items.Add(mmco)
                Next
            ElseIf TextBox1.Text.Trim = "" And TextBox3.Text.Trim = "" And ComboBox2.Text.Trim = "" Then
                strSQL20 = "select * from treetable1 where mchek = 1 order by mfraction asc"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet()
                data_adapter20.Fill(data_set20)
                kk20 = (data_set20.Tables(0).Rows.Count - 1)
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    mmco = data_row20("mcom")
                    ListBox4.Items.Add(mmco)
                Next
            ElseIf TextBox1.Text.Trim = "" And TextBox3.Text.Trim <> "" And ComboBox2.Text.Trim = "" Then
                strSQL21 = "select * from treetable1 where mcom like @g and  mchek = 2 or mcom like @g and mchek = 3 order by mfraction asc"
                data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
                data_adapter21.SelectCommand.Parameters.AddWithValue("@g", "%" & TextBox3.Text.Trim & "%")
                data_set21 = New DataSet()
                data_adapter21.Fill(data_set21)
                kk21 = (data_set21.Tables(0).Rows.Count - 1)
                ' The last matching group row supplies its mfraction, and every mchek = 1 material
                ' whose mfraction starts with it is listed; a prefix of 01 also takes in 0103 and
                ' 0107.
                If kk21 >= 0 Then
                    data_row21 = data_set21.Tables(0).Rows(kk21)
                    frac = data_row21("mfraction")
                    strSQL20 = "select * from treetable1 where mchek = 1 and mfraction like @frac order by mfraction"
                    data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                    data_adapter20.SelectCommand.Parameters.AddWithValue("@frac", frac & "%")
                    data_set20 = New DataSet()
                    data_adapter20.Fill(data_set20)
                    kk20 = (data_set20.Tables(0).Rows.Count - 1)
                    For i = 0 To kk20
                        data_row20 = data_set20.Tables(0).Rows(i)
                        mmco = data_row20("mcom")
                        ListBox4.Items.Add(mmco)
                    Next
                End If
            ElseIf TextBox1.Text.Trim = "" And TextBox3.Text.Trim <> "" And ComboBox2.Text.Trim <> "" Then
                strSQL21 = "select * from treetable1 where mcom like @g and  mchek = 2 or mcom like @g and mchek = 3 order by mfraction asc"
                data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
                data_adapter21.SelectCommand.Parameters.AddWithValue("@g", "%" & TextBox3.Text.Trim & "%")
                data_set21 = New DataSet()
                data_adapter21.Fill(data_set21)
                kk21 = (data_set21.Tables(0).Rows.Count - 1)
                If kk21 >= 0 Then
                    data_row21 = data_set21.Tables(0).Rows(kk21)
                    frac = data_row21("mfraction")
                    strSQL20 = "select * from treetable1 where mchek = 1 and mfraction like @frac order by mfraction"
                    data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                    data_adapter20.SelectCommand.Parameters.AddWithValue("@frac", frac & "%")
                    data_set20 = New DataSet()
                    data_adapter20.Fill(data_set20)
                    kk20 = (data_set20.Tables(0).Rows.Count - 1)
                    For i = 0 To kk20
                        data_row20 = data_set20.Tables(0).Rows(i)
                        mmco = data_row20("mcom")
                        ListBox4.Items.Add(mmco)
                    Next
                End If
            End If
            ' After each material, Sppr is given the current and last index and the progress bar
            ' is set from ppr.
            For i = 0 To ListBox4.Items.Count - 1
                Dim mat As String = ListBox4.Items(i)
                list4(mat, i)
                Sppr(i, ListBox4.Items.Count - 1)
                ProgressBar1.Value = ppr
            Next
            ' cr11 must be recounted after list4 fills the grid, because the totals loop below and
            ' ToolStripButton2_Click both stop at it.
            lap_datagridveiw1()
            Dim a3 As Decimal = 0.0
            Dim a7 As Decimal = 0.0
            ' Column 6 (balance minus limit) is totalled into Label7 and column 9 (the absolute
            ' value product) into Label3, each rounded through the countn format before it is
            ' shown.
            For i = 0 To cr11
                With Me.DataGridView1
                    Dim amo1 As Decimal = .Rows(i).Cells(6).Value
                    a7 += amo1
                    Dim mount1 As Decimal = .Rows(i).Cells(9).Value
                    a3 += mount1
                End With
            Next
            Label3.Text = CDbl(a3.ToString(countn))
            Label7.Text = CDbl(a7.ToString(countn))
            coloring_rows_DataGridView(Me.DataGridView1)
            AutoNumberDataGridRows(Me.DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2382")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub
    ''' <summary>
    ''' Remembers the clicked row's Column1 and Column2 in mhm2 and mhm1 for the context-menu item.
    ''' When there is no current cell or row, reading it throws and the handler exits, keeping the
    ''' previous values.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            Dim r, t8 As Integer
            Try
                r = DataGridView1.CurrentCell.ColumnIndex
                t8 = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub

            End Try
            Try
                mhm2 = DataGridView1.Rows(t8).Cells("Column1").Value
                mhm1 = DataGridView1.Rows(t8).Cells("Column2").Value
            Catch ex As Exception
                Exit Sub
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2592")
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form35 for the material last clicked in the grid. The form is shown and its two labels
    ''' filled with that material's number and name only when umatmovs is non-zero and mhm2 matches
    ''' exactly one mnumber. The form's ToolStripButton1 click is performed after that check either
    ''' way.
    ''' </summary>
    Private Sub ToolStripMenuItem05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem05.Click
        Try
            Dim ff2 = New Form35
            If umatmovs <> 0 Then
                Dim strSQL3 As String = "select * from treetable1 where mnumber = @mnum "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                ' Passes an empty string while mhm2 is still Nothing, that is, before any grid row
                ' has been clicked.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mnum", If(mhm2, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = (data_set3.Tables(0).Rows.Count - 1)
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ff2.Show()
                    ff2.Label26.Text = data_row3("mnumber")
                    ff2.Label25.Text = data_row3("mname")
                End If
            End If
            ff2.ToolStripButton1.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5398")

        End Try
    End Sub
    ''' <summary>
    ''' Counts the filled rows from the top. cr11 ends as the index of the last consecutive row
    ''' whose cell 0 or cell 1 is non-empty, or -1 if row 0 is empty. The loop stops at the first
    ''' empty row, or when indexing past the last row throws, which the empty Catch swallows; three
    ''' filled rows plus the placeholder give cr11 = 2.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            For i2 = 0 To 10000000
                Dim cc5 As String = DataGridView1.Rows(i2).Cells(0).Value
                Dim cc6 As String = DataGridView1.Rows(i2).Cells(1).Value
                ' In a Visual Basic string comparison a Nothing cell equals "", so an unset cell
                ' counts as empty and ends the count.
                If cc5 <> "" Or cc6 <> "" Then
                    cr11 = cr11 + 1
                Else
                    Exit For
                End If
            Next
        Catch ex As Exception


        End Try
    End Sub
    ''' <summary>
    ''' Computes one material's stock for the chosen store and dates, and appends a grid row when
    ''' that stock is at or below the limit. It reads the material row, picks the display unit and
    ''' its conversion factor, and gets the limit. It then sums a_in - a_out before the start date
    ''' (amou1) and within the range (amo1), and writes the row at index row1 + 1.
    ''' </summary>
    Function list4(ByVal t1 As String, ByVal t2 As Integer)
        Try
            Dim amo2, amo3, amoo As Decimal
            Dim umat, umatn, unit, store1 As String
            Dim pl1 As Decimal
            Dim sub2, sub3 As Decimal
            strSQL21 = "select * from treetable1 where mcom = @t1 and mchek = 1 "
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set21 = New DataSet()
            data_adapter21.Fill(data_set21)
            kk21 = (data_set21.Tables(0).Rows.Count - 1)
            ' The last returned row supplies number, name, unit and factors; if the name has no
            ' mchek = 1 row, these stay empty and the limit stays 0.
            If kk21 >= 0 Then
                data_row21 = data_set21.Tables(0).Rows(kk21)
                umat = data_row21("mnumber")
                umatn = data_row21("mname")
                ' RadioButton5 reports in unite1 with no conversion, RadioButton6 in unite2 with
                ' factor sub1, and RadioButton3 in unite3 with factor sub2. A zero factor falls
                ' back to the next smaller unit, ending at unite1 with factor 1, so the factor
                ' divided by below is not zero.
                If RadioButton5.Checked = True Then
                    unit = data_row21("unite1")
                ElseIf RadioButton6.Checked = True Then
                    sub2 = data_row21("sub1")
                    If sub2 = 0 Then
                        sub2 = 1
                        unit = data_row21("unite1")
                    Else
                        unit = data_row21("unite2")
                    End If
                ElseIf RadioButton3.Checked = True Then
                    sub3 = data_row21("sub2")
                    sub2 = data_row21("sub1")
                    If sub3 = 0 Then
                        If sub2 = 0 Then
                            sub3 = 1
                            unit = data_row21("unite1")
                        Else
                            sub3 = data_row21("sub1")
                            unit = data_row21("unite2")
                        End If
                    Else
                        unit = data_row21("unite3")
                    End If
                End If
                ' RadioButton1 takes the stored ulimit and compares it unchanged with the
                ' base-unit sums. RadioButton2 takes the typed limit, which is in the chosen unit,
                ' and multiplies it by the factor to get base units: 5 with sub1 = 12 gives amoo =
                ' 60.
                If RadioButton1.Checked = True Then
                    amoo = data_row21("ulimit")
                ElseIf RadioButton2.Checked = True Then
                    If RadioButton5.Checked = True Then
                        amoo = Val(TextBox4.Text.Trim)
                    ElseIf RadioButton6.Checked = True Then
                        amoo = Val(TextBox4.Text.Trim) * sub2
                    ElseIf RadioButton3.Checked = True Then
                        amoo = Val(TextBox4.Text.Trim) * sub3
                    End If
                End If
            End If

            ' The movement table's name comes from passing the material name through Modify_table
            ' three times, as in chek_mat; only the name is spliced into the SQL.
            d11 = Modify_table(t1)
            d11 = Modify_table(d11)
            d11 = Modify_table(d11)
            ' With a blank store combo, movements from every store count and store1 gets an
            ' all-stores label; otherwise rows are filtered on place. The @place parameter is
            ' added in both cases and goes unused by the query text that lacks it.
            If ComboBox2.Text.Trim = "" Then
                ' The yyyy/MM/dd strings are compared with bdate inside quotes; rows strictly
                ' before the start date form the opening balance.
                strSQL22 = "select * from " & d11 & " where bdate < " & "'" & strtdate & "' order by bdate ,orderz"
                store1 = "كل المستودعات"
            Else
                strSQL22 = "select * from " & d11 & " where place = @place and bdate < " & "'" & strtdate & "' order by bdate ,orderz"
                store1 = ComboBox2.Text.Trim
            End If
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@place", ComboBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = (data_set22.Tables(0).Rows.Count - 1)
            Dim amou1 As Decimal
            ' Val reads each a_in and a_out as a number and treats non-numeric content as 0; rows
            ' (10 in, 0 out) and (0 in, 4 out) give amou1 = 6.
            If kk22 >= 0 Then
                amou1 = 0
                For i = 0 To kk22
                    data_row22 = data_set22.Tables(0).Rows(i)
                    amou1 = amou1 + Val(data_row22("a_in")) - Val(data_row22("a_out"))
                Next
            Else
                amou1 = 0
            End If
            If ComboBox2.Text.Trim = "" Then
                ' The period runs from strtdate through enddate inclusive, so no row is counted in
                ' both sums.
                strSQL22 = "select * from " & d11 & " where bdate >= " & "'" & strtdate & "' and bdate <= " & "'" & enddate & "' order by bdate ,orderz"
                store1 = "كل المستودعات"
            Else
                strSQL22 = "select * from " & d11 & " where place = @place and bdate >= " & "'" & strtdate & "' and bdate <= " & "'" & enddate & "' order by bdate ,orderz"
                store1 = ComboBox2.Text.Trim
            End If
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@place", ComboBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = (data_set22.Tables(0).Rows.Count - 1)
            If kk22 >= 0 Then
                amo1 = 0
                For i = 0 To kk22
                    data_row22 = data_set22.Tables(0).Rows(i)
                    amo1 = amo1 + Val(data_row22("a_in")) - Val(data_row22("a_out"))
                Next
                ' Because rows are ordered by bdate then orderz, the last row is the latest
                ' movement in the range and its mmed becomes pl1; with no movement in the range
                ' pl1 is 0.
                data_row22 = data_set22.Tables(0).Rows(kk22)
                pl1 = Val(data_row22("mmed"))
            Else
                amo1 = 0
                pl1 = 0
            End If

            ' Worked base-unit case: an opening balance of 25 and a period total of -20 give amo3
            ' = 5. With limit 10, amo2 = -5, so the row is kept, and with mmed 2 column 9 shows
            ' |-5 x 2| = 10.
            If RadioButton5.Checked = True Then
                amo3 = amo1 + amou1
                amo2 = amo3 - amoo
                Dim pl10 = amo2 * pl1
                ' A material is skipped when it had no movement in the range and CheckBox3 is
                ' unchecked, or when its balance is above the limit. A balance exactly at the
                ' limit (amo2 = 0) is kept. The jump goes to label e at the end of the Try.
                If CheckBox3.Checked = False And amo1 = 0 Then GoTo e
                If amo2 > 0 Then GoTo e
                row1 = row1 + 1
                ' Rows.Add appends one row, and row1 + 1 is its index because the grid was cleared
                ' and row1 reset to -1 before the first material.
                DataGridView1.Rows.Add()
                DataGridView1.Item(0, row1).Value = umat
                DataGridView1.Item(1, row1).Value = umatn
                DataGridView1.Item(2, row1).Value = CDbl(amou1.ToString(countn))
                DataGridView1.Item(3, row1).Value = CDbl(amo1.ToString(countn))
                DataGridView1.Item(4, row1).Value = CDbl(amo3.ToString(countn))
                If RadioButton1.Checked = True Then
                    DataGridView1.Item(5, row1).Value = CDbl(amoo)
                ElseIf RadioButton2.Checked = True Then

                    ' With a typed limit, this column shows the typed figure itself rather than
                    ' the converted amoo.
                    DataGridView1.Item(5, row1).Value = Val(TextBox4.Text.Trim)
                End If
                DataGridView1.Item(6, row1).Value = CDbl(amo2.ToString(countn))
                DataGridView1.Item(7, row1).Value = unit
                DataGridView1.Item(8, row1).Value = CDbl(pl1.ToString(countn))
                DataGridView1.Item(9, row1).Value = Math.Abs(CDbl(pl10.ToString(countn)))
            ElseIf RadioButton6.Checked = True Then
                ' In the secondary-unit case the sums stay in base units and are divided by sub2
                ' for display, while pl1 is multiplied by it. For example, amo3 = 60, amoo = 120
                ' and sub2 = 12 give amo2 = 5 - 10 = -5, and an mmed of 2 becomes 24 per unit.
                amo3 = amo1 + amou1
                amo2 = (amo3 / sub2) - (amoo / sub2)
                pl1 = pl1 * sub2
                Dim pl10 = amo2 * pl1
                amo1 = amo1 / sub2
                If CheckBox3.Checked = False And amo1 = 0 Then GoTo e
                If amo2 > 0 Then GoTo e
                row1 = row1 + 1
                DataGridView1.Rows.Add()
                DataGridView1.Item(0, row1).Value = umat
                DataGridView1.Item(1, row1).Value = umatn
                DataGridView1.Item(2, row1).Value = amou1 / sub2
                DataGridView1.Item(3, row1).Value = amo1
                DataGridView1.Item(4, row1).Value = amo3 / sub2
                If RadioButton1.Checked = True Then
                    DataGridView1.Item(5, row1).Value = amoo / sub2
                ElseIf RadioButton2.Checked = True Then

                    DataGridView1.Item(5, row1).Value = Val(TextBox4.Text.Trim)
                End If
                ' Unlike the base-unit branch, columns 6, 8 and 9 receive countn-formatted strings
                ' rather than numbers; the totals loop in ToolStripButton1_Click converts them
                ' back to Decimal when reading.
                DataGridView1.Item(6, row1).Value = amo2.ToString(countn)
                DataGridView1.Item(7, row1).Value = unit
                DataGridView1.Item(8, row1).Value = pl1.ToString(countn)
                DataGridView1.Item(9, row1).Value = Math.Abs(pl10).ToString(countn)
                ' The store name is written to column 10 only when the grid has that column.
                If DataGridView1.ColumnCount > 10 Then DataGridView1.Item(10, row1).Value = store1
            ElseIf RadioButton3.Checked = True Then
                ' Same steps as the RadioButton6 branch but with sub3, which is sub2, sub1 or 1
                ' depending on which factors are non-zero.
                amo3 = amo1 + amou1
                amo2 = (amo3 / sub3) - (amoo / sub3)
                pl1 = pl1 * sub3
                Dim pl10 = amo2 * pl1
                amo1 = amo1 / sub3
                If CheckBox3.Checked = False And amo1 = 0 Then GoTo e
                If amo2 > 0 Then GoTo e
                row1 = row1 + 1
                DataGridView1.Rows.Add()
                DataGridView1.Item(0, row1).Value = umat
                DataGridView1.Item(1, row1).Value = umatn
                DataGridView1.Item(2, row1).Value = amou1 / sub3
                DataGridView1.Item(3, row1).Value = amo1
                DataGridView1.Item(4, row1).Value = amo3 / sub3
                If RadioButton1.Checked = True Then
                    DataGridView1.Item(5, row1).Value = amoo / sub3
                ElseIf RadioButton2.Checked = True Then

                    DataGridView1.Item(5, row1).Value = Val(TextBox4.Text.Trim)
                End If
                DataGridView1.Item(6, row1).Value = amo2.ToString(countn)
                DataGridView1.Item(7, row1).Value = unit
                DataGridView1.Item(8, row1).Value = pl1.ToString(countn)
                DataGridView1.Item(9, row1).Value = Math.Abs(pl10).ToString(countn)
                If DataGridView1.ColumnCount > 10 Then DataGridView1.Item(10, row1).Value = store1
            End If
' Target of the skip jumps above; reaching it from there ends the method with no row added.
e:

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2383")
        End Try
    End Function
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Enter in the group box runs the report. Escape closes the first visible pop-up list, the
    ''' group list before the material list, and closes the form only when neither list is open.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            ToolStripButton1_Click(sender, Nothing)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox3.Visible = True Then
                ListBox3.Visible = False
            Else
                ToolStripButton3_Click(sender, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same resolution rules as TextBox1_Leave, but over group entries with mchek 2 or
    ''' 3, showing matches in ListBox1; a single match fills the box and moves focus on to the store
    ''' combo.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Try
            If TextBox3.Text.Trim = "" Then Exit Sub
            ListBox1.Items.Clear()
            Dim d2 As String = TextBox3.Text.Trim
            strSQL = "select * from treetable1 where mcom like @d2 and  mchek = 2 or mcom like @d2 and mchek = 3 order by mname asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@d2", "%" & d2 & "%")
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim kk As Integer = (data_set.Tables(0).Rows.Count - 1)
            If kk < 0 Then
                If TextBox3.Text.Trim = "" Then
                    ListBox1.Visible = False
                    Exit Sub
                Else
                    TextBox3.Focus()
                    TextBox3.SelectAll()
                    Exit Sub
                End If


            ElseIf kk = 0 Then
                data_row = data_set.Tables(0).Rows(kk)
                TextBox3.Text = data_row("mcom")
                ListBox1.Visible = False
                ComboBox2.Focus()
            ElseIf kk > 0 Then
                ListBox1.Visible = True
                ListBox1.BringToFront()
                For i = 0 To kk
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row("mcom"))
                Next
                ListBox1.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1128")

        End Try
    End Sub
    ''' <summary>
    ''' Typing a group disables and clears the material box, so ToolStripButton1_Click never gets
    ''' both; clearing TextBox1 raises its TextChanged, which exits at once on empty text. It then
    ''' shows every contains match in ListBox1 and puts the caret back at the end, so typing carries
    ''' on after the list is raised.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Try
            Dim data_set1 As New DataSet
            Dim d2, strSQL4 As String
            If TextBox3.Text.Trim() <> "" Then
                Label2.Enabled = False
                TextBox1.Enabled = False
                TextBox1.Text = ""
            Else
                Label2.Enabled = True
                TextBox1.Enabled = True
            End If
            ListBox1.Items.Clear()
            d2 = TextBox3.Text.Trim
            If d2 = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            strSQL4 = "select * from treetable1 where mcom like @d2 and  mchek = 2 or mcom like @d2 and mchek = 3 order by mname asc"
            Dim data_adapter4 As New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@d2", "%" & d2 & "%")
            data_set1 = New DataSet()
            data_adapter4.Fill(data_set1)
            Dim kk4 As Integer = (data_set1.Tables(0).Rows.Count - 1)
            If kk4 < 0 Then
                ListBox1.Visible() = False
            ElseIf kk4 = 0 Then
                data_row = data_set1.Tables(0).Rows(kk)
                ListBox1.Items.Add(data_row("mcom"))
                ListBox1.Visible = True
                ListBox1.BringToFront()
            ElseIf kk4 > 0 Then
                For i = 0 To kk4
                    data_row = data_set1.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row("mcom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
            TextBox3.Focus()
            TextBox3.SelectionStart = TextBox3.Text.Length
            TextBox3.SelectionLength = 0
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1125")
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the chosen group into TextBox3 and hides the list; the report is not run from here.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        TextBox3.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Same preselect and single-item auto-pick as ListBox3_Enter, applied to the group list and
    ''' TextBox3.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                TextBox3.Text = ListBox1.SelectedItem
                ListBox1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter reuses the double-click path; Escape only hides the list and leaves focus where it is.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)

        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Lists every group entry (mchek 2 or 3) in ListBox1 in mfraction order, the order the prefix
    ''' match in ToolStripButton1_Click relies on.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        Try
            ListBox1.Items.Clear()
            Dim d1 As String = TextBox3.Text.Trim
            strSQL = "select * from treetable1 where mchek = 2 or mchek = 3 order by mfraction asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim kk As Integer = (data_set.Tables(0).Rows.Count - 1)
            ListBox1.Visible = True
            ListBox1.BringToFront()
            For i = 0 To kk
                data_row = data_set.Tables(0).Rows(i)
                ListBox1.Items.Add(data_row("mcom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2391")

        End Try
    End Sub
    ''' <summary>
    ''' Column6, Column7, Label3 and Label5 always share one visibility, which is why
    ''' ToolStripButton2_Click only needs to test the two columns together.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            Column6.Visible = True
            Column7.Visible = True
            Label3.Visible = True
            Label5.Visible = True
        Else
            Column6.Visible = False
            Column7.Visible = False
            Label3.Visible = False
            Label5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The two radio handlers do the same thing from either side. The limit box is cleared on every
    ''' switch and enabled only for a typed limit (RadioButton2), so a value typed for one mode does
    ''' not carry into the other.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            TextBox4.Text = ""
            TextBox4.Enabled = False
        ElseIf RadioButton2.Checked = True Then
            TextBox4.Text = ""
            TextBox4.Enabled = True
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox4.Text = ""
            TextBox4.Enabled = True
        ElseIf RadioButton1.Checked = True Then
            TextBox4.Text = ""
            TextBox4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Stages the grid for printing. It recounts rows and calls delet_caltevik_n with the caltevik
    ''' table, the hamza40 column and tarkhname. It loads this user's settings row for the report
    ''' title from hamzatt, then inserts one caltevik row per grid row with a serial starting at 1,
    ''' the store text, both totals, grid columns 0, 1 and 4 to 9, and the dates.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            lap_datagridveiw1()
            Dim d1 As String
            d1 = "caltevik"
            delet_caltevik_n(d1, "hamza40", tarkhname)
            Dim rr3 = "تقرير نقص المواد"
            query3 = "select * from hamzatt where hamza1 = @rep and hamza15 = @user"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@rep", rr3)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user", If(user_name, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' Only an exactly-one settings match is copied into the hamza1 to hamza39 and hamza42
            ' to hamza50 slots; no match, or more than one, stages blanks there instead.
            kk3 = (data_set3.Tables(0).Rows.Count - 1)

            Dim kk1 As Integer
            For i11 = 0 To cr11
                kk1 = i11 + 1
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' tarkhname and bas676 fill the two slots after hamza39, and the labels'
                    ' totals are read back with CDbl from the text the last report run left in
                    ' them.
                    Insert_record_caltevik(d1, data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"),
                        data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"),
                        data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"),
                        data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"),
                        tarkhname, bas676,
                        data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"),
                        ComboBox2.Text, CDbl(Label7.Text), CDbl(Label3.Text), DataGridView1.Item(0, i11).Value, DataGridView1.Item(1, i11).Value, DataGridView1.Item(4, i11).Value, DataGridView1.Item(5, i11).Value, DataGridView1.Item(6, i11).Value, DataGridView1.Item(7, i11).Value, DataGridView1.Item(8, i11).Value, DataGridView1.Item(9, i11).Value, strtdate, enddate, kk1,
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "")
                Else
                    ' Same row layout as above, with empty strings wherever the settings row would
                    ' have supplied a value.
                    Insert_record_caltevik(d1, "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "",
                        tarkhname, bas676,
                        "", "", "", "", "", "", "", "", "",
                        ComboBox2.Text, CDbl(Label7.Text), CDbl(Label3.Text), DataGridView1.Item(0, i11).Value, DataGridView1.Item(1, i11).Value, DataGridView1.Item(4, i11).Value, DataGridView1.Item(5, i11).Value, DataGridView1.Item(6, i11).Value, DataGridView1.Item(7, i11).Value, DataGridView1.Item(8, i11).Value, DataGridView1.Item(9, i11).Value, strtdate, enddate, kk1,
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "")
                End If
            Next
            ' Stores the header picture for this report title before the preview opens.
            r_print_photo(rr3)
            '5 تحديد نوع التقرير
            If Column6.Visible = True And Column7.Visible = True Then
                If Column9.Visible = True Then
                    lode_rep = "Report55.rdlc"
                Else
                    lode_rep = "Report55.rdlc"
                End If
            ElseIf Column6.Visible = False And Column7.Visible = False Then
                If Column9.Visible = True Then
                    lode_rep = "Report58.rdlc"
                Else
                    lode_rep = "Report58.rdlc"
                End If
            End If
            ' The preview form opens only after lode_rep has been set and the rows and picture are
            ' stored.
            Dim ff22 = New Form76
            ff22.Text = "معاينة تقرير نقص المواد"
            ff22.Show()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2582")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the contents of hamzaphp with the picture stored in hamzaph for the given report
    ''' title, or with the file wph.jpg under pp1 when there is not exactly one match. The image
    ''' passes through PictureBox1 and is re-encoded in its own format before it is inserted.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            ' جلب الصور
            Dim x1 As New DataSet
            ' Clearing the table first leaves only this run's picture in it.
            delet_hamzaphp("hamzaphp")
            Dim SQL As String
            SQL = "select * from hamzaph where txt = @txt "
            Dim adp1 As New SqlDataAdapter(SQL, CSUD)
            adp1.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            x1 = New DataSet
            adp1.Fill(x1)

            Dim cr1 As Integer = (x1.Tables(0).Rows.Count - 1)
            Dim old_img As Image = PictureBox1.Image
            If cr1 = 0 Then
                Dim b_array1() As Byte = x1.Tables(0).Rows(cr1)("photo")
                ' The stream is left open because an Image created by Image.FromStream needs its
                ' stream for as long as the image is used.
                Dim memory_stream1 As New IO.MemoryStream(b_array1)
                PictureBox1.Image = Image.FromStream(memory_stream1)
            Else

                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous image is disposed only after the box holds the new one, so the control
            ' never shows a disposed bitmap.
            If old_img IsNot Nothing Then old_img.Dispose()
            Dim mstream1 As New System.IO.MemoryStream()
            ' Saving with RawFormat keeps the encoding the image was loaded with.
            PictureBox1.Image.Save(mstream1, PictureBox1.Image.RawFormat)
            Dim arrImage1() As Byte = mstream1.ToArray()
            mstream1.Close()
            Dim cn1 As New SqlConnection(CSUD)
            Dim cmd1 As New SqlCommand
            Dim sSQL1 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"

            cmd1 = New SqlClient.SqlCommand(sSQL1, cn1)
            ' The SqlDbType.Image parameter sends the bytes as binary data.
            cmd1.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage1
            Try
                cn1.Open()
                cmd1.ExecuteNonQuery()
            Finally
                ' The connection is closed even when the insert throws; the outer Catch then shows
                ' the message.
                cn1.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - R1072")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2; only the value is a parameter,
    ''' while the table and column names are spliced into the text. The connection is opened before
    ''' the Try, so a connection failure reaches the caller, whereas a failed delete is reported in
    ''' a message box and the connection is still closed.
    ''' </summary>
    Public Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim Query1 As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oCmd1 As New SqlClient.SqlCommand(Query1, oCmd.Connection)
        ' A Nothing value is sent as an empty string.
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2584")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row of table_name, with the same open-before-Try and close-in-Finally pattern
    ''' as delet_caltevik.
    ''' </summary>
    Public Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim Query1 As String = "delete from " & table_name
        Dim oCmd1 As New SqlClient.SqlCommand(Query1, oCmd.Connection)
        Try
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
