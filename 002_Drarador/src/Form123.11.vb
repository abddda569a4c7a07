' Handlers for a tree of employee cards: the tree can be searched, expanded to chosen depths and
' right-clicked to open a menu that switches to a group tab (TabPage2) or an item tab (TabPage3)
' and prefills a new id from new_id. Deletion starts at ToolStripButton3, passes a permission
' check on uempd and a confirmation, and then runs delet_grup or delet_mat, which query the
' employee table, call delet_record10 or delet_table, and reload the tree with lode_tree. These
' methods share state: selected_mat holds the key of the current card, close_lan picks Arabic
' ("1", "3") or English ("2") messages, and the query, adapter, dataset and oCmd fields are
' reused, so each call overwrites the last one's results. delet_record10 reports failure only
' through delet_record10_failed, which delet_grup reads before dropping a table.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar.Rendering
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms

Imports DevComponents.DotNetBar
Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With TextBox4 empty, this lists the acom value of every matching treetable row in ListBox2,
    ''' sorted by aname; otherwise it reruns the TextBox4_TextChanged filter. Either way the caret
    ''' then goes to the end of TextBox4 so typing continues.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If TextBox4.Text.Trim = "" Then
            ListBox2.Items.Clear()
            ' AND binds tighter than OR, so the clause means four (aend, cchek) pairs; for
            ' example, a row with aend '1' and cchek 2 is not returned.
            query1 = "select * from treetable where aend = '1' AND cchek = 0 or aend = '2' AND cchek = 0 OR aend = '1' AND cchek = 1 OR aend = '2' AND cchek = 1 order by aname asc"
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index; with no rows it is -1, the loop does not run, and
            ' ListBox2 is left cleared and its visibility unchanged.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ListBox2.Items.Clear()
            For jk As Integer = 0 To kk1
                data_row = data_set1.Tables(0).Rows(jk)
                ListBox2.Items.Add(data_row("acom"))
                ListBox2.Visible = True
                ListBox2.BringToFront()
            Next
        Else
            TextBox4_TextChanged(sender, e)
        End If
        TextBox4.Focus()
        TextBox4.SelectionStart = TextBox4.Text.Length
        TextBox4.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Each of these change handlers sets its paired label's back colour to Transparent.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        Label22.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        Label88.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        Label87.BackColor = Color.Transparent
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        Dim date1 As DateTime = DateTimePicker1.Value
        Dim yy1 As Integer = date1.Year
        Dim mm1 As Integer = date1.Month
        Dim dd1 As Integer = date1.Day

        Dim date2 As DateTime = DateTimePicker2.Value
        Dim yy2 As Integer = date2.Year
        Dim mm2 As Integer = date2.Month
        Dim dd2 As Integer = date2.Day
        ' tr receives DateTimePicker2's day, month and year first, then DateTimePicker1's; keep
        ' this argument order when changing either picker.
        Label31.Text = tr(dd2, mm2, yy2, dd1, mm1, yy1)

        DateTimePicker15.Value = DateTimePicker2.Value
    End Sub

    ''' <summary>
    ''' If no tree node is selected, SelectedNode is Nothing and reading its Text throws; the Catch
    ''' shows the message and the remaining fields stay unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try

            TabControl1.SelectTab(TabPage3)
            ToolStripButton1_Click(sender, e)
            new_neme = TreeView1.SelectedNode.Text.Trim
            ' new_id gets the trimmed node text, the current TextBox19 text and "M", and its
            ' result replaces TextBox19.
            TextBox19.Text = new_id(new_neme, TextBox19.Text.Trim, "M")

            ' The delete handlers key on selected_mat, so clearing it drops the card chosen
            ' before.
            selected_mat = ""
            ComboBox6.Text = new_neme
            ListBox2.Visible = False
            TextBox18.Select()
            TextBox18.Focus()

            ' The remaining inputs are reset to their defaults for a new entry.
            RadioButton3.Checked = True
            ComboBox12.Text = "كل الفروع"
            TextBox47.Text = ""
            TextBox4.Text = ""
            TextBox69.Text = ""
            TextBox49.Text = 0
            RadioButton1.Checked = True
            RadioButton9.Checked = True
            CheckBox8.Checked = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2967")

        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try

            TabControl1.SelectTab(TabPage2)
            ToolStripButton1_Click(sender, e)
            new_neme = TreeView1.SelectedNode.Text.Trim
            ' TextBox3 is read here before the next line overwrites it with the node text, so
            ' new_id sees the previous TextBox3 value.
            TextBox1.Text = new_id(new_neme, TextBox3.Text.Trim, "G")
            TextBox3.Text = new_neme
            ListBox1.Visible = False
            TextBox2.Select()
            TextBox2.Focus()
            selected_mat = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1413")

        End Try
    End Sub

    ''' <summary>
    ''' Both mouse buttons select the node under the pointer; only the right button also shows
    ''' ContextMenuStrip1 and enables its items according to chh.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        If e.Button = MouseButtons.Right Then
            Try

                If e.Button = MouseButtons.Right Then
                    Dim clickPoint As New Point(e.X, e.Y)

                    Dim node As TreeNode = TreeView1.GetNodeAt(clickPoint)

                    ' A right click does not move the selection in a WinForms TreeView, so the
                    ' node is found by hit-testing and selected here.
                    If TreeView1.SelectedNode IsNot node Then
                        TreeView1.SelectedNode = node
                    End If

                    Me.Refresh()
                    ' Refresh and DoEvents paint the new selection before the menu appears.
                    Application.DoEvents()

                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1412")

            End Try

            Dim h As String
            h = TreeView1.SelectedNode.Text
            ContextMenuStrip1.Visible = True
            Dim x As Integer
            Dim y As Integer
            x = Cursor.Position.X
            y = Cursor.Position.Y
            ' The menu sits 190 pixels left of and 14 below the cursor in screen coordinates; a
            ' cursor at (500, 300) puts it at (310, 314).
            ContextMenuStrip1.Location = New Point(x - 190, y + 14)

            ' chh "2" enables only ToolStripMenuItem2, "3" enables only ToolStripMenuItem5, and
            ' "0" or "1" disables both; any other value leaves both as they were.
            If chh = "0" Then
                ToolStripMenuItem2.Enabled = False ' الاضافة
                ToolStripMenuItem5.Enabled = False 'المواد
            ElseIf chh = "1" Then
                ToolStripMenuItem2.Enabled = False
                ToolStripMenuItem5.Enabled = False
            ElseIf chh = "2" Then
                ToolStripMenuItem2.Enabled = True
                ToolStripMenuItem5.Enabled = False
            ElseIf chh = "3" Then
                ToolStripMenuItem2.Enabled = False
                ToolStripMenuItem5.Enabled = True

            End If

        ElseIf e.Button = MouseButtons.Left Then
            Try
                If e.Button = MouseButtons.Left Then
                    Dim clickPoint As New Point(e.X, e.Y)
                    Dim node As TreeNode = TreeView1.GetNodeAt(clickPoint)
                    If TreeView1.SelectedNode IsNot node Then
                        TreeView1.SelectedNode = node
                    End If

                    Me.Refresh()
                    Application.DoEvents()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1412")

            End Try
            Dim h As String
            h = TreeView1.SelectedNode.Text
            Return
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' uempd 0 blocks deletion with a message in the current language. A close_lan value other than
    ''' "1", "2" or "3" shows no confirmation, and the delete proceeds.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            If uempd = 0 Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("عذراً أنت لاتملك صلاحية الحذف", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ElseIf close_lan = "2" Then
                    MsgBox("Sorry you do not have permission to delete", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

                End If
                Exit Sub
            Else

                If close_lan = "1" Or close_lan = "3" Then
                    If MessageBox.Show("هل تريد حذف هذه البطاقة", "تنبيه",
                      MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                      MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                        Exit Sub
                    End If

                ElseIf close_lan = "2" Then
                    If MessageBox.Show("Are you sure you want to delete this card", "Warning",
                   MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                        Exit Sub
                    End If

                End If

                ' This branch follows the tab that is showing. When TabPage2 is shown but Panel1
                ' is disabled, nothing is deleted.
                If TabControl1.SelectedTab Is TabPage2 Then
                    If Panel1.Enabled = True Then
                        delet_grup()

                    End If

                Else
                    ' delet_mat runs for any tab other than TabPage2, and the form is then reset
                    ' through ToolStripButton1_Click.
                    delet_mat()
                    ToolStripButton1_Click(sender, e)

                End If
            End If

            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4473")
        Finally
            ' Finally also runs on the Exit Sub paths, so the progress bar is zeroed after every
            ' outcome, including a cancelled confirmation.
            ProgressBar1.Value = 0
        End Try
    End Sub

    ''' <summary>
    ''' Looks up employee rows whose ecom equals selected_mat. With exactly one row, it deletes by
    ''' ecom only when chek is "0" and otherwise explains the card has movements. With several rows,
    ''' it deletes only the first row by its serial. With none, it does nothing.
    ''' </summary>
    Sub delet_mat()
        Try
            strSQL11 = "select * from employee where ecom = @ecom"
            data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@ecom", selected_mat)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' kk11 is the row count minus one, so 0 means exactly one row; with 3 rows kk11 is 2,
            ' and the first row's serial is deleted.
            If kk11 = 0 Then

                data_row11 = data_set11.Tables(0).Rows(kk11)
                ch = (data_row11("chek"))
            ElseIf kk11 > 0 Then
                data_row11 = data_set11.Tables(0).Rows(0)
                ch = (data_row11("serial"))
                delet_record10("employee", "serial", ch)
                lode_tree()
                Exit Sub
            Else
                Exit Sub
            End If

            If ch = "0" Then
                delet_record10("employee", "ecom", selected_mat)
                lode_tree()

            ElseIf close_lan = "1" Then
                MsgBox("لا يمكن حذف بطاقة الموظف هذه لأنها تحتوي على حركات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

            ElseIf close_lan = "2" Then
                MsgBox("Card can not delete this Officer because they contain the movement ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

            ElseIf close_lan = "3" Then
                MsgBox("لا يمكن حذف بطاقة الموظف هذه لأنها تحتوي على حركات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1663")

        End Try
    End Sub

    ''' <summary>
    ''' Deletes a group card: it refuses if any employee has eprime equal to selected_mat, so only
    ''' empty groups go. It then records the parent key, deletes the row and drops the table named
    ''' by Modify_table applied three times. If the parent has no children left, it calls
    ''' update_record3 on the parent.
    ''' </summary>
    Sub delet_grup()
        Try
            ProgressBar1.Value = 20
            query1 = "select * from employee where eprime = @eprime"
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@eprime", selected_mat)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' The empty branch means no children were found, so execution continues to the delete.
            If kk1 < 0 Then
            ElseIf kk1 >= 0 Then
                If close_lan = "1" Then
                    MsgBox("عذراً لا يمكن حذف بطاقة القسم لأنها تحتوي على اقسام فرعية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ElseIf close_lan = "2" Then
                    MsgBox("Sorry can not be deleted ABG card because they contain a subset cards", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

                ElseIf close_lan = "3" Then
                    MsgBox("عذراً لا يمكن حذف بطاقة القسم لأنها تحتوي على اقسام فرعية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                End If
                Exit Sub
            End If

            query1 = "select * from employee where ecom = @ecom"
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@ecom", selected_mat)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
            ElseIf kk1 >= 0 Then
                ' If several rows match, the last row's eprime is used; if none match, num is not
                ' assigned and keeps its earlier value.
                data_row1 = data_set1.Tables(0).Rows(kk1)
                num = data_row1("eprime")
            End If

            delet_record10("employee", "ecom", selected_mat)
            ' The table drop and parent update are skipped when the row delete failed, so the
            ' table is never dropped while its card row remains.
            If delet_record10_failed Then Exit Sub
            ' Each Modify_table result is fed into the next call, and the third result becomes the
            ' table name.
            nname = Modify_table(selected_mat)
            nname = Modify_table(nname)
            nname = Modify_table(nname)
            delet_table(nname)

            query2 = "select * from employee where eprime = @eprime"
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(query2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@eprime", num)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' update_record3 runs only when the parent now has zero child rows.
            If kk2 < 0 Then
                update_record3("employee", 3, num)
            End If
            ProgressBar1.Value = 75
            lode_tree()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1668")

        End Try
    End Sub

    ''' <summary>
    ''' Opens its own connection through the shared oCmd field, runs DROP TABLE, shows any error,
    ''' and closes the connection in Finally.
    ''' </summary>
    Sub delet_table(ByVal table_name As String)
        Try
            oCmd = New SqlCommand

            oCmd.Connection = New SqlConnection(CSUD)
            Dim oCmd_1 As New SqlCommand("", oCmd.Connection)
            Dim strsql As String
            oCmd.Connection.Open()

            ' A table name cannot be passed as a SQL parameter, so table_name is placed in the
            ' statement text directly.
            strsql = "drop table " & table_name
            oCmd_1.CommandText = strsql
            oCmd_1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1423")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Cleared at the start of every delet_record10 call and set only in its Catch, so it always
    ''' reflects the most recent call.
    ''' </summary>
    Private delet_record10_failed As Boolean

    Sub delet_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        delet_record10_failed = False
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The table and column names are concatenated into the statement, while the value is bound
        ' as the string parameter @value.
        Dim Qstring As String = "delete from " & table_name & " where " & t1 & " = @value"
        Dim oCmd1 As New SqlCommand(Qstring, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@value", t2)
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1443")
            delet_record10_failed = True

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Label7.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Each edit rebuilds ListBox12 with every node, at any depth, whose text contains the trimmed
    ''' search text; the list is shown for one or more matches and hidden for none. Empty text
    ''' leaves the previous list as it is.
    ''' </summary>
    Private Sub TextBox21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        If TextBox21.Text.Trim = "" Then Exit Sub
        ListBox12.Items.Clear()
        For Each Node As TreeNode In TreeView1.Nodes
            FinderNNN(Node)
        Next
        If ListBox12.Items.Count = 0 Then
            ListBox12.Visible = False
        ElseIf ListBox12.Items.Count = 1 Then

            ListBox12.Visible = True
            ListBox12.BringToFront()

        ElseIf ListBox12.Items.Count > 1 Then

            ListBox12.Visible = True
            ListBox12.BringToFront()

        End If
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(27) Then  'Escape closes the search list
            ListBox12.Visible = False
            TextBox21.Text = ""
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' On leaving, the same search runs. With no match, a message appears and focus moves to
    ''' TextBox1. Otherwise the first item is selected and ListBox12 takes focus, so the keyboard
    ''' can pick a match right away.
    ''' </summary>
    Private Sub TextBox21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.Leave
        If TextBox21.Text.Trim = "" Then Exit Sub
        ListBox12.Items.Clear()
        For Each Node As TreeNode In TreeView1.Nodes
            FinderNNN(Node)
        Next
        If ListBox12.Items.Count = 0 Then
            MsgBox("كلمة البحث غير موجودة !", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.MsgBoxRtlReading, "بحث دليل")

            TextBox1.Focus()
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
    End Sub

    ''' <summary>
    ''' A depth-first walk adds a node's text before its children's, so the list follows tree order.
    ''' A text occurring in several nodes is listed once per node. The function returns no value.
    ''' </summary>
    Public Function FinderNNN(n As TreeNode)
        If InStr(1, n.Text, Trim(TextBox21.Text)) > 0 Then
            ListBox12.Items.Add(n.Text)
        End If

        For Each Node As TreeNode In n.Nodes
            FinderNNN(Node)
        Next
    End Function

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        TreeView1.CollapseAll()
    End Sub

    ''' <summary>
    ''' After levels one and two are expanded, each third-level node is toggled, so repeated clicks
    ''' alternately open and close the third level; nb flips on each click.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

        For Each Node As TreeNode In TreeView1.Nodes
            Node.Expand()
        Next

        For Each Node As TreeNode In TreeView1.Nodes
            For Each Node2 As TreeNode In Node.Nodes
                Node2.Expand()
            Next
        Next

        For Each Node As TreeNode In TreeView1.Nodes
            For Each Node2 As TreeNode In Node.Nodes
                For Each Node3 As TreeNode In Node2.Nodes
                    Node3.Toggle()
                Next
            Next
        Next
        nb = Not nb

    End Sub

    ''' <summary>
    ''' This works like Label24 but one level deeper: levels one to three are expanded and
    ''' fourth-level nodes are toggled on each click.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        For Each Node As TreeNode In TreeView1.Nodes
            Node.Expand()
        Next

        For Each Node As TreeNode In TreeView1.Nodes
            For Each Node2 As TreeNode In Node.Nodes
                Node2.Expand()
            Next
        Next

        For Each Node As TreeNode In TreeView1.Nodes
            For Each Node2 As TreeNode In Node.Nodes
                For Each Node3 As TreeNode In Node2.Nodes
                    Node3.Expand()
                Next
            Next
        Next

        For Each Node As TreeNode In TreeView1.Nodes
            For Each Node2 As TreeNode In Node.Nodes
                For Each Node3 As TreeNode In Node2.Nodes
                    For Each Node4 As TreeNode In Node3.Nodes
                        Node4.Toggle()
                    Next
                Next
            Next
        Next
        nb = Not nb

    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        TreeView1.ExpandAll()
    End Sub

    ''' <summary>
    ''' ExpandAll opens every node, so toggling the second level then closes it. The result shows
    ''' the roots open and the second-level nodes collapsed.
    ''' </summary>
    Private Sub Label61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label61.Click
        TreeView1.ExpandAll()
        For Each Node As TreeNode In TreeView1.Nodes
            Node.Expand()
        Next

        For Each Node As TreeNode In TreeView1.Nodes
            For Each Node2 As TreeNode In Node.Nodes
                Node2.Toggle()
            Next
        Next
        nb = Not nb

    End Sub


End Class
