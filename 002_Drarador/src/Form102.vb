''' <summary>
''' Opened with ShowDialog when a typed account is not found ("اسم الحساب الذي قمت بادخاله غير موجود
''' هل تريد إنشاء هذا الحساب ؟"). It is the chart of accounts (Form113), which creates the account its
''' own way under the parent the user picks; the name the caller left in new_name10 (or, from the
''' journal voucher with play1 = 1, in acc_n) is kept in the account name box, which picking the
''' parent would otherwise clear. Closing clears new_name10 and play1.
''' </summary>
Public Class Form102
    Inherits Form113
    Dim new_acc As String = ""

    Private Sub Form102_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If play1 = 1 Then
            new_acc = acc_n & ""
        Else
            new_acc = new_name10 & ""
        End If
        Me.Text = "إنشاء حساب جديد"
        TextBox2.Text = new_acc
    End Sub

    Private Sub TextBox2_NameKept(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text = "" AndAlso new_acc <> "" Then
            TextBox2.Text = new_acc
        End If
    End Sub

    Private Sub Form102_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        new_name10 = ""
        play1 = 0
    End Sub
End Class
