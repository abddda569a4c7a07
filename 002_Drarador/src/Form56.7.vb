' Gives three tab-like labels a hover effect and makes Label62 open a confirmation prompt
' (GroupBox10) for deleting the manufacturing order.
Imports System.Data.SqlClient
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    Private Sub Label62_Click(sender As Object, e As EventArgs) Handles Label62.Click
        ' order_kind records which action the prompt is confirming; 3 is the value set for
        ' deletion.
        order_kind = 3
        GroupBox10.Visible = True
        Label97.Text = "هل تريد بالتأكيد حذف أمر التصنيع"
        Button7.Select()
    End Sub

    ''' <summary>
    ''' Resets all three labels to tabFont. It ignores both arguments, so callers pass an unset e1.
    ''' </summary>
    Private Sub Label68_MouseMove(sender As Object, e As MouseEventArgs)

        Label63.Font = tabFont
        Label62.Font = tabFont
        Label60.Font = tabFont
    End Sub


    Private Sub Label60_MouseMove(sender As Object, e As MouseEventArgs) Handles Label60.MouseMove
        Dim e1 As MouseEventArgs
        Label68_MouseMove(sender, e1)
        ' This runs after the reset so the hovered label keeps tabFontU.
        Label60.Font = tabFontU
    End Sub
    Private Sub Label62_MouseMove(sender As Object, e As MouseEventArgs) Handles Label62.MouseMove
        Dim e1 As MouseEventArgs
        Label68_MouseMove(sender, e1)
        Label62.Font = tabFontU

    End Sub
    Private Sub Label63_MouseMove(sender As Object, e As MouseEventArgs) Handles Label63.MouseMove
        Dim e1 As MouseEventArgs
        Label68_MouseMove(sender, e1)
        Label63.Font = tabFontU

    End Sub
End Class
