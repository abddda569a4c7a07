' Looks up database records when the user types keys and shows their fields on the form's labels
' and text boxes. Pressing Enter in TextBox4 finds a drarador45 row by taa09 and fills the first
' fields. It then loads the related rows that share its taa01 and have taa24 = '1', and shows the
' one with the latest taa27 along with an open or ended status. Each text change in ComboBox2
' looks up an employee by name and shows the phone number. Errors from either lookup are shown in
' a message box and are not rethrown.
Partial Public Class Form213
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox2 As ComboBox

    ''' <summary>
    ''' These fields hold the state of the employee lookup and are replaced on every ComboBox2 text
    ''' change.
    ''' </summary>
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_set2 As DataSet
    Dim data_row2 As DataRow
    Dim strSQL2 As String
    Dim kk2 As Integer

    Private Sub TextBox4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Try
            ' Only the Enter key (character 13) starts the lookup.
            If e.KeyChar = Chr(13) = True Then
                strSQL3 = "select * from drarador45 where taa09 = @taa09 "
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", TextBox4.Text.Trim())
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the index of the last returned row, or -1 when nothing matches, so a
                ' duplicate taa09 resolves to the last row.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    TextBox4.Text = data_row3.Item("taa09")
                    ' dooo1 holds "1" while TextBox6 and TextBox3 are written and returns to "0"
                    ' after, so any handler that reads it during those writes sees "1".
                    dooo1 = "1"
                    TextBox6.Text = data_row3.Item("taa06")
                    dooo1 = "1"
                    TextBox3.Text = data_row3.Item("taa07")
                    dooo1 = "0"
                    Label38.Text = data_row3.Item("taa21")
                    Label37.Text = data_row3.Item("taa22")
                    ' Ascending order by taa27 makes the last row, chosen below, the one with the
                    ' greatest taa27.
                    strSQL4 = "select * from drarador45 where taa01 = @taa01 and taa24 = '1' order by taa27"
                    data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", data_row3.Item("taa01"))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    If kk4 >= 0 Then
                        data_row4 = data_set4.Tables(0).Rows(kk4)
                        Label1.Text = data_row4.Item("taa06")
                        Label9.Text = data_row4.Item("taa09")
                        Label46.Text = data_row4.Item("taa10")
                        Label34.Text = data_row4.Item("taa15")
                        Label47.Text = data_row4.Item("taa16")
                        Label50.Text = data_row4.Item("taa23")
                        Label21.Text = data_row4.Item("taa08")
                        Label32.Text = data_row4.Item("taa28")
                        Label16.Text = data_row4.Item("taa01")
                        Dim DTP_date As New DateTimePicker
                        Dim ss As String
                        DTP_date.Value = Now()
                        ' The yyyy/MM/dd form lets plain string comparison order days correctly,
                        ' provided taa27 is stored in the same form.
                        ss = Format(DTP_date.Value, "yyyy/MM/dd")
                        Label15.Text = data_row4.Item("taa27")
                        ' Today strictly before taa27 is shown as an open contract in green. The
                        ' same day or later counts as ended and is shown in red.
                        If ss < data_row4.Item("taa27") Then
                            Label19.Text = "عقد مفتوح"
                            Label19.ForeColor = Color.DarkGreen
                            Label15.ForeColor = Color.DarkGreen
                        Else
                            Label19.Text = "عقد منتهي"
                            Label19.ForeColor = Color.Red
                            Label15.ForeColor = Color.Red
                        End If
                        Label43.Text = data_row4.Item("taa12")
                        Label41.Text = data_row4.Item("taa13")
                        Label40.Text = data_row4.Item("taa14")
                    End If
                    ListView2.Items.Clear()
                    ListView2.Visible = False
                    TextBox11.Select()
                    TextBox11.Focus()
                End If
                ListView2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4642")
        End Try
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub

    Private Sub TextChanged_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.TextChanged
        Try
            ' A query runs on every keystroke, not only when an item is picked.
            strSQL2 = "select * from employee where ename = @ename "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@ename", ComboBox2.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 = 0 means exactly one employee matched. No match or several matches leave
            ' Label62 unchanged.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                Label62.Text = data_row2.Item("phon1")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4128")
        End Try
    End Sub
End Class
