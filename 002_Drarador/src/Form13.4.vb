' Keeps a tree of mklfa records in step with the form's edit boxes. Selecting a node loads the row
' whose mklfa2 equals the node text and keeps its old values. A search box lists matching node
' texts in ListBox12 and can jump to the matching node. Several labels expand the tree to set
' depths, and TextBox16 looks up mklfa2 values among rows with mklfa8 = 0 through ListBox2.
' Deleting refuses a record that other rows point to through mklfa9, asks twice, deletes by name,
' passes old_name to tta for a series of tables and reloads the tree. State is shared through
' form-level fields such as select_k, old_name, the adapters and data sets, kk1/kk2 and NFI, so
' the delete relies on a node having been selected first.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Reflection.Emit
Imports System.Net.Mail
Imports System.Math
Imports QRCoder


Partial Public Class Form13


    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            Dim ts As String = e.Node.Text

            ' select_k keeps the node text even when no row matches, and ToolStripButton3 uses it
            ' both for the child check and as the delete key.
            select_k = ts
            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", If(ts, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index, or -1 when nothing matched; if several rows share the
            ' name, the last one fills the form.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox3.Text = data_row2("mklfa1")
                ' old_nu, old_name, old_mg and old_frk keep the values as loaded; old_name is what
                ' the delete handler later passes to tta.
                old_nu = data_row2("mklfa1")
                TextBox5.Text = data_row2("mklfa2")
                old_name = data_row2("mklfa2")
                TextBox1.Text = data_row2("mklfa5")
                TextBox2.Text = data_row2("mklfa6")
                TextBox16.Text = data_row2("mklfa9")
                TextBox4.Text = data_row2("mklfa10")
                TextBox11.Text = data_row2("mklfa13")
                TextBox12.Text = data_row2("mklfa14")
                ' Val reads only the leading numeric part of the value, so text such as "12abc"
                ' shows as 12.
                TextBox8.Text = Val(data_row2("mklfa15"))


                TextBox9.Text = data_row2("mklfa16")
                TextBox6.Text = data_row2("mklfa17")
                TextBox10.Text = data_row2("mklfa18")
                TextBox7.Text = data_row2("mklfa19")
                old_mg = data_row2("mklfa9")
                old_frk = data_row2("mklfa4")
                nh = data_row2("mklfa8")
                ser_lod = data_row2("serial")


                ListBox2.Visible = False
                ' An mklfa7 of 1 clears CheckBox2 and 2 sets it; any other value leaves the box as
                ' it was.
                If data_row2("mklfa7") = 1 Then : CheckBox2.Checked = False
                ElseIf data_row2("mklfa7") = 2 Then : CheckBox2.Checked = True
                End If
                ddn = "u"

            End If

        Catch ex As Exception
            ' A failure part way through, for example on a null column, leaves the boxes and
            ' fields filled up to that point.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2899")
        End Try

    End Sub

    Private Sub TextBox59_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox59.KeyPress
        ' Character 27 is Escape, which hides the results and clears the search.
        If Asc(e.KeyChar) = 27 Then
            ListBox12.Visible = False
            TextBox59.Text = ""
        End If
    End Sub

    Private Sub TextBox59_Leave(sender As Object, e As EventArgs) Handles TextBox59.Leave
        ' Text that is empty or only spaces does nothing.
        If TextBox59.Text.Trim() = "" Then

        Else
            ' The list is rebuilt from scratch, and FinderNNN walks every root node and all its
            ' descendants.
            ListBox12.Items.Clear()
            Dim n As TreeNode
            For Each n In TreeView1.Nodes
                FinderNNN(n)
            Next
            ' With no match a message is shown and focus moves to TextBox1.
            If ListBox12.Items.Count = 0 Then
                MsgBox("كلمة البحث غير موجودة !", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.MsgBoxRtlReading, "بحث دليل")

                TextBox1.Focus()
                Exit Sub
            ElseIf ListBox12.Items.Count = 1 Then
                ' One match and several matches are handled the same way: the list is shown and
                ' focused with its first item selected.
                ListBox12.Focus()
                ListBox12.SelectedIndex = 0
                ListBox12.Visible = True
                ListBox12.SetSelected(0, True)
                ListBox12.Select()
                ListBox12.Focus()
                Exit Sub
            ElseIf ListBox12.Items.Count > 1 Then

                ListBox12.Focus()
                ListBox12.SelectedIndex = 0
                ListBox12.Visible = True
                ListBox12.SetSelected(0, True)
                ListBox12.Select()
                ListBox12.Focus()
                Exit Sub

            End If
        End If
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        ' Clicking the label runs the same search as leaving the box.
        Call TextBox59_Leave(sender, e)
    End Sub

    Private Sub TextBox59_TextChanged(sender As Object, e As EventArgs) Handles TextBox59.TextChanged
        ' Runs the same tree walk on every change, but only shows or hides the list and never
        ' moves focus.
        If TextBox59.Text.Trim() = "" Then

        Else
            ListBox12.Items.Clear()
            Dim n As TreeNode
            For Each n In TreeView1.Nodes
                FinderNNN(n)
            Next
            If ListBox12.Items.Count = 0 Then
                ListBox12.Visible = False
                Exit Sub
            ElseIf ListBox12.Items.Count = 1 Then
                ListBox12.Visible = True
                ListBox12.BringToFront()
                Exit Sub
            ElseIf ListBox12.Items.Count > 1 Then
                ListBox12.Visible = True
                ListBox12.BringToFront()
                Exit Sub

            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks depth-first with each parent before its children, adding every node whose text
    ''' contains the trimmed search text; CompareMethod.Binary makes the match case-sensitive. For
    ''' example, searching "ab" under a root "Cab" with a child "Tab" adds "Cab" and then "Tab".
    ''' Nodes with the same text are added once each.
    ''' </summary>
    Public Function FinderNNN(ByVal n As TreeNode)
        If InStr(1, n.Text, Trim(TextBox59.Text), CompareMethod.Binary) > 0 Then ListBox12.Items.Add(n.Text)
        Dim no As TreeNode
        For Each no In n.Nodes
            FinderNNN(no)
        Next
    End Function

    Private Sub ListBox12_DoubleClick(sender As Object, e As EventArgs) Handles ListBox12.DoubleClick

        ' NFI is cleared so that the root loop can stop at the first root whose subtree holds the
        ' chosen text.
        NFI = 0
        Dim n As TreeNode
        For Each n In TreeView1.Nodes
            FinderSel(n)
            If NFI = 1 Then GoTo oki
        Next
