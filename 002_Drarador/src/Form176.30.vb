' Menu handler calls Lap_datagridveiw1, sets mow_data1_row one past cr11, then shows Panel3
' centered on the form.
Partial Public Class Form176
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem30_Click(sender As Object, e As EventArgs)

        Lap_datagridveiw1()
        mow_data1_row = cr11 + 1
        Panel3.Visible = True
        Panel3.BringToFront()
        ' Example: form height 600 and panel height 200 give Top 200.
        Panel3.Top = CInt(Me.Height / 2 - Panel3.Height / 2)
        Panel3.Left = CInt(Me.Width / 2 - Panel3.Width / 2)

    End Sub

End Class
