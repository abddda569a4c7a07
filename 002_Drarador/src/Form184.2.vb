' Closes this form when the ToolStripButton11 tool strip button is clicked.
Partial Public Class Form184
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub
End Class
