' Handles the controls of a form. One button clears and focuses TextBox1, another opens Form198,
' and a row of buttons adds 1, 5, 10, 20, 50, 100, 200, 500 or 1000 to the number in Label25.
' Button20 copies Label13 into TextBox5, then sends a form-feed and a "Change : " line with
' Label20's text to COM2 through COM6 in turn. ButtonX1 shows or hides PanelEx6. Editing TextBox10
' treats its value as a percentage from 0 to 100 and recomputes grid cells for rows 0 through
' cr11, in one of two ways chosen by bas191, before calling tut.
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        TextBox1.Select()
        TextBox1.Focus()
        TextBox1.Text = ""
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        TextBox5.Text = Label13.Text
        Try
            ' Each port has its own Try, so an absent or busy port skips only that port, the
            ' others are still written, and nothing is reported; settings are 9600 baud, no
            ' parity, 8 data bits, 1 stop bit.
            Using MyPort As New IO.Ports.SerialPort("COM2", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            MyPort.Open()
            ' A form-feed character goes out first, then WriteLine appends the port's newline
            ' after the trimmed Label20 text.
            MyPort.Write(Convert.ToString(Chr(12)))
            MyPort.WriteLine("Change : " + Label20.Text.Trim)
            MyPort.Dispose()
            MyPort.Close()
            End Using
        Catch ex As Exception
        End Try
        Try
            Using MyPort As New IO.Ports.SerialPort("COM3", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            MyPort.Open()
            MyPort.Write(Convert.ToString(Chr(12)))
            MyPort.WriteLine("Change : " + Label20.Text.Trim)
            MyPort.Dispose()
            MyPort.Close()
            End Using
        Catch ex As Exception
        End Try
        Try
            Using MyPort As New IO.Ports.SerialPort("COM4", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            MyPort.Open()
            MyPort.Write(Convert.ToString(Chr(12)))
            MyPort.WriteLine("Change : " + Label20.Text.Trim)
            MyPort.Dispose()
            MyPort.Close()
            End Using
        Catch ex As Exception
        End Try
        Try
            Using MyPort As New IO.Ports.SerialPort("COM5", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            MyPort.Open()
            MyPort.Write(Convert.ToString(Chr(12)))
            MyPort.WriteLine("Change : " + Label20.Text.Trim)
            MyPort.Dispose()
            MyPort.Close()
            End Using
        Catch ex As Exception
        End Try
        Try
            Using MyPort As New IO.Ports.SerialPort("COM6", 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            MyPort.Open()
            MyPort.Write(Convert.ToString(Chr(12)))
            MyPort.WriteLine("Change : " + Label20.Text.Trim)
            MyPort.Dispose()
            MyPort.Close()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Dim f As New Form198
        f.Show()
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        ' Val reads the leading number and gives 0 for non-numeric text, so "12" becomes 17 and
        ' "abc" becomes 5; the handlers below differ only in the amount added.
        Label25.Text = Val(Label25.Text.Trim) + 5

    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Label25.Text = Val(Label25.Text.Trim) + 10

    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Label25.Text = Val(Label25.Text.Trim) + 20

    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Label25.Text = Val(Label25.Text.Trim) + 50

    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        Label25.Text = Val(Label25.Text.Trim) + 100

    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        Label25.Text = Val(Label25.Text.Trim) + 200

    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        Label25.Text = Val(Label25.Text.Trim) + 500

    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        Label25.Text = Val(Label25.Text.Trim) + 1000

    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Label25.Text = Val(Label25.Text.Trim) + 1

    End Sub
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' Visibility and z-order change together, so a shown panel sits above its siblings.
        If Not PanelEx6.Visible Then
            PanelEx6.Visible = True
            PanelEx6.BringToFront()
        Else
            PanelEx6.Visible = False
            PanelEx6.SendToBack()
        End If
    End Sub

    Private Sub TextBox10_Enter(sender As Object, e As EventArgs) Handles TextBox10.Enter
        TextBox10.Select()
        TextBox10.Focus()
        ' Selecting all on entry lets a typed value replace the old percentage, since each text
        ' change recomputes the grid.
        TextBox10.SelectAll()
    End Sub
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        ' Any failure, such as a missing column, ends the pass silently, and
        ' later rows are not updated.
        Try
            Try
                ' Resetting to 0 changes the text and raises this event again, so a nested pass
                ' with 0 runs before this one continues.
                If Val(TextBox10.Text.Trim) < 0 Or Val(TextBox10.Text.Trim) > 100 Then
                    TextBox10.Text = 0
                End If
                lap_datagridveiw1()
                ' cr11 is an inclusive last row index.
                For i As Integer = 0 To cr11
                    Dim vat As Decimal = New Decimal(Val(TextBox10.Text.Trim))
                    ' With TextBox10 at 15 and Column25 at 200, cou is 30.
                    Dim cou As Decimal = (Val(Convert.ToString(DataGridView1.Rows(i).Cells("Column25").Value)) * vat) / 100
                    If bas191 = "1" Then
                        ' Mode "1" subtracts: 200 minus 30 puts 170 in Column20, and Column22
                        ' becomes 170 times Column3, 340 when Column3 is 2; cou is formatted with
                        ' countn and converted back to a number for the subtraction.
                        DataGridView1.Rows(i).Cells("Column20").Value =
                        Val(Convert.ToString(DataGridView1.Rows(i).Cells("Column25").Value)) -
                        cou.ToString(countn)
                        DataGridView1.Rows(i).Cells("Column22").Value = Val(DataGridView1.Rows(i).Cells("Column20").Value) * Val(DataGridView1.Rows(i).Cells("Column3").Value)
                    ElseIf bas191 = "2" Then
                            ' Mode "2" stores the formatted amount, 30 in the example, in Column8;
                            ' any other bas191 value leaves the row unchanged.
                            DataGridView1.Rows(i).Cells("Column8").Value = CDbl(cou.ToString(countn))
                    End If

                Next
                tut()
                ' Commits any cell still in edit mode after tut runs.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

End Class
