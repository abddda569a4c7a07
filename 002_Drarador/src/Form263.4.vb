' Reacts to two events on this form: each edit of TextBox15 runs qr02 or qr01 depending on bas764,
' and ButtonX2 opens Form247.
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        ' Only the exact string "0" selects qr02; any other value of bas764 runs qr01.
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        ' Each click creates and shows a new non-modal Form247, so repeated clicks leave several
        ' windows open.
        Dim f As New Form247
        f.Show()
    End Sub
End Class
