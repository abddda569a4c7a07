' Fills per-row values in DataGridView1 from database lookups and date tiers, loads up to two
' pictures from one-row tables, shows the fractional part of a typed number, and styles and
' numbers grid rows. The date and combo handlers share one order: call Lap_datagridveiw1, rewrite
' Column29 row by row, then call Refdata. The tier is picked by comparing the picker's date,
' formatted as yyyy/MM/dd text, against bas719, bas722 and bas725 in ascending order. Query
' results pass through SqlDataAdapter into new DataSets, and kk4 and kk25 keep the last row index
' of each result. The painting handlers draw some columns' text themselves with fixed alignment.
Imports System
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Math
Imports System.Runtime.InteropServices

Partial Public Class form253

    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Private strSQL25 As String
    Private data_adapter25 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_row25 As DataRow
    ''' <summary>
    ''' Holds Rows.Count - 1 of the last treetable1 query, so 0 means exactly one match and -1 means
    ''' none; kk4 does the same for the picture tables.
    ''' </summary>
    Private kk25 As Integer
    Dim kk4 As Integer
    Private dd As String
    ''' <summary>
    ''' The picker date as text, rewritten before each tier comparison in both handlers.
    ''' </summary>
    Private datese_vat As String
    Private d As Decimal
    ''' <summary>
    ''' Inclusive last row index for the loop in DateTimePicker1_ValueChanged.
    ''' </summary>
    Private cr12 As Integer
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column55 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Try
            ' Val reads only a leading numeric prefix, so "3.5kg" gives 3.5, and text with no
            ' leading number gives 0 and does nothing.
            If Val(TextBox17.Text.Trim) > 0 Then
                Dim numero1 = CDec(Val(TextBox17.Text.Trim))
                ' For 12.75, Fix gives 12, and 12 - 12.75 = -0.75, which the next branch turns
                ' into 0.75. A whole number gives 0, so neither branch runs and TextBox6 keeps its
                ' old text. A value beyond the Integer range makes CInt throw, which ends in the
                ' message box.
                Dim resto = CInt(Fix(numero1)) - numero1

                If resto < 0 Then
                    resto = resto * -1
                    TextBox6.Text = CDbl(System.Math.Abs(resto))
                ElseIf resto > 0 Then
                    TextBox6.Text = CDbl(System.Math.Abs(resto))
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5160")
        End Try

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

        Try
            strSQL4 = "select * from hamzaphp"

            ' Fill opens and closes the connection itself when it is closed.
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1

            ' kk4 is compared numerically with "0", so the picture shows only when the table has
            ' exactly one row. Zero rows (-1) or several rows clear it.
            If kk4 = "0" Then
                Dim imag() As Byte = data_set4.Tables(0).Rows(kk4).Item("photo")
                ' The stream is left open because Image.FromStream needs it for the image's
                ' lifetime.
                Dim stream As New System.IO.MemoryStream(imag)
                PictureBox4.Image = System.Drawing.Image.FromStream(stream)
            Else
                PictureBox4.Image = Nothing
            End If

            ' The second table is read only when bas733 is "2"; otherwise PictureBox5 is left as
            ' it was.
            If bas733 = "2" Then
                strSQL4 = "select * from hamzaphp1"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)

                kk4 = data_set4.Tables(0).Rows.Count - 1

                If kk4 = "0" Then
                    Dim imag() As Byte = data_set4.Tables(0).Rows(kk4).Item("photo")
                    Dim stream As New System.IO.MemoryStream(imag)
                    PictureBox5.Image = System.Drawing.Image.FromStream(stream)
                Else
                    PictureBox5.Image = Nothing
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Dim q1 As String
        Dim pp As String
        Try

            Lap_datagridveiw1()

            ' A negative cr11 counts as an empty grid: the totals are reset and Refdata is
            ' skipped.
            If cr11 < 0 Then
                Label22.Text = 0
                text_40 = 2
                TextBox40.Text = 0
                Exit Sub
            End If

            For io As Integer = 0 To cr12
                q1 = DataGridView1.Rows(io).Cells("Column1").Value

                ' The one @q1 parameter is used three times, so a row code matches on any of the
                ' three columns.
                strSQL25 = "select * from treetable1 where mnumber = @q1 or trem10 = @q1 or trem11 = @q1"
                data_adapter25 = New SqlDataAdapter(strSQL25, CSUD)
                ' A Nothing cell value is sent as an empty string.
                data_adapter25.SelectCommand.Parameters.AddWithValue("@q1", If(q1, String.Empty))
                data_set25 = New DataSet
                data_adapter25.Fill(data_set25)
                kk25 = data_set25.Tables(0).Rows.Count - 1

                ' Only a single-row match updates Column29. Zero or several matches leave the row
                ' unchanged.
                If kk25 = 0 Then
                    data_row25 = data_set25.Tables(0).Rows(kk25)
                    ' Fixed-width yyyy/MM/dd text sorts like dates only if bas719, bas722 and
                    ' bas725 use the same layout. The "/" is the current culture's date separator.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    ' A date after bas719 but on or before bas722 takes trem68; on or before
                    ' bas719 takes trem61.
                    If datese_vat <= bas719 Then
                        pp = Val(data_row25("trem61"))

                    ElseIf datese_vat <= bas722 Then
                        pp = Val(data_row25("trem68"))

                    ElseIf datese_vat <= bas725 Then
                        pp = Val(data_row25("trem69"))

                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        pp = Val(data_row25("trem70"))
                    End If
                    DataGridView1.Rows(io).Cells("Column29").Value = pp

                End If
            Next
            ' Runs once after all rows. An exception in the loop skips it.
            Refdata()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5099")
        End Try

    End Sub
    Private Sub ComboBox21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged

        Try
            Lap_datagridveiw1()

            ' Loops rows 0 to cr11 inclusive and checks the combo text again for each row.
            For io As Integer = 0 To cr11
                ' Each of the two fixed category texts zeroes Column29, and they set Column55 to 5
                ' or 6.
                If ComboBox21.Text = "مبيعات للمواطنين" Then
                    DataGridView1.Rows(io).Cells("Column29").Value = 0
                    DataGridView1.Rows(io).Cells("Column55").Value = 5
                ElseIf ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(io).Cells("Column29").Value = 0
                    DataGridView1.Rows(io).Cells("Column55").Value = 6
                Else
                    ' For any other text, only a zero or blank Column29 (Val of blank is 0) gets
                    ' the default for the date's tier. Non-zero values are kept and Column55 is
                    ' not touched.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        If Val(DataGridView1.Rows(io).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(io).Cells("Column29").Value = bas654
                        End If


                    ElseIf datese_vat <= bas722 Then
                        If Val(DataGridView1.Rows(io).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(io).Cells("Column29").Value = bas720
                        End If

                    ElseIf datese_vat <= bas725 Then
                        If Val(DataGridView1.Rows(io).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(io).Cells("Column29").Value = bas723
                        End If

                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        If Val(DataGridView1.Rows(io).Cells("Column29").Value) = 0 Then
                            DataGridView1.Rows(io).Cells("Column29").Value = bas726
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
    ''' p5 flips on each row, so even indexes get Lavender and odd ones Ivory. Rows.Count includes
    ''' the new-row placeholder, so it is colored too.
    ''' </summary>
    Sub Coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim p5 As Integer

        Try
            Dim N_row As Integer = dgv.Rows.Count - 1
            For I As Integer = 0 To N_row
                If I = 0 Then
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.Lavender
                    p5 = 1
                ElseIf p5 = 1 Then
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.Ivory
                    p5 = 0
                Else
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.Lavender
                    p5 = 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try

    End Sub
    ''' <summary>
    ''' Same alternation as Coloring_rows_DataGridView, with PowderBlue on even indexes and White on
    ''' odd ones.
    ''' </summary>
    Sub Coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Dim p5 As Integer

        Try
            Dim N_row As Integer = dgv.Rows.Count - 1
            For I As Integer = 0 To N_row
                If I = 0 Then
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.PowderBlue
                    p5 = 1
                ElseIf p5 = 1 Then
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.White
                    p5 = 0
                Else
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.PowderBlue
                    p5 = 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4125")
        End Try

    End Sub

    ''' <summary>
    ''' Numbering starts at 1 and skips the new-row placeholder, so deleting or adding rows needs
    ''' another call to renumber.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim RowNumber As Integer

        Try
            dgv.RowHeadersWidth = 62
            RowNumber = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = RowNumber.ToString
                    RowNumber += 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

    End Sub
    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting

        ' Passing True also paints the selection highlight. Handled stops the default painting so
        ' the text is not drawn twice. Header cells in these columns take this path too. Only a
        ' horizontal flag is given, so the text is top-aligned and the cell style's alignment is
        ' ignored.
        e.PaintBackground(e.CellBounds, True)
        If e.ColumnIndex = 1 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString(), e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Right)
            e.Handled = True
        ElseIf e.ColumnIndex = 0 Or e.ColumnIndex = 2 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString(), e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Left)
            e.Handled = True
        End If

    End Sub
    Private Sub DataGridView2_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView2.CellPainting

        ' Only column 1 is drawn here, left-aligned. Other columns get this background and then
        ' the default painting.
        e.PaintBackground(e.CellBounds, True)
        If e.ColumnIndex = 1 Then
            TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString(), e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Left)
            e.Handled = True
        End If

    End Sub

End Class
