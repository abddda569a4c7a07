' Two text-change handlers sum four amount boxes into Label91 and put that sum minus Label13 in
' Label92, copying both to TextBox5 and Label20 while SwitchButton1 is on. Each first zeroes any
' amount whose paired combo box is blank, so that row adds nothing.
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    Private Sub TextBox27_TextChanged(sender As Object, e As EventArgs) Handles TextBox27.TextChanged
        Try
            If ComboBox12.Text.Trim = "" Then TextBox22.Text = 0
            If ComboBox16.Text.Trim = "" Then TextBox25.Text = 0
            ' Writing 0 here raises this handler again once, and the nested run finds the text
            ' already 0.
            If ComboBox17.Text.Trim = "" Then TextBox27.Text = 0
            If ComboBox18.Text.Trim = "" Then TextBox29.Text = 0

            ' Val reads only leading digits and gives 0 for blank text, so 5, 3, blank and 2 sum
            ' to 10.
            Label91.Text = (Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' With Label13 at 4, a total of 10 gives 6.
            Label92.Text = (Val(Label91.Text) - Val(Label13.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            If SwitchButton1.Value = True Then
                TextBox5.Text = Val(Label91.Text)
                Label20.Text = Val(Label92.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the same calculation when the fourth amount changes.
    ''' </summary>
    Private Sub TextBox29_TextChanged(sender As Object, e As EventArgs) Handles TextBox29.TextChanged
        Try
            If ComboBox12.Text.Trim = "" Then TextBox22.Text = 0
            If ComboBox16.Text.Trim = "" Then TextBox25.Text = 0
            If ComboBox17.Text.Trim = "" Then TextBox27.Text = 0
            If ComboBox18.Text.Trim = "" Then TextBox29.Text = 0


            Label91.Text = (Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Label92.Text = (Val(Label91.Text) - Val(Label13.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            If SwitchButton1.Value = True Then
                TextBox5.Text = Val(Label91.Text)
                Label20.Text = Val(Label92.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