oki:

        ' Both lists are hidden and the search is cleared; the TextChanged that this raises does
        ' nothing on empty text.
        ListBox12.Visible = False
        ListBox2.Visible = False
        TextBox59.Text = ""


        TreeView1.Select()
        TreeView1.Focus()
    End Sub

    Private Sub ListBox12_Enter(sender As Object, e As EventArgs) Handles ListBox12.Enter
        If ListBox12.Items.Count >= 1 Then

            ' Entering the list preselects its first item so that Enter always has a target.
            ListBox12.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox12.KeyPress
        ' Escape hides and clears, while Enter (13) acts as a double-click.
        If Asc(e.KeyChar) = 27 Then
            ListBox12.Visible = False
            TextBox59.Text = ""
        ElseIf Asc(e.KeyChar) = 13 Then
            Call ListBox12_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' NFI is rewritten at every visited node. A match returns at once, before its children are
    ''' searched, and a recursive call that returns with NFI set to 1 skips the remaining siblings.
    ''' </summary>
    Public Function FinderSel(ByVal n As TreeNode)
        ' Because the first node in depth-first order with the text wins, duplicate texts always
        ' select the first one. Setting SelectedNode raises AfterSelect, which loads that record
        ' into the form.
        If ListBox12.SelectedItem = n.Text Then

            TreeView1.SelectedNode = n

            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Function
        Else
            NFI = 0
        End If


        Dim no As TreeNode
        For Each no In n.Nodes
            FinderSel(no)

            If NFI = 1 Then GoTo okif1
        Next

        Exit Function

