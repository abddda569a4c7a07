' Shows the rows of table libraw03 as a tree and lets the user start and save group entries on one
' tab and design entries on another. lode_tree reads every row in one query and builds the tree
' depth by depth, keeping the last node added at each depth in fields so that later rows can
' attach under it; it runs when the form loads and again after a group is inserted. The new-entry
' button clears the fields of a tab and sets an "n" flag. The save button and the Exited event of
' Process2 both run one save handler, which validates the fields, asks for confirmation in the
' language chosen by close_lan, and writes through save_grop. save_grop passes 150 positional
' values to insert_record01, which builds a parameterized INSERT.
Imports System.Data.SqlClient

Partial Public Class Form48
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' lode_tree assigns this list to the tree, and the image indices 0 to 3 it sets on nodes refer
    ''' to entries in this list.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Query state for lode_tree; each reload replaces all four values.
    ''' </summary>
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As DataSet
    Dim data_row1 As DataRow
    Dim strSQL1 As String
    ''' <summary>
    ''' Index of the last row read, or -1 when the query returns no rows, so the row loop then never
    ''' runs.
    ''' </summary>
    Dim kk1 As Integer
    ''' <summary>
    ''' Set to "n" by new_mat to mark the design entry as new.
    ''' </summary>
    Public new_card_m As String
    ''' <summary>
    ''' Set to "n" by new_grop; the save handler inserts a group when it equals "n" and takes the
    ''' update branch for any other value.
    ''' </summary>
    Public new_card_g As String

    ''' <summary>
    ''' Last node added at each depth, from depth 1 (name_node) to depth 7 (name_node6); each one is
    ''' the parent for the following rows one level deeper, until another row of its own depth
    ''' replaces it.
    ''' </summary>
    Dim name_node As TreeNode
    Dim name_node1 As TreeNode
    Dim name_node2 As TreeNode
    Dim name_node3 As TreeNode
    Dim name_node4 As TreeNode
    Dim name_node5 As TreeNode
    Dim name_node6 As TreeNode

    ''' <summary>
    ''' One-shot flag: when it is 1, lode_tree selects the first root and then resets it to 0.
    ''' </summary>
    Dim doo As Integer

    Public Sub lode_tree()
        Dim my_name As String
        Try
            TreeView1.Nodes.Clear()
            ' Progress runs 50 before the query and 80 after the fill, then follows ppr per row,
            ' and the Finally block sets it back to 0.
            ProgressBar1.Value = 50

            TreeView1.ImageList = ImageList1

            ' The sort order must place every row after the row of its parent level, because each
            ' row attaches to whatever node was added last one level up.
            strSQL1 = "select * from libraw03 order by taa06 asc,taa02 asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, Module1.CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' An empty result gives -1 here, so the tree stays empty and both counters show 0.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ProgressBar1.Value = 80

            Dim ttt1 As Integer = 0
            Dim ttt2 As Integer = 0

            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' Type "1" rows are counted into ttt1 and types "2" or "3" into ttt2; other types
                ' are counted nowhere. Example: rows of types 1, 2, 3 and 4 give Label5 = 1 and
                ' Label22 = 2.
                If data_row1("taa07") = "1" Then
                    ttt1 = ttt1 + 1
                ElseIf data_row1("taa07") = "2" Or data_row1("taa07") = "3" Then
                    ttt2 = ttt2 + 1
                End If

                ' Sppr gets the current index and the last index, and the bar then takes the value
                ' of ppr.
                Sppr(i, kk1)
                ProgressBar1.Value = ppr

                Dim node_type As Integer
                ' taa07 must convert to an integer; a value that cannot raises an exception, and
                ' the outer handler reports it after the tree is partly built.
                node_type = data_row1("taa07")
                Dim name_level As String = data_row1("taa08").ToString
                Dim _Arabic As String = data_row1("taa03").ToString
                Dim _English As String = data_row1("taa04").ToString

                ' taa08 is held as text but compared with numbers, so VB converts it, and a value
                ' such as "01" counts as level 1. Levels outside 1 to 7 add no node, but the row
                ' is still counted and still moves the bar.
                If name_level = 1 Then
                    ' close_lan "1" or "3" takes taa03 and "2" takes taa04; any other value keeps
                    ' my_name from the previous row, or Nothing on the first row.
                    If close_lan = "1" Or close_lan = "3" Then
                        my_name = _Arabic
                    ElseIf close_lan = "2" Then
                        my_name = _English
                    End If

                    ' Becomes the parent of the following level-2 rows until the next level-1 row.
                    name_node = TreeView1.Nodes.Add(my_name)
                    name_node.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node.ForeColor = Color.Red


                    ' Types 0, 2 and 3 share image 0, type 1 uses image 1, type 4 uses image 3 and
                    ' type 5 uses image 2; any other type keeps the node's default index.
                    If node_type = 0 Then
                        name_node.ImageIndex = 0
                    ElseIf node_type = 1 Then
                        name_node.ImageIndex = 1
                    ElseIf node_type = 2 Then
                        name_node.ImageIndex = 0
                    ElseIf node_type = 3 Then
                        name_node.ImageIndex = 0
                    ElseIf node_type = 4 Then
                        name_node.ImageIndex = 3
                    ElseIf node_type = 5 Then
                        name_node.ImageIndex = 2
                    End If

                ElseIf name_level = 2 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        my_name = _Arabic
                    ElseIf close_lan = "2" Then
                        my_name = _English
                    End If

                    ' Needs a level-1 row earlier in the result; without one, name_node is Nothing
                    ' and the Nodes access throws, ending the load. Example: levels 1, 2, 2, 1, 2
                    ' put the first two level-2 nodes under the first root and the last one under
                    ' the second root.
                    name_node1 = name_node.Nodes.Add(my_name)
                    name_node1.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node1.ForeColor = Color.ForestGreen

                    If node_type = 0 Then
                        name_node1.ImageIndex = 0
                    ElseIf node_type = 1 Then
                        name_node1.ImageIndex = 1
                    ElseIf node_type = 2 Then
                        name_node1.ImageIndex = 0
                    ElseIf node_type = 3 Then
                        name_node1.ImageIndex = 0
                    ElseIf node_type = 4 Then
                        name_node1.ImageIndex = 3
                    ElseIf node_type = 5 Then
                        name_node1.ImageIndex = 2
                    End If

                ElseIf name_level = 3 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        my_name = _Arabic
                    ElseIf close_lan = "2" Then
                        my_name = _English
                    End If

                    ' Same pattern one level deeper: the parent is the most recent level-2 node,
                    ' so a level-3 row needs a level-2 row before it.
                    name_node2 = name_node1.Nodes.Add(my_name)
                    name_node2.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node2.ForeColor = Color.Indigo

                    If node_type = 0 Then
                        name_node2.ImageIndex = 0
                    ElseIf node_type = 1 Then
                        name_node2.ImageIndex = 1
                    ElseIf node_type = 2 Then
                        name_node2.ImageIndex = 0
                    ElseIf node_type = 3 Then
                        name_node2.ImageIndex = 0
                    ElseIf node_type = 4 Then
                        name_node2.ImageIndex = 3
                    ElseIf node_type = 5 Then
                        name_node2.ImageIndex = 2
                    End If

                ElseIf name_level = 4 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        my_name = _Arabic
                    ElseIf close_lan = "2" Then
                        my_name = _English
                    End If

                    name_node3 = name_node2.Nodes.Add(my_name)
                    name_node3.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    ' Only levels 1, 2 and 4 have their own colours; levels 3, 5, 6 and 7 all use
                    ' Indigo.
                    name_node3.ForeColor = Color.Firebrick

                    If node_type = 0 Then
                        name_node3.ImageIndex = 0
                    ElseIf node_type = 1 Then
                        name_node3.ImageIndex = 1
                    ElseIf node_type = 2 Then
                        name_node3.ImageIndex = 0
                    ElseIf node_type = 3 Then
                        name_node3.ImageIndex = 0
                    ElseIf node_type = 4 Then
                        name_node3.ImageIndex = 3
                    ElseIf node_type = 5 Then
                        name_node3.ImageIndex = 2
                    End If

                ElseIf name_level = 5 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        my_name = _Arabic
                    ElseIf close_lan = "2" Then
                        my_name = _English
                    End If

                    name_node4 = name_node3.Nodes.Add(my_name)
                    name_node4.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node4.ForeColor = Color.Indigo

                    If node_type = 0 Then
                        name_node4.ImageIndex = 0
                    ElseIf node_type = 1 Then
                        name_node4.ImageIndex = 1
                    ElseIf node_type = 2 Then
                        name_node4.ImageIndex = 0
                    ElseIf node_type = 3 Then
                        name_node4.ImageIndex = 0
                    ElseIf node_type = 4 Then
                        name_node4.ImageIndex = 3
                    ElseIf node_type = 5 Then
                        name_node4.ImageIndex = 2
                    End If

                ElseIf name_level = 6 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        my_name = _Arabic
                    ElseIf close_lan = "2" Then
                        my_name = _English
                    End If

                    name_node5 = name_node4.Nodes.Add(my_name)
                    name_node5.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node5.ForeColor = Color.Indigo

                    If node_type = 0 Then
                        name_node5.ImageIndex = 0
                    ElseIf node_type = 1 Then
                        name_node5.ImageIndex = 1
                    ElseIf node_type = 2 Then
                        name_node5.ImageIndex = 0
                    ElseIf node_type = 3 Then
                        name_node5.ImageIndex = 0
                    ElseIf node_type = 4 Then
                        name_node5.ImageIndex = 3
                    ElseIf node_type = 5 Then
                        name_node5.ImageIndex = 2
                    End If

                ElseIf name_level = 7 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        my_name = _Arabic
                    ElseIf close_lan = "2" Then
                        my_name = _English
                    End If

                    ' Deepest level handled; the parent is the latest level-6 node.
                    name_node6 = name_node5.Nodes.Add(my_name)
                    name_node6.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node6.ForeColor = Color.Indigo

                    If node_type = 0 Then
                        name_node6.ImageIndex = 0
                    ElseIf node_type = 1 Then
                        name_node6.ImageIndex = 1
                    ElseIf node_type = 2 Then
                        name_node6.ImageIndex = 0
                    ElseIf node_type = 3 Then
                        name_node6.ImageIndex = 0
                    ElseIf node_type = 4 Then
                        name_node6.ImageIndex = 3
                    ElseIf node_type = 5 Then
                        name_node6.ImageIndex = 2
                    End If
                End If
            Next

            ' The tree is expanded only after every node exists, so nodes added later would not be
            ' expanded.
            TreeView1.ExpandAll()

            If doo = 1 Then
                Try
                    ' On an empty tree, Item(0) throws; the empty Catch leaves nothing selected,
                    ' and doo is still reset.
                    TreeView1.SelectedNode = TreeView1.Nodes.Item(0)
                Catch ex As Exception

                End Try
                doo = 0
            End If

            ' The counts are shown after the loop, so a failure part way through the rows leaves
            ' the old label text in place.
            Label22.Text = ttt2
            Label5.Text = ttt1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A1313")
        Finally
            ' Runs on both success and failure, so the bar never stays at a partial value.
            ProgressBar1.Value = 0
        End Try
    End Sub

    ''' <summary>
    ''' The tree shows the saved groups when the screen opens.
    ''' </summary>
    Private Sub Form48_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lode_tree()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try

            ' Focus is a method call: it tries to give focus to the page and returns whether that
            ' worked. The branch taken therefore depends on which page accepts focus, not on a
            ' read of the selected tab.
            If TabPage2.Focus Then
                new_grop() : Exit Sub
            ElseIf TabPage7.Focus Then
                new_mat() : Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A4519")
        End Try
    End Sub

    Public Sub new_mat()
        Try
            new_card_m = "n"
            TextBox19.Text = ""
            TextBox18.Text = ""
            TextBox57.Text = ""
            TextBox16.Text = ""

            ' Hides the design list while the new entry is typed.
            ListBox2.Visible = False


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A4521")
        End Try
    End Sub

    Public Sub new_grop()
        Try
            new_card_g = "n"

            Dim new_code As String
            ' new_id is called before TextBox3 is cleared, so it sees the current values of
            ' TextBox3 and TextBox1. Its result then replaces the code, which is the only field
            ' left filled.
            new_code = new_id(TextBox3.Text.Trim, TextBox1.Text.Trim, "G")
            TextBox1.Text = new_code

            TextBox2.Text = ""
            TextBox25.Text = ""
            TextBox3.Text = ""

            ListBox1.Visible = False


            ' Puts the caret in the group name box, the next field the save check requires.
            TextBox2.Select()
            TextBox2.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A4520")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Runs the same save handler as the Exited event of Process2; the handler does not read
        ' sender or e.
        Process2_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Checks and saves the entry on the tab shown. For groups, new_card_g chooses
    ''' between insert and update.
    ''' </summary>
    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles Process2.Exited

        Try
            ' Only the selected tab is saved; with any other tab selected, nothing happens.
            If TabControl1.SelectedTab Is TabPage2 Then

                ' If close_lan is not "1", "2" or "3", no message shows and there is no Exit Sub,
                ' so the save goes on with an empty code.
                If TextBox1.Text.Trim = "" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("يجب كتابة رمز للمجموعة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        TextBox1.Select()
                        TextBox1.Focus()
                        Exit Sub
                    ElseIf close_lan = "2" Then
                        MsgBox("Must type code for the group", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        TextBox1.Select()
                        TextBox1.Focus()
                        Exit Sub
                    End If
                End If

                If TextBox2.Text.Trim = "" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("يجب كتابة اسم للمجموعة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        TextBox2.Select()
                        TextBox2.Focus()
                        Exit Sub

                    ElseIf close_lan = "2" Then
                        MsgBox("Must type name for the group", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        TextBox2.Select()
                        TextBox2.Focus()
                        Exit Sub

                    End If
                End If


                ' The insert branch reloads the tree after saving, while the update branch shows
                ' its message without reloading it.
                If new_card_g = "n" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ' Cancel, or closing the box, ends the handler before anything is written.
                        If MessageBox.Show("هل تريد اضافة المجموعة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Do you want to save the Group certainly", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

                    End If


                    ' The second name defaults to the trimmed name. Example: a name of " Steel "
                    ' with TextBox25 empty stores "Steel" in both fields.
                    If TextBox25.Text.Trim = "" Then TextBox25.Text = TextBox2.Text.Trim
                    ' insert_record01 handles its own database errors, so the reload and the
                    ' success message below still run after a failed insert.
                    save_grop()
                    lode_tree()
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("تم اضافة المجموعة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Has been added to the group", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                Else

                    If close_lan = "1" Or close_lan = "3" Then
                        If MessageBox.Show("هل تريد تعديل المجموعة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Do you want to update the Group certainly", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                    End If


                    ' Same default for the second name as on insert, applied before update_grop.
                    If TextBox25.Text.Trim = "" Then TextBox25.Text = TextBox2.Text.Trim
                    update_grop()
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("تم تعديل المجموعة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Has been updated Group", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                End If

            ElseIf TabControl1.SelectedTab Is TabPage7 Then

                If TextBox19.Text.Trim = "" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ' These checks are confirmations, not blocks: OK continues the save with
                        ' the empty field, and only Cancel stops it, moving the caret to the group
                        ' code box TextBox1.
                        If MessageBox.Show("يجب كتابة رمز للنموذج الصناعي", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            TextBox1.Select()
                            TextBox1.Focus()
                            Exit Sub
                        End If
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Must type the code industrial design", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            TextBox1.Select()
                            TextBox1.Focus()
                            Exit Sub
                        End If
                    End If
                End If

                If TextBox18.Text.Trim = "" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        If MessageBox.Show("يجب كتابة اسم للنموذج الصناعي", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            TextBox1.Select()
                            TextBox1.Focus()
                            Exit Sub
                        End If
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Must type the name industrial design", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            TextBox1.Select()
                            TextBox1.Focus()
                            Exit Sub
                        End If
                    End If
                End If

                ' The design's second name defaults to its trimmed name, as the group fields do.
                If TextBox57.Text.Trim = "" Then TextBox57.Text = TextBox18.Text.Trim

                ' save_grop writes from the group fields TextBox1, TextBox2 and TextBox25, so each
                ' design save also inserts a group row before save_mat runs.
                save_grop()
                save_mat()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A4522")
        End Try
    End Sub

    Public Sub update_grop()

    End Sub

    Public Sub save_grop()
        Try
            ' Values go in by position: t1 is "", t2 is the code, t3 the name, t4 the second name,
            ' t5 and t6 are "", t7 and t8 are both "1", and every later value is "". The column
            ' order of libraw03 decides which field each value fills.
            insert_record01("libraw03", "", TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox25.Text.Trim, "", "", "1", "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A4524")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one INSERT with a parameter for each of the 150 values and runs it on a new
    ''' connection. It reports any failure itself and does not rethrow, so callers cannot tell
    ''' whether the row was written.
    ''' </summary>
    Public Sub insert_record01(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        ' cmd shares the connection of oCmd, so opening and closing oCmd.Connection also opens and
        ' closes the connection cmd runs on.
        Dim cmd As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' The array order sets the numbering: t1 becomes @p1 and t150 becomes @p150.
            Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150}
            Dim param_names As New List(Of String)
            For n As Integer = 0 To values.Length - 1
                param_names.Add("@p" & (n + 1))
                ' If(values(n), "") turns a Nothing argument into an empty string; a Nothing value
                ' would leave the parameter without a value. Every value is sent as text, and the
                ' server converts it to each column's type.
                cmd.Parameters.AddWithValue("@p" & (n + 1), If(values(n), ""))
            Next
            ' With no column list, SQL Server matches the values to the table's columns by
            ' position, so the 150 values must match the columns the table expects in a VALUES
            ' list, or the insert fails.
            cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", param_names) & ")"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Failures end here with a message box, so save_grop's own handler never sees database
            ' errors.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "DorroRio - A4769")
        Finally
            ' Runs after both success and failure, so the connection opened for each call is
            ' closed.
            oCmd.Connection.Close() 'CLose Connection
        End Try
    End Sub

    Public Sub save_mat()

    End Sub


End Class
