' Part of a point-of-sale form that shows the fractional part of a label's number and titles
' itself from the shared company name and language code.
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        Try
            Dim xx As Decimal
            xx = CDec(Label13.Text)
            Dim yy As Decimal
            ' ToInt32 rounds to nearest, so lowering yy when it lands above xx gives the floor;
            ' 3.7 rounds to 4, drops to 3, leaving 0.7.
            yy = Convert.ToInt32(xx)
            If yy - xx > 0 Then
                yy = yy - 1
            End If
            TextBox2.Text = Convert.ToDouble(System.Math.Abs((yy - xx)))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4842")
        End Try
    End Sub

    Private Sub Form67_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Label209.Text = comp_name
        ' Codes "1" and "3" give the Arabic caption, "2" English; any other value keeps the
        ' current caption.
        If close_lan = "1" Or close_lan = "3" Then
            Me.Text = " نقطة بيع " & comp_name
        ElseIf close_lan = "2" Then
            Me.Text = " Point of sale " & comp_name
        End If
    End Sub
    Function IsNullOrWhiteSpace(ByVal s As String) As Boolean
        IsNullOrWhiteSpace = s Is Nothing OrElse s.Trim() = String.Empty
    End Function

End Class