okif1:
    End Function

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub Label61_Click(sender As Object, e As EventArgs) Handles Label61.Click
        ' After ExpandAll every node is open, so toggling each second-level node collapses it and
        ' leaves the roots and their direct children showing. nb is inverted on each click of this
        ' label and of Label24 and Label25.
        TreeView1.ExpandAll()
        Dim node As Windows.Forms.TreeNode
        For Each node In TreeView1.Nodes
            node.Expand()
        Next

        Dim nodel As Windows.Forms.TreeNode
        Dim others As Windows.Forms.TreeNode
        For Each nodel In TreeView1.Nodes
            For Each others In nodel.Nodes
                others.Toggle()
            Next

        Next


        nb = Not nb
    End Sub

    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click
        ' Expands the first two levels and then toggles each third-level node, so the result
        ' depends on earlier state; after a full expand it collapses them and shows three levels.
        Dim node As Windows.Forms.TreeNode
        Dim nodet As Windows.Forms.TreeNode
        For Each node In TreeView1.Nodes
            node.Expand()
        Next
        Dim nodel As Windows.Forms.TreeNode
        Dim others As Windows.Forms.TreeNode
        For Each nodel In TreeView1.Nodes
            For Each others In nodel.Nodes
                others.Expand()
            Next

        Next

        For Each node In TreeView1.Nodes

            For Each nodel In node.Nodes
                For Each nodet In nodel.Nodes
                    nodet.Toggle()
                Next

            Next
        Next


        nb = Not nb
    End Sub

    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click
        ' Does the same one level deeper: it expands three levels and toggles each fourth-level
        ' node.
        Dim node As Windows.Forms.TreeNode
        Dim nodet As Windows.Forms.TreeNode
        Dim others As Windows.Forms.TreeNode
        For Each node In TreeView1.Nodes
            node.Expand()
        Next
        Dim nodel As Windows.Forms.TreeNode
        For Each nodel In TreeView1.Nodes
            For Each others In nodel.Nodes
                others.Expand()
            Next

        Next

        For Each node In TreeView1.Nodes

            For Each nodel In node.Nodes

                For Each nodet In nodel.Nodes

                    nodet.Expand()
                Next
            Next
        Next

        For Each node In TreeView1.Nodes

            For Each nodel In node.Nodes
                For Each nodet In nodel.Nodes
                    For Each others In nodet.Nodes
                        others.Toggle()
                    Next

                Next

            Next
        Next
        nb = Not nb
    End Sub

    Private Sub Label26_Click(sender As Object, e As EventArgs) Handles Label26.Click
        ' Opens every level and, unlike the other depth labels, leaves nb unchanged.
        TreeView1.ExpandAll()

    End Sub

    ''' <summary>
    ''' An exact match among rows with mklfa8 = 0 returns with the list emptied and its visibility
    ''' unchanged; otherwise rows containing the text are listed. close_lan "1" or "3" lists mklfa2
    ''' and "2" lists mklfa10; any other value adds nothing, yet the list is still shown.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        Try
            ListBox2.Items.Clear()
            dname = TextBox16.Text.Trim()
            strSQL2 = "select * from mklfa where mklfa2 = @dname and mklfa8 =0 order by mklfa2 asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", If(dname, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                Return
            Else

                ' The typed text sits between two % wildcards, so empty text matches every row
                ' with mklfa8 = 0, and characters such as _ in the input act as LIKE patterns.
                strSQL2 = "select * from mklfa where mklfa2 like '%' + @dname + '%' and mklfa8 =0 order by mklfa2 asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", If(dname, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                ElseIf kk2 >= 0 Then
                    For ui3 = 0 To kk2

                        data_row2 = data_set2.Tables(0).Rows(ui3)
                        If close_lan = "1" Or close_lan = "3" Then : ListBox2.Items.Add(data_row2("mklfa2"))
                        ElseIf close_lan = "2" Then : ListBox2.Items.Add(data_row2("mklfa10"))

                        End If

                    Next
                    ListBox2.Visible = True

                    ListBox2.BringToFront()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2904")
        End Try
    End Sub

    ''' <summary>
    ''' On leaving, empty text hides the list, no match clears the box, one match replaces the text
    ''' with that row's value, and several matches open the list with focus on its first item.
    ''' </summary>
    Private Sub TextBox16_Leave(sender As Object, e As EventArgs) Handles TextBox16.Leave
        Try
            If TextBox16.Text = "" Then
                ListBox2.Visible = False
            Else
                ListBox2.Items.Clear()
                dname = TextBox16.Text.Trim()

                strSQL2 = "select * from mklfa where mklfa2 like '%' + @dname + '%' and mklfa8 =0 order by mklfa2 asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", If(dname, ""))
                data_set2 = New DataSet

                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox16.Text = ""
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)

                    ' For close_lan 1 or 3 the assigned mklfa2 is an exact match, so the
                    ' TextChanged that this raises returns without rebuilding the list.
                    If close_lan = "1" Or close_lan = "3" Then : TextBox16.Text = data_row2("mklfa2")
                    ElseIf close_lan = "2" Then : TextBox16.Text = data_row2("mklfa10")


                    End If
                    ListBox2.Visible = False
                ElseIf kk2 > 0 Then
                    For ui3 = 0 To kk2

                        data_row2 = data_set2.Tables(0).Rows(ui3)
                        If close_lan = "1" Or close_lan = "3" Then : ListBox2.Items.Add(data_row2("mklfa2"))
                        ElseIf close_lan = "2" Then : ListBox2.Items.Add(data_row2("mklfa10"))

                        End If

                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Select()
                    ListBox2.Focus()
                    ' Index 0 exists here because kk2 > 0 means at least two rows.
                    ListBox2.SetSelected(0, True)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2905")
        End Try
    End Sub

    Private Sub TextBox16_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox16.KeyPress
        ' Escape clears the box and keeps focus on it; Enter moves focus to ListBox2, whose Enter
        ' handler selects the first item.
        If Asc(e.KeyChar) = 27 Then
            ListBox2.Visible = False
            TextBox16.Text = ""
            TextBox16.Select()
            TextBox16.Focus()
        ElseIf Asc(e.KeyChar) = 13 Then
            ListBox2.Select()
            ListBox2.Focus()
        End If
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        ListBox2.Items.Clear()
        dname = TextBox16.Text.Trim()
        ' Lists every row with mklfa8 = 0 in mklfa2 order, whatever text has been typed.
        strSQL1 = "select * from mklfa where mklfa8 = 0 order by mklfa2 asc"
        Try

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox2.Visible = False
            ElseIf kk2 >= 0 Then
                For ui3 = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(ui3)
                    If close_lan = "1" Or close_lan = "3" Then : ListBox2.Items.Add(data_row2("mklfa2"))
                    ElseIf close_lan = "2" Then : ListBox2.Items.Add(data_row2("mklfa10"))

                    End If

                Next
                ListBox2.Visible = True

                ListBox2.BringToFront()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2906")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        ' The chosen item's text raises TextBox16's TextChanged, which finds an exact match for
        ' mklfa2 values and so leaves the list alone.
        TextBox16.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then

            ListBox2.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Escape clears and returns to TextBox16; Enter commits the selection through the
        ' double-click handler.
        If Asc(e.KeyChar) = 27 Then
            ListBox2.Visible = False
            TextBox16.Text = ""
            TextBox16.Select()
            TextBox16.Focus()

        End If
        If Asc(e.KeyChar) = 13 Then
            Call ListBox2_DoubleClick(sender, e)
        End If

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Rows whose mklfa9 equals select_k count as children, and any such row blocks the
            ' delete; for example, two children give kk1 = 1 and the warning.
            strSQL1 = "select * from mklfa where mklfa9 = @select_k order by mklfa4"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@select_k", If(select_k, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                MsgBox("لا يمكن حذف مركز كلفة رئيسي يحتوي على مراكز فرعية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' Both confirmations must return OK; any other answer stops before anything is
            ' changed.
            If (MessageBox.Show("هل تريد حذف مركز الكلفة بالتاكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK) Then Exit Sub

            If (MessageBox.Show("سيتم الغاء مركز الكلفة من جميع الحركات المرتبطة به", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK) Then Exit Sub
            ' The row is deleted before its references are cleared, and the tree is reloaded last.
            ' A failure in any step ends the sequence in the Catch, which reports it, leaving the
            ' earlier steps applied.
            Call delet_record10("mklfa", "mklfa2", select_k)
            ' Each call passes a table, a column, old_name and an empty string to tta. old_name
            ' equals select_k only when AfterSelect found a row.
            Call tta("bond1", "bon1", old_name, "")
            Call tta("bond2", "bon1", old_name, "")
            Call tta("bond3", "bon1", old_name, "")
            Call tta("bond4", "bon1", old_name, "")
            Call tta("bond6", "bon1", old_name, "")
            Call tta("bill2", "bill7", old_name, "")
            Call tta("bill", "bill7", old_name, "")
            Call tta("bill3", "bill7", old_name, "")
            Call tta("bill4", "bill7", old_name, "")
            Call tta("bill5", "bill7", old_name, "")
            Call tta("bill9", "bill907", old_name, "")

            Call tta("drarador006", "taa14", old_name, "")
            Call tta("bill12", "bill7", old_name, "")
            ' The tree is reloaded only after every tta call has run.
            Call lod_tree()
            MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            ' delet_record10 shows its own message and then rethrows, so a failed delete gives two
            ' messages and no tta calls are made.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "تنبيه")
        Finally
            ' Finally restores the cursor on every path, including the Exit Sub calls inside the
            ' Try.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Joins the table and column names into the SQL text and binds only the value as a parameter.
    ''' Errors, including a failed Open, are shown and swallowed here, and the connection is closed
    ''' in Finally.
    ''' </summary>
    Sub delet_record100(table_name As String, t1 As String, t2 As String)
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            Dim sSQL As String = "delete from " & table_name & " where " & t1 & " = @value"
            Dim myCMd As New SqlClient.SqlCommand(sSQL, oCmd.Connection)
            myCMd.Parameters.AddWithValue("@value", If(t2, ""))
            oCmd.Connection.Open()
            myCMd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4010")

        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' The connection opens outside the Try, so an open failure reaches the caller directly; a
    ''' failure during execution is shown and then rethrown so that the caller stops.
    ''' </summary>
    Sub delet_record10(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        ' Every row whose column equals the value is deleted, so two mklfa rows both named "X" are
        ' removed together.
        Dim sSQL As String = "delete from " & table_name & " where " & t1 & " = @value "
        Dim myCMd As New SqlClient.SqlCommand(sSQL, oCmd.Connection)
        myCMd.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            myCMd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2907")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
