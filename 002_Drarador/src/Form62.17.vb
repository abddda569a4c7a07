' Handlers for a form that shows a materials tree and lets the user search it and delete its
' cards, stores and groups in SQL Server. Search text typed in TextBox59 is matched against node
' texts by FinderNNN, and the matches are listed in ListBox12. Choosing a listed match selects its
' node through FinderSel. Deleting goes through delet_grup or delet_mat, which log the action,
' remove rows, drop the card's own table and then reload the tree with lode_tree. Results pass
' between methods through shared fields (num, kk1, data_set1, NFI, oCmd, selected_mat), so each
' call overwrites what the previous one left there.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports QRCoder
Imports System.Drawing.Printing
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' pp1 is used as a folder prefix, so the default picture wph.jpg is expected to sit in it.
        pht = pp1 & "wph.jpg"
        ' The old image is kept until the new one is assigned and only then disposed, so the
        ' PictureBox never holds a disposed image; picok = "n" marks that no user picture is set.
        Dim oldImage As Image = PictureBox3.Image
        PictureBox3.Image = Image.FromFile(pht)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        picok = "n"
    End Sub

    Private Sub TextBox59_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox59.KeyPress
        ' Escape (character 27) hides the match list and clears the search text, which in turn
        ' makes TextBox59_TextChanged clear the list again.
        If e.KeyChar = Chr(27) Then
            ListBox12.Visible = False
            TextBox59.Text = ""
        End If
    End Sub
    Private Sub TextBox59_Leave(sender As Object, e As EventArgs) Handles TextBox59.Leave

        ' Leaving the box runs the same tree search as typing does, but it also moves focus into
        ' the match list so that the arrow keys and Enter act on it at once.
        If TextBox59.Text.Trim = "" Then
            Exit Sub
        End If
        ListBox12.Items.Clear()
        Dim m As TreeNode
        For Each m In TreeView1.Nodes
            FinderNNN(m)
        Next

        ' With no match the user gets a message and focus goes to TextBox1. The one-match and
        ' many-match branches do the same thing: they size the list to the tree's width, show it
        ' and select its first item.
        If ListBox12.Items.Count = 0 Then
            MsgBox("كلمة البحث غير موجودة !", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.MsgBoxRtlReading, "بحث دليل")
            TextBox1.Focus()
        ElseIf ListBox12.Items.Count = 1 Then
            ListBox12.Focus()
            ListBox12.SelectedIndex = 0
            ListBox12.Width = TreeView1.Width
            ListBox12.Visible = True
            ListBox12.SetSelected(0, True)
            ListBox12.Select()
            ListBox12.Focus()

        ElseIf ListBox12.Items.Count > 1 Then
            ListBox12.Focus()

            ListBox12.SelectedIndex = 0
            ListBox12.Width = TreeView1.Width
            ListBox12.Visible = True
            ListBox12.SetSelected(0, True)
            ListBox12.Select()
            ListBox12.Focus()
        End If


    End Sub
    Private Sub TextBox59_TextChanged(sender As Object, e As EventArgs) Handles TextBox59.TextChanged
        Try
            ' The live search rebuilds the list on every keystroke, and blank text just hides it.
            ListBox12.Items.Clear()
            If TextBox59.Text.Trim = "" Then
                ListBox12.Visible = False
                Exit Sub
            End If
            Dim m As TreeNode
            For Each m In TreeView1.Nodes
                FinderNNN(m)
            Next
            ' When no node text contains the search text, finder_e looks the text up as a name
            ' prefix in treetable1. If exactly one name matches, finder_e writes that row's
            ' mnumber into this box, which raises this handler again and searches the tree for
            ' that number. For example, typing "Pen" with no node containing "Pen" and one trem1
            ' starting with "Pen" replaces the text with that row's mnumber.
            If ListBox12.Items.Count = 0 Then
                ListBox12.Visible = False
                finder_e(TextBox59.Text.Trim)
            ElseIf ListBox12.Items.Count = 1 Then
                ListBox12.Width = TreeView1.Width
                ListBox12.Visible = True
                ListBox12.BringToFront()
            ElseIf ListBox12.Items.Count > 1 Then
                ListBox12.Width = TreeView1.Width
                ListBox12.Visible = True
                ListBox12.BringToFront()
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4696")
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first walk over a node and all its descendants that adds the text of each node
    ''' containing the search text. Nodes are listed in tree order, and two nodes with the same text
    ''' give two identical list entries. For example, "ab" matches both "cab" and "abc".
    ''' </summary>
    Function FinderNNN(ByVal n As TreeNode)

        If InStr(1, n.Text, Trim(TextBox59.Text.Trim)) > 0 Then
            ListBox12.Items.Add(n.Text)
        End If

        Dim x As TreeNode
        For Each x In n.Nodes
            FinderNNN(x)
        Next
    End Function
    Private Sub finder_e(ByVal t1 As String)
        Try
            ' The parameter gets a trailing "%", so this is a prefix match on trem1 and not a
            ' substring match.
            strSQL1 = "select * from treetable1 where trem1 like @t1 order by trem1 asc "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@t1", t1 & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the index of the last row, so -1 means no rows and 0 means exactly one. Only
            ' an exact single match changes the search box; several matches leave it as it is.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                If kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    TextBox59.Text = data_row1("mnumber")
                Else
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1692")
        End Try
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        ' Clicking this label runs the same search as leaving the search box.
        TextBox59_Leave(sender, e)
    End Sub

    Private Sub ListBox12_DoubleClick(sender As Object, e As EventArgs) Handles ListBox12.DoubleClick
        ' NFI is a class-wide flag that FinderSel sets to 1 once it has found the node, so that
        ' both this loop and the recursive loops stop there.
        NFI = 0
        ' A node already selected (the first one, selected while the tree was drawn) raises no
        ' AfterSelect when chosen again, so the selection is cleared first.
        TreeView1.SelectedNode = Nothing
        Dim n As TreeNode
        For Each n In TreeView1.Nodes
            FinderSel(n)
            If NFI = 1 Then
                Exit For
            End If
        Next
        ' The match list (and ListBox2) are hidden and the search text is cleared, and then focus
        ' goes back to the tree with the chosen node selected and expanded.
        ListBox12.Visible = False
        ListBox2.Visible = False
        TextBox59.Text = ""
        TreeView1.Select()
        TreeView1.Focus()
    End Sub

    ''' <summary>
    ''' Finds the first node, in depth-first order, whose text equals the selected list item. Since
    ''' matching is by text alone, a duplicate text always resolves to the earlier node. A
    ''' non-matching node resets NFI to 0 before its children are searched, so the flag reflects
    ''' only the latest result until a match sets it to 1.
    ''' </summary>
    Function FinderSel(ByVal n As TreeNode)
        If ListBox12.SelectedItem = n.Text Then
            TreeView1.SelectedNode = n
            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Function
        Else
            NFI = 0
        End If
        Dim y As TreeNode
        For Each y In n.Nodes
            FinderSel(y)
            If NFI = 1 Then
                Exit For
            End If
        Next
    End Function

    Private Sub ListBox12_Enter(sender As Object, e As EventArgs) Handles ListBox12.Enter
        ' Entering the list selects its first item, so Enter works without having to pick one
        ' first.
        If ListBox12.Items.Count >= 1 Then
            ListBox12.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox12.KeyPress
        ' Escape closes the list as in the search box, and Enter (character 13) selects the
        ' highlighted match as a double-click does.
        If e.KeyChar = Chr(27) Then
            ListBox12.Visible = False
            TextBox59.Text = ""
        ElseIf e.KeyChar = Chr(13) Then

            ListBox12_DoubleClick(sender, e)

        End If
    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click
        ' Collapses every node in the tree.
        TreeView1.CollapseAll()


    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click

        Try
            ' umatd = 0 means the user has no delete permission, so nothing is asked or deleted.
            ' close_lan picks the message language: "2" is English, while "1" and "3" show the
            ' same Arabic text.
            If umatd = 0 Then
                If close_lan = "1" Then
                    MsgBox("عذراً أنت لاتملك صلاحية الحذف", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Sorry you do not have permission to delete", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("عذراً أنت لاتملك صلاحية الحذف", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End If
            ' Only OK in the confirmation lets the delete go on; any other answer, or a close_lan
            ' value outside "1" to "3", skips the prompt handling as written.
            If close_lan = "1" Then
                Dim result As DialogResult = MessageBox.Show("هل تريد حذف هذه البطاقة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                If result <> DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then
                Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this card", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                If result <> DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "3" Then
                Dim result As DialogResult = MessageBox.Show("هل تريد حذف هذه البطاقة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                If result <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            ' Focus() tries to move input focus to each tab page in turn, and the first page that
            ' accepts it decides what kind of record is deleted.
            If TabPage7.Focus = True Then
                Call delet_mat()
                Call ToolStripButton6_Click(sender, e)

            ElseIf TabPage1.Focus = True Then

                ' A store is found by the name in TextBox5. If several rows share that name, the
                ' last row is the one deleted.
                Dim name0 As String = TextBox5.Text.Trim

                query3 = "select * from stores1 where sname = @sname "
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", name0)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 < 0 Then
                    Exit Sub

                Else
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' num receives the store number so that code elsewhere reading num sees this
                    ' store. TabPage2_Click then refreshes the view after del_store.
                    num = data_row3("snumber")
                    del_store(data_row3("sname"))
                    TabPage2_Click(sender, e)
                End If
            ElseIf TabPage2.Focus = True Then
                ' Panel1/Panel2 being enabled acts as the gate that a card is loaded for editing
                ' before it can be deleted.
                If Panel1.Enabled = True Then
                    Call delet_grup()
                End If
            ElseIf TabPage3.Focus = True Then
                If Panel2.Enabled = True Then
                    Call delet_mat()
                    Call ToolStripButton6_Click(sender, e)
                End If
            ElseIf TabPage5.Focus = True Then
                If Panel2.Enabled = True Then
                    Call delet_mat()
                    Call ToolStripButton6_Click(sender, e)
                End If
            ElseIf TabPage4.Focus = True Then
                If Panel2.Enabled = True Then
                    Call delet_mat()
                    Call ToolStripButton6_Click(sender, e)
                End If
            ElseIf TabPage6.Focus = True Then
                If Panel2.Enabled = True Then
                    Call delet_mat()
                    Call ToolStripButton6_Click(sender, e)
                End If
            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1642")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes a group card. A group that is still the parent (mprime) of any row is refused, and
    ''' otherwise its own row is logged, deleted and its table dropped. The progress bar goes to 20
    ''' at the start and to 75 before the tree reloads.
    ''' </summary>
    Sub delet_grup()
        Try
            ProgressBar1.Value = 20
            ' An empty selected_mat means no card is selected, so nothing is queried or deleted.
            If selected_mat = "" Then
                Exit Sub
            End If

            query1 = "select * from treetable1 where mprime = @mat"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mat", selected_mat)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                If close_lan = "1" Then

                    MsgBox("عذراً لا يمكن حذف بطاقة المجوعة لأنها تحتوي على بطاقات فرعية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Sorry can not be deleted ABG card because they contain a subset cards", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("عذراً لا يمكن حذف بطاقة المجوعة لأنها تحتوي على بطاقات فرعية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            Else
            End If

            query1 = "select * from treetable1 where mcom = @mat"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mat", selected_mat)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                ' The group's own row (mcom = selected_mat) supplies its parent number in num and
                ' the number and name written to the log. The log is written before the delete is
                ' attempted.
                data_row1 = data_set1.Tables(0).Rows(kk1)
                num = data_row1("mprime")
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "مجموعة", "", "", data_row1("mnumber"), data_row1("mname"), "", "", "", "", "")
            Else
            End If

            Call delet_record10("treetable1", "mcom", selected_mat)
            ' A failed row delete stops here, so the group's table is not dropped while its tree
            ' row still exists.
            If delet_record10_failed Then Exit Sub

            ' The table name is made by passing the card key through Modify_table three times.
            ' delet_mat builds it the same way, so both methods drop the same table for a given
            ' key.
            nname = Modify_table(selected_mat)

            nname = Modify_table(nname)
            nname = Modify_table(nname)

            Call delet_table(nname)

            ' If the parent now has no children left, update_record is called with 0 and the
            ' parent's number. num falls back to an empty string when it is Nothing.
            query2 = "select * from treetable1 where mprime = @num"
            data_adapter2 = New SqlClient.SqlDataAdapter(query2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@num", If(num, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                Call update_record("treetable1", 0, num)
            End If
            ProgressBar1.Value = 75
            Call lode_tree()
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1668")
        End Try
    End Sub

    Private Sub TToolStripButton12_Click_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes a material card, but only when its own table has no rows. The card's tree rows, its
    ''' bshow3 entry and its table are then removed, and for types 4 and 6 its rows in the extra
    ''' tables go too. ch takes the card type from mchek.
    ''' </summary>
    Sub delet_mat()
        Try

            strSQL11 = "select * from treetable1 where mcom = @mat"
            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' Exactly one row for the key is the normal case. When several treetable1 rows share
            ' the key, only the first row is deleted by its serial and the tree is reloaded, so
            ' the duplicate is removed without touching any table.
            If kk11 = 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ch = data_row11("mchek")
            ElseIf kk11 > 0 Then
                data_row11 = data_set11.Tables(0).Rows(0)
                ch = data_row11("serial")
                Call delet_record10("treetable1", "serial", ch)
                Call lode_tree()
                Exit Sub
            Else
                Exit Sub
            End If

            ' Only card types 1, 4, 5, 6 and 7 have a table of their own. Other types get nothing,
            ' not even the log entry.
            If ch = 1 Or ch = 4 Or ch = 5 Or ch = 6 Or ch = 7 Then
                name2 = Modify_table(selected_mat)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                strSQL10 = "select * from " & name2
                data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                ' kk10 < 0 means the card's table is empty. Any row in it means the card has
                ' movements, so the card is refused with the message below.
                kk10 = data_set10.Tables(0).Rows.Count - 1
                If kk10 < 0 Then
                    Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "مادة", "", "", data_row11("mnumber"), data_row11("mname"), "", "", "", "", "")

                    query1 = "select * from treetable1 where mcom = @mat"
                    data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 >= 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        ' The parent number is read before the rows are deleted, because it is
                        ' needed afterwards to check whether the parent has any children left.
                        num = data_row1("mprime")
                    Else
                    End If
                    ' The bshow3 row and then the tree row are removed before the table is
                    ' dropped. Unlike delet_grup, this path carries on even if a row delete fails.
                    Call delet_record10("bshow3", "bshow3", selected_mat)
                    Call delet_record10("treetable1", "mcom", selected_mat)

                    Call delet_table(name2)

                    ' Types 4 and 6 also own rows in drarador009 or drarador43, keyed by taa01, and each
                    ' is deleted by serial. With no rows kk3 is -1 and the loop does not run.
                    If ch = 4 Then
                        query3 = "select * from drarador009 where taa01 = @mat"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For ss = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ss)
                            Dim seriall As Integer = data_row3("serial")
                            Call delet_record10("drarador009", "serial", seriall)
                        Next
                    End If
                    If ch = 6 Then
                        query3 = "select * from drarador43 where taa01 = @mat"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For ss = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ss)
                            Dim seriall As Integer = data_row3("serial")
                            Call delet_record10("drarador43", "serial", seriall)
                        Next
                    End If

                    ' As in delet_grup, a parent left with no children is passed to update_record
                    ' with 0.
                    query2 = "select * from treetable1 where mprime = @num"
                    data_adapter2 = New SqlClient.SqlDataAdapter(query2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@num", If(num, ""))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        Call update_record("treetable1", 0, num)
                    Else
                    End If

                    Call lode_tree()
                Else
                    If close_lan = "1" Then
                        ' Refusal shown when the card's table holds rows; the English text speaks
                        ' of bill movements on the material.
                        MsgBox("لا يمكن حذف بطاقة المادة هذه لأنها تحتوي على حركة فواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Card can not delete this material because they contain the movement of bills", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    ElseIf close_lan = "3" Then
                        MsgBox("لا يمكن حذف بطاقة المادة هذه لأنها تحتوي على حركة فواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End If
                    Exit Sub


                End If


            End If
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1663")
        End Try


    End Sub
    ''' <summary>
    ''' Renames a database object through sp_rename, with both names sent as parameters. The command
    ''' uses a new connection stored in oCmd, and that connection is closed in Finally.
    ''' </summary>
    Sub rename_table(ByVal table_name As String, ByVal t1 As String)
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            Dim eexec = "exec sp_rename @oldname, @newname"
            Dim cmd5 As New SqlCommand(eexec, oCmd.Connection)
            cmd5.Parameters.AddWithValue("@oldname", table_name)
            cmd5.Parameters.AddWithValue("@newname", t1)
            oCmd.Connection.Open()
            cmd5.ExecuteNonQuery()
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1637")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops the named table on a new connection kept in oCmd. Any error is shown in a message box
    ''' and not raised, so callers go on as if the drop succeeded.
    ''' </summary>
    Sub delet_table(ByVal table_name As String)
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            Dim cmd5 As New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            cmd5.CommandText = "drop table " & table_name
            cmd5.ExecuteNonQuery()
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1423")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Set by delet_record10 on each call. Only delet_grup reads it, to stop before dropping a
    ''' table.
    ''' </summary>
    Private delet_record10_failed As Boolean
    ''' <summary>
    ''' Deletes rows where column t1 equals t2. It reuses the connection already held in oCmd and
    ''' does not create one, so one of delet_table, rename_table or delet_record11 (or other code)
    ''' must have set oCmd first. A Nothing t2 is sent as an empty string.
    ''' </summary>
    Sub delet_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        ' The flag is reset at the start of each call, so it reports only the latest delete.
        delet_record10_failed = False
        Dim strdel = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd6 As New SqlCommand(strdel, oCmd.Connection)
        cmd6.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd6.ExecuteNonQuery()
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1443")
            delet_record10_failed = True
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same row delete as delet_record10, but it makes its own connection and sets no failure flag,
    ''' so callers cannot tell whether it worked.
    ''' </summary>
    Sub delet_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strdel = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd6 As New SqlCommand(strdel, oCmd.Connection)
        cmd6.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd6.ExecuteNonQuery()
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4420")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Form62_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged


    End Sub


End Class
