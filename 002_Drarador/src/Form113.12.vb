' Handles part of Form113's account-tree screen: resetting the entry fields, deleting an account
' card, expanding or collapsing the account tree by level, and looking up accounts by their acom
' value. Data comes from SQL Server through SqlDataAdapter fills into DataSets held in shared
' fields such as data_set1 and data_set2 and their kk counters, which several handlers overwrite
' in turn. Deleting an account is refused when the account's own table has rows; otherwise the
' table and its treetable row are removed, TreeView1 is rebuilt from treetable and new_stuff is
' called. The tree-level handlers share the nb flag, so what Label26 does next depends on earlier
' clicks of the other level handlers. Typing into TextBox31 fills ListBox1 with matches, and
' leaving it settles on a single match or asks the user to pick one.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Net.Mail

Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills ComboBox2 with the ename of every employee whose agent column is 1, in the order the
    ''' server returns them.
    ''' </summary>
    Sub lode_ComboBox2()
        Try
            ComboBox2.Items.Clear()
            strSQL4 = "select * from employee where agent = 1 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            For xx As Integer = 0 To kk4

                data_row4 = data_set4.Tables(0).Rows(xx)

                ' The blank first entry is added inside the loop, so it only appears when at least
                ' one employee is found. With no rows the combo stays completely empty.
                If xx = 0 Then
                    ComboBox2.Items.Add("")
                End If
                ComboBox2.Items.Add(data_row4("ename"))

            Next

        Catch ex As Exception
            ' Any query or connection failure is shown to the user and leaves ComboBox2 cleared or
            ' partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Accounts - A2491")
        End Try


    End Sub

    ''' <summary>
    ''' Resets the form for entering a new account. It clears every entry box, restores the default
    ''' radio buttons and combo captions, empties the grid, and reloads the ComboBox2 and ComboBox3
    ''' lists.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try

            DateTimePicker1.Value = new_date

            selected_mat = ""
            Label27.Text = ""
            ' This later assignment replaces new_date, so the picker always ends up showing
            ' today's date.
            DateTimePicker1.Value = Today
            strSQL1 = "select * from treetable order by fraction asc,anumber asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            Dim kk As Integer

            ' Only the row count of treetable is used here. Label22 shows the number of accounts,
            ' for example 57 rows give kk = 56 and Label22 shows 57.
            kk = data_set1.Tables(0).Rows.Count() - 1
            Label22.Text = kk + 1

            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox4.Text = ""
            TextBox3.Text = ""
            Label34.Text = ""
            Label35.Text = ""
            Label78.Text = ""

            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox20.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox5.Text = "0"
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""
            TextBox15.Text = ""
            TextBox19.Text = ""
            TextBox22.Text = ""
            TextBox27.Text = ""
            TextBox18.Text = ""
            TextBox24.Text = ""
            TextBox26.Text = ""
            TextBox25.Text = ""
            TextBox30.Text = ""
            TextBox28.Text = ""
            TextBox23.Text = ""
            TextBox32.Text = ""

            ' close_lan chooses the caption language: "1" and "3" get Arabic text and "2" gets
            ' English. Any other value leaves the combo text as it was.
            If close_lan = "1" Or close_lan = "3" Then
                ComboBox5.Text = "عرض الكل"
            ElseIf close_lan = "2" Then
                ComboBox5.Text = "View all"
            End If

            RadioButton6.Enabled = True
            RadioButton7.Enabled = True
            RadioButton8.Enabled = True
            RadioButton6.Checked = True
            RadioButton7.Checked = False
            RadioButton8.Checked = False
            RadioButton1.Checked = True
            RadioButton5.Checked = True

            ' CheckBox3 to CheckBox5 start unticked and locked, so a new entry begins with those
            ' options off.
            CheckBox3.Enabled = False
            CheckBox3.Checked = False

            CheckBox4.Enabled = False
            CheckBox4.Checked = False

            CheckBox5.Enabled = False
            CheckBox5.Checked = False

            If close_lan = "1" Then
                ComboBox1.Text = "ميزانية"
            ElseIf close_lan = "2" Then
                ComboBox1.Text = "Balance"
            ElseIf close_lan = "3" Then
                ComboBox1.Text = "ميزانية"
            End If


            If close_lan = "1" Or close_lan = "3" Then
                ComboBox4.Text = "افتراضي الفاتورة"
            ElseIf close_lan = "2" Then
                ComboBox4.Text = "Default invoice"
            End If


            TextBox16.Text = "0"
            DataGridView1.Rows.Clear()
            ' Focus moves to TextBox1, the account-number box that ToolStripButton3 reads, so the
            ' user can start typing right away.
            TextBox1.Focus()
            TextBox1.SelectAll()
            ListBox2.Visible = False

            ' lode_ComboBox2 reloads the list, and the text is then blanked so no employee is
            ' preselected.
            Call lode_ComboBox2()
            ComboBox2.Text = ""

            CheckBox2.Checked = False
            Panel3.Enabled = True

            TextBox17.Text = 0
            ComboBox3.Items.Clear()
            ' data_set1 is reused here, which discards the treetable rows loaded above. ComboBox3
            ' lists taa04 in taa01 order, with a leading blank only when rows exist.
            strSQL1 = "select * from libraa12 order by taa01 "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count() - 1
            For x = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(x)

                If x = 0 Then
                    ComboBox3.Items.Add("")
                End If
                ComboBox3.Items.Add(data_row1("taa04"))

            Next

        Catch ex As Exception
            ' A failure anywhere in the reset stops the remaining steps, so later fields may keep
            ' their old values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Accounts - R1060")
        End Try

    End Sub
    ''' <summary>
    ''' Collapses the whole tree without touching the shared nb flag.
    ''' </summary>
    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click
        TreeView1.CollapseAll()
    End Sub

    ''' <summary>
    ''' Expands every root, then toggles each second-level node. Collapsed ones open and open ones
    ''' close, so repeated clicks alternate the view of level three. nb is flipped on each click.
    ''' </summary>
    Private Sub Label61_Click(sender As Object, e As EventArgs) Handles Label61.Click


        Dim node As TreeNode
        For Each node In Me.TreeView1.Nodes
            node.Expand()
        Next
        For Each node In Me.TreeView1.Nodes
            For Each subNode As TreeNode In node.Nodes
                subNode.Toggle()
            Next subNode
        Next node

        ' nb is shared with the other level handlers and with Label26. Flipping it here changes
        ' whether Label26's next click expands or collapses the tree.
        If nb = False Then
            nb = True
        Else : nb = False
        End If

    End Sub

    ''' <summary>
    ''' Opens levels one and two, then toggles each third-level node, so the fourth level is shown
    ''' or hidden on alternate clicks.
    ''' </summary>
    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click

        Dim node1 As TreeNode
        Dim node As TreeNode
        For Each node1 In Me.TreeView1.Nodes
            node1.Expand()
        Next
        For Each node1 In Me.TreeView1.Nodes
            For Each node In node1.Nodes
                node.Expand()
            Next node
        Next node1
        For Each node1 In Me.TreeView1.Nodes
            For Each node In node1.Nodes
                For Each subnode As TreeNode In node.Nodes
                    subnode.Toggle()
                Next subnode
            Next node
        Next node1


        If nb = False Then
            nb = True
        Else : nb = False
        End If

    End Sub

    ''' <summary>
    ''' Opens levels one to three, then toggles each fourth-level node, so level five alternates
    ''' between shown and hidden.
    ''' </summary>
    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click

        Dim node1 As TreeNode
        Dim node As TreeNode
        Dim node2 As TreeNode
        For Each node1 In Me.TreeView1.Nodes
            node1.Expand()
        Next
        For Each node1 In Me.TreeView1.Nodes
            For Each node In node1.Nodes
                node.Expand()
            Next node
        Next node1

        For Each node1 In Me.TreeView1.Nodes
            For Each node In node1.Nodes
                For Each node2 In node.Nodes
                    node2.Expand()
                Next node2
            Next node
        Next node1

        For Each node1 In Me.TreeView1.Nodes
            For Each node In node1.Nodes
                For Each node2 In node.Nodes
                    For Each subnode As TreeNode In node2.Nodes
                        subnode.Toggle()
                    Next subnode
                Next node2
            Next node
        Next node1

        If nb = False Then
            nb = True
        Else : nb = False
        End If

    End Sub

    ''' <summary>
    ''' Uses nb as the current state: when false the whole tree is expanded, when true it is
    ''' collapsed. Because the other level handlers flip nb as well, the result depends on every
    ''' earlier click.
    ''' </summary>
    Private Sub Label26_Click(sender As Object, e As EventArgs) Handles Label26.Click

        If nb = False Then
            TreeView1.ExpandAll()
            nb = True
        Else
            TreeView1.CollapseAll()
            nb = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the account selected in the form. It checks the user's delete right and asks for
    ''' confirmation, then refuses if the account's table holds any rows. Otherwise it drops that
    ''' table, removes the account's treetable row and rebuilds TreeView1.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' These hold the most recent node added at each depth, so a deeper row can be attached
        ' under its parent while the tree is rebuilt.
        Dim MyNodep1 As TreeNode = Nothing
        Dim MyNodep2 As TreeNode = Nothing
        Dim MyNodep3 As TreeNode = Nothing
        Dim MyNodep4 As TreeNode = Nothing
        Dim MyNodep5 As TreeNode = Nothing
        Dim MyNodep6 As TreeNode = Nothing
        Try
            ' uacountd of 0 means the user has no delete right, and the handler stops before
            ' anything else runs.
            If uacountd = 0 Then
                MsgBox("عذراً أنت لاتملك صلاحية الحذف", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If

            If MessageBox.Show("هل تريد حذف الحساب " & TextBox2.Text.Trim, "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then

                foc = 1

                ' The account number is taken from TextBox1, and the treetable row with that
                ' anumber is the one removed.
                Dim anum As String = TextBox1.Text.Trim
                ProgressBar1.Value = 20

                ' The table name is derived from selected_mat by passing it through Modify_table
                ' three times in a row. The result is used both to check for rows and to delete
                ' the table.
                Dim aa As String = selected_mat
                aa = Modify_table(aa)
                aa = Modify_table(aa)
                aa = Modify_table(aa)

                Cursor = Cursors.WaitCursor
                strSQL2 = "select * from " & aa
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count() - 1

                ' Any row in the account's table blocks the deletion. Only an empty table, kk2 =
                ' -1, reaches the delete branch.
                If kk2 >= 0 Then
                    MsgBox("عذراً لا يمكن حذف هذه البطاقة لوجود حركات عليها", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Cursor = Cursors.Default

                Else

                    ' The account's table is removed before its treetable row. If the second step
                    ' fails, the outer handler reports the error and the table is already gone.
                    delet_table(aa)
                    ProgressBar1.Value = 30

                    delet_record1("treetable", "anumber", anum)

                    ProgressBar1.Value = 90
                    MsgBox("لقد تم حذف الحساب بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")

                    'update treeview
                    TreeView1.SelectedNode = Nothing
                    ' The tree is cleared and rebuilt from treetable rather than removing a single
                    ' node, so it always shows the stored accounts after the delete.
                    TreeView1.Nodes.Clear()
                    Dim data_set3 = New DataSet
                    Try
                        strSQL = "select * from treetable order by fraction asc,anumber asc"
                        Dim data_adapter1 = New SqlClient.SqlDataAdapter(strSQL, CSUD)
                        data_set3 = New DataSet
                        data_adapter1.Fill(data_set3)

                        Dim kk As Integer = data_set3.Tables(0).Rows.Count() - 1
                        Label22.Text = kk + 1
                        TreeView1.Nodes.Clear()
                        ProgressBar1.Value = 60

                        ' Rows arrive ordered by fraction then anumber, and each row is attached
                        ' under the latest node one level up. A parent must therefore come before
                        ' its children. A level-2 row read before any level-1 row finds MyNodep1
                        ' still Nothing and throws, which the inner handler reports.
                        For row_num = 0 To data_set3.Tables(0).Rows.Count - 1

                            data_row = data_set3.Tables(0).Rows(row_num)
                            ' cchek picks the node icon: 0 gives image 1, 2 gives image 2, and any
                            ' other value gives image 3.
                            Dim fcch As Integer = data_row("cchek")

                            Dim flen As String = data_row("flength").ToString

                            ' flength is read as a string and compared with a number, so "1"
                            ' matches 1. A value outside 1 to 7 adds no node, and that row's
                            ' children then attach to whatever node is current at the level above.
                            If flen = 1 Then
                                ' Node text is column 2, then two spaces and a dash, then column
                                ' 1, each trimmed. For example "Cash" and "1101" give "Cash
                                ' -1101".
                                MyNodep1 = TreeView1.Nodes.Add(data_row(2).ToString().Trim() & "  -" & data_row(1).ToString().Trim())
                                MyNodep1.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                                MyNodep1.ForeColor = Color.Red
                                If fcch = 0 Then
                                    MyNodep1.ImageIndex = 1
                                ElseIf fcch = 2 Then
                                    MyNodep1.ImageIndex = 2
                                Else
                                    MyNodep1.ImageIndex = 3
                                End If
                                ProgressBar1.Value = 40
                            ElseIf flen = 2 Then
                                MyNodep2 = MyNodep1.Nodes.Add(data_row(2).ToString().Trim() & "  -" & data_row(1).ToString().Trim())
                                MyNodep2.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                                MyNodep2.ForeColor = Color.ForestGreen
                                If fcch = 0 Then
                                    MyNodep2.ImageIndex = 1
                                ElseIf fcch = 2 Then
                                    MyNodep2.ImageIndex = 2
                                Else
                                    MyNodep2.ImageIndex = 3
                                End If
                                ProgressBar1.Value = 60

                            ElseIf flen = 3 Then
                                MyNodep3 = MyNodep2.Nodes.Add(data_row(2).ToString().Trim() & "  -" & data_row(1).ToString().Trim())
                                MyNodep3.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                                MyNodep3.ForeColor = Color.Indigo
                                If fcch = 0 Then
                                    MyNodep3.ImageIndex = 1
                                ElseIf fcch = 2 Then
                                    MyNodep3.ImageIndex = 2
                                Else
                                    MyNodep3.ImageIndex = 3
                                End If
                                ProgressBar1.Value = 65
                            ElseIf flen = 4 Then
                                MyNodep4 = MyNodep3.Nodes.Add(data_row(2).ToString().Trim() & "  -" & data_row(1).ToString().Trim())
                                MyNodep4.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                                MyNodep4.ForeColor = Color.Firebrick
                                If fcch = 0 Then
                                    MyNodep4.ImageIndex = 1
                                ElseIf fcch = 2 Then
                                    MyNodep4.ImageIndex = 2
                                Else
                                    MyNodep4.ImageIndex = 3
                                End If
                                ProgressBar1.Value = 60
                            ElseIf flen = 5 Then
                                MyNodep5 = MyNodep4.Nodes.Add(data_row(2).ToString().Trim() & "  -" & data_row(1).ToString().Trim())
                                MyNodep5.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                                MyNodep5.ForeColor = Color.Indigo
                                If fcch = 0 Then
                                    MyNodep5.ImageIndex = 1
                                ElseIf fcch = 2 Then
                                    MyNodep5.ImageIndex = 2
                                Else
                                    MyNodep5.ImageIndex = 3
                                End If
                                ProgressBar1.Value = 70
                            ElseIf flen = 6 Then
                                MyNodep6 = MyNodep5.Nodes.Add(data_row(2).ToString().Trim() & "  -" & data_row(1).ToString().Trim())
                                MyNodep6.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                                MyNodep6.ForeColor = Color.Indigo
                                If fcch = 0 Then
                                    MyNodep6.ImageIndex = 1
                                ElseIf fcch = 2 Then
                                    MyNodep6.ImageIndex = 2
                                Else
                                    MyNodep6.ImageIndex = 3
                                End If
                                ProgressBar1.Value = 70
                            ElseIf flen = 7 Then
                                Dim MyNodep7 As TreeNode = MyNodep6.Nodes.Add(data_row(2).ToString().Trim() & "  -" & data_row(1).ToString().Trim())
                                MyNodep7.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                                MyNodep7.ForeColor = Color.Indigo
                                If fcch = 0 Then
                                    MyNodep7.ImageIndex = 1
                                ElseIf fcch = 2 Then
                                    MyNodep7.ImageIndex = 2
                                Else
                                    MyNodep7.ImageIndex = 3
                                End If
                                ProgressBar1.Value = 70
                            End If

                        Next row_num

                        ' The rebuilt tree is fully expanded, whatever nb says. nb is not updated
                        ' here.
                        TreeView1.ExpandAll()
                        ProgressBar1.Value = 75
                    Catch ex As Exception
                        ' A rebuild failure is reported here, but new_stuff still runs and the
                        ' progress bar still reaches 100.
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Accounts - A1605")
                    End Try

                    new_stuff()

                    ProgressBar1.Value = 100
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Accounts - A2259")
        Finally
            ' The cursor and progress bar are always reset, including after a refusal, a cancel or
            ' an error.
            Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try

    End Sub

    ''' <summary>
    ''' The menu items below only forward to toolbar handlers, so the menu and toolbar share one
    ''' code path.
    ''' </summary>
    Private Sub ToolStripMenuItem102_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem102.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem101_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem101.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        ToolStripButton5_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Despite its name this handles Label5's click. It lists the acom of every treetable row whose
    ''' cchek is neither 0 nor 1 in ListBox2, ordered by fraction. aname is read but not used in the
    ''' query.
    ''' </summary>
    Private Sub Label37_Click(sender As Object, e As EventArgs) Handles Label5.Click
        Try
            Dim aname As String
            Dim kk1 As Integer
            Dim data_set6 = New DataSet

            aname = TextBox31.Text.Trim

            Dim mat As String

            ListBox2.Items.Clear()


            mat = "select * from treetable where cchek <> '0' and cchek <> '1' order by fraction asc"

            Dim data_adapter6 = New SqlClient.SqlDataAdapter(mat, CSUD)
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk1 = data_set6.Tables(0).Rows.Count() - 1
            ' When rows exist ListBox2 is shown on top and focused for picking. The else branch
            ' changes ListBox1, not ListBox2.
            If kk1 >= 0 Then
                For k = 0 To kk1

                    data_row = data_set6.Tables(0).Rows(k)
                    ListBox2.Items.Add(data_row("acom"))

                Next

                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()

            Else
                ListBox1.Visible = False

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Accounts - A1604")
        End Try
    End Sub

    ''' <summary>
    ''' Searches as the user types in TextBox31. An empty box hides ListBox1. Exactly one exact acom
    ''' match also hides it. Otherwise the partial matches are listed.
    ''' </summary>
    Private Sub TextBox31_TextChanged(sender As Object, e As EventArgs) Handles TextBox31.TextChanged
        Try
            dd = TextBox31.Text.Trim
            If dd = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            ' outsel and come are shared form fields that are reset on every keystroke.
            outsel = 1
            come = 0
            ListBox1.Items.Clear()
            strSQL2 = "select * from treetable where acom = @acom and cchek <> 1 and cchek <> 0 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count() - 1
            ' kk2 = 0 means exactly one row equals the typed text, so no list is needed. No exact
            ' match and several exact matches both fall through to the wider search.
            If kk2 = 0 Then
                ListBox1.Visible = False
                Exit Sub
            Else
                ' The typed text is wrapped in % on the server side and passed as a parameter. For
                ' example "cash" matches any acom containing it.
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> 1 and cchek <> 0 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count() - 1

                If kk2 < 0 Then
                    ListBox1.Visible = False
                    Exit Sub
                End If
            End If

            ' Matches are listed by aname order, with acom as the item text, and the list is shown
            ' without taking focus so typing can go on.
            If kk2 >= 0 Then
                For k = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(k)
                    ListBox1.Items.Add(data_row2("acom"))
                Next

                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Accounts - A1603")
        End Try

    End Sub

    ''' <summary>
    ''' Settles the account name when TextBox31 loses focus. If ListBox1 is already showing, the
    ''' user is moving into the list, so nothing is done.
    ''' </summary>
    Private Sub TextBox31_Leave(sender As Object, e As EventArgs) Handles TextBox31.Leave
        Try
            If ListBox1.Visible = True Then Exit Sub
            If TextBox31.Text.Trim = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            dd = TextBox31.Text.Trim
            ' khkh works as a one-shot flag: when set it is cleared, the list is hidden and the
            ' text is reselected instead of searching.
            If khkh = 1 Then
                khkh = 0
                ListBox1.Visible = False
                TextBox31.Focus()
                TextBox31.SelectionStart = 0
                TextBox31.SelectionLength = TextBox31.Text.Length
                Exit Sub
            End If

            ListBox1.Items.Clear()
            strSQL2 = "select * from treetable where acom = @acom and cchek <> 1 and cchek <> 0 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count() - 1
            ' A single exact match is accepted as typed. Otherwise the partial search below
            ' decides the outcome.
            If kk2 = 0 Then
                ListBox1.Visible = False
                Exit Sub
            Else
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> 1 and cchek <> 0 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count() - 1
                ' No partial match at all gives a not-found message and blanks TextBox21, leaving
                ' TextBox31's text in place.
                If kk2 < 0 Then
                    MsgBox("اسم الحساب الذي قمت بادخاله غير موجود", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    TextBox21.Text = ""
                    Exit Sub
                End If
                ' With exactly one partial match the box is replaced by that full acom and
                ' selected, so the user can confirm or retype.
                If kk2 = 0 Then

                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox31.Text = data_row2("acom")
                    ListBox1.Visible = False
                    TextBox31.Focus()
                    TextBox31.SelectionStart = 0
                    TextBox31.SelectionLength = TextBox31.Text.Length
                ElseIf kk2 > 0 Then
                    ' The loop counter reuses kk2, and its upper bound is read once at the start,
                    ' so all matches are added. kk2 ends one past the last index.
                    For kk2 = 0 To kk2

                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ListBox1.Items.Add(data_row2("acom"))
                    Next

                    ' Here ListBox1 takes focus, unlike in TextChanged, because the user has left
                    ' the box and must choose an account.
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                    ListBox1.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Vega Accounts - A1592")
        End Try
    End Sub

    ''' <summary>
    ''' Escape, character 27, cancels the lookup: it empties and hides ListBox1 and clears the box.
    ''' Clearing the box also raises TextChanged, which sees the empty text and hides the list.
    ''' </summary>
    Private Sub TextBox31_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox31.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            TextBox31.Text = ""
        End If
    End Sub
End Class
