' Handles a form's item grid and its image and number helpers. Changing DateTimePicker1 or
' ComboBox21 reloads the grid through Lap_datagridveiw1, then fills Column29 (and, for ComboBox21,
' Column55) row by row and calls Refdata. The row values are chosen by comparing the picked date,
' formatted as yyyy/MM/dd, with the boundary strings bas719, bas722 and bas725. Button14 loads up
' to two stored photos from the database, Button16 shows the fractional part of a number, and the
' remaining routines colour, number and custom-paint grids.
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column29 As DataGridViewTextBoxColumn
    Friend WithEvents Column55 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' strSQL25, data_adapter25 and data_row25 serve the per-row record lookup in the date handler;
    ''' data_adapter4 and kk4 serve the photo loading in Button14.
    ''' </summary>
    Dim strSQL25 As String
    Dim data_adapter25, data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_row25 As DataRow
    ''' <summary>
    ''' kk25 and kk4 hold a row count minus one, so 0 means exactly one row came back and -1 means
    ''' none did.
    ''' </summary>
    Dim kk25, kk4 As Integer
    Dim dd As String
    Dim datese_vat As String
    Dim d As Decimal
    ''' <summary>
    ''' cr12 is the last row index the date handler loops to.
    ''' </summary>
    Dim cr12 As Integer

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Try
            ' Val reads the leading number of the text and gives 0 when there is none, so empty,
            ' zero or negative input leaves TextBox6 untouched.
            If Val(TextBox17.Text.Trim) > 0 Then
                Dim n1, n2 As Decimal
                n1 = Val(TextBox17.Text.Trim)
                ' Fix truncates toward zero, so for positive input n2 is minus the fractional
                ' part: 12.75 gives 12 - 12.75 = -0.75, shown as 0.75. A whole number gives 0,
                ' matches neither branch, and TextBox6 keeps its old text. CInt throws for values
                ' outside the Integer range, which lands in the Catch.
                n2 = CInt(Fix(n1)) - n1
                If n2 < 0 Then
                    n2 = n2 * -1
                    TextBox6.Text = CDbl(Math.Abs(n2))
                ElseIf n2 > 0 Then
                    TextBox6.Text = CDbl(Math.Abs(n2))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5160")
        End Try
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Try
            strSQL4 = "select * from hamzaphp"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' A photo is shown only when the table holds exactly one row (kk4 = 0); no rows (-1)
            ' or several rows clear the picture box.
            If kk4 = "0" Then
                ' The photo column's bytes are wrapped in an in-memory stream so Image.FromStream
                ' can decode them.
                Dim b_1 As Byte() = data_set4.Tables(0).Rows(kk4)("photo")
                Dim s_1 As New MemoryStream(b_1)
                PictureBox4.Image = Image.FromStream(s_1)
            Else : PictureBox4.Image = Nothing
            End If
            ' The second table is read only when bas733 is "2"; otherwise PictureBox5 is left as
            ' it was.
            If bas733 = "2" Then
                strSQL4 = "select * from hamzaphp1"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 = "0" Then
                    Dim b_2 As Byte() = data_set4.Tables(0).Rows(kk4)("photo")
                    Dim s_2 As New MemoryStream(b_2)
                    PictureBox5.Image = Image.FromStream(s_2)
                Else : PictureBox5.Image = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try
    End Sub
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Try
            ' The grid is rebuilt first, so the Column29 values set below overwrite what
            ' Lap_datagridveiw1 loaded.
            Call Lap_datagridveiw1()
            ' A cr11 below zero is treated as an empty grid: the totals are reset, and the lookup
            ' and Refdata are skipped.
            If cr11 < 0 Then
                Label22.Text = 0
                text_40 = 2
                TextBox40.Text = 0
                Exit Sub
            End If
            Dim number, str1 As String
            For i = 0 To cr12
                number = DataGridView1.Rows(i).Cells("Column1").Value
                strSQL25 = "select * from treetable1 where mnumber = @number or trem10 = @number or trem11 = @number"
                data_adapter25 = New SqlClient.SqlDataAdapter(strSQL25, CSUD)
                ' The single parameter is matched against all three columns; a Nothing cell value
                ' is sent as an empty string.
                data_adapter25.SelectCommand.Parameters.AddWithValue("@number", If(number, ""))
                data_set25 = New DataSet
                data_adapter25.Fill(data_set25)
                kk25 = data_set25.Tables(0).Rows.Count - 1
                ' Only a single matching record updates the row; zero or several matches leave
                ' Column29 as loaded.
                If kk25 = 0 Then
                    data_row25 = data_set25.Tables(0).Rows(kk25)
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    ' The zero-padded, fixed-width yyyy/MM/dd form makes string comparison follow
                    ' date order. If bas719 were "2020/06/30", a date of 2020/05/01 would take
                    ' trem61, and 2020/07/01 would move on to the bas722 test.
                    If datese_vat <= bas719 Then
                        str1 = Val(data_row25("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        str1 = Val(data_row25("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        str1 = Val(data_row25("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        str1 = Val(data_row25("trem70"))
                    End If
                    ' Val turns the field into a number, which is stored in the cell as its string
                    ' form.
                    DataGridView1.Rows(i).Cells("Column29").Value = str1
                End If
            Next
            Call Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5099")
        End Try
    End Sub
    Private Sub ComboBox21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox21.SelectedIndexChanged
        Try
            Call Lap_datagridveiw1()
            ' This handler loops to cr11, while the date handler loops to cr12.
            For i = 0 To cr11
                ' The two fixed labels set Column29 to 0 and Column55 to 5 or 6 on every row,
                ' whatever the date.
                If ComboBox21.Text = "مبيعات للمواطنين" Then
                    DataGridView1.Rows(i).Cells("Column29").Value = 0
                    DataGridView1.Rows(i).Cells("Column55").Value = 5
                ElseIf ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(i).Cells("Column29").Value = 0
                    DataGridView1.Rows(i).Cells("Column55").Value = 6
                Else
                    ' For any other selection, rows whose Column29 reads as 0 (including empty)
                    ' get the default for the date's bracket: bas654, bas720, bas723 or bas726.
                    ' Nonzero values are kept. The last branch's condition always holds and acts
                    ' as the fallback.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        If Val(DataGridView1.Rows(i).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(i).Cells("Column29").Value = bas654
                        End If
                    ElseIf datese_vat <= bas722 Then
                        If Val(DataGridView1.Rows(i).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(i).Cells("Column29").Value = bas720
                        End If
                    ElseIf datese_vat <= bas725 Then
                        If Val(DataGridView1.Rows(i).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(i).Cells("Column29").Value = bas723
                        End If
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        If Val(DataGridView1.Rows(i).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(i).Cells("Column29").Value = bas726
                        End If
                    End If
                End If
            Next
            ' Refdata runs once, after every row has been updated.
            Call Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4947")
        End Try
    End Sub
    Sub Coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim row As Integer
            Dim colorIndex As Integer
            row = dgv.Rows.Count - 1
            ' Rows alternate starting with Lavender at index 0, giving Lavender on even indices
            ' and Ivory on odd ones. An empty grid gives row = -1, so the loop does not run.
            For i As Integer = "0" To row
                If i = "0" Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    colorIndex = "1"
                ElseIf colorIndex = "1" Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    colorIndex = "0"
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    colorIndex = "1"
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    Sub Coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Try
            Dim row As Integer
            Dim colorIndex As Integer
            row = dgv.Rows.Count - 1
            ' The same alternation as above, with PowderBlue on even indices and White on odd
            ' ones.
            For i As Integer = "0" To row
                If i = "0" Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                    colorIndex = "1"
                ElseIf colorIndex = "1" Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                    colorIndex = "0"
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                    colorIndex = "1"
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4125")
        End Try
    End Sub
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' Numbering skips the blank new row, so the first real row shows 1 and the new row
            ' keeps an empty header.
            dgv.RowHeadersWidth = 62
            Dim rNumber As Integer
            rNumber = "1"
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = rNumber.ToString()
                    rNumber = rNumber + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
    End Sub
    Private Sub DataGridView1_CellPainting(sender As Object, _
        e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) _
        Handles DataGridView1.CellPainting
        ' The background, including the selection colour, is painted before the text, so
        ' custom-drawn cells still show selection.
        e.PaintBackground(e.CellBounds, True)
        ' Only ColumnIndex is tested, so the column header cells of these columns are drawn this
        ' way too. Row headers (index -1) and other columns get the background and then the grid's
        ' normal painting.
        If e.ColumnIndex = "1" Then
            ' Column 1 text is right-aligned; setting Handled stops the grid from drawing the cell
            ' again over it.
            TextRenderer.DrawText(e.Graphics,
                                  e.FormattedValue.ToString,
                                  e.CellStyle.Font,
                                  e.CellBounds,
                                  e.CellStyle.ForeColor,
                                  TextFormatFlags.Right)
            e.Handled = True
        ElseIf e.ColumnIndex = "0" Or e.ColumnIndex = 2 Then
            TextRenderer.DrawText(e.Graphics,
                                  e.FormattedValue.ToString,
                                  e.CellStyle.Font,
                                  e.CellBounds,
                                  e.CellStyle.ForeColor,
                                  TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub
    Private Sub DataGridView2_CellPainting(sender As Object, _
        e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) _
        Handles DataGridView2.CellPainting
        e.PaintBackground(e.CellBounds, True)
        ' DataGridView2 custom-draws only column 1, with default alignment; its other columns get
        ' the background here and then normal painting.
        If e.ColumnIndex = "1" Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString,
                                  e.CellStyle.Font,
                                  e.CellBounds,
                                  e.CellStyle.ForeColor,
                                  TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub
End Class
