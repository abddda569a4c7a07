' Prints the purchase-requests view of Form106. The print handler first counts the filled rows of
' whichever of the two grids is visible. It then writes one caltevik row per grid line, combining
' header fields from hamzatt, the active filter description and the report dates. Next it stores a
' logo image in hamzaphp and opens Form76 after choosing the matching report file. The counters
' lap_datagridveiw1 and lap_datagridveiw2 share their result with the handler through the field
' cr11, so one of them must run before the insert loop. The file also has helpers for row
' coloring, row numbering and a generic 50-value insert, and each routine shows its errors in a
' message box with its own code.
Imports System.Data.SqlClient
Partial Public Class Form106
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loaded by the print handler with the hamzatt header settings and replaced on each print.
    ''' </summary>
    Private data_adapter3 As SqlDataAdapter
    Private data_set3 As DataSet
    ''' <summary>
    ''' Holds the single hamzatt row whose hamza columns are copied into every inserted report row.
    ''' </summary>
    Private data_row As DataRow
    ''' <summary>
    ''' Index of the last filled row in the visible grid, set by lap_datagridveiw1 or
    ''' lap_datagridveiw2. A value of -1 means there are no rows, so the print loop runs zero times.
    ''' </summary>
    Private cr11 As Integer

    ''' <summary>
    ''' Alternates row back colors, starting with Lavender at row 0 and then Ivory, Lavender and so
    ''' on; for example, five rows give Lavender, Ivory, Lavender, Ivory, Lavender. color_ remembers
    ''' the color just used so the next row takes the other one.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(dgv As DataGridView)
        Try

            Dim color_ As Integer
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    color_ = 1
                ElseIf color_ = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory     'color white 
                    color_ = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    color_ = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub


    ''' <summary>
    ''' Writes 1-based numbers into the row headers. The uncommitted new row at the bottom gets no
    ''' number and does not advance the count, so three data rows plus the new row show 1, 2, 3.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(dgv As DataGridView)
        Try
            ' Widens the row headers of the passed grid to 60 so the numbers fit.
            dgv.RowHeadersWidth = 60
            Dim RowNumber As Integer = 1
            For Each Row As DataGridViewRow In dgv.Rows
                If Not Row.IsNewRow Then
                    Row.HeaderCell.Value = RowNumber.ToString
                    RowNumber += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Counts the leading rows of DataGridView1 whose first cell is not empty and stores that count
    ''' minus one in cr11; for example, three filled rows followed by the new row give cr11 = 2. At
    ''' most 1001 rows are examined (c from 0 to 1000). If c runs past the last row, Rows(c) throws
    ''' and the empty Catch leaves cr11 at the rows counted so far.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            ' Reset before counting so that a previous print's value does not carry over.
            cr11 = -1
            Dim c As Integer = 0
            Do
                ' CStr of an unset cell gives Nothing, which VB string equality treats as equal to
                ' "", so the new row also ends the count.
                If CStr(DataGridView1.Rows(c).Cells(0).Value) = "" Then
                    Exit Do
                End If
                cr11 = cr11 + 1
                c = c + 1
            Loop While c <= 1000
        Catch ex As Exception

        End Try
    End Sub
    Public Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        Dim insert_cmd As SqlCommand
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' insert_cmd shares oCmd's connection, so opening and closing oCmd.Connection controls it.
        insert_cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names(49) As String
            ' For example, p = 0 gives the name @t1 bound to t1, and the joined list becomes
            ' "@t1,@t2,...,@t50".
            For p As Integer = 0 To 49
                names(p) = "@t" & (p + 1).ToString
                insert_cmd.Parameters.AddWithValue(names(p), If(values(p), ""))
            Next
            insert_cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            insert_cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2792")
        Finally
            ' Runs whether or not the insert failed, so the connection is also closed after an
            ' error message.
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Print handler, whose steps depend on this order: permission check, row count into cr11, the
    ''' delet_caltevik_n call, header lookup, filter text, per-row inserts, image, and then the
    ''' report preview.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        ' A ucpr1s value of 0 stops here with an Arabic notice before anything is written.
        If ucpr1s = 0 Then
            MsgBox("عذراً لاتملك صلاحية طباعة هذا التقرير", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Exit Sub
        End If


        Dim t_rt, hsab_name As String
        ' Both dates are formatted as yyyy/MM/dd strings and passed in the t1 and t2 positions of
        ' every inserted row.
        Dim t1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        Dim t2 As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")

        ' The visible grid decides which counter fills cr11 and, later, which cells and which
        ' report file are used.
        If DataGridView1.Visible = True Then
            lap_datagridveiw1()
        ElseIf DataGridView2.Visible = True Then
            lap_datagridveiw2()
        End If
        ' Called with the column hamza40 and tarkhname, the same value each inserted row carries
        ' in its 40th hamza position, before any insert for this print.
        delet_caltevik_n("caltevik", "hamza40", tarkhname)
        ' The header text is set when bas63 is empty or 0; otherwise it is blank.
        If bas63 = "" Then
            hsab_name = "برنامج ليبرا للمحاسبة"
        ElseIf bas63 = 0 Then
            hsab_name = "برنامج ليبرا للمحاسبة"
        Else
            hsab_name = ""
        End If
        t_rt = "تقرير طلبات الشراء"
        ' Looks up the settings stored for this report title and the current user; a Nothing
        ' user_name is bound as "".
        query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
        data_adapter3 = New SqlDataAdapter(query3, CSUD)
        data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", t_rt)
        data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
        data_set3 = New DataSet
        data_adapter3.Fill(data_set3)
        ' kk3 is the row count minus one, so 0 means exactly one match. With no match or several
        ' matches, the hamza header positions are written as empty strings.
        kk3 = data_set3.Tables(0).Rows.Count - 1
        Dim t_s01, b_s01, b_s02, b_s03 As String
        ' Picks the filter description from the first non-empty filter in this order: ComboBox1,
        ' TextBox3, TextBox4, TextBox1, ComboBox2, TextBox2, then ComboBox5 alone. TextBox3,
        ' TextBox4 and TextBox1 add ComboBox5 as a second pair when it is set; for example,
        ' TextBox3 "A" with ComboBox5 "W" gives a label, "A", the warehouse label and "W". If
        ' every filter is empty, all four strings stay Nothing.
        If Me.ComboBox1.Text <> "" Then
            t_s01 = "فاتورة طلبيات رقم"
            b_s01 = Me.ComboBox1.Text
            b_s02 = ""
            b_s03 = ""
        ElseIf Me.TextBox3.Text <> "" And Me.ComboBox5.Text <> "" Then
            t_s01 = "مادة"
            b_s01 = Me.TextBox3.Text
            b_s02 = "مستودع"
            b_s03 = Me.ComboBox5.Text


        ElseIf Me.TextBox3.Text <> "" And Me.ComboBox5.Text = "" Then
            t_s01 = "مادة"
            b_s01 = Me.TextBox3.Text
            b_s02 = ""
            b_s03 = ""

        ElseIf Me.TextBox4.Text <> "" And Me.ComboBox5.Text <> "" Then
            t_s01 = "مادة"
            b_s01 = Me.TextBox4.Text
            b_s02 = "مستودع"
            b_s03 = Me.ComboBox5.Text
        ElseIf Me.TextBox4.Text <> "" And Me.ComboBox5.Text = "" Then
            t_s01 = "مادة"
            b_s01 = Me.TextBox4.Text
            b_s02 = ""
            b_s03 = ""
        ElseIf Me.TextBox1.Text <> "" And Me.ComboBox5.Text <> "" Then
            t_s01 = "مجموعة"
            b_s01 = Me.TextBox1.Text
            b_s02 = "مستودع"
            b_s03 = Me.ComboBox5.Text

        ElseIf Me.TextBox1.Text <> "" And Me.ComboBox5.Text = "" Then
            t_s01 = "مجموعة"
            b_s01 = Me.TextBox1.Text
            b_s02 = ""
            b_s03 = ""
        ElseIf Me.ComboBox2.Text <> "" Then
            t_s01 = "مركز الكلفة"
            b_s01 = Me.ComboBox2.Text
            b_s02 = ""
            b_s03 = ""

        ElseIf Me.TextBox2.Text <> "" Then
            t_s01 = "مورد"
            b_s01 = Me.TextBox2.Text
            b_s02 = ""
            b_s03 = ""
        ElseIf Me.ComboBox5.Text <> "" Then
            t_s01 = "مستودع"
            b_s01 = Me.ComboBox5.Text
            b_s02 = ""
            b_s03 = ""
        End If
        ' Inserts one caltevik row for each counted grid row, with ii running from 0 to cr11; when
        ' cr11 is -1 nothing is inserted.
        For ii = 0 To cr11
            Dim u As Integer = ii + 1
            If kk3 = 0 Then
                data_row = data_set3.Tables(0).Rows(kk3)
                If DataGridView1.Visible = True Then
                    ' DataGridView1 supplies 13 cells (columns 0 to 12) before bas99, and the
                    ' remaining positions are padded with "".
                    Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), hsab_name, t_s01, b_s01, b_s02, b_s03, t1, t2, DataGridView1.Item(0, ii).Value, DataGridView1.Item(1, ii).Value, DataGridView1.Item(2, ii).Value, DataGridView1.Item(3, ii).Value, DataGridView1.Item(4, ii).Value, DataGridView1.Item(5, ii).Value, DataGridView1.Item(6, ii).Value, DataGridView1.Item(7, ii).Value, DataGridView1.Item(8, ii).Value, DataGridView1.Item(9, ii).Value, DataGridView1.Item(10, ii).Value, DataGridView1.Item(11, ii).Value, DataGridView1.Item(12, ii).Value, bas99, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ElseIf DataGridView2.Visible = True Then
                    ' DataGridView2 supplies only 10 cells, so three "" values take the places of
                    ' columns 10 to 12 and bas99 lands in the same position as for DataGridView1.
                    Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), hsab_name, t_s01, b_s01, b_s02, b_s03, t1, t2, DataGridView2.Item(0, ii).Value, DataGridView2.Item(1, ii).Value, DataGridView2.Item(2, ii).Value, DataGridView2.Item(3, ii).Value, DataGridView2.Item(4, ii).Value, DataGridView2.Item(5, ii).Value, DataGridView2.Item(6, ii).Value, DataGridView2.Item(7, ii).Value, DataGridView2.Item(8, ii).Value, DataGridView2.Item(9, ii).Value, "", "", "", bas99, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Else
                If DataGridView1.Visible = True Then

                    ' Same layout as the one-header-row case, except that every hamza position is
                    ' "" apart from tarkhname in the 40th.
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", hsab_name, t_s01, b_s01, b_s02, b_s03, t1, t2, DataGridView1.Item(0, ii).Value, DataGridView1.Item(1, ii).Value, DataGridView1.Item(2, ii).Value, DataGridView1.Item(3, ii).Value, DataGridView1.Item(4, ii).Value, DataGridView1.Item(5, ii).Value, DataGridView1.Item(6, ii).Value, DataGridView1.Item(7, ii).Value, DataGridView1.Item(8, ii).Value, DataGridView1.Item(9, ii).Value, DataGridView1.Item(10, ii).Value, DataGridView1.Item(11, ii).Value, DataGridView1.Item(12, ii).Value, bas99, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ElseIf DataGridView2.Visible = True Then
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", hsab_name, t_s01, b_s01, b_s02, b_s03, t1, t2, DataGridView2.Item(0, ii).Value, DataGridView2.Item(1, ii).Value, DataGridView2.Item(2, ii).Value, DataGridView2.Item(3, ii).Value, DataGridView2.Item(4, ii).Value, DataGridView2.Item(5, ii).Value, DataGridView2.Item(6, ii).Value, DataGridView2.Item(7, ii).Value, DataGridView2.Item(8, ii).Value, DataGridView2.Item(9, ii).Value, "", "", "", bas99, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If
        Next
        ' Refreshes the stored image, keyed by the report title, before the preview opens.
        r_print_photo(t_rt)
        If DataGridView1.Visible = True Then
            ' lode_rep is set before Form76 is created: Report144 pairs with DataGridView1 and
            ' Report143 with DataGridView2.
            lode_rep = "Report144.rdlc"
        ElseIf DataGridView2.Visible = True Then
            lode_rep = "Report143.rdlc"
        End If
        Dim frm_newcuat1 As New Form76
        frm_newcuat1.Text = "معاينة طلبات الشراء"
        frm_newcuat1.Show()
    End Sub
    ''' <summary>
    ''' Same counting as lap_datagridveiw1, but over DataGridView2.
    ''' </summary>
    Public Sub lap_datagridveiw2()
        Try
            cr11 = -1
            Dim c As Integer = 0
            Do
                If CStr(DataGridView2.Rows(c).Cells(0).Value) = "" Then
                    Exit Do
                End If
                cr11 = cr11 + 1
                c = c + 1
            Loop While c <= 1000
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds hamzaphp with one image. It clears the table through delet_hamzaphp and loads the
    ''' hamzaph photo whose txt equals r_photo. When there is not exactly one match, it falls back
    ''' to the file wph.jpg under pp1. The image is then shown in PictureBox1 and its bytes are
    ''' inserted as hamzaphp.Photo.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)

        Try
            Dim ds As New DataSet
            delet_hamzaphp("hamzaphp")
            Dim str As String
            str = "select * from hamzaph where txt = @txt "
            Dim da As SqlDataAdapter = New SqlDataAdapter(str, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            ds = New DataSet
            da.Fill(ds)
            Dim r_count As Integer = ds.Tables(0).Rows.Count - 1
            ' The old image is kept so it is disposed only after PictureBox1 holds its
            ' replacement.
            Dim oldImage As Image = PictureBox1.Image
            If r_count = 0 Then
                Dim arrImage As Byte() = CType(ds.Tables(0).Rows(r_count).Item("photo"), Byte())
                ' This stream is not closed, because an Image made by Image.FromStream needs its
                ' stream open for its whole lifetime, and the Save below reads from it.
                Dim ms As New IO.MemoryStream(arrImage)
                PictureBox1.Image = System.Drawing.Image.FromStream(ms)
            Else
                ' Reading all the bytes into a MemoryStream, rather than opening the file
                ' directly, leaves the file unlocked once loaded.
                PictureBox1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            If oldImage IsNot Nothing Then oldImage.Dispose()

            Dim MS1 As New IO.MemoryStream()
            ' Saved in the image's own RawFormat so the stored bytes keep the source format, for
            ' example JPEG when the image comes from wph.jpg.
            Me.PictureBox1.Image.Save(MS1, Me.PictureBox1.Image.RawFormat)
            Dim arrImage1() As Byte = MS1.ToArray()
            MS1.Close()
            Dim con1 As New SqlConnection(CSUD)
            Dim cmd1 As New SqlCommand
            Dim InQuery31 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd31 As New SqlCommand(InQuery31, con1)
            cmd31.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage1
            con1.Open()
            ' The inner Finally closes con1 even if the insert throws; the outer Catch then shows
            ' the message.
            Try
                cmd31.ExecuteNonQuery()
            Finally
                con1.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2797")
        End Try
    End Sub
End Class
