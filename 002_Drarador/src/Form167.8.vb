' Button2 cancels an entry: it hides Panel3, resets lap1, CheckBox2 and TextBox10, blanks both
' value cells of grid row mow_data1_row, and returns focus to a visible cell of that row.
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Panel3.Visible = False
        CheckBox2.Checked = False
        lap1 = 0
        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
        ' The grid is re-enabled before Select, because a disabled control cannot take focus.
        DataGridView1.Enabled = True
        DataGridView1.Select()
        TextBox10.Text = ""
        ' Column2 is chosen whenever it is visible and Column1 only when it alone is visible; with
        ' neither visible, CurrentCell is left unchanged.
        If Column1.Visible = False And Column2.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")

        ElseIf Column2.Visible = False And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")

        ElseIf Column2.Visible = True And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")

        End If
    End Sub

End Class
