Imports System.Drawing.Printing

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Which unit's label PrintDocument1 draws: 1 for PictureBox4 (Label157), 2 for PictureBox1
    ''' (Label162), 3 for PictureBox2 (Label166). Set by Button7, Button8 and Button9.
    ''' </summary>
    Dim bar_unit As Integer

    ''' <summary>
    ''' Prints the first unit's barcode label, NumericUpDown3 copies, one label a page as Form255
    ''' prints its labels. Nothing prints while the unit has no barcode.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Try
            If Label157.Text.Trim = "" Then Exit Sub
            bar_unit = 1
            PrintDocument1.PrinterSettings.Copies = NumericUpDown3.Value
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5534")
        End Try
    End Sub

    ''' <summary>
    ''' The second unit's label, NumericUpDown1 copies.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try
            If Label162.Text.Trim = "" Then Exit Sub
            bar_unit = 2
            PrintDocument1.PrinterSettings.Copies = NumericUpDown1.Value
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5534")
        End Try
    End Sub

    ''' <summary>
    ''' The third unit's label, NumericUpDown2 copies.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            If Label166.Text.Trim = "" Then Exit Sub
            bar_unit = 3
            PrintDocument1.PrinterSettings.Copies = NumericUpDown2.Value
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5534")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the chosen unit's label picture (name, price, unit and barcode, as Module2.Code128
    ''' made it). The label-size choices (ComboBox16) set NumericUpDown6 to the label width in
    ''' millimetres (50 for 5 cm) and NumericUpDown4 with it, so the picture is drawn that wide and
    ''' NumericUpDown4 high at the page origin. NumericUpDown5 and NumericUpDown7 are not read: the
    ''' code shows no use for them.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim bar_img As Image = Nothing
            If bar_unit = 1 Then
                bar_img = PictureBox4.BackgroundImage
            ElseIf bar_unit = 2 Then
                bar_img = PictureBox1.BackgroundImage
            ElseIf bar_unit = 3 Then
                bar_img = PictureBox2.BackgroundImage
            End If
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.DrawImage(bar_img, 0, 0, CInt(NumericUpDown6.Value), CInt(NumericUpDown4.Value))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the first unit's barcode draws its label again.
    ''' </summary>
    Private Sub Label157_Click(sender As Object, e As EventArgs) Handles Label157.Click
        Label157_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Keeps the group-definition box centred, where the code places it when it shows it.
    ''' </summary>
    Private Sub Form62_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            GroupBox5.Location = New Point(Me.Width / 2 - GroupBox5.Width / 2, Me.Height / 2 - GroupBox5.Height / 2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prints the items directory. Form231, the copy of this guide, holds it (its ToolStripButton4
    ''' fills caltevik from treetable1 and shows Report158).
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Dim frm As New Form231
        frm.ToolStripButton4.PerformClick()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The tree's menu shows the chosen item's movement, as the accounts directory's
    ''' ToolStripMenuItem05 (Form113) shows the chosen account's ledger.
    ''' </summary>
    Private Sub ToolStripMenuItem05_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem05.Click
        إظهارحركةالمادةToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button6 stands on the prices page beside the item's cost (Label33, the mmed of its last
    ''' movement); it opens that movement.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        إظهارحركةالمادةToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The tools menu's last entry opens the barcode label designer (Form255) beside the units
    ''' (ToolStripMenuItem7) and item card (ToolStripMenuItem8) screens.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        Dim frm As New Form255
        frm.Show()
    End Sub

End Class
