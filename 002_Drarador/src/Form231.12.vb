' Lets the user search a tree of cards and delete stores, groups and materials, plus a few small
' buttons. Typing in TextBox59 walks every TreeView1 node through FinderNNN and lists the matching
' texts in ListBox12, and choosing an entry selects that node through FinderSel. When no node
' matches, finder_e looks up treetable1 by prefix instead. ToolStripButton3 checks the umatd
' permission and asks for confirmation, then hands off to delet_mat, delet_grup or a store
' deletion depending on the tab. Those routines share form-level fields (selected_mat, num, the
' adapters and data sets, oCmd) and run in a fixed order: query treetable1, write the audit entry,
' delete rows and the derived table, reset the parent and reload the tree.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography

Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads wph.jpg from the pp1 folder into PictureBox3 and sets picok to "n".
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pht = pp1 + "wph.jpg"
        Dim oldImage As Image = PictureBox3.Image
        PictureBox3.Image = (Image.FromFile(pht))
        ' The old image is disposed only after PictureBox3 holds the new one, so the box never
        ' paints a disposed image; Image.FromFile keeps its file locked until the image is
        ' disposed.
        If oldImage IsNot Nothing Then oldImage.Dispose()
        picok = "n"
    End Sub

    Private Sub TextBox59_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox59.KeyPress
        ' Escape (character 27) hides the result list and clears the search text. Clearing the
        ' text also fires TextChanged, which hides the list again through its empty-text check.
        If e.KeyChar = Chr(27) Then
            ListBox12.Visible = False
            TextBox59.Text = ""
        End If
    End Sub

    Private Sub TextBox59_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox59.Leave
        ' Empty or blank text does nothing. With zero matches a message is shown and focus moves
        ' to TextBox1. With one or more matches the list is shown with its first item selected and
        ' focused, so Enter picks it straight away; the one-match and many-match branches do the
        ' same thing.
        If TextBox59.Text.Trim() = "" Then
        Else
            ' FinderNNN only appends, so the list must be cleared before each search or old
            ' results would stay.
            ListBox12.Items.Clear()
            Dim u As TreeNode
            For Each u In TreeView1.Nodes
                FinderNNN(u)
            Next
            If ListBox12.Items.Count = 0 Then
                MsgBox("كلمة البحث غير موجودة !", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.MsgBoxRtlReading, "بحث دليل")
                TextBox1.Focus()
                Exit Sub
            ElseIf ListBox12.Items.Count = 1 Then
                ListBox12.Focus()
                ListBox12.SelectedIndex = 0
                ListBox12.Visible = True
                ListBox12.SetSelected(0, True)
                ListBox12.Select()
                ListBox12.Focus()
            ElseIf ListBox12.Items.Count > 1 Then
                ListBox12.Focus()
                ListBox12.SelectedIndex = 0
                ListBox12.Visible = True
                ListBox12.SetSelected(0, True)
                ListBox12.Select()
                ListBox12.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox59_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox59.TextChanged
        ' Runs the live search on every change. Any exception is shown with code A4696 rather than
        ' thrown.
        Try

            ListBox12.Items.Clear()
            If TextBox59.Text.Trim() = "" Then
                ListBox12.Visible = False
                Exit Sub
            End If
            Dim u As TreeNode
            For Each u In TreeView1.Nodes
                FinderNNN(u)
            Next
            ' With no tree match, finder_e may overwrite TextBox59.Text, which runs this handler
            ' again. For example, if "12" matches no node and treetable1 has exactly one trem1
            ' starting with "12", the text becomes that row's mnumber and the tree search repeats
            ' with it.
            If ListBox12.Items.Count = 0 Then
                ListBox12.Visible = False
                finder_e(TextBox59.Text.Trim())
                Exit Sub
            ElseIf ListBox12.Items.Count = 1 Then
                ListBox12.Visible = True
                ListBox12.BringToFront()
            ElseIf ListBox12.Items.Count > 1 Then
                ListBox12.Visible = True
                ListBox12.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4696")
        End Try
    End Sub
    ''' <summary>
    ''' Recursive pre-order walk that adds a node's text when it contains the search text; InStr
    ''' returns a 1-based position or 0. The function returns nothing and is used only for its
    ''' effect, and nodes with the same text produce repeated list entries.
    ''' </summary>
    Function FinderNNN(ByVal n As TreeNode) As Object
        If InStr(1, n.Text, Trim(TextBox59.Text.Trim())) > 0 Then
            ListBox12.Items.Add(n.Text)
        End If
        Dim u As TreeNode
        For Each u In n.Nodes
            FinderNNN(u)
        Next
    End Function
    ''' <summary>
    ''' Fallback prefix lookup in treetable1. kk1 holds the row count minus one, so -1 means no row
    ''' and 0 means exactly one. Only a single match replaces TextBox59.Text with its mnumber;
    ''' several matches leave the text as it is.
    ''' </summary>
    Private Sub finder_e(ByVal t1 As String)
        Try
            strSQL1 = "select * from treetable1 where trem1 like @t1 order by trem1 asc "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            ' The % is added to the parameter value, so the LIKE matches any trem1 that begins
            ' with t1. A % or _ inside t1 still acts as a wildcard.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@t1", t1 & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                Exit Sub
            Else
                If kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    TextBox59.Text = data_row1("mnumber")
                Else
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1692")
        End Try
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        ' Label6 acts as a search button by running the same logic as leaving the text box.
        TextBox59_Leave(sender, e)

    End Sub

    Private Sub ListBox12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox12.DoubleClick
        ' NFI is shared with FinderSel: it is reset here, and set to 1 by FinderSel once a node is
        ' selected, which stops the search of later roots.
        NFI = 0
        Dim u As TreeNode
        For Each u In TreeView1.Nodes
            FinderSel(u)
            If NFI = 1 Then Exit For
        Next
        ListBox12.Visible = False
        ListBox2.Visible = False
        ' Clearing the text fires TextChanged, which clears and hides ListBox12 once the selection
        ' has been used.
        TextBox59.Text = ""
        TreeView1.Select()
        TreeView1.Focus()
    End Sub

    ''' <summary>
    ''' Depth-first search for the first node whose text equals the selected list item. With
    ''' repeated texts, the earliest node in pre-order always wins. When a node matches, it is
    ''' selected and expanded and NFI becomes 1. Each recursion level leaves its loop as soon as NFI
    ''' is 1, so the flag carries the stop up to the caller. If nothing matches, the tree selection
    ''' stays unchanged.
    ''' </summary>
    Function FinderSel(ByVal n As TreeNode) As Object
        If ListBox12.SelectedItem = n.Text Then
            TreeView1.SelectedNode = n
            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Function
        Else
            NFI = 0
        End If
        Dim u As TreeNode
        For Each u In n.Nodes
            FinderSel(u)
            If NFI = 1 Then Exit For

        Next

    End Function
    ''' <summary>
    ''' Selects the first item on entry so that Enter in the KeyPress handler always has a selection
    ''' to act on.
    ''' </summary>
    Private Sub ListBox12_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox12.Enter
        If ListBox12.Items.Count >= 1 Then
            ListBox12.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox12.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox12.Visible = False
            TextBox59.Text = ""
        ElseIf e.KeyChar = Chr(13) Then
            ListBox12_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' When umatd is 0, the user lacks delete permission: a message is shown in the
            ' language chosen by close_lan and nothing is deleted. Language 2 uses English text; 1
            ' and 3 share the Arabic text.
            If umatd = 0 Then
                If close_lan = 1 Then
                    MsgBox("عذراً أنت لاتملك صلاحية الحذف", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = 2 Then
                    MsgBox("Sorry you do not have permission to delete", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = 3 Then
                    MsgBox("عذراً أنت لاتملك صلاحية الحذف", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End If
            ' Cancel stops the deletion. If close_lan is not 1, 2 or 3, no confirmation is shown
            ' and the deletion goes ahead.
            If close_lan = 1 Then
                If MessageBox.Show("هل تريد حذف هذه البطاقة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign)) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ElseIf close_lan = 2 Then
                If MessageBox.Show("Are you sure you want to delete this card", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign)) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ElseIf close_lan = 3 Then
                If MessageBox.Show("هل تريد حذف هذه البطاقة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign)) <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If
            ' Control.Focus returns whether focus was actually taken. The first page in this order
            ' whose Focus call succeeds decides which deletion runs, so the order of these checks
            ' matters.
            If TabPage7.Focus = True Then

                delet_mat()
                ToolStripButton1_Click(sender, e)
            ElseIf TabPage1.Focus = True Then
                ' The store is found by the name in TextBox5. If several rows share that name, the
                ' last one is used. num takes its snumber before del_store runs, and
                ' TabPage2_Click follows.
                Dim nn As String = TextBox5.Text.Trim()
                query3 = "select * from stores1 where sname = @sname "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", nn)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 < 0 Then
                Else
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    num = data_row3("snumber")
                    del_store(data_row3("sname"))
                    TabPage2_Click(sender, e)
                End If

            ElseIf TabPage2.Focus = True Then
                ' Panel1 being enabled gates group deletion, and Panel2 gates material deletion on
                ' tabs 3 to 6.
                If Panel1.Enabled = True Then
                    delet_grup()
                End If
            ElseIf TabPage3.Focus = True Then
                If Panel2.Enabled = True Then
                    delet_mat()
                    ToolStripButton1_Click(sender, e)
                End If
            ElseIf TabPage5.Focus = True Then
                If Panel2.Enabled = True Then
                    delet_mat()
                    ToolStripButton1_Click(sender, e)
                End If
            ElseIf TabPage4.Focus = True Then
                If Panel2.Enabled = True Then
                    delet_mat()
                    ToolStripButton1_Click(sender, e)
                End If
            ElseIf TabPage6.Focus = True Then
                If Panel2.Enabled = True Then
                    delet_mat()
                    ToolStripButton1_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1642")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the group selected_mat. If any treetable1 row has this group as its mprime, the
    ''' group is refused. Otherwise the group's own row is read and its parent mprime is kept in
    ''' num, the audit entry is written, and the row is deleted. The derived table is then dropped.
    ''' If the parent has no children left, it is updated through update_record. The tree is
    ''' reloaded last.
    ''' </summary>
    Sub delet_grup()
        Try
            ProgressBar1.Value = 20
            ' An empty selection exits with the progress bar left at 20.
            If selected_mat = "" Then Exit Sub

            query1 = "select * from treetable1 where mprime = @mat"
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
            Else
                If close_lan = 1 Then
                    MsgBox("عذراً لا يمكن حذف بطاقة المجوعة لأنها تحتوي على بطاقات فرعية", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = 2 Then
                    MsgBox("Sorry can not be deleted ABG card because they contain a subset cards", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = 3 Then
                    MsgBox("عذراً لا يمكن حذف بطاقة المجوعة لأنها تحتوي على بطاقات فرعية", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End If
            query1 = "select * from treetable1 where mcom = @mat"
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
            Else
                ' The last matching row supplies num and the audit data. If no row matches, num
                ' keeps whatever value it held before and no audit entry is written.
                data_row1 = data_set1.Tables(0).Rows(kk1)
                num = data_row1("mprime")
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "مجموعة", "", "", data_row1("mnumber"), data_row1("mname"), "", "", "", "", "")
            End If
            delet_record10("treetable1", "mcom", selected_mat)
            ' The table drop and parent update run only after the row was actually deleted.
            If delet_record10_failed Then Exit Sub
            ' The same three Modify_table passes are used in delet_mat, so both routines address
            ' the same table for a given card.
            nname = Modify_table(selected_mat)
            nname = Modify_table(nname)
            nname = Modify_table(nname)
            delet_table(nname)
            query2 = "select * from treetable1 where mprime = @num"
            data_adapter2 = New SqlDataAdapter(query2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@num", If(num, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 < 0 means the parent no longer has any child rows, so update_record writes 0 for
            ' it.
            If kk2 < 0 Then
                update_record("treetable1", 0, num)
            End If
            ProgressBar1.Value = 75

            lode_tree()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1668")
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes the material selected_mat. With exactly one treetable1 row, its mchek value decides
    ''' the kind. With several rows, only the first is deleted by serial, the tree is reloaded and
    ''' the rest are left. With none, nothing happens.
    ''' </summary>
    Sub delet_mat()
        Try
            strSQL11 = "select * from treetable1 where mcom = @mat"
            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)

            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' kk11 is the row count minus one. For example, 3 rows give kk11 = 2, which takes the
            ' second branch and deletes the row at index 0 only.
            If kk11 = 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ch = data_row11("mchek")
            ElseIf kk11 > 0 Then
                data_row11 = data_set11.Tables(0).Rows(0)
                ch = data_row11("serial")
                delet_record10("treetable1", "serial", ch)
                lode_tree()
                Exit Sub
            Else
                Exit Sub
            End If

            ' The per-material table is checked only for these kinds. For any other kind, nothing
            ' is deleted and no audit entry is written.
            If ch = 1 Or ch = 4 Or ch = 5 Or ch = 6 Or ch = 7 Then

                name2 = Modify_table(selected_mat)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' The table name is concatenated into the query, because identifiers cannot be
                ' parameters. An empty table (kk10 = -1) is what allows the deletion.
                strSQL10 = "select * from " & name2
                data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                kk10 = data_set10.Tables(0).Rows.Count - 1

                If kk10 < 0 Then
                    ' The audit entry is written only once the invoice check allows the deletion.
                    Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "مادة", "", "", data_row11("mnumber"), data_row11("mname"), "", "", "", "", "")
                    query1 = "select * from treetable1 where mcom = @mat"
                    data_adapter1 = New SqlDataAdapter(query1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 < 0 Then

                    Else
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        ' num takes the material's parent mprime for the check near the end of the
                        ' method.
                        num = data_row1("mprime")
                    End If
                    ' These deletes run in this order before the table is dropped. Their failure
                    ' flag is not read here, so the drop runs regardless.
                    delet_record10("bshow3", "bshow3", selected_mat)
                    delet_record10("treetable1", "mcom", selected_mat)

                    delet_table(name2)

                    Dim r3 As Integer
                    ' Kind 4 also removes its drarador009 rows, and kind 6 its drarador43 rows,
                    ' both found by taa01.
                    If ch = 4 Then
                        query3 = "select * from drarador009 where taa01 = @mat"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' With no rows, kk3 is -1 and the loop runs zero times. Each row is
                        ' deleted separately by its serial.
                        For cnt4 As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(cnt4)
                            r3 = data_row3("serial")
                            delet_record10("drarador009", "serial", r3)
                        Next
                    End If
                    If ch = 6 Then
                        query3 = "select * from drarador43 where taa01 = @mat"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@mat", If(selected_mat, ""))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For cnt4 As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(cnt4)
                            r3 = data_row3("serial")
                            delet_record10("drarador43", "serial", r3)
                        Next
                    End If

                    query2 = "select * from treetable1 where mprime = @num"
                    data_adapter2 = New SqlDataAdapter(query2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@num", If(num, ""))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' As in delet_grup, a parent left with no children is updated with 0, and then
                    ' the tree is reloaded.
                    If kk2 < 0 Then
                        update_record("treetable1", 0, num)
                    End If

                    lode_tree()
                Else

                    If close_lan = 1 Then
                        MsgBox("لا يمكن حذف بطاقة المادة هذه لأنها تحتوي على حركة فواتير", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Card can not delete this material because they contain the movement of bills", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "Warning")
                    ElseIf close_lan = 3 Then
                        MsgBox("لا يمكن حذف بطاقة المادة هذه لأنها تحتوي على حركة فواتير", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1663")

        End Try
    End Sub
    ''' <summary>
    ''' Renames an object through sp_rename, passing both names as parameters. The connection is
    ''' stored in the shared oCmd, so later delet_record10 calls use it. Errors are shown with code
    ''' A1637 and not thrown, and the connection is closed in Finally either way.
    ''' </summary>
    Sub rename_table(ByVal table_name As String, ByVal t1 As String)
        Try
            oCmd = New SqlCommand()
            oCmd.Connection = New SqlConnection(CSUD)
            Dim SQL = "exec sp_rename @oldname, @newname"
            Dim OleDbCmd = New SqlCommand(SQL, oCmd.Connection)
            OleDbCmd.Parameters.AddWithValue("@oldname", If(table_name, ""))
            OleDbCmd.Parameters.AddWithValue("@newname", If(t1, ""))
            oCmd.Connection.Open()
            OleDbCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1637")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops the named table on a new connection kept in oCmd. The name is concatenated because
    ''' DROP TABLE cannot take it as a parameter. Errors are shown, not thrown, so callers carry on
    ''' after a failed drop.
    ''' </summary>
    Sub delet_table(ByVal table_name As String)
        Try
            oCmd = New SqlCommand()
            oCmd.Connection = New SqlConnection(CSUD)
            Dim OleDbCmd = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            OleDbCmd.CommandText = "drop table " + table_name
            OleDbCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1423")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Set by every delet_record10 call; delet_grup reads it to stop before the drop.
    ''' </summary>
    Private delet_record10_failed As Boolean
    ''' <summary>
    ''' Deletes rows where column t1 equals t2. The table and column names are concatenated, and
    ''' only the value is a parameter. This method does not create a connection: it opens and closes
    ''' oCmd.Connection, so oCmd must already hold one from delet_table, rename_table or
    ''' delet_record11. An error shows a message and sets the failure flag to True.
    ''' </summary>
    Sub delet_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        delet_record10_failed = False
        Dim SQL As String = "delete " & "from " & table_name & " where " & t1 & " = @t2"
        Dim OleDbCmd = New SqlCommand(SQL, oCmd.Connection)
        OleDbCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            OleDbCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1443")
            delet_record10_failed = True
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same delete as delet_record10, but it builds its own connection, stores it in oCmd and sets
    ''' no failure flag.
    ''' </summary>
    Sub delet_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQL As String = "delete " & "from " & table_name & " where " & t1 & " = @t2 "
        Dim OleDbCmd = New SqlCommand(SQL, oCmd.Connection)
        OleDbCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            OleDbCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4420")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Form62_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
    End Sub

    Private Sub Button15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button15.Click
        ' The result replaces TextBox19's text, whose current trimmed value is also passed to
        ' new_id along with TextBox16 and "M".
        TextBox19.Text = new_id(TextBox16.Text.Trim(), TextBox19.Text.Trim(), "M")

    End Sub
End Class
