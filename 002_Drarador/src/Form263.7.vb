' Part of the Form263 window that fills a per-row rate column (Column29) in DataGridView1, loads
' pictures from the database and styles grid rows and cells. The date picker and ComboBox21
' handlers both call Lap_datagridveiw1 first and Refdata last, and loop over rows up to a bound
' held in cr11 or cr12. They compare the picked date, as a "yyyy/MM/dd" string, against the
' bas719/bas722/bas725 cut-offs to choose one of four periods. The date handler reads the period's
' rate from treetable1, and the combo handler takes the period default from
' bas654/bas720/bas723/bas726. The colouring, numbering and painting helpers only change how a
' grid looks.
Imports System.Data.SqlClient
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Dim strSQL25 As String
    ''' <summary>
    ''' data_adapter25 and data_adapter4 are rebuilt on every query, so these fields hold only the
    ''' adapter from the most recent call.
    ''' </summary>
    Dim data_adapter25, data_adapter4 As SqlDataAdapter
    Dim data_row25 As DataRow
    ''' <summary>
    ''' Each holds a row count minus one, so 0 means the query returned exactly one row and -1 means
    ''' none.
    ''' </summary>
    Dim kk25, kk4 As Integer
    Dim dd, datese_vat As String
    ''' <summary>
    ''' Used as the last row index in the date handler's loop; a value of -1 skips the loop.
    ''' </summary>
    Dim cr12 As Integer
    Dim d As Decimal
    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        Try
            Dim w4, w5 As Decimal
            ' Val returns 0 for empty or non-numeric text, so such input leaves TextBox6
            ' unchanged.
            If Val(TextBox17.Text.Trim) > 0 Then
                w4 = Val(TextBox17.Text.Trim)
                ' Fix drops the fraction, so for a positive input w5 is the negated fractional
                ' part, e.g. 12.75 gives 12 - 12.75 = -0.75, shown as 0.75; a whole number gives 0
                ' and writes nothing.
                w5 = CInt(Fix(w4)) - w4
                If w5 < 0 Then
                    w5 = w5 * -1
                    TextBox6.Text = CDbl(Math.Abs(w5))
                ElseIf w5 > 0 Then
                    TextBox6.Text = CDbl(Math.Abs(w5))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5160")
        End Try
    End Sub
    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        Try
            strSQL4 = "select * from hamzaphp"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' Comparing with "0" converts the string to a number, so the picture loads only when
            ' the table has exactly one row; zero or several rows clear the box.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = "0" Then
                ' The photo column is read as a byte array and decoded by Bitmap.FromStream; data
                ' that is not an image raises an exception, shown by the Catch below.
                Dim data_array1() As Byte = data_set4.Tables(0).Rows(kk4).Item("photo")
                Dim mstream1 As New System.IO.MemoryStream(data_array1)
                PictureBox4.Image = System.Drawing.Bitmap.FromStream(mstream1)
            Else
                PictureBox4.Image = Nothing
            End If


            ' The second picture is refreshed only when bas733 is "2"; otherwise PictureBox5 keeps
            ' whatever image it had.
            If bas733 = "2" Then
                strSQL4 = "select * from hamzaphp1"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 = "0" Then
                    Dim data_array1() As Byte = data_set4.Tables(0).Rows(kk4).Item("photo")
                    Dim mstream1 As New System.IO.MemoryStream(data_array1)
                    PictureBox5.Image = System.Drawing.Bitmap.FromStream(mstream1)
                Else
                    PictureBox5.Image = Nothing
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try

    End Sub
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Try
            Dim bas, q As String

            Call Lap_datagridveiw1()
            ' When cr11 is negative the totals are set to zero and no row is looked up or
            ' recalculated.
            If cr11 < 0 Then
                Label22.Text = 0
                text_40 = 2
                TextBox40.Text = 0
                Exit Sub
            End If
            For t = 0 To cr12
                bas = DataGridView1.Rows(t).Cells("Column1").Value
                strSQL25 = "select * from treetable1 where mnumber = @bas or trem10 = @bas or trem11 = @bas"
                data_adapter25 = New SqlDataAdapter(strSQL25, CSUD)
                ' If turns a Nothing cell value into an empty string, so the parameter always has
                ' a value.
                data_adapter25.SelectCommand.Parameters.AddWithValue("@bas", If(bas, ""))
                data_set25 = New DataSet
                data_adapter25.Fill(data_set25)
                kk25 = data_set25.Tables(0).Rows.Count - 1
                ' A row gets a rate only when exactly one treetable1 record matches; with no match
                ' or several matches, Column29 keeps its old value.
                If kk25 = 0 Then
                    data_row25 = data_set25.Tables(0).Rows(kk25)
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    ' The year-first, zero-padded format makes string order match date order, e.g.
                    ' "2018/03/15" < "2018/12/31" holds character by character.
                    If datese_vat <= bas719 Then
                        q = Val(data_row25.Item("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        q = Val(data_row25.Item("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        q = Val(data_row25.Item("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        q = Val(data_row25.Item("trem70"))
                    End If
                    DataGridView1.Rows(t).Cells("Column29").Value = q
                End If
            Next
            Call Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5099")
        End Try
    End Sub
    Private Sub ComboBox21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged
        Try
            Call Lap_datagridveiw1()
            For j = 0 To cr11
                ' These two fixed option texts set the rate to zero and put a code of 5 or 6 in
                ' Column55.
                If ComboBox21.Text = "مبيعات للمواطنين" Then
                    DataGridView1.Rows(j).Cells("Column29").Value = 0
                    DataGridView1.Rows(j).Cells("Column55").Value = 5
                ElseIf ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(j).Cells("Column29").Value = 0
                    DataGridView1.Rows(j).Cells("Column55").Value = 6
                Else
                    ' For any other option the period default goes only into rows whose Column29
                    ' is 0 or empty, so existing non-zero rates are kept. Rows zeroed by an
                    ' earlier fixed option get refilled, but Column55 is left as it was.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        If Val(DataGridView1.Rows(j).Cells("Column29").Value) = 0 Then DataGridView1.Rows(j).Cells("Column29").Value = bas654
                    ElseIf datese_vat <= bas722 Then
                        If Val(DataGridView1.Rows(j).Cells("Column29").Value) = 0 Then DataGridView1.Rows(j).Cells("Column29").Value = bas720
                    ElseIf datese_vat <= bas725 Then
                        If Val(DataGridView1.Rows(j).Cells("Column29").Value) = 0 Then DataGridView1.Rows(j).Cells("Column29").Value = bas723
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        If Val(DataGridView1.Rows(j).Cells("Column29").Value) = 0 Then DataGridView1.Rows(j).Cells("Column29").Value = bas726
                    End If
                End If
            Next
            Call Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4947")
        End Try
    End Sub
    ''' <summary>
    ''' Gives the grid alternating row colours: Lavender on even rows (0, 2, 4...) and Ivory on odd
    ''' rows.
    ''' </summary>
    Public Sub Coloring_rows_DataGridView(dgv As DataGridView)
        Try
            ' An empty grid gives -1 here, so the loop does not run.
            Dim Col_ As Integer = dgv.Rows.Count - 1
            Dim all_Col As Integer
            Dim num_Col As Integer
            For all_Col = Val("0") To Col_
                If all_Col = Val("0") Then
                    dgv.Rows(all_Col).DefaultCellStyle.BackColor = Color.Lavender
                    ' num_Col toggles between 1 and 0 to remember which colour the previous row
                    ' got.
                    num_Col = Val("1")
                Else
                    If num_Col = Val("1") Then
                        dgv.Rows(all_Col).DefaultCellStyle.BackColor = Color.Ivory
                        num_Col = Val("0")
                    Else
                        dgv.Rows(all_Col).DefaultCellStyle.BackColor = Color.Lavender
                        num_Col = Val("1")
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Same alternation as Coloring_rows_DataGridView, using PowderBlue on even rows and White on
    ''' odd rows.
    ''' </summary>
    Public Sub Coloring_rows_DataGridView1(dgv As DataGridView)
        Try
            Dim Col_ As Integer = dgv.Rows.Count - 1
            Dim all_Col As Integer
            Dim num_Col As Integer
            For all_Col = Val("0") To Col_
                If all_Col = Val("0") Then
                    dgv.Rows(all_Col).DefaultCellStyle.BackColor = Color.PowderBlue
                    num_Col = Val("1")
                Else
                    If num_Col = Val("1") Then
                        dgv.Rows(all_Col).DefaultCellStyle.BackColor = Color.White
                        num_Col = Val("0")
                    Else
                        dgv.Rows(all_Col).DefaultCellStyle.BackColor = Color.PowderBlue
                        num_Col = Val("1")
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4125")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3... into the row headers, skipping the new-row placeholder so it gets no
    ''' number.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 62
            Dim r As Integer = Val("1")
            For Each row As DataGridViewRow In dgv.Rows
                If (row.IsNewRow = False) Then
                    row.HeaderCell.Value = r.ToString
                    r = r + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
    End Sub
    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' Painting the background first, including selection, lets the text below be drawn over
        ' it.
        e.PaintBackground(e.CellBounds, True)
        ' Column 1 text is right-aligned; columns 0 and 2 use the default top-left placement.
        If e.ColumnIndex = Val("1") Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, _
                e.CellStyle.Font, e.CellBounds, _
                e.CellStyle.ForeColor, _
                TextFormatFlags.Right)
            ' Handled stops the grid's own painting for these cells, so only the background and
            ' this text appear. Header cells, which have these column indexes too, are drawn the
            ' same way.
            e.Handled = True
        ElseIf e.ColumnIndex = Val("0") Or e.ColumnIndex = 2 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, _
                e.CellStyle.Font, e.CellBounds, _
                e.CellStyle.ForeColor, _
                TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Only column 1 gets custom drawing here, with default top-left text; other columns paint
    ''' normally after their background.
    ''' </summary>
    Private Sub DataGridView2_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView2.CellPainting
        e.PaintBackground(e.CellBounds, True)
        If e.ColumnIndex = Val("1") Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString, _
                e.CellStyle.Font, e.CellBounds, _
                e.CellStyle.ForeColor, _
                TextFormatFlags.Default)
            e.Handled = True
        End If
    End Sub

End Class
