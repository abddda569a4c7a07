' Drives the lookup side of a report form. Text typed in TextBox1 searches treetable1 rows with
' mchek 0, 2 or 3 by mcom into ListBox1, and text typed in TextBox3 searches rows with mchek 1, 4
' or 5 into ListView2; Label8 and Label7 list those sets whole. Choosing from either list writes
' the choice back (the group into TextBox1, the item number and name into Label10 and Label20) and
' clears the other side, so only one filter is held at a time. Every query goes through the shared
' fields strSQL2, data_adapter2, data_set2, kk2 and data_row2, so each handler overwrites what the
' last one left there. The rest moves the date range, keeps the grid's clicked row in i_kode and
' i_name, prints the grid, and deletes table rows by table name.
Partial Public Class Form205
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the selected entry into TextBox4 and closes the list; with nothing selected,
    ''' SelectedItem is Nothing and TextBox4 is emptied.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            TextBox4.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4136")
        End Try
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Preselects the first entry on focus so that Enter in ListBox2_KeyPress has an entry to
        ' take without a click.
        If Me.ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter reuses the double-click path, passing the KeyPressEventArgs on as its EventArgs.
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
        ' Clearing the text also raises TextBox1_TextChanged, which sees an empty search and hides
        ' ListBox1 again.
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox1.Visible = False
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim searchText As String
            ' The trimmed text is the search key, so whitespace-only input counts as empty and
            ' hides the list without a query.
            searchText = TextBox1.Text.Trim
            If searchText = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            ListBox1.Items.Clear()
            ' Clearing TextBox3 raises its TextChanged, which empties ListView2; because TextBox3
            ' is then empty, that handler leaves TextBox1 alone, so the two searches do not call
            ' each other in a loop.
            TextBox3.Text = ""
            ' AND binds tighter than OR, so each OR branch repeats the mcom test; with a single
            ' mcom test placed before the ORs, rows with mchek 2 or 3 would match any mcom.
            strSQL2 = "select * from treetable1 where mcom = @mcom AND mchek = '0' OR " &
                      "mcom = @mcom AND mchek = '2' OR " &
                      "mcom = @mcom AND mchek = '3' order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", searchText)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index, so 0 means exactly one exact match and -1 means none.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Exactly one exact match, as when ListBox1_DoubleClick writes a picked group back
            ' here, hides the list; zero or several exact matches go on to the partial search.
            If kk2 = 0 Then
                ListBox1.Visible = False
            Else
                strSQL2 = "select * from treetable1 where mcom like @pattern AND mchek = '0' OR " &
                          "mcom like @pattern AND mchek = '2' OR " &
                          "mcom like @pattern AND mchek = '3' order by mname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                ' Wrapping the text in % matches it anywhere in mcom: typing "ab" finds "xaby" as
                ' well as "ab".
                data_adapter2.SelectCommand.Parameters.AddWithValue("@pattern", "%" & searchText & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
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
        ' Writing TextBox1 raises TextBox1_TextChanged, which reruns the search with the picked
        ' text; hiding the list afterwards covers the case where that search found several rows
        ' and showed the list again.
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
        ' Clearing TextBox3 and both labels drops any item chosen through ListView2, so a group
        ' and an item are not held together.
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
        ' Clearing the text raises TextBox3_TextChanged, which empties ListView2 as well.
        If e.KeyChar = Chr(Keys.Escape) Then
            ListView2.Visible = False
            TextBox3.Text = ""
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            ' The item list is emptied on every change before the length test, so text shorter
            ' than two characters leaves ListView2 empty as well as hidden.
            ListView2.Items.Clear()
            ' Typing an item search clears the group search; TextBox1_TextChanged then sees empty
            ' text and returns before it would clear TextBox3.
            If TextBox3.Text <> "" Then TextBox1.Text = ""
            Dim searchText As String
            searchText = TextBox3.Text.Trim
            ' At least two non-blank characters are needed: "a" hides the list and "ab" queries.
            If searchText = "" Or searchText.Length < 2 Then
                ListView2.Visible = False
                Exit Sub
            End If

            ' The exact test is on mname, but the partial search below matches on trem2, so the
            ' listed rows are found through that column and not through mname.
            strSQL2 = "select * from treetable1 where mname = @mname AND mchek = '1' OR " &
                      "mname = @mname AND mchek = '4' OR " &
                      "mname = @mname AND mchek = '5' order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mname", searchText)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Same rule as the group search: exactly one exact mname match hides the list, and
            ' zero or several go on to the trem2 search.
            If kk2 = 0 Then
                ListView2.Visible = False
            Else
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
                        ' Column 0 of each row holds mnumber and the added subitem holds mname;
                        ' ListView2_DoubleClick reads them back in that order.
                        item = ListView2.Items.Add(data_row2.Item("mnumber"))
                        item.SubItems.Add(data_row2.Item("mname"))

                    Next
                    ListView2.Visible = True
                    ListView2.BringToFront()
                End If
            End If
            ' Rows alternate from the first: rows 0, 2 and 4 get LemonChiffon, and rows 1 and 3
            ' get White.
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
            ' If several rows are selected the last one wins; with none, l1 and l2 stay Nothing
            ' and both labels end up empty.
            For Each eachitem As ListViewItem In ListView2.SelectedItems
                l1 = eachitem.SubItems(0).Text.Trim
                l2 = eachitem.SubItems(1).Text.Trim
            Next
            Label10.Text = l1
            Label20.Text = l2
            ' Clearing both text boxes raises their TextChanged handlers, which hide ListBox1 and
            ' empty ListView2.
            TextBox1.Text = ""
            TextBox3.Text = ""
            ListView2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub

    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        ' Selects the first row on focus so that Enter in ListView2_KeyPress has a row to take.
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

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try
            ListView2.Items.Clear()

            ' Lists every row with mchek 1, 4 or 5, with no text filter; this is the same set that
            ' TextBox3 searches.
            strSQL2 = "select * from treetable1 where mchek = '1' OR " &
                      "mchek = '4' OR " &
                      "mchek = '5' order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' An empty result hides the list; rows that are found are listed and striped exactly
            ' as in TextBox3_TextChanged.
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

    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String,
                           ByVal t2 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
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
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name with no condition, opening and closing the connection the
    ''' same way as delet_caltevik.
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
        ' Hands the click to Process1_Exited, so the toolbar button and that handler run the same
        ' code.
        Process1_Exited(sender, e)
    End Sub

    ' ---- Handlers as in the sibling report named in each summary. ----

    ''' <summary>
    ''' Start of the fiscal year; as in Form215.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DateTimePicker1.Value = ffdate
    End Sub

    ''' <summary>
    ''' One day back; as in Form215.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The end date follows the start date, so each step leaves a one-day range.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' One day on; as in Form215.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' As with Button2, the end date is set equal to the moved start date.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' Up to now; as in Form215.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now
    End Sub

    ''' <summary>
    ''' Renumbers and recolours the rows after a sort; as in Form215.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' A double-click opens the item movement of the row, as the context menu's item does.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        ToolStripMenuItem20_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Keeps the item of the clicked row (code in Column2, name in Column3, as material_profit
    ''' writes them) for the item-movement menu, as Form189 keeps its row's values.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        If DataGridView1.Rows.Count >= -1 Then
            Try
                ' Index goes through ToString and back to Integer by implicit conversion; if no
                ' row is current the Nothing reference throws, the error is swallowed, and i_kode
                ' and i_name keep their last values.
                Dim rowIndex As Integer = DataGridView1.CurrentRow.Index.ToString()
                i_kode = DataGridView1.Rows(rowIndex).Cells("Column2").Value
                i_name = DataGridView1.Rows(rowIndex).Cells("Column3").Value
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lists every item group in ListBox1, the group box's list, as Label7 lists the items.
    ''' </summary>
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Try
            ListBox1.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = '0' order by mcom asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no group rows kk2 is -1 and the loop is skipped, but the empty list is still
            ' shown.
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox1.Items.Add(data_row2.Item("mcom"))
            Next
            ListBox1.Visible = True
            ListBox1.BringToFront()
            ' Focusing the list raises ListBox1_Enter, which selects the first group so Enter can
            ' take it at once.
            ListBox1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4256")
        End Try
    End Sub

    ''' <summary>
    ''' The filter choices (RadioButton4 warehouse, 5 branch, 6 account, 7 agent, 8 none, 9 user)
    ''' are read when the report is requested; a change does nothing by itself, as in Form116.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged

    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged

    End Sub

    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged

    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged

    End Sub

    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged

    End Sub

    Private Sub RadioButton9_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton9.CheckedChanged

    End Sub

    ''' <summary>
    ''' Picking in the item list does nothing until the double-click takes it, as in Form35.
    ''' </summary>
    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Closes the lookup lists (groups ListBox1, accounts ListBox2, items ListView2), as the
    ''' invoices' Label40 closes their lookup panel and the voucher forms' labels close theirs.
    ''' </summary>
    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        ListBox1.Visible = False
        ListBox2.Visible = False
        ListView2.Visible = False
    End Sub

    ''' <summary>
    ''' Prints the profit grid as it stands, through the grid printer the invoices' print buttons use
    ''' (Form103, Form263).
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Call JbsaPrintDataGridView.PrintJbsaDataGridView.Print_Grid(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4257")
        End Try
    End Sub
End Class
