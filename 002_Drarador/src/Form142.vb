Imports System.Data.SqlClient
''' <summary>
''' Production order (أمر تشغيل) of one invoice, opened from the orders table Form141, which leaves
''' the order's fields in the roro_ values and the plant in Label27. Printing marks the order's bshow2
''' row as printed (bshow11), so Form141 stops showing it as "غير مطبوع".
''' </summary>
Public Class Form142
    Dim mnuColoring As New MenuColoring

    Private Sub Form142_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        Me.Text = "أمر تشغيل للفاتورة رقم " & roro_rk
        Label1.Text = roro_rk
        Label2.Text = roro_z
        Label3.Text = roro_z1
        Label4.Text = roro_ff
        Label5.Text = roro_tk
        Label6.Text = roro_w
        Label7.Text = roro_tt
        Label8.Text = roro_tr
        Label9.Text = roro_az
        Label10.Text = roro_ch
        Label11.Text = roro_nnm
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            PrintDocument1.Print()
            Dim cn As New SqlConnection(CSUD)
            cn.Open()
            Dim cmd As New SqlCommand("update bshow2 set bshow11 = @bshow11 where bshow4 = @bshow4 and bshow3 = @bshow3", cn)
            cmd.Parameters.AddWithValue("@bshow11", Format(Now, "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@bshow4", Label1.Text)
            cmd.Parameters.AddWithValue("@bshow3", Label4.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7281")
        End Try
    End Sub

    ''' <summary>
    ''' One page: the title, then each caption with its value, right-aligned as on the screen.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim f As New Font("Arial", 12, FontStyle.Bold)
        Dim sf As New StringFormat(StringFormatFlags.DirectionRightToLeft)
        Dim r As Single = e.MarginBounds.Right
        Dim y As Single = e.MarginBounds.Top
        e.Graphics.DrawString(Me.Text, New Font("Arial", 16, FontStyle.Bold), Brushes.Black, r, y, sf)
        y = y + 50
        For i = 40 To 51
            Dim cap As Control = Me.Controls("Label" & i)
            Dim v As Control = If(i = 51, Label27, Me.Controls("Label" & (i - 39)))
            e.Graphics.DrawString(cap.Text, f, Brushes.Black, r, y, sf)
            e.Graphics.DrawString(v.Text, f, Brushes.Black, r - 160, y, sf)
            y = y + 30
        Next
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
