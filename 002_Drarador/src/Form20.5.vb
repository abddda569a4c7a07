' Deletes the opening-balance entries from a confirmation panel and lets the user search the rows
' of DataGrid1. Label55 (or Button17) confirms the deletion: it logs the action, totals the grid's
' first two columns, and deletes only when those totals are equal, then reloads the form and
' disables related commands. Label54 (or Button18) cancels by hiding GroupBox11, and the hover and
' focus handlers switch the two labels between an underlined bold style and a regular style. The
' search in Button20 resumes after the row stored in mtgg and wraps back to the top after the last
' row.
Partial Public Class Form20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hold the text of the first four cells of the row being checked during a search.
    ''' </summary>
    Private i_n1, i_n2, i_n3, i_n4 As String
    ''' <summary>
    ''' Index of the last matched row, kept as a string; "-1" makes the next search start at row 0.
    ''' </summary>
    Private mtgg As String = "-1"

    Private Sub Label55_Click(sender As System.Object, e As System.EventArgs) Handles Label55.Click
        Try

            ' The log entry is written before the totals are checked, so it is recorded even when
            ' the deletion is later refused.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "سند قيد افتتاحي", "Opening balances bond", reselw, rsbar, 1, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            Label54_Click(sender, e)
            GroupBox11.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 20
            ProgressBar1.Value = 40

            DataGrid1.Focus()

            lap_datagrid1()

            c = 0
            d = 0
            ' Column 0 is summed into c and column 1 into d over rows 0 to cr11; for example, rows
            ' (100, 0) and (0, 60) give c = 100 and d = 60.
            For i = 0 To cr11
                c = c + DataGrid1.Item(i, 0)
                d = d + DataGrid1.Item(i, 1)
            Next i

            ProgressBar1.Value = 40

            If c > 0 Then
                Label6.Text = Format(c, count)
            Else
                Label6.Text = 0
            End If
            If d > 0 Then
                Label7.Text = Format(d, count)
            Else
                Label7.Text = 0
            End If
            ' The difference is shown on the smaller side, so both grand totals match: with c =
            ' 100 and d = 60, Label9 shows 40, and Label58 and Label59 both come to 100.
            If c - d > 0 Then
                Label9.Text = Format(c - d, count)
                Label8.Text = 0
            ElseIf c - d < 0 Then
                ' c - d is negative here, so the formatted string is converted and multiplied by
                ' -1; for example, -25 is shown as 25.
                Label8.Text = Format(c - d, count) * -1
                Label9.Text = 0
            Else
                Label8.Text = "00.00"
                Label9.Text = "00.00"
            End If

            ProgressBar1.Value = 60

            Label58.Text = Val(Label6.Text) + Val(Label8.Text)
            Label59.Text = Val(Label7.Text) + Val(Label9.Text)

            Dim hh As String
            Dim f As Integer
            ' Deletion goes ahead only when the totals balance; otherwise GroupBox8 is shown and
            ' the handler returns without deleting anything.
            If c <> d Then

                GroupBox8.Visible = True
                GroupBox8.BringToFront()
                Button2.Select()
                ProgressBar1.Value = 100
                ProgressBar1.Visible = False
                Exit Sub

            Else


                For f = 0 To ListBox4.Items.Count - 1

                    ' Each ListBox4 item is passed through Modify_table three times to get the
                    ' table name that is cleared.
                    hh = Modify_table(ListBox4.Items.Item(f))
                    hh = Modify_table(hh)
                    hh = Modify_table(hh)

                    delet_record(hh, "bnumber", 0, "افتتاحي")

                Next

            End If

            ProgressBar1.Value = 70
            ' bond1 is cleared for both bnumber 0 and Modify_num(0), and daily is cleared by the
            ' marker string.
            delet_record("bond1", "bnumber", 0, "افتتاحي")
            delet_record("bond1", "bnumber", Modify_num(0), "افتتاحي")
            delet_record2("daily", "افتتاحي")

            ' Running the form's load handler again refreshes the view after the deletion.
            Form20_Load(sender, e)

            ProgressBar1.Value = 90
            ProgressBar1.Visible = False
            Label54_Click(sender, e)
            Cursor = Cursors.Default

            ' Label10 and MenuItem7 are disabled only when ufbonda is 0 or demo is 1; the three
            ' pairs below are disabled after every completed deletion.
            If ufbonda = 0 Or demo = 1 Then

                Label10.Enabled = False
                MenuItem7.Enabled = False
            End If

            Label53.Enabled = False
            MenuItem2.Enabled = False
            Label11.Enabled = False
            MenuItem4.Enabled = False
            Label12.Enabled = False
            MenuItem5.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2851")
        End Try
    End Sub
    Private Sub Label54_Click(sender As System.Object, e As System.EventArgs) Handles Label54.Click
        ' Passing Nothing is enough here, because the handler resets both label fonts without
        ' reading its event arguments.
        Label57_MouseMove(sender, Nothing)
        GroupBox11.Visible = False
    End Sub


    Private Sub Label55_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label55.MouseMove
        Label55.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label54_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label54.MouseMove
        Label54.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label57_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label57.MouseMove
        Label55.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
        Label54.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        Label55_Click(sender, e)
    End Sub
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        Label54_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Focusing a button gives the same highlight as hovering over its matching label.
    ''' </summary>
    Private Sub Button17_Enter(sender As Object, e As System.EventArgs) Handles Button17.Enter
        Label57_MouseMove(sender, Nothing)
        Label55_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button17_Leave(sender As Object, e As System.EventArgs) Handles Button17.Leave
        Label57_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button18_Enter(sender As Object, e As System.EventArgs) Handles Button18.Enter
        Label57_MouseMove(sender, Nothing)
        Label54_MouseMove(sender, Nothing)

    End Sub
    Private Sub Button18_Leave(sender As Object, e As System.EventArgs) Handles Button18.Leave
        Label57_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' The menu item runs the same action as Label12, and both are disabled together after a
    ''' deletion.
    ''' </summary>
    Private Sub MenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem5.Click
        Label12_Click(sender, e)
    End Sub

    Private Sub DataGrid1_Navigate(sender As System.Object, ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub
    Private Sub Button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click
        Try

            lap_datagrid1()
            For n As Integer = 0 To cr11

                ' n is compared with the string mtgg, so rows up to and including the last match
                ' are skipped; with mtgg = 3, the search starts at row 4.
                If n > mtgg Then

                    i_n1 = DataGrid1.Item(n, 0).ToString
                    i_n2 = DataGrid1.Item(n, 1).ToString
                    i_n3 = DataGrid1.Item(n, 2).ToString
                    i_n4 = DataGrid1.Item(n, 3).ToString

                    ' Columns 0 and 1 must match exactly (column 1 is not trimmed), while columns
                    ' 2 and 3 only need to contain the search text; the first row that matches
                    ' ends the loop.
                    If i_n1.Trim = TextBox6.Text.Trim Then
                        DataGrid1.UnSelect(DataGrid1.CurrentRowIndex)
                        DataGrid1.CurrentRowIndex = n
                        DataGrid1.Select(DataGrid1.CurrentRowIndex)
                        mtgg = n
                        Exit For
                    ElseIf i_n2 = TextBox6.Text.Trim Then
                        DataGrid1.UnSelect(DataGrid1.CurrentRowIndex)
                        DataGrid1.CurrentRowIndex = n
                        DataGrid1.Select(DataGrid1.CurrentRowIndex)
                        mtgg = n
                        Exit For
                    ElseIf i_n3.Trim.Contains(TextBox6.Text.Trim) Then
                        DataGrid1.UnSelect(DataGrid1.CurrentRowIndex)
                        DataGrid1.CurrentRowIndex = n
                        DataGrid1.Select(DataGrid1.CurrentRowIndex)
                        mtgg = n
                        Exit For
                    ElseIf i_n4.Trim.Contains(TextBox6.Text.Trim) Then
                        DataGrid1.UnSelect(DataGrid1.CurrentRowIndex)
                        DataGrid1.CurrentRowIndex = n
                        DataGrid1.Select(DataGrid1.CurrentRowIndex)
                        mtgg = n
                        Exit For
                    End If

                End If
                ' This point is reached only when row cr11 did not match, so the selection returns
                ' to row 0 and mtgg is reset, and the next search starts from the top.
                If n = cr11 Then
                    DataGrid1.UnSelect(DataGrid1.CurrentRowIndex)
                    DataGrid1.CurrentRowIndex = 0
                    mtgg = -1

                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4504")
        End Try
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Esc (27) clears the search box, and Enter (13) runs the next search.
        If e.KeyChar = Chr(27) Then
            TextBox6.Text = ""
            TextBox6.Select()
            TextBox6.Focus()
        ElseIf e.KeyChar = Chr(13) Then
            Button20_Click(sender, e)
        End If
    End Sub

End Class
