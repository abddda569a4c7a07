''' <summary>
''' The calculator opened from the File menu and from Form200's tile. Digits build the number in
''' TextBox1; an operator applies the pending one to the running value (left to right, no
''' precedence), "=" shows the result and C clears everything. Keys typed on the keyboard work too.
''' </summary>
Public Class Form192
    Dim acc As Double = 0
    Dim op As String = ""
    Dim new_entry As Boolean = True

    Private Sub Digit_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button5.Click, Button6.Click, Button7.Click, Button9.Click, Button10.Click, Button11.Click, Button13.Click, Button14.Click
        Dim k As String = CType(sender, Button).Text
        If new_entry Then
            TextBox1.Text = If(k = ".", "0.", k)
            new_entry = False
        ElseIf k <> "." OrElse Not TextBox1.Text.Contains(".") Then
            TextBox1.Text = If(TextBox1.Text = "0" And k <> ".", k, TextBox1.Text & k)
        End If
    End Sub

    Private Sub Operator_Click(sender As Object, e As EventArgs) Handles Button4.Click, Button8.Click, Button12.Click, Button15.Click, Button16.Click
        Try
            Dim x As Double = Val(TextBox1.Text)
            If Not new_entry OrElse op = "" Then
                Select Case op
                    Case "+" : acc = acc + x
                    Case "-" : acc = acc - x
                    Case "*" : acc = acc * x
                    Case "/" : acc = acc / x
                    Case Else : acc = x
                End Select
            End If
            TextBox1.Text = acc.ToString()
            op = CType(sender, Button).Text
            If op = "=" Then op = ""
            new_entry = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7251")
        End Try
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        acc = 0
        op = ""
        new_entry = True
        TextBox1.Text = "0"
    End Sub

    Private Sub Form192_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        For Each c As Control In Me.Controls
            If TypeOf c Is Button AndAlso c.Text = e.KeyChar.ToString() Then
                CType(c, Button).PerformClick()
                e.Handled = True
            End If
        Next
        If e.KeyChar = Chr(13) Then Button15.PerformClick()
    End Sub
End Class
