' Builds a printable trial-balance report from the rows of DataGridView1 and offers search,
' date-range and drill-down tools around that grid. The print path counts the filled grid rows,
' clears the caltevik report table, writes one caltevik record per row (mixing a saved report
' template, header texts, the dates, the row's ten cells and eighteen label totals), stores a logo
' image in hamzaphp, then opens Form76. The shared counters cr11 and mtgg and the selected account
' code acc_nname link the methods: lap_datagridveiw1 must run before anything that loops to cr11,
' and the MouseUp handler must set acc_nname before the account menu item uses it. The level
' labels and the other forms' buttons rerun reports through their own click handlers.
Partial Public Class Form153
    Inherits System.Windows.Forms.Form




    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Dim report_name As String
        Dim company_txt As String
        Dim from_date As String = Nothing
        Dim to_date As String = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor

            ' cr11 must be refreshed first because the insert loop below runs from 0 to cr11; an
            ' empty grid leaves it at -1 and no records are written.
            lap_datagridveiw1()
            ' Called with the table name, the column name and tarkhname before any insert, so
            ' earlier records for this tarkhname do not mix with the new ones.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim title_txt As String

            ' Which date format is used depends only on bas84; any value not listed here leaves
            ' from_date and to_date as Nothing.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                from_date = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                to_date = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                from_date = DateTimePicker1.Text.ToString
                to_date = DateTimePicker2.Text.ToString
                ' A slash at index 2 means the picker text begins with a two-digit day, so day,
                ' month and year are cut out and rebuilt as yyyy/MM/dd, e.g. "05/03/2024" becomes
                ' "2024/03/05". Any other text is passed on unchanged.
                If from_date.Substring(2, 1).ToString = "/" Then
                    Dim day_part As String = from_date.Substring(0, 2).ToString
                    Dim month_part As String = from_date.Substring(3, 2).ToString
                    Dim year_part As String = from_date.Substring(6, 4).ToString
                    from_date = year_part & "/" & month_part & "/" & day_part
                    day_part = to_date.Substring(0, 2).ToString
                    month_part = to_date.Substring(3, 2).ToString
                    year_part = to_date.Substring(6, 4).ToString
                    to_date = year_part & "/" & month_part & "/" & day_part
                End If
            End If

            ' Only an empty bas63 or a bas63 equal to 0 puts the fixed header text into the
            ' report; every other value leaves it empty.
            If bas63 = "" Then
                company_txt = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                company_txt = "برنامج ليبرا للمحاسبة"
            Else
                company_txt = ""
            End If

            If TextBox1.Text.Trim = "" Then
                title_txt = "ميزان مراجعة عام"
            Else
                title_txt = TextBox1.Text.Trim
            End If

            report_name = "ميزان مراجعة"

            ' Reads the saved layout row for this report name and the current user; a Nothing
            ' user_name is sent as an empty string.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            Dim cmd3 As New SqlClient.SqlCommand(query3, New SqlClient.SqlConnection(CSUD))
            cmd3.Parameters.AddWithValue("@hamza1", report_name)
            cmd3.Parameters.AddWithValue("@hamza15", If(user_name, ""))

            data_adapter3 = New SqlClient.SqlDataAdapter(cmd3)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            ' kk3 is the row count minus one, so kk3 = 0 means exactly one template row was found.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            For i = 0 To cr11 Step 1

                ' With exactly one template row, its hamza1 to hamza50 values fill the first fifty
                ' positions; with none or several, those positions get blanks. In both cases
                ' position 40 always carries tarkhname, so every record of this run shares it.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)

                    ' Argument order after the first fifty: company text, title, the two dates,
                    ' cells 0 to 9 of grid row i, eighteen label texts, then blank padding.
                    Call Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"),
                                               data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"),
                                               data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"),
                                               data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname,
                                               data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"),
                                               company_txt, title_txt, from_date, to_date,
                                               DataGridView1.Item(0, i).Value, DataGridView1.Item(1, i).Value, DataGridView1.Item(2, i).Value, DataGridView1.Item(3, i).Value, DataGridView1.Item(4, i).Value, DataGridView1.Item(5, i).Value, DataGridView1.Item(6, i).Value, DataGridView1.Item(7, i).Value, DataGridView1.Item(8, i).Value, DataGridView1.Item(9, i).Value,
                                               Label34.Text, Label23.Text, Label35.Text, Label33.Text, Label21.Text, Label36.Text, Label30.Text, Label27.Text, Label11.Text, Label29.Text, Label28.Text, Label12.Text, Label15.Text, Label22.Text, Label17.Text, Label16.Text, Label18.Text, Label19.Text,
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "")

                Else

                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", tarkhname,
                                               "", "", "", "", "", "", "", "", "", "",
                                               company_txt, title_txt, from_date, to_date,
                                               DataGridView1.Item(0, i).Value, DataGridView1.Item(1, i).Value, DataGridView1.Item(2, i).Value, DataGridView1.Item(3, i).Value, DataGridView1.Item(4, i).Value, DataGridView1.Item(5, i).Value, DataGridView1.Item(6, i).Value, DataGridView1.Item(7, i).Value, DataGridView1.Item(8, i).Value, DataGridView1.Item(9, i).Value,
                                               Label34.Text, Label23.Text, Label35.Text, Label33.Text, Label21.Text, Label36.Text, Label30.Text, Label27.Text, Label11.Text, Label29.Text, Label28.Text, Label12.Text, Label15.Text, Label22.Text, Label17.Text, Label16.Text, Label18.Text, Label19.Text,
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "", "", "",
                                               "", "", "", "", "", "", "", "")

                End If
            Next

            ' The logo image for this report name is stored before the preview form is opened.
            Call r_print_photo(report_name)

            ' The report file name depends on whether Column12 is shown; lode_rep is set before
            ' Form76 is created and shown.
            If Me.Column12.Visible = True Then
                lode_rep = "Report169.rdlc"
            ElseIf Me.Column12.Visible = False Then
                lode_rep = "Report170.rdlc"
            End If

            Dim F76 = New Form76
            F76.Text = "معاينة ميزان مراجعة"

            F76.Show()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1867")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the single stored report image: clears hamzaphp, takes the picture saved for
    ''' r_photo in hamzaph, or the file pp1 &amp; "wph.jpg" when there is not exactly one such row,
    ''' shows it in PictureBox1, and writes it back into hamzaphp as bytes.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try

            Dim mmm4 As Byte()
            mmm4 = Nothing

            Call delet_hamzaphp("hamzaphp")

            strSQL4 = "select * from hamzaph where txt = @txt "
            Dim cmd_sel4 As New SqlClient.SqlCommand(strSQL4, New SqlClient.SqlConnection(CSUD))
            cmd_sel4.Parameters.AddWithValue("@txt", If(r_photo, ""))

            data_adapter4 = New SqlClient.SqlDataAdapter(cmd_sel4)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            Dim cr4 As Integer = data_set4.Tables(0).Rows.Count - 1
            ' The previous image is kept so it can be disposed only after PictureBox1 has been
            ' given the new one.
            Dim old_image4 As System.Drawing.Image = PictureBox1.Image
            If cr4 = 0 Then

                mmm4 = data_set4.Tables(0).Rows(cr4).Item("photo")
                ' The stream stays open because an image built with Image.FromStream needs its
                ' stream for as long as the image is in use.
                Dim memorystream4 As New System.IO.MemoryStream(mmm4)

                PictureBox1.Image = System.Drawing.Image.FromStream(memorystream4)

            Else

                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph" & ".jpg")

            End If
            If old_image4 IsNot Nothing Then old_image4.Dispose()

            Dim ms4 As New System.IO.MemoryStream()
            ' Saving in the image's own RawFormat keeps the original encoding, whether it came
            ' from the database bytes or from the jpg file.
            PictureBox1.Image.Save(ms4, PictureBox1.Image.RawFormat)
            Dim data4 As Byte() = ms4.ToArray()
            ms4.Close()

            Dim cn4 As New SqlClient.SqlConnection(CSUD)
            Dim query4 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd6 As New SqlClient.SqlCommand(query4, cn4)

            ' The inner Finally closes the connection even when the insert throws; the outer Catch
            ' then shows the message.
            cmd6.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data4
            Try
                cn4.Open()
                cmd6.ExecuteNonQuery()
            Finally
                cn4.Close()
            End Try


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4016")
        End Try
    End Sub

    ''' <summary>
    ''' Each level label stores its level in dgv1_llv, shows it in Label44, and reruns
    ''' ToolStripButton1_Click; Label6 uses 0 with a word instead of a digit.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        dgv1_llv = 1
        Label44.Text = 1

        Call ToolStripButton1_Click(sender, e)
    End Sub
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        dgv1_llv = 2
        Label44.Text = 2

        Call ToolStripButton1_Click(sender, e)
    End Sub
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        dgv1_llv = 3
        Label44.Text = 3

        Call ToolStripButton1_Click(sender, e)
    End Sub
    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        dgv1_llv = 4
        Label44.Text = 4

        Call ToolStripButton1_Click(sender, e)
    End Sub
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        dgv1_llv = 5
        Label44.Text = 5

        Call ToolStripButton1_Click(sender, e)
    End Sub
    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        dgv1_llv = 0
        Label44.Text = "الكل"

        Call ToolStripButton1_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Fills ListBox1 with the acom names of treetable rows whose cchek is neither '0' nor '1',
    ''' ordered by fraction; the list is shown and focused only when at least one row is returned,
    ''' and hidden otherwise.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try
            ListBox1.Items.Clear()

            strSQL1 = "select * from treetable where cchek <> '0' and cchek <> '1' order by fraction asc"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk1 = data_set2.Tables(0).Rows.Count - 1

            If kk1 >= 0 Then

                For ii2 = 0 To kk1 Step 1

                    data_row = data_set2.Tables(0).Rows(ii2)

                    ListBox1.Items.Add(data_row("acom"))

                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Focus()
            Else
                ListBox1.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4412")
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the same search as Button5, so pressing it again moves to the next match; Escape
    ''' clears the search text.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call Button5_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox5.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Counts filled rows from the top and stops at the first row whose first cell is empty or
    ''' Nothing; cr11 ends as the index of the last filled row, e.g. rows "A", "B", then an empty
    ''' one give cr11 = 1. When no empty row exists, reading past the last row throws and the empty
    ''' Catch keeps the count reached so far.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            Dim i2 = 0
            cr11 = -1
            For ii As Integer = 0 To 1000000000 Step 1
                If CStr(DataGridView1.Rows(i2).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr11 = cr11 + 1
                i2 += 1
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same counting for DataGridView2, stored in cr12.
    ''' </summary>
    Public Sub lap_datagridveiw2()
        Try
            Dim i2 = 0
            cr12 = -1
            For ii As Integer = 0 To 1000000000 Step 1
                If CStr(DataGridView2.Rows(i2).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr12 = cr12 + 1
                i2 += 1
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handles DataGridView1.Sorted: sorting changes the row order, so row colours and row numbers
    ''' are rebuilt.
    ''' </summary>
    Private Sub DataGridView2_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        Call coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    ''' <summary>
    ''' Stores the first cell of the clicked row in acc_nname for ToolStripMenuItem45; with no
    ''' current cell or row it leaves quietly, and a failed read keeps the previous acc_nname.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If Me.DataGridView1.Rows.Count < -1 Then
                Exit Sub
            ElseIf Me.DataGridView1.Rows.Count >= 0 Then

                Dim ccc, ii As Integer

                Try

                    ccc = DataGridView1.CurrentCell.ColumnIndex

                    ii = DataGridView1.CurrentRow.Index.ToString

                Catch ex As Exception
                    Exit Sub
                End Try

                Try
                    acc_nname = DataGridView1.Item(0, ii).Value.ToString
                Catch ex As Exception

                End Try

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4593")
        End Try
    End Sub

    ''' <summary>
    ''' Find-next search over the filled rows. mtgg holds the index of the last match, and scanning
    ''' starts after it, so repeated presses move down the grid.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try

            Dim pk1 As String
            pk1 = TextBox5.Text.Trim

            Dim dd1, dd2, dd3, dd4, dd5, dd6, dd7, dd8 As String

            Call lap_datagridveiw1()
            ' Once the last match is at or past the last filled row, the search starts again from
            ' row 0.
            If mtgg >= cr11 Then mtgg = -1

            For i5 = 0 To cr11 Step 1

                DataGridView1.Rows.Item(i5).Selected = False

                ' Rows up to and including the last match are only deselected, not tested; e.g.
                ' after a match at row 3, the next press tests rows from 4.
                If i5 > mtgg Then

                    dd1 = DataGridView1.Item(0, i5).Value.ToString.Trim
                    dd2 = DataGridView1.Item(1, i5).Value.ToString.Trim
                    dd3 = DataGridView1.Item(2, i5).Value.ToString.Trim
                    dd4 = DataGridView1.Item(3, i5).Value.ToString.Trim

                    dd5 = DataGridView1.Item(4, i5).Value.ToString.Trim
                    dd6 = DataGridView1.Item(5, i5).Value.ToString.Trim
                    dd7 = DataGridView1.Item(6, i5).Value.ToString.Trim
                    dd8 = DataGridView1.Item(7, i5).Value.ToString.Trim

                    ' RadioButton5 asks for an exact match on columns 0 and 2 to 7 but a substring
                    ' match on column 1; RadioButton1 accepts a substring in any of the eight
                    ' columns.
                    If RadioButton5.Checked = True Then

                        If (dd1 = pk1 Or dd2.Contains(pk1) Or dd3 = pk1 Or dd4 = pk1 Or dd5 = pk1 Or dd6 = pk1 Or dd7 = pk1 Or dd8 = pk1) Then

                            DataGridView1.Rows.Item(i5).Selected = True

                            DataGridView1.FirstDisplayedScrollingRowIndex = i5


                            mtgg = i5
                            Exit For
                        End If

                    ElseIf RadioButton1.Checked = True Then

                        If (dd1.Contains(pk1) Or dd2.Contains(pk1) Or dd3.Contains(pk1) Or dd4.Contains(pk1) Or dd5.Contains(pk1) Or dd6.Contains(pk1) Or dd7.Contains(pk1) Or dd8.Contains(pk1)) Then


                            DataGridView1.Rows.Item(i5).Selected = True

                            DataGridView1.FirstDisplayedScrollingRowIndex = i5


                            mtgg = i5
                            Exit For
                        End If
                    Else

                        DataGridView1.Rows.Item(i5).Selected = False

                    End If

                    ' Reaching the last row without a match scrolls back to the top and resets
                    ' mtgg, so the next press searches from row 0.
                    If i5 = cr11 Then

                        DataGridView1.FirstDisplayedScrollingRowIndex = 0

                        mtgg = -1


                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4559")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Sets the range start to the shared ffdate.
        DateTimePicker1.Value = ffdate

    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        DateTimePicker2.Value = Now

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Moves the start back one day and sets the end to the same day, so the range covers that
        ' single day; Button3 does the same forward.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value

    End Sub

    ''' <summary>
    ''' Opens Form116, passes the range as yyyy/MM/dd text and runs its report; CheckBox1 there is
    ''' only ever set to checked, never cleared, from CheckBox4.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Dim xform As Form116 = New Form116
        xform.Show()


        strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

        xform.DateTimePicker1.Text = strtdate
        xform.DateTimePicker2.Text = enddate

        If Me.CheckBox4.Checked = True Then
            xform.CheckBox1.Checked = True
        End If

        xform.ToolStripButton1.PerformClick()

    End Sub

    ''' <summary>
    ''' Opens Form16 for the account chosen by the last grid click (acc_nname), fills its name, date
    ''' range and unchecked CheckBox2, then runs its report.
    ''' </summary>
    Private Sub ToolStripMenuItem45_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem45.Click
        Try

            Dim xform As Form16 = New Form16
            xform.Show()

            strSQL1 = "select * from treetable where anumber = @anumber AND cchek <> 2 order by anumber "
            Dim cmd_sel2 As New SqlClient.SqlCommand(strSQL1, New SqlClient.SqlConnection(CSUD))
            cmd_sel2.Parameters.AddWithValue("@anumber", If(acc_nname, ""))

            data_adapter2 = New SqlClient.SqlDataAdapter(cmd_sel2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' When several rows match, the acom of the last one is used; no match leaves the name
            ' empty.
            If kk2 >= 0 Then

                data_row2 = data_set2.Tables(0).Rows(kk2)

                xform.TextBox1.Text = data_row2("acom")

            Else
                xform.TextBox1.Text = ""
            End If


            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            xform.DateTimePicker1.Text = strtdate
            xform.DateTimePicker2.Text = enddate

            xform.CheckBox2.Checked = False

            xform.ToolStripButton1.PerformClick()


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4594")
        End Try
    End Sub
End Class
