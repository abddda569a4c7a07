' Stores one of two picture boxes' images as PNG bytes in drarador_phqr, first clearing earlier
' rows that share the same taa03 value. The other routines maintain DataGridView1: buttons insert
' or remove rows, and each change is followed by re-striping and renumbering. A change to
' DateTimePicker1 refreshes Column29 of each row from treetable1, with the source column chosen by
' the date. Custom cell painting sets text alignment in both grids. Most routines catch errors and
' report them in a message box with a code rather than passing them on.
Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves a single image row keyed by the toolstrip text box, the toolstrip combo box and
    ''' tarkhname, replacing any earlier rows that have the same tarkhname in taa03.
    ''' </summary>
    Sub R_print_photoQR(r_photo As String)

        Try
            Dim wname11 As String = ToolStripTextBox1.Text.Trim
            Dim wname12 As String = ToolStripComboBox2.Text.Trim
            Dim wname13 As String = tarkhname
            ' The delete runs before the image check, so if the chosen picture box is empty the
            ' old rows are still removed and no new row is written.
            Call Delet_record92("drarador_phqr", "taa03", wname13)
            Dim cn12100 As SqlClient.SqlConnection = Nothing
            Dim MS As New MemoryStream()
            ' Print_b = 2 selects PictureBox8; any other value selects PictureBox7.
            If Print_b = 2 Then
                If PictureBox8.Image Is Nothing Then

                    Exit Sub
                End If
                PictureBox8.Image.Save(MS, System.Drawing.Imaging.ImageFormat.Png)
            Else
                If PictureBox7.Image Is Nothing Then

                    Exit Sub
                End If
                PictureBox7.Image.Save(MS, System.Drawing.Imaging.ImageFormat.Png)
            End If

            Dim arrImage() As Byte = MS.ToArray()
            cn12100 = New SqlClient.SqlConnection(CSUD)
            Dim oCmd20 As SqlCommand = New SqlCommand("INSERT INTO drarador_phqr (photo,taa01,taa02,taa03) VALUES ( @Image,@taa01,@taa02,@taa03)", cn12100)

            ' The image goes in as a byte array from the PNG encoding, sized to its exact length.
            ' The three key fields are parameters, and any Nothing becomes an empty string.
            Dim p As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, arrImage.Length)
            p.Value = arrImage
            oCmd20.Parameters.Add(p)
            oCmd20.Parameters.AddWithValue("@taa01", If(wname11, ""))
            oCmd20.Parameters.AddWithValue("@taa02", If(wname12, ""))
            oCmd20.Parameters.AddWithValue("@taa03", If(wname13, ""))
            cn12100.Open()
            ' The inner Finally closes the connection even when the insert fails. The error then
            ' reaches the outer Catch and is shown as A5353.
            Try
                oCmd20.ExecuteNonQuery()
            Finally
                cn12100.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5353")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. The table and column names are
    ''' joined into the SQL text, and only the value is passed as a parameter.
    ''' </summary>
    Sub Delet_record92(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        Dim str123 As String = "delete from " & table_name & " where " & t1 & " = @value "
        Dim oDelete1 As New SqlCommand(str123, Me.oCmd.Connection)
        oDelete1.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            Me.oCmd.Connection.Open()
            oDelete1.ExecuteNonQuery()

        Catch ex As System.Exception
            ' When the delete fails, insert_photo_r04 is called with the fixed table name
            ' drarador_phqr, whatever table_name was, before the error message appears.
            Call insert_photo_r04("drarador_phqr")
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5372")
        Finally
            Me.oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a blank row above the current row, so the current row moves down one place. It needs
    ''' a current row to exist.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        Call Coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserting at uu + 1 places the blank row directly below the current row.
        DataGridView1.Rows.Insert(uu + 1)
        Call Coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        uu = DataGridView1.CurrentRow.Index
        ' Removes the current row. Every row-editing handler then re-stripes and renumbers the
        ' grid so colours and header numbers follow the new positions.
        DataGridView1.Rows.RemoveAt(uu)
        Call Coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Dim s2, s3 As String
        Try
            ' Lap_datagridveiw1 is expected to set cr11 and cr12. A negative cr11 zeroes Label22
            ' and TextBox40 and skips the lookup.
            Call Lap_datagridveiw1()
            If cr11 < 0 Then
                Label22.Text = 0
                TextBox40.Text = 0
                Exit Sub
            End If

            ' For each row up to cr12, looks up Column1's code in treetable1, matching mnumber,
            ' trem10 or trem11.
            For i As Integer = 0 To cr12
                s2 = DataGridView1.Rows(i).Cells("Column1").Value
                Me.strSQL25 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code"
                Me.data_adapter25 = New SqlDataAdapter(Me.strSQL25, CSUD)
                Me.data_adapter25.SelectCommand.Parameters.AddWithValue("@code", If(s2, ""))
                Me.data_set25 = New DataSet()
                data_adapter25.Fill(data_set25)
                Me.kk25 = data_set25.Tables(0).Rows.Count - 1
                ' kk25 = 0 means exactly one row matched. If no row matches, or more than one
                ' does, Column29 is left unchanged.
                If kk25 = 0 Then
                    Me.data_row25 = data_set25.Tables(0).Rows(kk25)
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    ' The formatted date is compared as a string with the bas thresholds, in
                    ' order. A date up to bas719 takes trem61, up to bas722 takes trem68, and up
                    ' to bas725 takes trem69. Any later date reaches the last branch and takes
                    ' trem70.
                    If (datese_vat <= bas719) Then
                        s3 = Val(data_row25("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        s3 = Val(data_row25("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        s3 = Val(data_row25("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        s3 = Val(data_row25("trem70"))
                    End If
                    DataGridView1.Rows(i).Cells("Column29").Value = s3
                End If
            Next i
            ' Refdata runs once, after all rows have been updated.
            Call Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A5099")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Alternates row backgrounds. Row 0 is NavajoWhite and each later row flips according to cr44,
    ''' so rows 0, 1, 2 become NavajoWhite, White, NavajoWhite.
    ''' </summary>
    Sub Coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Const vb_0 = "0"
        Const vb_1 = "1"
        Dim y, i, cr44 As Integer
        Try
            y = CInt(dgv.Rows.Count) - 1
            For i = CInt(vb_0) To y
                If i = vb_0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.NavajoWhite
                    cr44 = CInt(vb_1)
                ElseIf cr44 = vb_1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                    cr44 = CInt(vb_0)
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.NavajoWhite
                    cr44 = CInt(vb_1)
                End If
            Next i

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2135")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same alternation as Coloring_rows_DataGridView but with PowderBlue and Ivory. For
    ''' example, rows 0, 1, 2 become PowderBlue, Ivory, PowderBlue.
    ''' </summary>
    Sub Coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Const vb_0 = "0"
        Const vb_1 = "1"
        Dim y_1, i_1, cr44_1 As Integer
        Try
            y_1 = CInt(dgv.Rows.Count) - 1
            For i_1 = CInt(vb_0) To y_1
                If i_1 = vb_0 Then
                    dgv.Rows(i_1).DefaultCellStyle.BackColor = Color.PowderBlue
                    cr44_1 = CInt(vb_1)
                ElseIf cr44_1 = vb_1 Then
                    dgv.Rows(i_1).DefaultCellStyle.BackColor = Color.Ivory
                    cr44_1 = CInt(vb_0)
                Else
                    dgv.Rows(i_1).DefaultCellStyle.BackColor = Color.PowderBlue
                    cr44_1 = CInt(vb_1)
                End If
            Next i_1

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4125")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1-based row numbers into the row headers, skipping the new-row placeholder so it
    ''' stays unnumbered. For example, three data rows get 1, 2, 3.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Dim rowNumber As Integer
            dgv.RowHeadersWidth = 62
            rowNumber = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow Then Continue For
                row.HeaderCell.Value = rowNumber.ToString()
                rowNumber = rowNumber + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2137")
            Exit Sub
        End Try
    End Sub

    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' The background is painted for every cell. Only the columns handled below have their text
        ' drawn here; for other columns e.Handled stays False and the grid completes the default
        ' painting.
        e.PaintBackground(e.CellBounds, True)

        ' ColumnIndex is compared with string literals, which VB converts for the comparison.
        ' Column 1 is drawn right-aligned, and columns 0 and 2 are drawn with default flags.
        If e.ColumnIndex = "1" Then
            TextRenderer.DrawText(e.Graphics, _
                                  e.FormattedValue.ToString, _
                                  e.CellStyle.Font, _
                                  e.CellBounds, _
                                  e.CellStyle.ForeColor, _
                                  TextFormatFlags.Right)
            e.Handled = True
        ElseIf e.ColumnIndex = "0" Or e.ColumnIndex = "2" Then
            TextRenderer.DrawText(e.Graphics, _
                         e.FormattedValue.ToString, _
                         e.CellStyle.Font, _
                         e.CellBounds, _
                         e.CellStyle.ForeColor, _
                         TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub

    Private Sub DataGridView2_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView2.CellPainting
        e.PaintBackground(e.CellBounds, True)

        ' In DataGridView2 only column 1 is drawn here, with default flags. Other columns keep the
        ' grid's own painting.
        If e.ColumnIndex = "1" Then
            TextRenderer.DrawText(e.Graphics, _
                                  e.FormattedValue.ToString, _
                                  e.CellStyle.Font, _
                                  e.CellBounds, _
                                  e.CellStyle.ForeColor, _
                                  TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub

End Class
