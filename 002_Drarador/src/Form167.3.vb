' Styles the form's grids: two routines give rows alternating background colours, one numbers the
' row headers, and two CellPainting handlers draw the text of chosen columns themselves. The
' colouring and numbering routines work on any grid passed in and set per-row values once, so they
' must run again after rows are added or removed. Errors in those routines are shown in a message
' box rather than thrown.
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row 0 gets SkyBlue and Cs1 flips on each later row, so rows 0 to 3 become SkyBlue, Ivory,
    ''' SkyBlue, Ivory. The new-row placeholder is counted like any other row.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim Cs1 As Integer
            For Ak As Integer = 0 To dgv.Rows.Count - 1
                If Ak = 0 Then
                    dgv.Rows(Ak).DefaultCellStyle.BackColor = System.Drawing.Color.SkyBlue
                    Cs1 = 1
                Else
                    If Cs1 = 1 Then
                        dgv.Rows(Ak).DefaultCellStyle.BackColor = System.Drawing.Color.Ivory
                        Cs1 = 0
                    Else
                        dgv.Rows(Ak).DefaultCellStyle.BackColor = System.Drawing.Color.SkyBlue
                        Cs1 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same alternation as the routine above, with PowderBlue in place of SkyBlue and a
    ''' different message-box code.
    ''' </summary>
    Sub coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Try
            Dim Cs1 As Integer
            For Ak As Integer = 0 To dgv.Rows.Count - 1
                If Ak = 0 Then
                    dgv.Rows(Ak).DefaultCellStyle.BackColor = System.Drawing.Color.PowderBlue
                    Cs1 = 1
                Else
                    If Cs1 = 1 Then
                        dgv.Rows(Ak).DefaultCellStyle.BackColor = System.Drawing.Color.Ivory
                        Cs1 = 0
                    Else
                        dgv.Rows(Ak).DefaultCellStyle.BackColor = System.Drawing.Color.PowderBlue
                        Cs1 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4125")
        End Try
    End Sub

    Sub AutoNumberDataGridRows(dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 62
            Dim Ak As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                ' Skipping the placeholder numbers only data rows, so three data rows show 1, 2, 3
                ' and the placeholder keeps an empty header.
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = Ak.ToString()
                    Ak += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    Private Sub DataGridView1_CellPainting(sender As Object, Cb As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' Paints the background, with the selection colour when the cell is selected, before any
        ' text is drawn.
        Cb.PaintBackground(Cb.CellBounds, True)
        ' Only ColumnIndex is tested, so column header cells in this column are drawn here too.
        ' Setting Handled makes the grid skip its own painting of the cell, including borders.
        If Cb.ColumnIndex = 1 Then
            Dim crPaintText As String = Cb.FormattedValue.ToString()
            Dim crTextFont As Font = Cb.CellStyle.Font
            Dim crBounds = Cb.CellBounds
            Dim crForeColor = Cb.CellStyle.ForeColor
            Dim flags As System.Windows.Forms.TextFormatFlags = System.Windows.Forms.TextFormatFlags.Right
            Dim gra As Graphics = Cb.Graphics
            TextRenderer.DrawText(gra, crPaintText, crTextFont, crBounds, crForeColor, flags)
            Cb.Handled = True
        End If
        ' Columns 0 and 2 are drawn with default flags (left, top). Other columns keep the grid's
        ' normal painting over the background already painted above.
        If Cb.ColumnIndex = 0 Or Cb.ColumnIndex = 2 Then
            Dim crPaintText As String = Cb.FormattedValue.ToString()
            Dim crTextFont As Font = Cb.CellStyle.Font
            Dim crBounds = Cb.CellBounds
            Dim crForeColor = Cb.CellStyle.ForeColor
            Dim flags As System.Windows.Forms.TextFormatFlags = System.Windows.Forms.TextFormatFlags.Default
            Dim gra As Graphics = Cb.Graphics
            TextRenderer.DrawText(gra, crPaintText, crTextFont, crBounds, crForeColor, flags)
            Cb.Handled = True
        End If
    End Sub

    Private Sub DataGridView2_CellPainting(sender As Object, Cb As DataGridViewCellPaintingEventArgs) Handles DataGridView2.CellPainting
        Cb.PaintBackground(Cb.CellBounds, True)
        ' In this grid only column 1 is custom-drawn, and it uses default flags rather than right
        ' alignment.
        If Cb.ColumnIndex = 1 Then
            Dim crPaintText As String = Cb.FormattedValue.ToString()
            Dim crTextFont As Font = Cb.CellStyle.Font
            Dim crBounds = Cb.CellBounds
            Dim crForeColor = Cb.CellStyle.ForeColor
            Dim flags As System.Windows.Forms.TextFormatFlags = System.Windows.Forms.TextFormatFlags.Default
            Dim gra As Graphics = Cb.Graphics
            TextRenderer.DrawText(gra, crPaintText, crTextFont, crBounds, crForeColor, flags)
            Cb.Handled = True
        End If
    End Sub

End Class
