Partial Public Class Form205
    Inherits System.Windows.Forms.Form

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            TextBox4.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4136")
        End Try
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If Me.ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter reuses the double-click path, so keyboard and mouse choose the same way.
        If e.KeyChar = Chr(Keys.Enter) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox4.Focus()
            TextBox4.SelectAll()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox1.Visible = False
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim searchText As String
            ' Trimmed, so text made only of spaces hides the list.
            searchText = TextBox1.Text.Trim
            If searchText = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            ListBox1.Items.Clear()
            TextBox3.Text = ""
            ' AND binds tighter than OR, so each OR branch repeats the mcom test. The query
            ' matches rows whose mcom equals the typed text and whose mchek is '0', '2' or '3'.
            ' Dropping a repeated mcom test would widen the result.
            strSQL2 = "select * from treetable1 where mcom = @mcom AND mchek = '0' OR " &
                      "mcom = @mcom AND mchek = '2' OR " &
                      "mcom = @mcom AND mchek = '3' order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", searchText)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 is the last row index, so 0 means exactly one exact match, and that hides the
            ' list. No match (-1) or several exact matches fall through to the substring search.
            If kk2 = 0 Then
                ListBox1.Visible = False
            Else
                ' The typed text is wrapped in wildcards, so "cash" becomes "%cash%". Any %, _ or
                ' [ the user types also acts as a LIKE pattern character.
                strSQL2 = "select * from treetable1 where mcom like @pattern AND mchek = '0' OR " &
                          "mcom like @pattern AND mchek = '2' OR " &
                          "mcom like @pattern AND mchek = '3' order by mname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@pattern", "%" & searchText & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' kk2 is -1 when the substring search finds nothing.
                If kk2 < 0 Then ListBox1.Visible = False
                If kk2 >= 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2.Item("mcom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                End If
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4249")
        End Try
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        ' Setting TextBox1.Text reruns TextBox1_TextChanged, which can show ListBox1 again. The
        ' hide on the next line must come after this assignment.
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
        TextBox3.Text = ""
        Label10.Text = ""
        Label20.Text = ""
    End Sub

    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        If Me.ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub


    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            ListView2.Visible = False
            TextBox3.Text = ""
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            ListView2.Items.Clear()
            ' Only one search box holds text at a time. Clearing TextBox1 reruns its handler with
            ' empty text, which hides ListBox1.
            TextBox1.Text = ""
            Dim searchText As String
            searchText = TextBox3.Text.Trim
            ' Fewer than two characters hides the list without querying.
            If searchText = "" Or searchText.Length < 2 Then
                ListView2.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from treetable1 where mname = @mname AND mchek = '1' OR " &
                      "mname = @mname AND mchek = '4' OR " &
                      "mname = @mname AND mchek = '5' order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mname", searchText)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                ListView2.Visible = False
            Else
                ' The exact test above checks mname, while this fallback matches trem2. Results
                ' are still sorted by mname.
                strSQL2 = "select * from treetable1 where trem2 like @pattern AND mchek = '1' or " &
                          "trem2 like @pattern AND mchek = '4' or " &
                          "trem2 like @pattern AND mchek = '5' order by mname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@pattern", "%" & searchText & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then ListView2.Visible = False
                If kk2 >= 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ' Column order matters: item text is mnumber and the first subitem is
                        ' mname. ListView2_DoubleClick reads SubItems(0) and (1) in that order.
                        item = ListView2.Items.Add(data_row2.Item("mnumber"))
                        item.SubItems.Add(data_row2.Item("mname"))

                    Next
                    ListView2.Visible = True
                    ListView2.BringToFront()
                End If
            End If
            ' Rows alternate colours starting with LemonChiffon. Rows 0, 2 and 4 are LemonChiffon;
            ' rows 1 and 3 are White. Errors while painting are swallowed so they raise no
            ' message.
            Dim stripe As Integer = 1
            Try
                For i = 0 To ListView2.Items.Count - 1
                    If stripe = 1 Then
                        ListView2.Items(i).BackColor = Color.LemonChiffon
                        stripe = 2
                    ElseIf stripe = 2 Then
                        ListView2.Items(i).BackColor = Color.White
                        stripe = 1
                    End If
                Next
                stripe = 1
            Catch ex As Exception
            End Try
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4251")
        End Try
    End Sub

    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim l1, l2 As String
            ' If several rows are selected, the last one fills the labels.
            For Each eachitem As ListViewItem In ListView2.SelectedItems
                l1 = eachitem.SubItems(0).Text.Trim
                l2 = eachitem.SubItems(1).Text.Trim
            Next
            Label10.Text = l1
            Label20.Text = l2
            ' Clearing both boxes also hides ListBox1 through their TextChanged handlers.
            TextBox1.Text = ""
            TextBox3.Text = ""
            ListView2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub

    ''' <summary>
    ''' Preselecting the first row lets Enter pick it right away.
    ''' </summary>
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ListView2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ListView2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Lists every entry with mchek '1', '4' or '5', with no text filter.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try
            ListView2.Items.Clear()

            strSQL2 = "select * from treetable1 where mchek = '1' OR " &
                      "mchek = '4' OR " &
                      "mchek = '5' order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then ListView2.Visible = False
            If kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    item = ListView2.Items.Add(data_row2.Item("mnumber"))
                    item.SubItems.Add(data_row2.Item("mname"))

                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If


            Dim stripe As Integer = 1
            Try
                For i = 0 To ListView2.Items.Count - 1
                    If stripe = 1 Then
                        ListView2.Items(i).BackColor = Color.LemonChiffon
                        stripe = 2
                    ElseIf stripe = 2 Then
                        ListView2.Items(i).BackColor = Color.White
                        stripe = 1
                    End If
                Next
                stripe = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4255")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes rows of table_name where column t1 equals t2. table_name and t1 go into the SQL text
    ''' as written, so they must be plain identifiers. Only t2 is sent as a parameter.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String,
                           ByVal t2 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Opening happens outside the Try, so a failed open reaches the caller instead of the
        ' message box.
        oCmd.Connection.Open()
        Dim strdelete As String
        strdelete = "delete from " & table_name & " where " & t1 & " = @value"
        Dim cmd2 = New SqlClient.SqlCommand(strdelete, oCmd.Connection)
        cmd2.Parameters.AddWithValue("@value", t2)
        Try
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4259")
        Finally
            ' The connection is closed whether or not the delete succeeds.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name, since there is no WHERE clause. The name goes into the SQL
    ''' text as written.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strdelete As String
        strdelete = "delete from " & table_name
        Dim cmd2 = New SqlClient.SqlCommand(strdelete, oCmd.Connection)
        Try
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Process1_Exited(sender, e)
    End Sub
End Class
