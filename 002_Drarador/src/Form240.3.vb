' Styles a DataGridView in two ways: alternating Lavender and Ivory row backgrounds, and 1-based
' numbers in the row header cells. Each helper catches its own exceptions and reports them in a
' message box with its own code.
Partial Public Class Form240
    Inherits Form

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click

    End Sub
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim flip As Integer
        Try
            ' Row 0 sets flip to 1, and each later row toggles it. Rows 0, 2 and 4 end up Lavender
            ' and rows 1 and 3 Ivory, including any new-row placeholder.
            For rr As Integer = 0 To dgv.Rows.Count - 1
                If rr = 0 Then
                    dgv.Rows(rr).DefaultCellStyle.BackColor = Color.Lavender
                    flip = 1
                ElseIf flip = 1 Then
                    dgv.Rows(rr).DefaultCellStyle.BackColor = Color.Ivory
                    flip = 0
                Else
                    dgv.Rows(rr).DefaultCellStyle.BackColor = Color.Lavender
                    flip = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 80
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                ' Skipping the new-row placeholder numbers only data rows. For example, three data
                ' rows plus the placeholder get 1, 2 and 3, and the placeholder's header stays
                ' blank.
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNumber.ToString()
                    rowNumber = rowNumber + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try
    End Sub
End Class
