' Runs the log-in box of Form132. Enter or Escape in either text box triggers the OK or cancel
' handler. OK looks the user up in the chosen company's user_gaid table and, on a match, writes
' the log-in to data_base through update_record5, then runs the cancel handler. As a side effect
' it sets shared state used elsewhere: data_base_name, CSUD, data_adapter, data_set, user_name and
' pass_word.
Imports System.Data.SqlClient
Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter acts as the OK button and Escape as the cancel button; TextBox2 repeats this, so
        ' both fields behave alike.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button17_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Button16_Click(sender, e)

        End If

    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button17_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Button16_Click(sender, e)

        End If


    End Sub
 
    Sub update_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)


        Try
            oCmd.Connection.Open()
            Dim msql As String
            ' Only rows whose dname equals t6 are changed; if none match, nothing changes and no
            ' error is raised.
            msql = "update " & table_name & " set  usname = @t1, comp = @t2, pass = @t3, ldate = @t4, itime = @t5 where dname = @t6"
            Dim cmd As New SqlCommand(msql, oCmd.Connection)
            ' Null arguments are sent as empty strings rather than DBNull.
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t3", If(t3, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.Parameters.AddWithValue("@t5", If(t5, ""))
            cmd.Parameters.AddWithValue("@t6", If(t6, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown but not rethrown, so the caller cannot tell a failed update from a
            ' successful one.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1246")
        Finally
            ' Runs on success and failure alike, so the connection is released either way.
            oCmd.Connection.Close()
        End Try
    End Sub
 
    Private Sub Label168_Click(sender As Object, e As EventArgs) Handles Label168.Click

        GroupBox11.Visible = False
        ' End stops the process at once after delet_data3 returns, instead of closing the forms
        ' normally.
        delet_data3("qui")
        End
    End Sub

    Private Sub CheckBoxItem1_Click(sender As Object, e As EventArgs) Handles CheckBoxItem1.Click
    
    End Sub



    ''' <summary>
    ''' OK of the log-in box GroupBox16: checks the user name and password (TextBox1, TextBox2)
    ''' against user_gaid of the company chosen in ComboBox4, as ButtonX5 does, and records the
    ''' log-in in data_base through update_record5. Without a company the list gets the focus, as
    ''' in Form1's Button17.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Try
            If ComboBox4.Text.Trim = "" Then
                ComboBox4.Select()
                ComboBox4.Focus()
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            data_base_name = ComboBox4.Text.Trim
            CSUD = BuildUserConnectionString(data_base_name)
            strSQL = "select * from user_gaid where uname = @uname"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@uname", TextBox1.Text.Trim)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' kk is the index of the last returned row. With no match it is -1 and the message
            ' below follows; with several rows sharing a uname, only the last is checked.
            Dim kk As Integer = data_set.Tables(0).Rows.Count - 1
            If kk >= 0 Then
                data_row = data_set.Tables(0).Rows(kk)
                ' Both sides are trimmed, so surrounding spaces in typed or stored values never
                ' cause a mismatch.
                If TextBox1.Text.Trim = data_row.Item("uname").ToString.Trim And TextBox2.Text.Trim = data_row.Item("upass").ToString.Trim Then
                    user_name = TextBox1.Text.Trim
                    pass_word = TextBox2.Text.Trim
                    ' The date goes in as year/month/day and the time as 24-hour hours:minutes;
                    ' GroupBox16's caption fills comp.
                    update_record5("data_base", user_name, GroupBox16.Text, pass_word, Format(Now, "yyyy/MM/dd"), Format(Now, "HH:mm"), data_base_name)
                    ' Runs even if the update failed, since update_record5 only shows its errors.
                    Button16_Click(sender, e)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
            ' Reached for an unknown user and for a wrong password alike, so the message does not
            ' say which one failed.
            Me.Cursor = Cursors.Default
            MsgBox("الرجاء التأكد من اسم المستخدم أو كلمة السر", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox1.Focus()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3089")
        End Try
    End Sub
End Class
