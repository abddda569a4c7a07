' Shows a context menu beside the mouse pointer, and sends a toolbar button click to the
' process-exit handler.
Partial Public Class Form138
    Inherits System.Windows.Forms.Form

    Private WithEvents Groupbox3 As DevComponents.DotNetBar.Controls.GroupPanel

    Private Sub Button7_Click(sender As Object, e As EventArgs)
        bb = 1
        Dim cntMsg As Integer = Windows.Forms.Cursor.Position.X
        Dim cntMsh As Integer = Windows.Forms.Cursor.Position.Y
        ' The menu opens 120 pixels left of and 16 below the pointer, so a cursor at (500, 300)
        ' places it at (380, 316).
        ContextMenuStrip1.Location = New Point(cntMsg - 120, cntMsh + 16)
        ContextMenuStrip1.Visible = True
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' Passes this button's own sender and arguments on.
        Process1_Exited(sender, e)
    End Sub
End Class
