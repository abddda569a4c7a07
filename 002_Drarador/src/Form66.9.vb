' Implements part of a Windows Forms screen that browses and prints stock-transfer records kept in
' the strmov table, keyed by the number in strmov1. The navigation buttons write a record number
' into ToolStripTextBox1 and then call ToolStripTextBox1_Leave, and the batch handler uses the
' same path for every number in the table. Printing copies the grid rows and one header template
' row into caltevik, replaces the single logo row in hamzaphp, and then opens Form76 with a report
' name placed in lode_rep. Module-level variables such as the data sets, the kk row counters,
' tadel_o, stor11 and lode_rep carry values between these handlers and other forms.
Imports System.IO
Imports System.Data.SqlClient
Partial Public Class Form66
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Processes each distinct record number in turn. tadel_o stays 1 for the whole run and the
    ''' Finally block resets it to 0, even after an error.
    ''' </summary>
    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click
        Try
            Dim s1, s As Integer
            strSQL35 = "select * from strmov order by strmov1"
            data_adapter35 = New SqlDataAdapter(strSQL35, CSUD)
            data_set35 = New DataSet()
            data_adapter35.Fill(data_set35)
            ' Rows come back sorted by strmov1, so kk35 is the last index. With only one row kk35
            ' is 0 and the run loop runs once; an empty table gives -1 and it does not start.
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                tadel_o = 1
                For i As Integer = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(i)
                    ' Val turns a non-numeric or empty strmov1 into 0, so such rows are skipped by
                    ' the s > 0 test, though the progress bar still advances for them.
                    s = Val(data_row35("strmov1"))
                    If s > 0 Then
                        If i = 0 Then
                            s1 = s
                            ToolStripTextBox1.Text = CStr(s1)
                            ToolStripTextBox1_Leave(sender, e)
                            If DataGridView1.Item(0, 0).Value <> "" Then
                                ToolStripButton2_Click(sender, e)
                            End If
                        Else
                            ' s1 holds the last number processed, and rows arrive sorted, so a
                            ' number shared by several rows is handled once; for strmov1 values 3,
                            ' 3, 5 the records 3 and 5 are each loaded once.
                            If s <> s1 Then
                                s1 = s
                                ToolStripTextBox1.Text = CStr(s1)
                                ToolStripTextBox1_Leave(sender, e)
                                ' Lets the form repaint and process pending messages between
                                ' records before the grid is checked; the first record skips this
                                ' step.
                                Application.DoEvents()
                                ' ToolStripButton2 is triggered only when the first grid cell
                                ' holds a value after the record is loaded.
                                If DataGridView1.Item(0, 0).Value <> "" Then
                                    ToolStripButton2_Click(sender, e)
                                End If
                            End If
                        End If
                    End If
                    ' Sppr is given the current and last row index, and the ppr value it leaves is
                    ' shown on ProgressBar1 after every row, skipped rows included.
                    Call Sppr(i, kk35)
                    ProgressBar1.Value = ppr
                Next i
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2519")
        Finally
            tadel_o = 0
        End Try

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' With ucbos = 0 the denial message is shown in Arabic for close_lan "1" and "3" and in
        ' English for "2". Any other close_lan value does nothing, and Form104 is not opened.
        If ucbos = 0 Then
            If close_lan = "1" Then
                MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            ElseIf close_lan = "2" Then
                MsgBox("You do not have permission to access the card material", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                Exit Sub
            ElseIf close_lan = "3" Then
                MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
        Else
            Dim f As New Form104
            ' tex10 is set from the trimmed search text before the modal Form104 opens.
            tex10 = TextBox10.Text.Trim
            f.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ToolStripTextBox1.Text = 1
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Steps back one record but never below 1: "5" becomes 4, while "1", "0" or non-numeric
        ' text (Val gives 0) become 1.
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
        Else
            ToolStripTextBox1.Text = 1
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        strSQL1 = "select * from strmov order by strmov1"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet()
        data_adapter1.Fill(data_set1)
        ' Because the query sorts by strmov1, the last row holds the highest record number. An
        ' empty table sets lastID to 1.
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1("strmov1"))
        Else
            lastID = 1
        End If
        ' Steps forward but never past lastID. With lastID 10, a current value of 9 gives 9 + 1 >=
        ' 10, so 10; a current value of 4 gives 5.
        If Val(ToolStripTextBox1.Text.Trim) + 1 >= lastID Then
            ToolStripTextBox1.Text = lastID
        Else
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        strSQL1 = "select * from strmov order by strmov1"
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet()
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1("strmov1"))
        Else
            lastID = 1
        End If
        ' Jumps straight to the highest record number, or to 1 when the table is empty.
        ToolStripTextBox1.Text = lastID
        ToolStripTextBox1_Leave(sender, e)
    End Sub


    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' CurrentRow.Index is turned into text and then implicitly back into an Integer, so
        ' rowIndex is the current row number.
        Dim rowIndex As Integer = DataGridView1.CurrentRow.Index.ToString
        Label4.Text = DataGridView1.Item(1, rowIndex).Value
        Label7.Text = DataGridView1.Item(0, rowIndex).Value
    End Sub



    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The context must equal Formatting and PreferredSize combined; only then is the exception
        ' suppressed. Any other context keeps the grid's default error handling.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes rows whose column t1 equals t2. The table and column names are placed directly into
    ''' the SQL text, so callers must pass real identifiers. The value goes in as a parameter, and
    ''' Nothing becomes an empty string.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New System.Data.SqlClient.SqlCommand()
        Dim scn As New SqlConnection(CSUD)
        oCmd.Connection = scn
        ' The connection is opened before the Try, so a failure to connect reaches the caller
        ' instead of the message box. Once it is open, Finally closes it whether or not the delete
        ' succeeds.
        oCmd.Connection.Open()
        Dim str As String
        str = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As SqlCommand = New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2806")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of the given table. r_print_photo uses it to empty hamzaphp before storing
    ''' a single new logo.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New System.Data.SqlClient.SqlCommand()
        Dim scn As New SqlConnection(CSUD)
        oCmd.Connection = scn
        oCmd.Connection.Open()
        Dim str As String
        str = "delete from " & table_name
        Dim cmd As SqlCommand = New SqlCommand(str, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            Dim clma As String
            Dim cr1 As Integer

            ' The wait cursor is set inside the Try, so the Finally restores it even when the
            ' permission check leaves through Exit Sub.
            Cursor = Cursors.WaitCursor

            If uc72 = 0 Then
                If close_lan = "1" Then
                    MsgBox("أنت لا تملك صلاحية طباعة المناقلة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                ElseIf close_lan = "2" Then
                    MsgBox("You do not have permission to print transfers", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    Exit Sub
                ElseIf close_lan = "3" Then
                    MsgBox("أنت لا تملك صلاحية طباعة المناقلة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            End If
            Dim cc1 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim ce1 As Integer = DataGridView1.CurrentRow.Index
            Dim es1 As Integer = ce1.ToString
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "مناقلة مواد", "Transfer materials", reselw, rsbar, now_number_bill66, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            lap_datagridveiw1()
            Dim da2 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' tarkhname is the same value each insert below places in the position after hamza39,
            ' the hamza40 slot. This call is made before new rows are written.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' clma serves both as the template key in hamzatt and as the logo key in hamzaph. For
            ' a close_lan value other than "1", "2" or "3" it stays Nothing, and both lookups then
            ' use an empty string.
            If close_lan = "1" Then
                clma = "مناقلة مواد"
            ElseIf close_lan = "2" Then
                clma = "Transfers materials"
            ElseIf close_lan = "3" Then
                clma = "مناقلة مواد"
            End If
            ' Looks up the header template saved for this report title and the current user.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", If(clma, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Detail rows are written only when use_kind is 0; otherwise the report is opened
            ' without inserting rows for this print.
            If use_kind = 0 Then
                Dim da11 As String = Tdatet
                Dim big As Double
                If bas63 <> "" Then
                    big = bas63
                End If
                ' Writes one caltevik row for each grid row from 0 through cr11 inclusive. The row
                ' number passed is cr1 + 1, so lines are numbered from 1.
                For cr1 = 0 To cr11
                    Dim dfg As String
                    ' bas138 selects whether grid column 1 or column 2 supplies the description
                    ' value dfg.
                    If bas138 = 0 Then
                        dfg = DataGridView1.Item(1, cr1).Value
                    Else
                        dfg = DataGridView1.Item(2, cr1).Value
                    End If
                    ' The template columns are copied only when exactly one template row was found
                    ' (kk3 = 0). When there are none or several, those positions are filled with
                    ' empty strings. tarkhname and bas677 are passed either way.
                    If kk3 = 0 Then
                        data_row = data_set3.Tables(0).Rows(kk3)
                        Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas677, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", (cr1 + 1), ToolStripTextBox1.Text, TextBox3.Text.Trim, TextBox4.Text.Trim, ComboBox2.Text, da2, ToolStripLabel4.Text, DataGridView1.Item(5, cr1).Value, DataGridView1.Item(4, cr1).Value, DataGridView1.Item(3, cr1).Value, dfg, DataGridView1.Item(0, cr1).Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas677, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", (cr1 + 1), ToolStripTextBox1.Text, TextBox3.Text.Trim, TextBox4.Text.Trim, ComboBox2.Text, da2, ToolStripLabel4.Text, DataGridView1.Item(5, cr1).Value, DataGridView1.Item(4, cr1).Value, DataGridView1.Item(3, cr1).Value, dfg, DataGridView1.Item(0, cr1).Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next cr1
            End If
            ' The logo has to be stored in hamzaphp before Form76 is created, because the report
            ' is shown immediately afterwards.
            r_print_photo(clma)
            lode_rep = "Report145.rdlc"
            Dim a4 As New Form76
            If close_lan = "1" Then
                a4.Text = "معاينة مناقلة مواد"
            ElseIf close_lan = "2" Then
                a4.Text = "view Transfers materials "
            ElseIf close_lan = "3" Then
                a4.Text = "معاينة مناقلة مواد"
            End If
            a4.Show()
            ' Show runs the new form's Load before it returns, so lode_rep holds the report name
            ' only while Form76 starts and is empty afterwards.
            lode_rep = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2805")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the single stored logo. It empties hamzaphp, loads the image saved under r_photo in
    ''' hamzaph, or the file pp1 &amp; "wph.jpg" when there is not exactly one match, shows it in
    ''' PictureBox1, and inserts its bytes as the only hamzaphp row.
    ''' </summary>
    Public Sub r_print_photo(r_photo As String)
        Try
            Call delet_hamzaphp("hamzaphp")
            query4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            Dim i As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim oldImage As System.Drawing.Image = PictureBox1.Image
            If i = 0 Then
                Dim imageBytes2 As Byte() = CType(data_set4.Tables(0).Rows(i)("photo"), Byte())
                ' The memory stream is left open because Image.FromStream needs its stream for as
                ' long as the image is in use.
                Dim imageStream2 As New IO.MemoryStream(imageBytes2)
                PictureBox1.Image = System.Drawing.Image.FromStream(imageStream2)
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous picture is disposed only after PictureBox1 holds the new one, so the
            ' control never shows a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()
            Dim ms As New MemoryStream
            ' Encodes the image again in its own RawFormat, so the inserted bytes match the format
            ' that was loaded.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim data() As Byte = ms.ToArray()
            ms.Close()
            Using con As New SqlConnection(CSUD)
            Dim cmd2 As New SqlCommand
            Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim scm As New SqlCommand(sql, con)
            scm.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = data
            con.Open()
            scm.ExecuteNonQuery()
            con.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2807")
            MsgBox("يوجد خطأ في الشعار", MsgBoxStyle.Exclamation, "DorroRio - A2807")
        End Try
    End Sub

    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        Try
            ' Enter (13) acts like Button1 and Escape (27) like Button2. Any other key moves focus
            ' to TextBox10 with the caret at the end. Exceptions are ignored, so a keypress never
            ' shows an error.
            If e.KeyChar = Chr(13) Then
                Button1_Click(sender, e)
            ElseIf e.KeyChar = Chr(27) Then
                Button2_Click(sender, e)
            Else
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex1 As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' The background is painted for every cell. Only columns 0, 1 and 2 have their text drawn
        ' here, and other columns are left for the grid to paint itself because Handled stays
        ' False.
        e.PaintBackground(e.CellBounds, True)
        'Draw the background

        If (e.ColumnIndex = 1) Then
            System.Windows.Forms.TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Right)
            e.Handled = True
        ElseIf (e.ColumnIndex = 0 Or e.ColumnIndex = 2) Then
            System.Windows.Forms.TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub

    Private Sub DataGridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDown
        Dim x1, y1 As Integer
        Try
            ' If there is no current cell or row, the column and row fall back to 0, so stor11
            ' changes only when the current cell is in column 5.
            y1 = DataGridView1.CurrentCell.ColumnIndex
        Catch ex As Exception
            y1 = 0
        End Try
        Try
            x1 = DataGridView1.CurrentRow.Index
        Catch ex As Exception
            x1 = 0
        End Try
        If y1 = 5 Then
            stor11 = DataGridView1.Item(5, x1).Value
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' stor11 is also written by the grid's MouseDown handler, so it holds whichever of the two
        ' events ran last.
        stor11 = ComboBox1.Text
    End Sub


End Class
