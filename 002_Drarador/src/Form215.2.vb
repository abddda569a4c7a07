' Turns the rows of DataGridView1 into a printable input-VAT review report and opens it in Form76.
' ToolStripButton2_Click first calls lap_datagridveiw1 to set cr11, the index of the last filled
' grid row, and then rebuilds the caltevik table with one record per row. Each record merges an
' optional template row from hamzatt, the period and filter choices, the row's cells, and the
' totals shown in the labels. r_print_photo then stores the report's picture in hamzaphp, and a
' report file name is put in lode_rep before Form76 is shown. The other handlers set the date
' range, toggle grid columns, style and number grid rows, and copy the clicked row's values into
' mhm1 and mhm2.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class Form215
    Inherits Form

    ''' <summary>
    ''' Column17 is visible only while CheckBox2 is ticked, and its cells are not among the values
    ''' written to caltevik.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Column17.Visible = True
        Else
            Column17.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Besides toggling Column18, CheckBox3 selects Report356 at print time unless CheckBox4 is
    ''' also ticked. Column18's values are inserted whether the column is shown or hidden.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Column18.Visible = True
        Else
            Column18.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Besides toggling Column5, CheckBox4 selects Report239 at print time, ahead of CheckBox3.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            Column5.Visible = True
        Else
            Column5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies Column3 and Column2 of the current row into mhm2 and mhm1 on every mouse-up over the
    ''' grid, overwriting their previous values.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If

            Dim currentcolumn As Integer
            Dim currentrows As Integer
            ' CurrentCell and CurrentRow are Nothing when the grid has no current cell, so reading
            ' them throws and the handler leaves without a message. The index goes through
            ' ToString and is converted back to Integer by the implicit conversion.
            Try
                currentcolumn = DataGridView1.CurrentCell.ColumnIndex
                currentrows = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try

            ' A missing column name or a bad row index ends the handler silently here, so the
            ' outer message box appears only for other failures.
            Try
                mhm2 = DataGridView1.Rows(currentrows).Cells("Column3").Value
                mhm1 = DataGridView1.Rows(currentrows).Cells("Column2").Value

                mhm2 = DataGridView1.Rows(currentrows).Cells("Column3").Value
                mhm1 = DataGridView1.Rows(currentrows).Cells("Column2").Value
            Catch ex As Exception
                Exit Sub
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4861")
        End Try
    End Sub

    ''' <summary>
    ''' Sets cr11 to the index of the last row before the first row whose first cell is empty. For
    ''' example, with filled rows 0, 1 and 2 and the new row 3 empty, cr11 ends at 2.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1

            ' The loop ends either at an empty first cell or when Rows(rowIndex) runs past the
            ' last row and throws. The empty Catch absorbs that throw and keeps the count reached
            ' so far.
            For rowIndex = 0 To 1000000000
                If CStr(DataGridView1.Rows(rowIndex).Cells(0).Value) = "" Then Exit For
                cr11 += 1

            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Read by the insert loop as its upper bound. A value of -1 means no filled rows, and For 0 To
    ''' -1 then runs zero times.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Order matters here: cr11 must be counted and caltevik cleared before the insert loop.
    ''' r_print_photo then refreshes the picture, and lode_rep is set before Form76 is created. The
    ''' wait cursor is reset in Finally, so it is restored after an error as well.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Cursor = Cursors.WaitCursor
            lap_datagridveiw1()

            ' Runs before any insert. Its third argument, tarkhname, is the same value passed in
            ' the hamza40 position of every record inserted below.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim nnnm As Integer
            Dim tttttt As String = ""

            Dim taqw As String
            Dim mmd As String

            ' bas84 chooses how the two dates become text. Values 10, 1, 12 and 2 format the
            ' picker values in year/month/day order. Values 6 and 0 take the displayed picker text
            ' and reorder it only when it is day-first.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                mmd = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
                taqw = Format(Me.DateTimePicker2.Value, "yyyy/MM/dd")

            ElseIf bas84 = "6" Or bas84 = "0" Then
                mmd = DateTimePicker1.Text.ToString()
                taqw = DateTimePicker2.Text.ToString()

                ' When the third character of mmd is "/", the picker text is read as
                ' day-first dd/MM/yyyy and rebuilt as yyyy/MM/dd, the same layout the first branch
                ' produces. The fixed substring positions need two-digit day and month and a
                ' four-digit year.
                If mmd.Substring(2, 1).ToString() = "/" Then
                    Dim jj1 As String
                    Dim mm1, ss1 As String
                    jj1 = mmd.Substring(0, 2).ToString()
                    mm1 = mmd.Substring(3, 2).ToString()
                    ss1 = mmd.Substring(6, 4).ToString()
                    mmd = ss1 & "/" & mm1 & "/" & jj1

                    jj1 = taqw.Substring(0, 2).ToString()
                    mm1 = taqw.Substring(3, 2).ToString()
                    ss1 = taqw.Substring(6, 4).ToString()
                    taqw = ss1 & "/" & mm1 & "/" & jj1
                End If
            End If
            Dim mydate2 As String
            ' An empty or zero bas63 puts the fixed program-name caption into the record, and any
            ' other value leaves that field blank.
            If bas63 = "" Then
                mydate2 = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                mydate2 = "برنامج ليبرا للمحاسبة"
            Else
                mydate2 = ""
            End If
            Dim mytitle As String
            mytitle = "تقرير مراجعة وتحليل ضريبة القيمة المضافة على المدخلات"

            ' The report title together with the current user name (empty when user_name is
            ' Nothing) selects the template row in hamzatt. The same title later keys the picture
            ' lookup in r_print_photo.
            query3 = "select * from hamzatt" & " where hamza1 = @hamza1" & " and hamza15 = @hamza15"
            Dim adapter3 As New SqlClient.SqlDataAdapter(query3, CSUD)
            adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", mytitle)
            adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_adapter3 = adapter3
            data_set3 = New DataSet

            data_adapter3.Fill(data_set3)


            ' kk3 is the row count minus one, so template fields are copied only when exactly one
            ' hamzatt row matches (kk3 = 0). With no match (kk3 = -1) or several matches (kk3 >=
            ' 1), the blank branch is taken for every grid row.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim qty911 As Integer

            ' Writes one caltevik record for each grid row from 0 through cr11, reading that row's
            ' cells by column name.
            For qty911 = 0 To 0 + cr11
                nnnm = qty911 + 1
                If kk3 = 0 Then


                    data_row = data_set3.Tables(0).Rows(kk3)


                    ' The arguments run in a fixed order: the template's hamza1 to hamza39, then
                    ' tarkhname and bas676 in the hamza40 and hamza41 slots, then hamza42 to
                    ' hamza50. After these come the caption, ComboBox5, the two dates, the period
                    ' text, the row's cells, the label totals, and finally padding with empty
                    ' strings. Any change must keep these positions aligned with
                    ' Insert_record_caltevik.
                    Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, bas676, data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), mydate2, ComboBox5.Text, mmd, taqw, ComboBox1.Text, DataGridView1.Rows(qty911).Cells("Column1").Value, DataGridView1.Rows(qty911).Cells("Column12").Value, DataGridView1.Rows(qty911).Cells("Column3").Value, DataGridView1.Rows(qty911).Cells("Column2").Value, DataGridView1.Rows(qty911).Cells("Column7").Value, DataGridView1.Rows(qty911).Cells("Column4").Value, DataGridView1.Rows(qty911).Cells("Column5").Value, DataGridView1.Rows(qty911).Cells("Column13").Value, DataGridView1.Rows(qty911).Cells("Column6").Value, DataGridView1.Rows(qty911).Cells("Column9").Value, DataGridView1.Rows(qty911).Cells("Column14").Value, DataGridView1.Rows(qty911).Cells("Column10").Value, DataGridView1.Rows(qty911).Cells("Column8").Value, DataGridView1.Rows(qty911).Cells("Column11").Value, Label13.Text, Label5.Text, Label19.Text, Label8.Text, Label15.Text, Label16.Text, Label25.Text, Label27.Text, Label22.Text, DataGridView1.Rows(qty911).Cells("Column15").Value, Label48.Text, DataGridView1.Rows(qty911).Cells("Column18").Value, Label43.Text, Label41.Text, Label35.Text, Label31.Text, Label39.Text, Label37.Text, Label29.Text, Label33.Text, Label45.Text, Label54.Text, Label52.Text, Label51.Text, Label56.Text, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt)
                Else
                    ' Same layout as the template branch, with empty strings in every template
                    ' position and tarkhname and bas676 still in their two slots.
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", mydate2, ComboBox5.Text, mmd, taqw, ComboBox1.Text, DataGridView1.Rows(qty911).Cells("Column1").Value, DataGridView1.Rows(qty911).Cells("Column12").Value, DataGridView1.Rows(qty911).Cells("Column3").Value, DataGridView1.Rows(qty911).Cells("Column2").Value, DataGridView1.Rows(qty911).Cells("Column7").Value, DataGridView1.Rows(qty911).Cells("Column4").Value, DataGridView1.Rows(qty911).Cells("Column5").Value, DataGridView1.Rows(qty911).Cells("Column13").Value, DataGridView1.Rows(qty911).Cells("Column6").Value, DataGridView1.Rows(qty911).Cells("Column9").Value, DataGridView1.Rows(qty911).Cells("Column14").Value, DataGridView1.Rows(qty911).Cells("Column10").Value, DataGridView1.Rows(qty911).Cells("Column8").Value, DataGridView1.Rows(qty911).Cells("Column11").Value, Label13.Text, Label5.Text, Label19.Text, Label8.Text, Label15.Text, Label16.Text, Label25.Text, Label27.Text, Label22.Text, DataGridView1.Rows(qty911).Cells("Column15").Value, Label48.Text, DataGridView1.Rows(qty911).Cells("Column18").Value, Label43.Text, Label41.Text, Label35.Text, Label31.Text, Label39.Text, Label37.Text, Label29.Text, Label33.Text, Label45.Text, Label54.Text, Label52.Text, Label51.Text, Label56.Text, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt, tttttt)
                End If

            Next


            ' Refreshes hamzaphp with the picture for this report title before the report form
            ' opens.
            r_print_photo(mytitle)
            ' Only one report name is chosen. CheckBox4 is tested first, then CheckBox3, and
            ' Report351 is used when neither is ticked.
            If CheckBox4.Checked = True Then
                lode_rep = "Report239.rdlc"
            ElseIf CheckBox3.Checked = True Then
                lode_rep = "Report356.rdlc"
            Else

                lode_rep = "Report351.rdlc"

            End If

            ' The Form76 caption repeats the report title used for the hamzatt and hamzaph
            ' lookups.
            Dim f76 As New Form76
            f76.Text = "تقرير مراجعة وتحليل ضريبة القيمة المضافة على المدخلات"
            f76.Show()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1867")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Leaves hamzaphp holding the picture for r_photo. With exactly one hamzaph match, its stored
    ''' bytes are used. With no match, the image comes from the file wph.jpg under pp1. With several
    ''' matches, PictureBox1 keeps its current image.
    ''' </summary>
    Sub r_print_photo(r_photo As String)
        Try
            ' Empties hamzaphp first, so after a successful run it holds only the single row
            ' inserted at the end of this method.
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph" & " where txt = @txt "
            Dim adapter4 As New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_adapter4 = adapter4
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim recordCount As Integer
            recordCount = data_set4.Tables(0).Rows.Count - 1
            Dim old_img As Image = PictureBox1.Image
            ' recordCount is the row count minus one, so 0 means exactly one match and -1 means
            ' none.
            If recordCount = 0 Then

                Dim ByteArr1(-1) As Byte
                ByteArr1 = DirectCast(data_set4.Tables(0).Rows(recordCount).Item("photo"), Byte())
                Dim Str10 As New IO.MemoryStream(ByteArr1)
                PictureBox1.Image = System.Drawing.Bitmap.FromStream(Str10)
            ElseIf recordCount = -1 Then
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")


            End If
            ' The previous image is disposed only when a new one replaced it. In the
            ' several-matches case it is still the displayed image and is kept.
            If old_img IsNot Nothing AndAlso old_img IsNot PictureBox1.Image Then old_img.Dispose()
            Dim ImageStream As New IO.MemoryStream
            ' The image is saved in its own raw format, so the bytes inserted into hamzaphp keep
            ' the encoding of the source image.
            PictureBox1.Image.Save(ImageStream, PictureBox1.Image.RawFormat)
            Dim Arr() As Byte
            Arr = ImageStream.ToArray()
            ImageStream.Close()
            ' The insert uses its own connection, which is closed in Finally even if the command
            ' fails. Any failure is then reported by the outer Catch.
            Dim Connection As New SqlConnection(CSUD)
            Dim Command As New SqlCommand
            Dim strSql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Command = New SqlCommand(strSql, Connection)
            Command.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = Arr
            Try
                Connection.Open()
                Command.ExecuteNonQuery()
            Finally
                Connection.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4016")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table on a new connection that is closed in Finally. A
    ''' failing delete only shows a message and returns normally, so r_print_photo still goes on to
    ''' insert.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        oCmd.Connection.Open()
        Dim oCmd1 As String = "delete from " + table_name
        Dim SqlCommand1 = New SqlCommand(oCmd1, oCmd.Connection)
        Try
            SqlCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try

            ' Each item names a quarter or a month of the current year and sets the start and end
            ' pickers to its first and last day. Text matching no case leaves both pickers
            ' unchanged.
            Select Case ComboBox1.Text.Trim()
                Case "الربع الاول"
                    ' The dates take the current year. February ends on its last day, the 29th in
                    ' a leap year.
                    DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 3, 31)
                Case "الربع الثاني"
                    DateTimePicker1.Value = New Date(Today.Year, 4, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 6, 30)
                Case "الربع الثالث"
                    DateTimePicker1.Value = New Date(Today.Year, 7, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 9, 30)
                Case "الربع الرابع"
                    DateTimePicker1.Value = New Date(Today.Year, 10, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 12, 31)
                Case "الشهر الاول"
                    DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 1, 31)
                Case "الشهر الثاني"
                    DateTimePicker1.Value = New Date(Today.Year, 2, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 2, Date.DaysInMonth(Today.Year, 2))
                Case "الشهر الثالث"
                    DateTimePicker1.Value = New Date(Today.Year, 3, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 3, 31)
                Case "الشهر الرابع"
                    DateTimePicker1.Value = New Date(Today.Year, 4, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 4, 30)
                Case "الشهر الخامس"
                    DateTimePicker1.Value = New Date(Today.Year, 5, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 5, 31)
                Case "الشهر السادس"
                    DateTimePicker1.Value = New Date(Today.Year, 6, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 6, 30)
                Case "الشهر السابع"
                    DateTimePicker1.Value = New Date(Today.Year, 7, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 7, 31)
                Case "الشهر الثامن"
                    DateTimePicker1.Value = New Date(Today.Year, 8, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 8, 31)
                Case "الشهر التاسع"
                    DateTimePicker1.Value = New Date(Today.Year, 9, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 9, 30)
                Case "الشهر العاشر"
                    DateTimePicker1.Value = New Date(Today.Year, 10, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 10, 31)
                Case "الشهر الحادي عشر"
                    DateTimePicker1.Value = New Date(Today.Year, 11, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 11, 30)
                Case "الشهر الثاني عشر"
                    DateTimePicker1.Value = New Date(Today.Year, 12, 1)
                    DateTimePicker2.Value = New Date(Today.Year, 12, 31)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4859")
        End Try
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Moves the start date forward one day and sets the end date to the same day, giving a
        ' single-day range.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Moves the start date back one day and sets the end date to the same day, giving a
        ' single-day range.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Sets the end picker to the current date and time of day, not to midnight.
        DateTimePicker2.Value = Now
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Resets the start picker to ffdate.
        DateTimePicker1.Value = ffdate
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Close()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Reuses Process1_Exited, passing on this button's sender and event arguments.
        Process1_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Numbers the row headers from 1 in grid order and skips the new-row placeholder. For example,
    ''' three data rows plus the new row are labelled 1, 2 and 3.
    ''' </summary>
    Sub AutoNumberDataGridRows(dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62
            Dim i As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                If r.IsNewRow = False Then
                    r.HeaderCell.Value = CStr(i.ToString)
                    i += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Colours rows alternately, starting with Lavender. re111 records the colour last used, so
    ''' rows 0, 2 and 4 are Lavender and rows 1 and 3 are Ivory, the same result as testing whether
    ''' j is even.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(dgv As DataGridView)
        Try

            Dim re111 As Integer

            For j = 0 To dgv.Rows.Count - 1
                If j = 0 Then
                    dgv.Rows(j).DefaultCellStyle.BackColor = Color.Lavender
                    re111 = 1
                Else
                    If re111 = 1 Then
                        dgv.Rows(j).DefaultCellStyle.BackColor = Color.Ivory
                        re111 = 0

                    Else
                        dgv.Rows(j).DefaultCellStyle.BackColor = Color.Lavender
                        re111 = 1

                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A click on a cell's content does nothing here; rows open on a double-click. The report
    ''' siblings (Form113, Form116, Form205) leave this event the same way.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
