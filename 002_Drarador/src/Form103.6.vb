' Extends Form103 with handlers that fill and style the rows of DataGridView1. Picking a date or a
' ComboBox21 entry first calls Lap_datagridveiw1. It then walks the grid using the row bounds in
' the shared fields cr11 and cr12, sets Column29 per row from date bands compared as yyyy/MM/dd
' text, and finishes with Refdata. Other handlers load a single stored photo into picture boxes
' and show the fractional part of the number typed in TextBox17. Helper subs stripe and number
' grid rows, and CellPainting handlers draw chosen columns' text themselves.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports AxSHDocVw
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Column1 holds the key matched against treetable1, Column29 receives the per-date value, and
    ''' Column55 gets a code from ComboBox21.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column55 As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim strSQL25 As String
    Dim data_adapter25, data_adapter4 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set25, data_set4 As System.Data.DataSet
    Dim data_row25 As System.Data.DataRow
    ''' <summary>
    ''' Each holds a row count minus one, so 0 means exactly one row and −1 means none.
    ''' </summary>
    Dim kk25, kk4 As Integer
    Dim dd, datese_vat As String
    ''' <summary>
    ''' Both handlers read these as row bounds after calling Lap_datagridveiw1; the coloring subs
    ''' declare locals of the same names and leave these untouched.
    ''' </summary>
    Dim cr11, cr12 As Integer
    Dim d As Decimal
    ''' <summary>
    ''' Set to 2 when the date handler finds cr11 negative.
    ''' </summary>
    Dim text_40 As Integer
    ''' <summary>
    ''' Shows the fractional part of TextBox17's number in TextBox6. A whole number gives s = 0 and
    ''' leaves TextBox6 unchanged, text that Val reads as 0 or less is ignored, and a value beyond
    ''' Integer range makes CInt throw into the message box.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Try
            If Val(TextBox17.Text.Trim) > 0 Then
                Dim t, s As Decimal
                t = Val(TextBox17.Text.Trim)
                ' For 12.75, Fix gives 12 and s = 12 − 12.75 = −0.75, which the next branch flips
                ' to 0.75.
                s = CInt(Fix(t)) - t
                If s < 0 Then
                    s = s * -1
                    TextBox6.Text = CDbl(Math.Abs(s))
                ElseIf s > 0 Then
                    TextBox6.Text = CDbl(Math.Abs(s))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5160")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the photo column of hamzaphp into PictureBox4, and of hamzaphp1 into PictureBox5 only
    ''' when bas733 is "2", reusing data_adapter4 and data_set4 for both reads.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Try
            strSQL4 = "select * from hamzaphp"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' An image is shown only when the table has exactly one row; an empty table (kk4 = −1)
            ' or several rows clear the box.
            If kk4 = "0" Then
                Dim table_blob_image As Byte() = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                ' Image.FromStream needs its stream kept open for the image's lifetime, so the
                ' MemoryStream is left undisposed.
                Dim stream_blob_image As New System.IO.MemoryStream(table_blob_image)
                PictureBox4.Image = System.Drawing.Image.FromStream(stream_blob_image)
            Else
                PictureBox4.Image = Nothing
            End If
            If bas733 = "2" Then
                strSQL4 = "select * from hamzaphp1"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 = "0" Then
                    Dim table_blob_image As Byte() = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                    Dim stream_blob_image As New System.IO.MemoryStream(table_blob_image)
                    PictureBox5.Image = System.Drawing.Image.FromStream(stream_blob_image)
                Else
                    PictureBox5.Image = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try
    End Sub
    ''' <summary>
    ''' For each grid row, looks up Column1's key in treetable1 and copies one of four rate columns
    ''' into Column29, chosen by the band the picked date falls in. Refdata then runs once over the
    ''' updated grid.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Dim jj As String
        Dim rty0 As String
        Try
            Lap_datagridveiw1()
            ' A negative cr11 is taken as no rows: the total fields are zeroed and the loop is
            ' skipped.
            If cr11 < 0 Then
                Label22.Text = 0
                text_40 = 2
                TextBox40.Text = 0
                Exit Sub
            End If
            For i As Integer = 0 To cr12
                jj = DataGridView1.Rows(i).Cells("Column1").Value
                strSQL25 = "select * from treetable1 where mnumber = @jj or trem10 = @jj or trem11 = @jj"
                data_adapter25 = New SqlClient.SqlDataAdapter(strSQL25, CSUD)
                ' The one parameter is matched against mnumber, trem10 and trem11; an empty cell
                ' sends an empty string instead of Nothing.
                data_adapter25.SelectCommand.Parameters.AddWithValue("@jj", If(jj, ""))
                data_set25 = New DataSet
                data_adapter25.Fill(data_set25)
                kk25 = data_set25.Tables(0).Rows.Count - 1
                ' Rows with no match or with several matches keep their current Column29 value.
                If kk25 = 0 Then
                    data_row25 = data_set25.Tables(0).Rows(kk25)
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                    ' Comparing yyyy/MM/dd text orders dates correctly, because year comes first
                    ' and fields are zero-padded, provided bas719, bas722 and bas725 use the same
                    ' form. For example, 2021/03/15 falls in the first band whenever bas719 is
                    ' that date or later.
                    If CStr(datese_vat) <= bas719 Then
                        rty0 = Val(data_row25.Item("trem61"))
                    ElseIf CStr(datese_vat) <= bas722 Then
                        rty0 = Val(data_row25.Item("trem68"))
                    ElseIf CStr(datese_vat) <= bas725 Then
                        rty0 = Val(data_row25.Item("trem69"))
                    ElseIf CStr(datese_vat) <> bas728 Or CStr(datese_vat) = bas728 Then
                        rty0 = Val(data_row25.Item("trem70"))
                    End If
                    DataGridView1.Rows(i).Cells("Column29").Value = rty0
                End If
            Next
            Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5099")
        End Try
    End Sub
    ''' <summary>
    ''' Applies the ComboBox21 choice to every row up to cr11. The first fixed entry sets Column29
    ''' to 0 and Column55 to 5, the second sets Column29 to 0 and Column55 to 6. Any other entry
    ''' fills Column29 with the date band's default before Refdata recomputes.
    ''' </summary>
    Private Sub ComboBox21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged
        Try

            Lap_datagridveiw1()
            For u As Integer = 0 To cr11
                ' The combo text is tested inside the loop, but it gives the same branch for every
                ' row.
                If ComboBox21.Text = "مبيعات للمواطنين" Then
                    DataGridView1.Rows(u).Cells("Column29").Value = 0
                    DataGridView1.Rows(u).Cells("Column55").Value = 5
                ElseIf ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(u).Cells("Column29").Value = 0
                    DataGridView1.Rows(u).Cells("Column55").Value = 6
                Else
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If CStr(datese_vat) <= bas719 Then
                        ' Only cells still at zero receive the band default, so values already
                        ' filled by the date lookup survive.
                        If Val(DataGridView1.Rows(u).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(u).Cells("Column29").Value = bas654
                        End If
                    ElseIf CStr(datese_vat) <= bas722 Then
                        If Val(DataGridView1.Rows(u).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(u).Cells("Column29").Value = bas720
                        End If
                    ElseIf CStr(datese_vat) <= bas725 Then
                        If Val(DataGridView1.Rows(u).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(u).Cells("Column29").Value = bas723
                        End If
                    ElseIf CStr(datese_vat) <> bas728 Or CStr(datese_vat) = bas728 Then
                        If Val(DataGridView1.Rows(u).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(u).Cells("Column29").Value = bas726
                        End If
                    End If
                End If
            Next
            Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4947")
        End Try
    End Sub
    ''' <summary>
    ''' Stripes rows starting with Lavender at row 0 and alternating with Ivory, using x5 as the
    ''' toggle. An empty grid gives cr12 = −1, so nothing runs.
    ''' </summary>
    Public Sub Coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim cr12, x5 As Integer
        Try
            cr12 = dgv.Rows.Count - 1
            For cr11 As Integer = "0" To cr12
                If cr11 = "0" Then
                    dgv.Rows(cr11).DefaultCellStyle.BackColor = Color.Lavender
                    x5 = "1"
                ElseIf x5 = "1" Then
                    dgv.Rows(cr11).DefaultCellStyle.BackColor = Color.Ivory
                    x5 = "0"
                Else
                    dgv.Rows(cr11).DefaultCellStyle.BackColor = Color.Lavender
                    x5 = "1"
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Same striping as above, with PowderBlue on even rows and White on odd ones.
    ''' </summary>
    Public Sub Coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Dim cr12, x5 As Integer
        Try
            cr12 = dgv.Rows.Count - 1
            For cr11 As Integer = "0" To cr12
                If cr11 = "0" Then
                    dgv.Rows(cr11).DefaultCellStyle.BackColor = Color.PowderBlue
                    x5 = "1"
                ElseIf x5 = "1" Then
                    dgv.Rows(cr11).DefaultCellStyle.BackColor = Color.White
                    x5 = "0"
                Else
                    dgv.Rows(cr11).DefaultCellStyle.BackColor = Color.PowderBlue
                    x5 = "1"
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4125")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row header cells, widening the headers to 62 pixels so the
    ''' numbers fit.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim row As Integer
        Try
            dgv.RowHeadersWidth = 62
            row = "1"
            For Each dr As DataGridViewRow In dgv.Rows
                ' The new-row placeholder is skipped, so it gets no number and does not use up
                ' one.
                If Not dr.IsNewRow Then
                    dr.HeaderCell.Value = row.ToString
                    row = row + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
    End Sub
    ''' <summary>
    ''' Paints the background, including the selection colour, then draws column 1 right-aligned and
    ''' columns 0 and 2 with default flags. All other columns fall through to the grid's own
    ''' painting.
    ''' </summary>
    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        Dim sFormat As TextFormatFlags
        e.PaintBackground(e.CellBounds, True)
        If e.ColumnIndex = "1" Then
            sFormat = sFormat Or TextFormatFlags.Right
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, sFormat)
            ' Setting Handled stops the grid from painting this cell again over the custom text.
            e.Handled = True
        ElseIf e.ColumnIndex = "0" Or e.ColumnIndex = 2 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, sFormat)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Draws only column 1 itself, with default left and top flags. Column 1's header cell has
    ''' RowIndex −1 but ColumnIndex 1, so it is drawn this way too.
    ''' </summary>
    Private Sub DataGridView2_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles DataGridView2.CellPainting
        Dim sFormat As TextFormatFlags
        e.PaintBackground(e.CellBounds, True)
        If e.ColumnIndex = "1" Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, sFormat)
            e.Handled = True
        End If
    End Sub
End Class
