Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the item search panel and gives the lines grid back, as Button7 closes its panel on
    ''' the sales invoices (Form103, Form251, Form263); Button2_Click, which Label40 also runs,
    ''' does that here.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the panel of the extra fields (GroupPanel2) that ButtonX1 closes, as the sales
    ''' invoice's ToolStripMenuItem25 opens its group panel.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        GroupPanel2.Visible = True
        GroupPanel2.BringToFront()
    End Sub
End Class
