' Reruns qr01 or qr02 whenever either text box changes, picking by bas764, and opens Form247 from
' a button.
Imports Drarador.Module1

Partial Public Class form253
    Inherits System.Windows.Forms.Form


    Private Sub TextBox28_TextChanged(sender As Object, e As EventArgs) Handles TextBox28.TextChanged
        ' Any bas764 value other than "0" falls to qr01.
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If
    End Sub


    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        ' Show is modeless, so each click opens another separate Form247.
        Dim frm = New Form247
        frm.Show()
    End Sub

End Class
