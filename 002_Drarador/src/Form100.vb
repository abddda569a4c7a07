' Builds a stock shortage or surplus report and fills DataGridView1 with one row for each item
' that qualifies. The toolbar button first collects item names into ListBox4. They come from the
' item box, from a group's mfraction prefix, or from all items with mchek 1. It then calls list4
' once per name. list4 reads the item's treetable1 row, finds that item's movement table, sums
' a_in minus a_out within the date range and optional store, compares the balance with a limit and
' may append a grid row, using row1 to carry the last written index between calls. After the loop,
' lap_datagridveiw1 sets cr11, which bounds the totals; the search boxes and their pop-up lists
' only feed names into TextBox1 and TextBox3.
Imports System.Data.SqlClient
Public Class Form100
    ''' <summary>
    ''' Color table handed to the toolbar's professional renderer when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring

    ''' <summary>
    ''' Each numeric suffix ties together one adapter, DataSet, DataRow, query string and last-row
    ''' index. Suffix 2 serves the store list and the item search box, 20 the list of names to
    ''' report, 21 the group and item lookups, 22 the movement tables, and no suffix the group
    ''' search.
    ''' </summary>
    Private data_adapter20 As SqlDataAdapter
    Private data_adapter21 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Private data_adapter22 As SqlDataAdapter
    Private data_adapter As SqlDataAdapter

    Private data_set20 As New DataSet
    Private data_set21 As New DataSet
    Private data_set4 As New DataSet
    Private data_set3 As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet
    Private data_set22 As New DataSet
    Private data_set As New DataSet


    Private data_row20 As DataRow
    Private data_row21 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow
    Private data_row22 As DataRow
    Private data_row As DataRow


    Private strSQL20 As String
    Private strSQL21 As String
    Private strSQL4 As String
    Private strSQL3 As String
    Private strSQL2 As String
    Private strSQL1 As String
    Private strSQL22 As String
    Private strSQL As String


    ''' <summary>
    ''' These hold Rows.Count - 1, so -1 means the query returned nothing, 0 means exactly one row
    ''' and more means several; the handlers branch on these three cases.
    ''' </summary>
    Private kk20 As Integer
    Private kk21 As Integer
    Private kk4 As Integer
    Private kk3 As Integer
    Private kk2 As Integer
    Private kk1 As Integer
    Private kk22 As Integer
    Private kk As Integer

    Dim d As String
    Dim nameh As String
    Dim t1 As String
    Dim d11 As String
    Public enddate As String
    Public strtdate As String
    Public stokk1 As String
    Public mmco As String
    Public frac As String
    Dim amo1 As Decimal
    Dim amoo As Decimal
    ''' <summary>
    ''' row1 is the index of the last grid row list4 wrote, restarted at -1 each run; cr11 is the
    ''' index of the last filled grid row, -1 when the grid is empty.
    ''' </summary>
    Public row1 As Integer
    Public cr11 As Integer

    Private Sub Form100_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        strSQL2 = "select * from stores1 order by sdef asc"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        ' With no rows in stores1 the form shows a notice, closes and opens Form62 instead of
        ' finishing its load.
        If kk2 < 0 Then
            MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Dim f10 As New Form62
            ' Mono's Show reads the handle of a maximized form after its Load, which Close has disposed of.
            WindowState = FormWindowState.Normal
            Me.Close()
            stor = 1
            f10.Show()
            Exit Sub
        End If
        ' A blank entry before the first store, which the report reads as all warehouses, then
        ' every store's sname.
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            If i = 0 Then
                ComboBox2.Items.Add(" ")
                ComboBox2.Items.Add(data_row2("sname"))
            Else
                ComboBox2.Items.Add(data_row2("sname"))
            End If

        Next
        ' Brings columns 6 and 7 and Label3/Label5 in line with CheckBox1's current state as the
        ' form opens.
        CheckBox1_CheckedChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Alternates row colors starting with Lavender. y records the color just used, so rows 0, 2
    ''' and 4 get Lavender and rows 1, 3 and 5 get Ivory; rows added after this call keep the
    ''' default color.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim y As Integer
            For x = 0 To dgv.Rows.Count - 1
                If x = 0 Then
                    dgv.Rows(x).DefaultCellStyle.BackColor = Color.Lavender
                    y = 1
                Else
                    If y = 1 Then
                        dgv.Rows(x).DefaultCellStyle.BackColor = Color.Ivory
                        y = 0
                    Else
                        dgv.Rows(x).DefaultCellStyle.BackColor = Color.Lavender
                        y = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1-based numbers into each row's header cell, skipping the new-row placeholder, so
    ''' three data rows read 1, 2, 3. The header width is set on DataGridView1 whichever grid is
    ''' passed in.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Me.DataGridView1.RowHeadersWidth = 60
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNumber.ToString()
                    rowNumber = rowNumber + 1
                End If
            Next row
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Lists every item whose mchek is 1, 4 or 5 in ListBox3, regardless of what is typed in
    ''' TextBox1.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Try
            d = TextBox1.Text.Trim
            ListBox3.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mname asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                nameh = data_row2("mcom")
                ListBox3.Items.Add(nameh)
            Next
            ListBox3.Visible = True
            ListBox3.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2376")
        End Try
    End Sub
    ''' <summary>
    ''' On leaving the item box, runs a substring search on mcom. One match replaces the text with
    ''' the full name; several fill ListBox3 and move focus there for a choice; none keeps focus in
    ''' TextBox1.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Try
            d = TextBox1.Text.Trim
            If d = "" Then
                Exit Sub
            End If
            ' SQL AND binds tighter than OR, so the LIKE test is repeated beside each mchek value
            ' and the whole condition means mcom matches and mchek is 1, 4 or 5.
            strSQL2 = "select * from treetable1 where mcom like '%' + @d + '%' AND mchek = 1 or mcom like '%' + @d + '%' AND mchek = 4 or mcom like '%' + @d + '%' AND mchek = 5 order by mname asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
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
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2401")
        End Try
    End Sub
    ''' <summary>
    ''' Tries the text first as an exact item number; a single hit replaces it with that item's mcom
    ''' and runs the report at once. Otherwise it falls back to a substring search on mcom and lists
    ''' every match, even a single one, in ListBox3 without taking focus, so typing can continue.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            d = TextBox1.Text.Trim
            If d = "" Then
                Exit Sub
            End If
            strSQL2 = "select * from treetable1 where mnumber = @d AND mchek = 1 or mnumber = @d AND mchek = 4 or mnumber = @d AND mchek = 5"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' When the new text differs, assigning Text raises TextChanged again, so a nested
                ' pass searches with the item's mcom before this pass hides the list and runs the
                ' report.
                TextBox1.Text = data_row2("mcom")
                ListBox3.Visible = False
                ToolStripButton1_Click(sender, e)
                Exit Sub
            End If
            strSQL2 = "select * from treetable1 where mcom like '%' + @d + '%' AND mchek = 1 or mcom like '%' + @d + '%' AND mchek = 4 or mcom like '%' + @d + '%' AND mchek = 5 order by mname asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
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
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2374")
        End Try
    End Sub

    ''' <summary>
    ''' Enter searches mcom by substring. Exactly one match fills the box and runs the report;
    ''' several are listed; none selects the text for retyping. Esc empties the box and hides the
    ''' list.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                d = TextBox1.Text.Trim
                strSQL2 = "select * from treetable1 where mcom like '%' + @d + '%' AND mchek = 1 or mcom like '%' + @d + '%' AND mchek = 4 or mcom like '%' + @d + '%' AND mchek = 5 order by mname asc"

                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox3.Items.Clear()
                    ListBox3.Visible = False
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
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2380")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the picked name into TextBox1 and runs the report; Enter in the list routes here as
    ''' well.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(sender As Object, e As EventArgs) Handles ListBox3.DoubleClick
        TextBox1.Text = ListBox3.SelectedItem
        ' Hiding and clearing come after the assignment so they undo any list that the TextChanged
        ' raised by that assignment has just filled and shown.
        ListBox3.Visible = False
        ListBox3.Items.Clear()
        ToolStripButton1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Preselects the first entry when the list gains focus so Enter picks it. A single entry is
    ''' taken at once and the list hidden, without running the report.
    ''' </summary>
    Private Sub ListBox3_Enter(sender As Object, e As EventArgs) Handles ListBox3.Enter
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
    ''' Enter acts as a double-click; Esc hides the list and returns to TextBox1 with its text
    ''' selected.
    ''' </summary>
    Private Sub ListBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox3.KeyPress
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
    ''' Returns 1 when the item's movement table exists and can be read, otherwise 0; any exception
    ''' also yields 0. The name goes through Modify_table three times, each pass taking the previous
    ''' result, exactly as list4 derives the same table name.
    ''' </summary>
    Function chek_mat(ByVal t1 As String)
        Try
            d11 = Modify_table(t1)
            d11 = Modify_table(d11)
            d11 = Modify_table(d11)
            If Not table_exists(d11) Then
                Return 0
            End If
            ' A table name cannot be sent as a SQL parameter, so it is concatenated here after
            ' table_exists has required OBJECT_ID to resolve it.
            strSQL22 = "select * from " & d11 & ""
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' OBJECT_ID yields NULL for a name that matches no database object, so the oid of the single
    ''' result row decides the answer; the zero-row check only guards the index.
    ''' </summary>
    Private Function table_exists(ByVal tname As String) As Boolean
        Dim adp As New SqlDataAdapter("select OBJECT_ID(@tn) as oid", CSUD)
        adp.SelectCommand.Parameters.AddWithValue("@tn", tname)
        Dim ds As New DataSet
        adp.Fill(ds)
        If ds.Tables(0).Rows.Count = 0 Then
            Return False
        End If
        Return Not IsDBNull(ds.Tables(0).Rows(0)("oid"))
    End Function
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try

            ListBox4.Items.Clear()
            ' row1 restarts at -1 and the grid is cleared below, so list4's first Rows.Add lands
            ' at index 0, which is row1 + 1.
            row1 = -1
            DataGridView1.Focus()
            ' Both bounds become yyyy/MM/dd text so every list4 call in this run compares bdate
            ' with the same range.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            DataGridView1.Rows.Clear()
            ' A name in TextBox1 is verified and reported alone, with or without a store. Text in
            ' TextBox3 disables and empties TextBox1, so both boxes filled does not come from
            ' typing; if it occurs, no branch matches and the grid stays empty.
            If TextBox1.Text.Trim <> "" And TextBox3.Text.Trim = "" And ComboBox2.Text.Trim = "" Then
                If chek_mat(TextBox1.Text.Trim) = 0 Then
                    MsgBox("الرجاء التأكد من اسم المادة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
                ListBox4.Items.Add(TextBox1.Text.Trim)
            ElseIf TextBox1.Text.Trim <> "" And TextBox3.Text.Trim = "" And ComboBox2.Text.Trim <> "" Then
                If chek_mat(TextBox1.Text.Trim) = 0 Then
                    MsgBox("الرجاء التأكد من اسم المادة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
                ListBox4.Items.Add(TextBox1.Text.Trim)
            ElseIf TextBox1.Text.Trim = "" And TextBox3.Text.Trim = "" And ComboBox2.Text.Trim <> "" Then
                strSQL20 = "select * from treetable1 where mchek = 1 order by mfraction asc"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    mmco = data_row20("mcom")
                    ListBox4.Items.Add(mmco)

                Next

            ElseIf TextBox1.Text.Trim = "" And TextBox3.Text.Trim = "" And ComboBox2.Text.Trim = "" Then
                strSQL20 = "select * from treetable1 where mchek = 1 order by mfraction asc"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    mmco = data_row20("mcom")
                    ListBox4.Items.Add(mmco)
                Next

            ElseIf TextBox1.Text.Trim = "" And TextBox3.Text.Trim <> "" And ComboBox2.Text.Trim = "" Then
                strSQL21 = "select * from treetable1 where mcom like '%' + @grp + '%' and  mchek = 2 or mcom like '%' + @grp + '%' and mchek = 3 order by mfraction asc"
                data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
                data_adapter21.SelectCommand.Parameters.AddWithValue("@grp", TextBox3.Text.Trim)
                data_set21 = New DataSet
                data_adapter21.Fill(data_set21)
                kk21 = data_set21.Tables(0).Rows.Count - 1
                If kk21 >= 0 Then
                    data_row21 = data_set21.Tables(0).Rows(kk21)
                    frac = data_row21("mfraction")
                    strSQL20 = "select * from treetable1 where mchek = 1 and mfraction like @frac + '%' order by mfraction"
                    data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                    data_adapter20.SelectCommand.Parameters.AddWithValue("@frac", frac)
                    data_set20 = New DataSet
                    data_adapter20.Fill(data_set20)
                    kk20 = data_set20.Tables(0).Rows.Count - 1
                    For i = 0 To kk20
                        data_row20 = data_set20.Tables(0).Rows(i)
                        mmco = data_row20("mcom")
                        ListBox4.Items.Add(mmco)
                    Next
                End If

            ElseIf TextBox1.Text.Trim = "" And TextBox3.Text.Trim <> "" And ComboBox2.Text.Trim <> "" Then
                strSQL21 = "select * from treetable1 where mcom like '%' + @grp + '%' and  mchek = 2 or mcom like '%' + @grp + '%' and mchek = 3 order by mfraction asc"
                data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
                data_adapter21.SelectCommand.Parameters.AddWithValue("@grp", TextBox3.Text.Trim)
                data_set21 = New DataSet
                data_adapter21.Fill(data_set21)
                kk21 = data_set21.Tables(0).Rows.Count - 1
                If kk21 >= 0 Then
                    data_row21 = data_set21.Tables(0).Rows(kk21)
                    frac = data_row21("mfraction")
                    strSQL20 = "select * from treetable1 where mchek = 1 and mfraction like @frac + '%' order by mfraction"
                    data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                    data_adapter20.SelectCommand.Parameters.AddWithValue("@frac", frac)
                    data_set20 = New DataSet
                    data_adapter20.Fill(data_set20)
                    kk20 = data_set20.Tables(0).Rows.Count - 1
                    For i = 0 To kk20
                        data_row20 = data_set20.Tables(0).Rows(i)
                        mmco = data_row20("mcom")
                        ListBox4.Items.Add(mmco)
                    Next
                End If

            End If

            Dim stokk As String
            ' Each name is evaluated by list4, which appends a grid row only when the item passes
            ' its shortage or surplus test.
            For b = 0 To ListBox4.Items.Count - 1
                stokk = ListBox4.Items(b)
                list4(stokk, b)
            Next
            ' Sets cr11 to the last filled row so the totals loop stays inside the grid; with no
            ' rows cr11 is -1 and the loop does not run.
            lap_datagridveiw1()
            Dim z1 As Decimal
            Dim yy11 As Decimal
            Dim amo As Decimal
            Dim namm As Decimal
            For b = 0 To cr11
                ' The cells hold formatted strings that convert back to Decimal on assignment, so
                ' the totals add what the grid shows: column 4 signed, column 7 absolute.
                namm = DataGridView1.Rows(b).Cells(4).Value
                yy11 = yy11 + namm
                amo = DataGridView1.Rows(b).Cells(7).Value
                z1 = z1 + amo
            Next
            ' Label3 gets the total cost from column 7, and Label7 gets the total shortage (zero or
            ' negative) or surplus from column 4.
            Label3.Text = z1.ToString(countn)
            Label7.Text = yy11.ToString(countn)
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2382")
        End Try
    End Sub

    ''' <summary>
    ''' Counts filled rows from the top and stops at the first row whose code and name are both
    ''' blank, leaving cr11 at the last filled index; three filled rows give 2. Nothing compares
    ''' equal to "" in Visual Basic, so empty cells count as blank. Reading past the last row
    ''' throws, and the empty Catch ends the count there.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            Dim hh As Integer
            cr11 = -1

            For i = 0 To 10000000
                hh = i
                Dim a As String = DataGridView1.Rows(hh).Cells(0).Value
                Dim b As String = DataGridView1.Rows(hh).Cells(1).Value
                If a <> "" Or b <> "" Then
                    cr11 = cr11 + 1
                Else
                    Exit Sub
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Evaluates one item named t1 and may append one grid row; its return value is never set. The
    ''' outcome depends on the unit buttons (RadioButton5 for unite1, RadioButton6 for unite2 with
    ''' sub1, RadioButton3 for unite3 with sub2), the limit source (RadioButton1 for ulimit,
    ''' RadioButton2 for TextBox4), CheckBox3 and the shared mshorty.
    ''' </summary>
    Function list4(ByVal t1 As String, ByVal t2 As Integer)
        Dim code1 As String
        Dim name1 As String
        Dim unit1 As String
        Dim stor1 As String
        Dim re1 As Decimal
        Dim limit1 As Decimal
        Dim med1 As Decimal
        Dim mu As Decimal
        Dim su1 As Decimal
        Dim su2 As Decimal
        Try
            ' The parentheses apply mcom = @t1 to all three mchek values. When several rows share
            ' the name, the last one read supplies code, name, unit and limit; when none do, these
            ' keep their defaults.
            strSQL21 = "select * from treetable1 where mcom = @t1 and (mchek = 1 or mchek = 4 or mchek = 5) "
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@t1", t1)
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            kk21 = data_set21.Tables(0).Rows.Count - 1
            If kk21 >= 0 Then
                data_row21 = data_set21.Tables(0).Rows(kk21)
                code1 = data_row21("mnumber")
                name1 = data_row21("mname")
                If RadioButton5.Checked = True Then
                    unit1 = data_row21("unite1")
                ElseIf RadioButton6.Checked = True Then
                    ' sub1 is used as the number of base units in one second unit; zero is treated
                    ' as no second unit, so the factor becomes 1 and the base unit name is shown.
                    su1 = data_row21("sub1")
                    If su1 = 0 Then
                        su1 = 1
                        unit1 = data_row21("unite1")
                    Else
                        unit1 = data_row21("unite2")
                    End If
                ElseIf RadioButton3.Checked = True Then
                    su2 = data_row21("sub2")
                    If su2 = 0 Then
                        If su1 = 0 Then
                            su2 = 1
                            unit1 = data_row21("unite1")
                        Else
                            su2 = data_row21("sub1")
                            unit1 = data_row21("unite2")
                        End If
                    Else
                        unit1 = data_row21("unite3")
                    End If
                End If
                ' The limit is kept in base units. ulimit is used as stored, while a typed limit
                ' is taken in the chosen unit and multiplied by its factor, so 3 typed with sub1
                ' 12 gives limit1 36. Val returns 0 for a blank or non-numeric box.
                If RadioButton1.Checked = True Then
                    limit1 = data_row21("ulimit")
                ElseIf RadioButton2.Checked = True Then
                    If RadioButton5.Checked = True Then
                        limit1 = Val(TextBox4.Text.Trim)
                    ElseIf RadioButton6.Checked = True Then
                        limit1 = Val(TextBox4.Text.Trim) * su1
                    ElseIf RadioButton3.Checked = True Then
                        limit1 = Val(TextBox4.Text.Trim) * su2
                    End If
                End If

            End If
            ' Derives the movement table name the same way as chek_mat. A missing table throws
            ' ArgumentException carrying the item name, which the Catch below shows, and no row is
            ' added.
            d11 = Modify_table(t1)
            d11 = Modify_table(d11)
            d11 = Modify_table(d11)
            If Not table_exists(d11) Then
                Throw New ArgumentException(t1)
            End If
            ' A blank store, including the blank first entry added on load, reads movements from
            ' every place; otherwise only rows whose place equals the store name are read.
            If ComboBox2.Text.Trim = "" Then
                strSQL22 = "select * from " & d11 & " where bdate >= @sd and bdate <= @ed order by bdate ,orderz"
                stor1 = "كل المستودعات"

            Else
                strSQL22 = "select * from " & d11 & " where place = @place and bdate >= @sd and bdate <= @ed order by bdate ,orderz"
                stor1 = ComboBox2.Text.Trim
            End If
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            ' bdate is compared inclusively at both ends; @place is supplied in both cases and is
            ' simply not referenced by the query without a store.
            data_adapter22.SelectCommand.Parameters.AddWithValue("@sd", strtdate)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@ed", enddate)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@place", ComboBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' The balance is the running sum of a_in - a_out over the range, so rows (10 in, 0
            ' out), (0 in, 4 out) and (6 in, 0 out) give 12. mmed comes from the last row in
            ' bdate, orderz order; with no movements both balance and mmed are 0.
            If kk22 >= 0 Then
                amo1 = 0
                For j = 0 To kk22
                    data_row22 = data_set22.Tables(0).Rows(j)
                    amo1 = amo1 + data_row22("a_in") - data_row22("a_out")

                Next
                data_row22 = data_set22.Tables(0).Rows(kk22)
                med1 = data_row22("mmed")
            Else
                amo1 = 0
                med1 = 0
            End If

            If RadioButton5.Checked = True Then
                re1 = amo1 - limit1
                mu = re1 * med1

                ' Unless CheckBox3 is checked, an item with a zero balance is skipped entirely,
                ' whatever its limit.
                If CheckBox3.Checked = False And amo1 = 0 Then
                    Exit Function
                End If
                ' An item is listed when its balance is at or below the limit, so re1 is zero or
                ' negative. For example, balance 12 and limit 15 give re1 = -3. With mmed 2.5, mu
                ' = -7.5 and the total column shows 7.5. In the surplus report (mshorty 2) it is
                ' listed when its balance is above the limit instead.
                If re1 <= 0 And mshorty <> 2 Or re1 > 0 And mshorty = 2 Then
                    row1 = row1 + 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Item(0, row1).Value = code1
                    DataGridView1.Item(1, row1).Value = name1
                    DataGridView1.Item(2, row1).Value = amo1
                    If RadioButton1.Checked = True Then
                        DataGridView1.Item(3, row1).Value = limit1
                    ElseIf RadioButton2.Checked = True Then
                        DataGridView1.Item(3, row1).Value = Val(TextBox4.Text.Trim)
                    End If

                    ' Columns 4, 6 and 7 receive countn-formatted text, while columns 2 and 3
                    ' receive the raw numbers.
                    DataGridView1.Item(4, row1).Value = re1.ToString(countn)
                    DataGridView1.Item(5, row1).Value = unit1
                    DataGridView1.Item(6, row1).Value = med1.ToString(countn)
                    ' The absolute value of mu is shown as the cost of the shortage or surplus.
                    DataGridView1.Item(7, row1).Value = Math.Abs(mu).ToString(countn)
                    DataGridView1.Item(8, row1).Value = stor1
                End If

            ElseIf RadioButton6.Checked = True Then
                ' Balance and limit are converted from base units to the second unit and the unit
                ' cost scaled to match. For example, balance 24, limit 36, sub1 12 and mmed 0.5
                ' give re1 = 2 - 3 = -1, med1 = 6 and mu = -6, shown as 6.
                re1 = (amo1 / su1) - (limit1 / su1)
                med1 = med1 * su1
                mu = re1 * med1
                ' amo1 is converted after re1 is computed so the balance column is in the same
                ' unit as re1; dividing keeps a zero balance zero, so the CheckBox3 test below
                ' behaves as in the base-unit branch.
                amo1 = amo1 / su1

                If CheckBox3.Checked = False And amo1 = 0 Then
                    Exit Function
                End If
                If re1 <= 0 And mshorty <> 2 Or re1 > 0 And mshorty = 2 Then
                    row1 = row1 + 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Item(0, row1).Value = code1
                    DataGridView1.Item(1, row1).Value = name1
                    DataGridView1.Item(2, row1).Value = amo1
                    If RadioButton1.Checked = True Then
                        ' Column 3 shows the limit as stored or typed, not divided by the unit
                        ' factor.
                        DataGridView1.Item(3, row1).Value = limit1
                    ElseIf RadioButton2.Checked = True Then
                        DataGridView1.Item(3, row1).Value = Val(TextBox4.Text.Trim)
                    End If
                    DataGridView1.Item(4, row1).Value = re1.ToString(countn)
                    DataGridView1.Item(5, row1).Value = unit1
                    DataGridView1.Item(6, row1).Value = med1.ToString(countn)
                    DataGridView1.Item(7, row1).Value = Math.Abs(mu).ToString(countn)
                    DataGridView1.Item(8, row1).Value = stor1

                End If


            ElseIf RadioButton3.Checked = True Then
                ' Same conversion as the second-unit branch, using su2 as the factor for the third
                ' unit.
                re1 = (amo1 / su2) - (limit1 / su2)
                med1 = med1 * su2
                mu = re1 * med1
                amo1 = amo1 / su2
                If CheckBox3.Checked = False And amo1 = 0 Then
                    Exit Function
                End If
                If re1 <= 0 And mshorty <> 2 Or re1 > 0 And mshorty = 2 Then
                    row1 = row1 + 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Item(0, row1).Value = code1
                    DataGridView1.Item(1, row1).Value = name1
                    DataGridView1.Item(2, row1).Value = amo1
                    If RadioButton1.Checked = True Then
                        DataGridView1.Item(3, row1).Value = limit1
                    ElseIf RadioButton2.Checked = True Then
                        DataGridView1.Item(3, row1).Value = Val(TextBox4.Text.Trim)
                    End If
                    DataGridView1.Item(4, row1).Value = re1.ToString(countn)
                    DataGridView1.Item(5, row1).Value = unit1
                    DataGridView1.Item(6, row1).Value = med1.ToString(countn)
                    DataGridView1.Item(7, row1).Value = Math.Abs(mu).ToString(countn)
                    DataGridView1.Item(8, row1).Value = stor1
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2383")
        End Try
    End Function
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Enter runs the report with the current group text. Esc first hides whichever pop-up list is
    ''' open and closes the form only when neither is.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            ToolStripButton1_Click(sender, Nothing)
        ElseIf e.KeyChar = Chr(27) Then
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
    ''' On leaving the group box, runs a substring search over groups (mchek 2 or 3). One match
    ''' completes the name and moves focus to the store box; several open ListBox1 with focus; none
    ''' returns focus with the text selected.
    ''' </summary>
    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        Dim mor As String
        Dim kk As Integer
        Try
            If TextBox3.Text.Trim = "" Then
                Exit Sub
            End If

            ListBox1.Items.Clear()
            mor = TextBox3.Text.Trim
            strSQL = "select * from treetable1 where mcom like '%' + @mor + '%' and  mchek = 2 or mcom like '%' + @mor + '%' and mchek = 3 order by mname asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@mor", mor)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            If kk < 0 Then
                If TextBox3.Text.Trim = "" Then
                    ListBox1.Visible = False
                Else
                    TextBox3.Focus()
                    TextBox3.SelectAll()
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
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1128")
        End Try
    End Sub

    ''' <summary>
    ''' Any group text disables and empties the item box, so a group and a single item are never
    ''' both selected by typing; clearing the group re-enables it. The list refreshes on every
    ''' change; empty text makes the pattern '%%', which lists every group.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Dim a1 As String
        Dim kk As Integer
        Dim a3 As String
        Dim data_set As New DataSet
        If TextBox3.Text.Trim <> "" Then
            Label2.Enabled = False
            TextBox1.Enabled = False
            TextBox1.Text = ""

        Else
            Label2.Enabled = True
            TextBox1.Enabled = True
        End If
        a3 = TextBox3.Text.Trim
        ListBox1.Items.Clear()
        a1 = "select * from treetable1 where mcom like '%' + @a3 + '%' and  mchek = 2 or mcom like '%' + @a3 + '%' and mchek = 3 order by mname asc"
        Try
            Dim data_adapter As New SqlDataAdapter(a1, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@a3", a3)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            If kk < 0 Then
                ListBox1.Visible = False
            ElseIf kk = 0 Then
                data_row = data_set.Tables(0).Rows(kk)
                ListBox1.Items.Add(data_row("mcom"))
                ListBox1.Visible = True
                ListBox1.BringToFront()
            ElseIf kk > 0 Then
                For i = 0 To kk
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row("mcom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
            ' Focus and caret go back to the end of TextBox3 so showing ListBox1 does not
            ' interrupt typing.
            TextBox3.Focus()
            TextBox3.SelectionStart = TextBox3.Text.Length
            TextBox3.SelectionLength = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1125")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Setting TextBox3 raises its TextChanged, which refills and shows ListBox1; hiding it
    ''' afterwards undoes that.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        TextBox3.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
    End Sub
    ''' <summary>
    ''' Preselects the first group when the list gains focus; a single group is copied into TextBox3
    ''' at once and the list hidden.
    ''' </summary>
    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                TextBox3.Text = ListBox1.SelectedItem
                ListBox1.Visible = False
            End If
        End If
    End Sub

    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Lists every group (mchek 2 or 3) in mfraction order, regardless of what is typed.
    ''' </summary>
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Dim kk As Integer
        Try
            ListBox1.Items.Clear()
            Dim mmm As String
            mmm = TextBox3.Text.Trim
            strSQL = "select * from treetable1 where mchek = 2 or mchek = 3 order by mfraction asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ListBox1.Visible = True
            ListBox1.BringToFront()
            For i = 0 To kk
                data_row = data_set.Tables(0).Rows(i)
                ListBox1.Items.Add(data_row("mcom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2391")
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides columns 6 and 7, which hold the scaled mmed and the absolute cost, together
    ''' with Label3 and Label5.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            DataGridView1.Columns(6).Visible = True
            DataGridView1.Columns(7).Visible = True
            Label3.Visible = True
            Label5.Visible = True
        Else
            DataGridView1.Columns(6).Visible = False
            DataGridView1.Columns(7).Visible = False
            Label3.Visible = False
            Label5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' With RadioButton1 the stored ulimit is used, so TextBox4 is emptied and locked; either
    ''' handler leaves it enabled only under RadioButton2.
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

    ''' <summary>
    ''' Enables TextBox4 for a typed limit, which list4 then scales by the chosen unit's factor; the
    ''' box is emptied on every switch.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox4.Text = ""
            TextBox4.Enabled = True
        ElseIf RadioButton1.Checked = True Then
            TextBox4.Text = ""
            TextBox4.Enabled = False
        End If
    End Sub
End Class
