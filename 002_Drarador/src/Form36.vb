' Builds a report of materials and the latest stock movement of each one within a date range. A
' search on the form's own `treetable1` table selects the materials. For each one, `lmov` queries
' a movement table whose name is derived from the material code and appends a row to
' `DataGridView1`. The date strings `strtdate` and `enddate` must be set by
' `ToolStripButton1_Click`, and `rowd1` reset to -1, before `lmov` runs. The print button copies
' the grid rows into `caltevik`, stores a header image in `hamzaphp` and opens `Form76`.
' `TextBox1` and `ListBox1` act together as a lookup list for material codes.
Imports System.Data.SqlClient
Imports System.ComponentModel
Public Class Form36
    ''' <summary>
    ''' Passed to the `ToolStripProfessionalRenderer` in `Form36_Load` so the tool strip takes its
    ''' colours from it.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim data_adapter As SqlDataAdapter
    Dim data_set As New DataSet
    Dim data_table As DataTable
    Dim oCmd As SqlCommand
    Dim data_row As DataRow
    Dim strSQL, name1 As String
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
    ''' <summary>
    ''' `matex` is written by `material_exist` and read by `Process1_Exited` straight after the
    ''' call; 1 stops the search.
    ''' </summary>
    Dim matkin, kk, i, matex As Integer

    ''' <summary>
    ''' Each numbered group of adapter, data set, row, SQL text and count belongs to one query
    ''' family. The `kk` values hold `Rows.Count - 1`, so -1 means no rows and 0 means exactly one
    ''' row.
    ''' </summary>
    Dim data_adapter20, data_adapter6, data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1 As SqlDataAdapter
    Dim data_set20, data_set6, data_set5, data_set4, data_set3, data_set2, data_set1 As New DataSet
    Dim data_row20, data_row6, data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL20, strSQL6, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim kk20, kk6, kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' `strtdate` and `enddate` are "yyyy/MM/dd" strings that `lmov` binds as query parameters.
    ''' `i_kode` and `i_name` hold the code and name of the last grid row clicked.
    ''' </summary>
    Dim strtdate, enddate, i_kode, i_name As String
    Dim mhm, mhm1, mhm3 As String
    ''' <summary>
    ''' `rowd1` is the index of the last grid row `lmov` filled, so starting at -1 makes the first
    ''' increment land on row 0. `cr11` is the index of the last filled row counted by
    ''' `lap_datagridveiw1`.
    ''' </summary>
    Dim rowd1 As Integer = -1, cr11, it As Integer
    ''' <summary>
    ''' Opens the movement form for the material last picked in the grid, but only when `umatmovs`
    ''' is nonzero. The form is shown first, then given the code, name and both dates, and its
    ''' `ToolStripButton1` is clicked so it loads with those values.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim dd As New Form35
            If umatmovs = 0 Then
            Else
                dd.Show()
                dd.Label26.Text = i_kode
                dd.Label25.Text = i_name
                dd.DateTimePicker1.Value = DateTimePicker1.Value
                dd.DateTimePicker2.Value = DateTimePicker2.Value
                dd.ToolStripButton1.PerformClick()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5309")
        End Try
    End Sub
    ''' <summary>
    ''' Records the clicked row for the context menu. When there is no current cell, the inner
    ''' `Catch` leaves the handler so the menu text is untouched. A failed cell read keeps the
    ''' previous `i_kode` and `i_name`.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            Dim k1009, n11 As Integer
            Try
                n11 = DataGridView1.CurrentCell.ColumnIndex
                k1009 = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                mhm = DataGridView1.Rows(k1009).Cells("Column5").Value
                mhm1 = DataGridView1.Rows(k1009).Cells("Column4").Value
                mhm3 = DataGridView1.Rows(k1009).Cells("Column16").Value
            Catch ex As Exception
            End Try
            Try
                i_kode = DataGridView1.Rows(k1009).Cells("Column1").Value
                i_name = DataGridView1.Rows(k1009).Cells("Column2").Value
            Catch ex As Exception
            End Try
            ' The menu caption shows the chosen code and name, which `ToolStripMenuItem20_Click`
            ' later passes on.
            ToolStripMenuItem20.Text = "اظهار حركة المادة " + i_kode + " " + i_name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5294")
        End Try
    End Sub
    ''' <summary>
    ''' Counts the filled rows from the top and leaves `cr11` as the index of the last one. For
    ''' example, with rows 0 to 2 filled and row 3 empty in column 0, `cr11` becomes 2; with row 0
    ''' empty it stays -1.
    ''' </summary>
    Public Sub lap_datagridveiw1()

        Try

            cr11 = -1
            ' The upper bound is never reached in practice. The loop ends at the first empty first
            ' cell, or when `Rows(X)` passes the last row and throws, and the empty `Catch` keeps
            ' the count reached so far.
            For X = 0 To 1000000000
                If DataGridView1.Rows(X).Cells(0).Value = "" Then
                    Exit For
                Else

                    cr11 = cr11 + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Prints the grid. It refreshes cr11, clears this user's print rows, copies each grid row into
    ''' caltevik, replaces the report photo, then opens the preview with Report304.rdlc.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            Call lap_datagridveiw1()

            ' The table is cleared before the loop, so each print holds only the rows of this run.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim mf As String
            Dim fff, m123 As String

            ' `mf` is copied into every inserted row. It holds the caption only when `bas63` is
            ' empty or zero, and is empty otherwise.
            If bas63 = "" Then
                mf = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                mf = "برنامج ليبرا للمحاسبة"
            Else
                mf = ""
            End If

            fff = "المواد الراكدة"

            ' Fetches the stored header fields for this report title and the current user.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", fff)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)

            ' `kk3` is 0 only when exactly one matching header row exists.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Inserts one row per filled grid row, from 0 to `cr11`; when `cr11` is -1 nothing is
            ' inserted. `m123` is the 1-based line number, so with `cr11 = 2` three rows go in,
            ' numbered 1, 2 and 3.
            For j = 0 To cr11
                m123 = j + 1
                ' With exactly one header row, its fields fill the leading slots; with none or
                ' several, the `Else` branch passes empty strings in those slots instead.
                If kk3 = 0 Then


                    data_row = data_set3.Tables(0).Rows(kk3)

                    ' Arguments are positional and must match the parameter order of
                    ' Insert_record_caltevik. The grid values follow the fixed fields: code, name,
                    ' stock, unit, date, kind, number, quantity, unit, payment, then line number
                    ' and branch.
                    Call Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas676, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), mf, TextBox1.Text.Trim, enddate, strtdate, DataGridView1.Rows(j).Cells("Column1").Value, DataGridView1.Rows(j).Cells("Column2").Value, DataGridView1.Rows(j).Cells("Column9").Value, DataGridView1.Rows(j).Cells("Column10").Value, DataGridView1.Rows(j).Cells("Column7").Value, DataGridView1.Rows(j).Cells("Column5").Value, DataGridView1.Rows(j).Cells("Column6").Value, DataGridView1.Rows(j).Cells("Column3").Value, DataGridView1.Rows(j).Cells("Column4").Value, DataGridView1.Rows(j).Cells("Column8").Value, m123, ComboBox5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' Keeps the same positions as the call above: empty strings stand where the
                    ' header fields would be, while `tarkhname`, `bas676`, `mf`, the search text,
                    ' dates, grid values, line number and branch stay in their slots.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", mf, TextBox1.Text.Trim, enddate, strtdate, DataGridView1.Rows(j).Cells("Column1").Value, DataGridView1.Rows(j).Cells("Column2").Value, DataGridView1.Rows(j).Cells("Column9").Value, DataGridView1.Rows(j).Cells("Column10").Value, DataGridView1.Rows(j).Cells("Column7").Value, DataGridView1.Rows(j).Cells("Column5").Value, DataGridView1.Rows(j).Cells("Column6").Value, DataGridView1.Rows(j).Cells("Column3").Value, DataGridView1.Rows(j).Cells("Column4").Value, DataGridView1.Rows(j).Cells("Column8").Value, m123, ComboBox5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If

            Next

            ' Replaces the stored image with the one for this report title before the preview
            ' opens.
            Call r_print_photo(fff)

            lode_rep = "Report304.rdlc"
            Dim uuyy As New Form76
            uuyy.Text = "معاينة المواد الراكدةذ"
            uuyy.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5308")
        End Try
    End Sub
    ''' <summary>
    ''' Clears `hamzaphp` and finds the image stored in `hamzaph` under the given text. It shows
    ''' that image in `PictureBox1`, or the file wph.jpg in folder `pp1` when there is not exactly
    ''' one match. It then re-encodes the image and inserts it as the only row of `hamzaphp`.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph " &
                      "where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            Dim oldImage As Image = PictureBox1.Image
            ' `Rows(kk4)` is only read when `kk4` is 0, that is when exactly one image row
            ' matched.
            If kk4 = 0 Then
                Dim img As Byte() = DirectCast(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                ' The stream is left open, because an image made with `Image.FromStream` needs its
                ' stream for as long as the image is used.
                Dim ms As New IO.MemoryStream(img)
                PictureBox1.Image = Image.FromStream(ms)
            Else
                PictureBox1.Image = Image.FromFile(pp1 + "wph.jpg")
            End If
            ' The old image is disposed only after the picture box holds the new one, so the
            ' control never paints a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()
            Dim str As New IO.MemoryStream()
            ' Saving in the image's `RawFormat` keeps its original encoding in the bytes written
            ' to the table.
            PictureBox1.Image.Save(str, PictureBox1.Image.RawFormat)
            Dim img1 As Byte() = str.ToArray()
            str.Close()
            Dim cn As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand
            Dim strQuery As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            cmd = New SqlCommand(strQuery, cn)
            cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = img1
            ' The inner `Finally` closes the connection even when the insert fails; the outer
            ' `Catch` then shows the error.
            Try
                cn.Open()
                cmd.ExecuteNonQuery()
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5322")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table through `CSUD`. The name becomes part of the SQL text,
    ''' so callers pass fixed table names. The connection is opened before the `Try`, so a failure
    ''' to open reaches the caller's handler.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strsql11 As String = "delete from " + table_name
        Dim cmd As SqlCommand = New SqlCommand(strsql11, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5321")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the branch list, prepares an empty striped grid and applies the print permission.
    ''' </summary>
    Private Sub Form36_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ComboBox5.Items.Clear()
        strSQL20 = "select * from drarador026 "
        data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
        data_set20 = New DataSet
        data_adapter20.Fill(data_set20)
        kk20 = data_set20.Tables(0).Rows.Count - 1
        For k As Integer = 0 To kk20
            data_row20 = data_set20.Tables(0).Rows(k)
            ' The "view all" entry is added inside the loop at k = 0, so it exists only when
            ' drarador026 has at least one row.
            If k = 0 Then
                ' `close_lan` "1" or "3" selects the `taa01` column and the Arabic text, "2"
                ' selects `taa02` and English. Any other value adds no items.
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox5.Items.Add("عرض الكل")
                ElseIf close_lan = "2" Then
                    ComboBox5.Items.Add("View all")
                End If
            End If
            If close_lan = "1" Or close_lan = "3" Then
                ComboBox5.Items.Add(data_row20("taa01"))
            ElseIf close_lan = "2" Then
                ComboBox5.Items.Add(data_row20("taa02"))
            End If
        Next
        If close_lan = "1" Or close_lan = "3" Then
            ComboBox5.Text = "عرض الكل"
        ElseIf close_lan = "2" Then
            ComboBox5.Text = "View all"
        End If
        ToolStripLabel1.Text = comp_name
        ' Two hundred blank rows give the grid its striped look before the first search.
        DataGridView1.Rows.Add(200)
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now
        ' When `umstillp` is 0 the print button stays disabled for the whole session.
        If umstillp = 0 Then
            ToolStripButton2.Enabled = False
        End If
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
        TextBox1.Select()
        TextBox1.Focus()
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Resets the start date to the value kept in `ffdate`.
        DateTimePicker1.Value = ffdate
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        DateTimePicker2.Value = Now
    End Sub
    ''' <summary>
    ''' Moves the start date one day forward and sets the end date equal to it, so the range covers
    ''' a single day. For example, 5 March becomes 6 March to 6 March.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub
    ''' <summary>
    ''' Same single-day range as `Button3`, one day back.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub
    ''' <summary>
    ''' Writes 1-based numbers into the row headers, skipping the new-row placeholder. Row headers
    ''' move with their rows, so this must run again after each sort or refill.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNumber.ToString()
                    rowNumber += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Stripes the rows Lavender and White, starting with Lavender at row 0; `mh` remembers the
    ''' last colour. For example, rows 0, 2 and 4 are Lavender and rows 1 and 3 are White.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim mh As Integer
        Try
            For k As Integer = 0 To dgv.Rows.Count - 1
                If k = 0 Then
                    dgv.Rows(0).DefaultCellStyle.BackColor = Color.Lavender
                    mh = 1
                ElseIf mh = 1 Then
                    dgv.Rows(k).DefaultCellStyle.BackColor = Color.White
                    mh = 0
                Else
                    dgv.Rows(k).DefaultCellStyle.BackColor = Color.Lavender
                    mh = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' On leaving the box, searches codes containing the typed text. No match keeps focus and
    ''' selects the text for retyping. One match replaces the text with the full code, and several
    ''' matches show them in the list.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As System.EventArgs) Handles TextBox1.Leave
        Try
            ListBox1.Items.Clear()
            Dim hamada1 As String
            hamada1 = TextBox1.Text.Trim()
            If hamada1 = "" Then Exit Sub
            ' `AND` binds tighter than `OR`, so this reads as (match and `mchek` = 2) or (match
            ' and `mchek` = 3).
            strSQL1 = "select * from treetable1 where mcom like @mcom and mchek = 2 or mcom like @mcom and mchek = 3 order by mfraction "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mcom", "%" & hamada1 & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox1.Visible = False
                ListBox1.BringToFront()
                TextBox1.Focus()
                TextBox1.SelectAll()
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Setting `Text` raises `TextChanged`, which runs its own lookup on the completed
                ' code.
                TextBox1.Text = data_row1("mcom")
                ListBox1.Visible = False
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row1("mcom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5306")
        End Try

    End Sub
    ''' <summary>
    ''' First checks for an exact code. If exactly one row matches, the list is hidden and the
    ''' method stops. Otherwise, including when several exact rows exist, it lists every code
    ''' containing the text for `mchek` 0, 2 or 3.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            ListBox1.Items.Clear()
            Dim hamada1 As String
            hamada1 = TextBox1.Text.Trim()
            If hamada1 = "" Then Exit Sub
            strSQL2 = "select * from treetable1 where mcom =@mcom AND mchek = '0' OR mcom =@mcom AND mchek = '2' OR mcom =@mcom AND mchek = '3' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", hamada1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                ListBox1.Visible = False
                Exit Sub
            End If
            strSQL2 = "select * from treetable1 where mcom like @mcom AND mchek = '0' OR mcom like @mcom AND mchek = '2' OR mcom like @mcom AND mchek = '3' order by mname asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", "%" & hamada1 & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 >= 0 Then
                For k As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    ListBox1.Items.Add(data_row2("mcom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ' Focus and the caret return to the end of the text so typing continues while the
                ' list is shown.
                TextBox1.Focus()
                TextBox1.SelectionStart = TextBox1.Text.Length
                TextBox1.SelectionLength = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5305")
        End Try

    End Sub
    Private Sub ListBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox1.DoubleClick
        ' Copying the item into the box raises `TextChanged`, where an exact match hides the list
        ' again.
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
    End Sub
    Private Sub ListBox1_Enter(sender As Object, e As System.EventArgs) Handles ListBox1.Enter
        ' Preselects the first item so Enter can pick it at once.
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter (13) picks the item as a double click does; Escape (27) hides the list and selects
        ' the typed text.
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Lists every code with `mchek` 0, 2 or 3, without any text filter.
    ''' </summary>
    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click
        Try
            ListBox1.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = '0' OR mchek = '2' OR mchek = '3' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 >= 0 Then
                For k As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    ListBox1.Items.Add(data_row2("mcom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5304")
        End Try
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Escape clears the text. The `TextChanged` that follows empties the list and then exits
        ' because the text is blank.
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Inserts one row into the named table through `CSQD`, not `CSUD`. There is no column list, so
    ''' the seven values must match the table's column count and order. Null arguments are stored as
    ''' empty strings.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim strsql11 As String = "insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7)"
        Dim cmd As SqlCommand = New SqlCommand(strsql11, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t7", If(t7, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1940")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as `insert_record` with nine values. Here the connection is opened before the `Try`, so
    ''' an open failure goes to the caller.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            cmd.CommandText = "insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t3", If(t3, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.Parameters.AddWithValue("@t5", If(t5, ""))
            cmd.Parameters.AddWithValue("@t6", If(t6, ""))
            cmd.Parameters.AddWithValue("@t7", If(t7, ""))
            cmd.Parameters.AddWithValue("@t8", If(t8, ""))
            cmd.Parameters.AddWithValue("@t9", If(t9, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table through `CSQD`; it is used when the form closes.
    ''' </summary>
    Sub delet_record(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim strsql11 As String = "delete from " + table_name
        Dim cmd As SqlCommand = New SqlCommand(strsql11, oCmd.Connection)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds at most one grid row for a material. It reads from a table named by passing the code
    ''' three times through `Modify_table`. `top 1` with bdate and orderz both descending picks the
    ''' latest movement in the range.
    ''' </summary>
    Public Sub lmov(ByVal material As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            name1 = material
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' The radio buttons choose the movement kinds in `mat11`: `RadioButton1` uses i1, i2
            ' and i18; `RadioButton2` uses i5 and i6; `RadioButton8` uses i11; `RadioButton3` uses
            ' all six.
            If RadioButton1.Checked Then
                strSQL3 = "select top 1 * from " & name1 & " where bdate >=@strtdate and bdate <=@enddate and mat11 = 'i1' or bdate >=@strtdate and bdate <=@enddate and mat11 = 'i2' or bdate >=@strtdate and bdate <=@enddate and mat11 = 'i18' order by bdate DESC,orderz DESC"
            ElseIf RadioButton2.Checked Then
                strSQL3 = "select top 1 * from " & name1 & " where bdate >=@strtdate and bdate <=@enddate and mat11 = 'i5' or bdate >=@strtdate and bdate <=@enddate and mat11 = 'i6' order by bdate DESC,orderz DESC"
            ElseIf RadioButton8.Checked Then
                strSQL3 = "select top 1 * from " & name1 & " where bdate >=@strtdate and bdate <=@enddate and mat11 = 'i11' order by bdate DESC,orderz DESC"
            ElseIf RadioButton3.Checked Then
                strSQL3 = "select top 1 * from " & name1 & " where bdate >=@strtdate and bdate <=@enddate and mat11 = 'i1' or bdate >=@strtdate and bdate <=@enddate and mat11 = 'i2' or bdate >=@strtdate and bdate <=@enddate and mat11 = 'i18' or bdate >=@strtdate and bdate <=@enddate and mat11 = 'i5' or bdate >=@strtdate and bdate <=@enddate and mat11 = 'i6' or bdate >=@strtdate and bdate <=@enddate and mat11 = 'i11' order by bdate DESC,orderz DESC"
            End If

            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Whether a row is added depends on two choices. `RadioButton4` adds every material,
            ' `RadioButton5` only those with a movement, and `RadioButton6` only those without
            ' one. The blank branch below leaves the movement columns empty.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                If RadioButton4.Checked Or RadioButton5.Checked Then
                    ' `rowd1` tracks the row just appended, which holds because `Process1_Exited`
                    ' clears the grid and resets `rowd1` to -1 first.
                    rowd1 = rowd1 + 1
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(rowd1).Cells("Column1").Value = t1
                    DataGridView1.Rows(rowd1).Cells("Column2").Value = t2
                    DataGridView1.Rows(rowd1).Cells("Column9").Value = t3
                    DataGridView1.Rows(rowd1).Cells("Column10").Value = t4
                    DataGridView1.Rows(rowd1).Cells("Column7").Value = data_row3("bdate")
                    DataGridView1.Rows(rowd1).Cells("Column5").Value = data_row3("bkind")
                    DataGridView1.Rows(rowd1).Cells("Column6").Value = data_row3("bnumber")
                    DataGridView1.Rows(rowd1).Cells("Column3").Value = data_row3("amo")
                    DataGridView1.Rows(rowd1).Cells("Column4").Value = data_row3("unite")
                    DataGridView1.Rows(rowd1).Cells("Column8").Value = data_row3("payway")
                End If

            ElseIf RadioButton4.Checked Or RadioButton6.Checked Then
                rowd1 = rowd1 + 1
                DataGridView1.Rows.Add()
                DataGridView1.Rows(rowd1).Cells("Column1").Value = t1
                DataGridView1.Rows(rowd1).Cells("Column2").Value = t2
                DataGridView1.Rows(rowd1).Cells("Column9").Value = t3
                DataGridView1.Rows(rowd1).Cells("Column10").Value = t4
                DataGridView1.Rows(rowd1).Cells("Column7").Value = ""
                DataGridView1.Rows(rowd1).Cells("Column5").Value = ""
                DataGridView1.Rows(rowd1).Cells("Column6").Value = ""
                DataGridView1.Rows(rowd1).Cells("Column3").Value = ""
                DataGridView1.Rows(rowd1).Cells("Column4").Value = ""
                DataGridView1.Rows(rowd1).Cells("Column8").Value = ""
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5307")
        End Try
    End Sub
    ''' <summary>
    ''' Sets matex to 1 when a non-empty name matches no treetable1 row, and to 0 otherwise.
    ''' </summary>
    Private Sub material_exist(ByVal matname As String)
        Dim data_set_1 As New DataSet
        If matname = "" Then
            matex = 0
            Exit Sub
        End If
        Dim query_x As String = "select * from treetable1 where mcom = @mcom"
        Dim oConn_x As New SqlConnection(CSUD)
        Dim data_adapter1 As New SqlDataAdapter(query_x, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@mcom", matname)
        data_set_1 = New DataSet
        data_adapter1.Fill(data_set_1)
        Dim kd As Integer = data_set_1.Tables(0).Rows.Count - 1
        If kd < 0 Then
            matex = 1
        Else
            matex = 0
        End If
    End Sub
    ''' <summary>
    ''' Empties `slowmat` and `tbalance` in the `CSQD` database whenever the form closes.
    ''' </summary>
    Private Sub Form36_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Call delet_record("slowmat")
        Call delet_record("tbalance")
    End Sub
    ''' <summary>
    ''' Resets both labels to regular size 13 and then underlines the one under the pointer at size
    ''' 14.
    ''' </summary>
    Private Sub Label3_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        Call Label5_MouseMove(sender, e)
        Label3.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label4_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        Call Label5_MouseMove(sender, e)
        Label4.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Label3.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label4.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Captures the range as "yyyy/MM/dd" strings before running the search. The search routine is
    ''' shared with the `Process1.Exited` event.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Call Process1_Exited(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5302")
        End Try

    End Sub
    ''' <summary>
    ''' Clears the grid and stops if the typed code is unknown. It then loads the `mchek` = 1 rows
    ''' for a blank search, or the rows whose `mprime` equals the text. Each row is passed to
    ''' `lmov`, and the grid is finally sorted, striped and numbered.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As System.EventArgs) Handles Process1.Exited
        Try
            ProgressBar1.Value = 0
            DataGridView1.Rows.Clear()
            rowd1 = -1
            material_exist(TextBox1.Text.Trim())
            If matex = 1 Then
                TextBox1.Focus()
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim hamada1 As String
            hamada1 = TextBox1.Text.Trim()
            If hamada1 = "" Then
                strSQL1 = "select * from treetable1 where mchek = 1 "
            Else
                strSQL1 = "select * from treetable1 where mprime =@mprime AND mchek = '0' OR mprime =@mprime AND mchek = '2' OR mprime =@mprime AND mchek = '3' order by mname asc"
            End If
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mprime", hamada1)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' `RadioButton7` keeps only materials whose `trem34` reads above zero through
                    ' `Val`; for example "12.5" passes and "0" or "" does not. `RadioButton9`
                    ' keeps all; with neither checked nothing is added.
                    If RadioButton7.Checked And Val(data_row1("trem34")) > 0 Then
                        Call lmov(data_row1("mcom"), data_row1("mnumber"), data_row1("mname"), data_row1("trem34"), data_row1("unite1"))
                    ElseIf RadioButton9.Checked Then
                        Call lmov(data_row1("mcom"), data_row1("mnumber"), data_row1("mname"), data_row1("trem34"), data_row1("unite1"))
                    End If
                    Call Sppr(i, kk1)
                    ' `ProgressBar1` takes `ppr` after each `Sppr` call with the current and last
                    ' index.
                    ProgressBar1.Value = ppr
                Next
                ' Sorting by the date column moves rows with their old colours and numbers, so
                ' both are applied again afterwards.
                DataGridView1.Sort(Column7, System.ComponentModel.ListSortDirection.Ascending)
                Call coloring_rows_DataGridView(DataGridView1)
                Call AutoNumberDataGridRows(DataGridView1)
            Else
                ' With no matching materials, 50 blank rows keep the grid's striped look.
                DataGridView1.Rows.Add(50)
                Call coloring_rows_DataGridView(DataGridView1)
                Call AutoNumberDataGridRows(DataGridView1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5303")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click
        ListBox1.Items.Clear()
        ListBox1.Visible = False
    End Sub
    ''' <summary>
    ''' Row colours and header numbers belong to the rows and move with them on a sort, so both are
    ''' redone in position order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As System.EventArgs) Handles DataGridView1.Sorted
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub
End Class
