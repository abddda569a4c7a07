' Manages a tree of named entries on this form. A right-click selects the node under the pointer
' and looks up that name in treetable1; the row's mchek value decides which of two context menu
' entries are enabled. Those entries switch tabs, may map the node name through ListView2 when
' ttranim1 is "rr", and fill id and name boxes from new_id. All lookups share form-level fields
' such as query1, data_adapter1, data_set1, kk1, ch and new_neme, so each query overwrites what
' the previous one left. select_node1 finds a node by its text and uses NFI as a found flag across
' its recursion.
Imports System.Data.SqlClient
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Depth-first search from n that selects and expands the first node, in preorder, whose text
    ''' equals t1. NFI is set to 1 on a match and reset to 0 at each non-matching node, so after a
    ''' child call returns, each level checks NFI and stops. For example, if a grandchild matches,
    ''' the child's loop exits, then n's loop exits too.
    ''' </summary>
    Public Sub select_node1(ByVal n As TreeNode, ByVal t1 As String)
        Dim c As TreeNode
        If t1 = n.Text Then
            TreeView1.SelectedNode = n
            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Sub
        Else
            NFI = 0
        End If
        For Each c In n.Nodes
            select_node1(c, t1)
            If NFI = 1 Then
                Exit Sub
            End If
        Next
    End Sub
    Private Sub TreeView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.Click
        Try
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False


            ' code_sub runs only while a material is pending, and both menu handlers clear
            ' selected_mat to "".
            If selected_mat <> "" Then
                Call code_sub(selected_mat)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3027")
        End Try
    End Sub

    Private Sub TreeView1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.Enter

    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        If e.Button = MouseButtons.Right Then
            Try
                If e.Button = MouseButtons.Right Then
                    Dim ClickPos As System.Drawing.Point
                    ClickPos = New Point(e.X, e.Y)
                    Dim TheNode As TreeNode = TreeView1.GetNodeAt(ClickPos)
                    ' The node under the pointer is selected first so the menu and lookup act on
                    ' the clicked node rather than the earlier selection; Refresh and DoEvents
                    ' repaint before the query runs.
                    If TreeView1.SelectedNode IsNot TheNode Then
                        TreeView1.SelectedNode = TheNode
                    End If
                    Me.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1412")
            End Try
            Dim jj As String
            jj = TreeView1.SelectedNode.Text
            ContextMenuStrip1.Visible = True
            query1 = "select * from treetable1 where mcom=@mcom"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mcom", jj)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' Row count minus one indexes the last matching row. With no rows kk1 is -1, and ch
            ' keeps whatever value the previous lookup left.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ch = data_row1("mchek")
            End If
            Dim xp, yp As Integer
            xp = Cursor.Position.X
            yp = Cursor.Position.Y
            ' The menu is placed 190 pixels left of and 14 pixels below the cursor's screen
            ' position.
            ContextMenuStrip1.Location = New Point(xp - 190, yp + 14)
            ' mchek drives the menu: 0 enables both items, 2 only ToolStripMenuItem2, 3 only
            ' ToolStripMenuItem5, and 1 or 4 neither. Any other value leaves the previous Enabled
            ' states unchanged.
            If ch = 0 Then
                ToolStripMenuItem2.Enabled = True
                ToolStripMenuItem5.Enabled = True
            ElseIf ch = 1 Then
                ToolStripMenuItem2.Enabled = False
                ToolStripMenuItem5.Enabled = False
            ElseIf ch = 2 Then
                ToolStripMenuItem5.Enabled = False
                ToolStripMenuItem2.Enabled = True
            ElseIf ch = 3 Then
                ToolStripMenuItem2.Enabled = False
                ToolStripMenuItem5.Enabled = True
            ElseIf ch = 4 Then
                ToolStripMenuItem2.Enabled = False
                ToolStripMenuItem5.Enabled = False
            End If

        ElseIf e.Button = MouseButtons.Left Then
            Try
                If e.Button = MouseButtons.Left Then
                    Dim ClickPos As System.Drawing.Point
                    ClickPos = New Point(e.X, e.Y)
                    Dim TheNode As TreeNode = TreeView1.GetNodeAt(ClickPos)
                    If TreeView1.SelectedNode IsNot TheNode Then
                        TreeView1.SelectedNode = TheNode
                    End If
                    Me.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1412")
            End Try
            Dim jj As String
            jj = TreeView1.SelectedNode.Text

        End If
    End Sub
    ''' <summary>
    ''' Runs the same lookup on the trimmed name and copies the last row's mnumber and mprime into
    ''' number1 and prim1. When no row matches, both keep their previous values.
    ''' </summary>
    Sub new_sub(ByVal names As String)
        query1 = "select * from treetable1 where mcom=@mcom"
        data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@mcom", names.Trim)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            number1 = data_row1("mnumber").ToString
            prim1 = data_row1("mprime")
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            TabControl1.SelectTab(TabPage2)
            ToolStripButton6_Click(sender, e)
            new_neme = Me.TreeView1.SelectedNode.Text.Trim
            ' In "rr" mode the node text is matched against ListView2's second column and replaced
            ' by the first column of the first matching row. If no row matches, the node text is
            ' used unchanged.
            If ttranim1 = "rr" Then
                For i As Integer = 0 To ListView2.Items.Count - 1
                    lst_tree_1 = ListView2.Items(i).SubItems(0).Text.ToString
                    lst_tree_2 = ListView2.Items(i).SubItems(1).Text.ToString
                    If new_neme = lst_tree_2 Then
                        new_neme = lst_tree_1
                        Exit For
                    End If
                Next
            End If
            ' new_id is given TextBox3's previous content, because TextBox3 is only overwritten
            ' with the name after this call.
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

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            TabControl1.SelectTab(TabPage3)
            ToolStripButton6_Click(sender, e)
            new_neme = TreeView1.SelectedNode.Text.Trim
            If ttranim1 = "rr" Then
                For i As Integer = 0 To ListView2.Items.Count - 1
                    lst_tree_1 = ListView2.Items(i).SubItems(0).Text.ToString
                    lst_tree_2 = ListView2.Items(i).SubItems(1).Text.ToString
                    If new_neme = lst_tree_2 Then
                        new_neme = lst_tree_1
                        Exit For
                    End If
                Next
            End If
            ' new_id is given TextBox19's current value, which its result then replaces.
            TextBox19.Text = new_id(new_neme, TextBox19.Text.Trim, "M")
            selected_mat = ""
            TextBox16.Text = new_neme
            ListBox2.Visible = False
            TextBox18.Select()
            TextBox18.Focus()
            ' AND binds tighter than OR, so this returns rows for new_neme whose mchek is 3 or 0,
            ' the same values that enable this menu item. Because the rows are sorted by mname
            ' ascending, kk2 picks the row with the highest mname.
            strSQL2 = "select * from treetable1 where mcom =@mcom AND mchek = 3 OR mcom =@mcom AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", new_neme)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                Label125.Text = data_row2.Item("trem57")
                Label128.Text = data_row2.Item("trem58")
                Label133.Text = data_row2.Item("trem59")
            End If

            ' This only ever checks CheckBox6; an unchecked CheckBox4 leaves CheckBox6 as it was.
            If CheckBox4.Checked = True Then
                CheckBox6.Checked = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1393")
        End Try
    End Sub

    ''' <summary>
    ''' Returns "int" only when t1 is exactly one digit from "0" to "9", and "st" otherwise. For
    ''' example, "7" gives "int", while "12", "" and " 7" give "st". The result is also left in the
    ''' shared field nt.
    ''' </summary>
    Function cutnum(ByVal t1 As String)

        If t1 = "0" Then
            nt = "int"
        ElseIf t1 = "1" Then
            nt = "int"
        ElseIf t1 = "2" Then
            nt = "int"
        ElseIf t1 = "3" Then
            nt = "int"
        ElseIf t1 = "4" Then
            nt = "int"
        ElseIf t1 = "5" Then
            nt = "int"
        ElseIf t1 = "6" Then
            nt = "int"
        ElseIf t1 = "7" Then
            nt = "int"
        ElseIf t1 = "8" Then
            nt = "int"
        ElseIf t1 = "9" Then
            nt = "int"
        Else
            nt = "st"
        End If

        cutnum = nt
    End Function

End Class
