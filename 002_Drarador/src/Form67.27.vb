' Handles clicks and text entry on a form that drives a serial display, an amount label and a
' grid. One button sends a two-part message to each of COM2 through COM6. A row of buttons adds
' fixed steps to the number shown in Label25. Typing a 0–100 value in TextBox10 recomputes a
' discount for each grid row from Column25, using the cr11, bas191 and countn values held
' elsewhere in the class. It calls Lap_datagridveiw1 before the row loop and tut after it.
Imports System.IO.Ports

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Selects and focuses the box before emptying it, so the user can type a new entry
        ' straight away.
        TextBox1.Select()
        TextBox1.Focus()
        TextBox1.Text = ""
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click

        ' Copies the label into TextBox5 before any port is tried, so the copy is made even if
        ' every port fails.
        TextBox5.Text = Label13.Text
        ' Each port gets its own Try with an empty Catch, so a missing or busy port is skipped
        ' silently and the remaining ports are still tried.
        Try
            Using sps As New System.IO.Ports.SerialPort("COM2", 9600, Parity.None, 8, StopBits.One)
            sps.Open()
            ' Sends control character &HC first, then the text line, with WriteLine adding the
            ' port's newline.
            sps.Write(Convert.ToString(Chr(&HC)))

            sps.WriteLine("Change : " & Label20.Text.Trim)
            sps.Dispose()
            sps.Close()
            End Using
        Catch ex As Exception

        End Try
        Try
            Using sps As New System.IO.Ports.SerialPort("COM3", 9600, Parity.None, 8, StopBits.One)
            sps.Open()
            sps.Write(Convert.ToString(Chr(&HC)))

            sps.WriteLine("Change : " & Label20.Text.Trim)
            sps.Dispose()
            sps.Close()
            End Using
        Catch ex As Exception

        End Try
        Try
            Using sps As New System.IO.Ports.SerialPort("COM4", 9600, Parity.None, 8, StopBits.One)
            sps.Open()
            sps.Write(Convert.ToString(Chr(&HC)))

            sps.WriteLine("Change : " & Label20.Text.Trim)
            sps.Dispose()
            sps.Close()
            End Using
        Catch ex As Exception

        End Try
        Try
            Using sps As New System.IO.Ports.SerialPort("COM5", 9600, Parity.None, 8, StopBits.One)
            sps.Open()
            sps.Write(Convert.ToString(Chr(&HC)))

            sps.WriteLine("Change : " & Label20.Text.Trim)
            sps.Dispose()
            sps.Close()
            End Using
        Catch ex As Exception

        End Try

        Try
            Using sps As New System.IO.Ports.SerialPort("COM6", 9600, Parity.None, 8, StopBits.One)
            sps.Open()
            sps.Write(Convert.ToString(Chr(&HC)))

            sps.WriteLine("Change : " & Label20.Text.Trim)
            sps.Dispose()
            sps.Close()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim f As New Form198
        ' Each click creates and shows a new modeless Form198, so repeated clicks open several
        ' instances.
        f.Show()


    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Val reads the leading number of the label and gives 0 if there is none, so "45" becomes
        ' 50 and "abc" becomes 5.
        Label25.Text = Val(Label25.Text.Trim) + 5
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Label25.Text = Val(Label25.Text.Trim) + 10
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Label25.Text = Val(Label25.Text.Trim) + 20
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Label25.Text = Val(Label25.Text.Trim) + 50
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Label25.Text = Val(Label25.Text.Trim) + 100
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Label25.Text = Val(Label25.Text.Trim) + 200
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Label25.Text = Val(Label25.Text.Trim) + 500
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Label25.Text = Val(Label25.Text.Trim) + 1000
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' Adds 1, completing the set of steps 1, 5, 10, 20, 50, 100, 200, 500 and 1000 applied to
        ' the same label.
        Label25.Text = Val(Label25.Text.Trim) + 1
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub TextBox10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.Enter
        TextBox10.Select()
        TextBox10.Focus()
        ' Selects the whole value on entry so typing replaces it rather than appending.
        TextBox10.SelectAll()
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Try
            ' Out-of-range input resets the box to 0. Setting Text raises TextChanged again, so a
            ' nested pass runs the recalculation with 0.
            If Val(TextBox10.Text.Trim) < 0 Or Val(TextBox10.Text.Trim) > 100 Then
                TextBox10.Text = 0
            End If
            Lap_datagridveiw1()
            Dim dc11 As Decimal
            Dim dc12 As Decimal
            ' The loop runs through row cr11 inclusive. Any exception, such as a row past the
            ' grid's end, jumps to the empty Catch and skips tut and EndEdit.
            For loj11 As Integer = 0 To cr11
                dc11 = Val(TextBox10.Text.Trim)
                ' Computes the percentage of Column25: for a Column25 of 200 and an entry of 15,
                ' dc12 is 30.
                dc12 = (DataGridView1.Rows(loj11).Cells("Column25").Value * dc11) / 100
                If bas191 = "1" Then
                    ' In mode "1", Column20 becomes 200 − 30 = 170 after formatting with countn.
                    ' Column22 is then Column20 times Column3, giving 340 when Column3 is 2.
                    DataGridView1.Rows(loj11).Cells("Column20").Value = Val(DataGridView1.Rows(loj11).Cells("Column25").Value) - dc12.ToString(countn)
                    DataGridView1.Rows(loj11).Cells("Column22").Value = Val(DataGridView1.Rows(loj11).Cells("Column20").Value) * Val(DataGridView1.Rows(loj11).Cells("Column3").Value)
                ElseIf bas191 = "2" Then
                    ' In mode "2", only the discount amount itself is stored in Column8. Any other
                    ' bas191 value leaves the row unchanged.
                    DataGridView1.Rows(loj11).Cells("Column8").Value = CDbl(dc12.ToString(countn))

                End If
            Next
            tut()

            ' Commits any cell edit in progress after the rows have been rewritten.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
    End Sub
End Class
