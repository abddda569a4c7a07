' Saves a new employee entry from the form and then rebuilds the employee tree from the database.
' sav_g checks the code in TextBox1 and the name in TextBox2 through chk_name, and only when
' neither is flagged runs the save chain and then lode_tree to redraw. lode_tree reads every
' employee row in fraction order and nests each row under the last node seen one level higher, so
' the row order decides the hierarchy. Both methods share form-level fields such as level1, des,
' nodeup and useid with other code. cutnum separately tells whether a string is a single digit.
Imports System.Data.SqlClient
Partial Public Class Form123
    Inherits System.Windows.Forms.Form


    Sub sav_g()
        Try
            ' namedd joins name and code as "name -code". For TextBox2 "Store" and TextBox1 "G5"
            ' it becomes "Store -G5", and that string is both fed to Modify_table and stored.
            namedd = TextBox2.Text.Trim & " -" & TextBox1.Text.Trim
            nodeup = ""
            ' chk_name reports through useid. A value of 1 flags the code in TextBox1 and 3 flags
            ' the name in TextBox2. Any other value lets the save go ahead.
            chk_name(TextBox1.Text.Trim, TextBox2.Text.Trim, 0)

            If useid = 1 Then
                ' useid is cleared so the flag does not carry into the next save attempt, and the
                ' red label marks the field to correct.
                useid = 0
                TextBox1.Select() : TextBox1.Focus() : TextBox1.SelectAll()
                Label7.BackColor = Color.Red
            ElseIf useid = 3 Then
                useid = 0
                TextBox2.Select() : TextBox2.Focus() : TextBox2.SelectAll()
                Label8.BackColor = Color.Red
            Else
                ProgressBar1.Value = 10
                ProgressBar1.Value = 30
                sfraction(TextBox3.Text.Trim, TextBox1.Text.Trim)
                ' Modify_table runs three times in a row, each call taking the previous result, so
                ' d11 is the third pass over namedd.
                d11 = Modify_table(namedd) : d11 = Modify_table(d11) : d11 = Modify_table(d11)
                ProgressBar1.Value = 50
                insert_table(d11)
                ' des and level1 are form-level fields, not locals, and lode_tree overwrites them
                ' on every row it reads. The values stored here therefore depend on what ran
                ' before this call.
                insert_record("employee", TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, namedd, des, level1, 3, "", "", "", date_d, "", "", "", "", "", "", "", "", "", "", date_d, "", 0, 0, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' A blank TextBox3 skips this update on the employee table.
                If Not TextBox3.Text.Trim = "" Then update_record3("employee", 2, TextBox3.Text.Trim)
                Try
                    ' On success TextBox1 is refilled from new_id for the next entry and focus
                    ' moves to the name. If new_id throws, focus returns to the code instead and
                    ' the rows already written stay.
                    TextBox1.Text = new_id(TextBox3.Text.Trim, TextBox1.Text.Trim, "G") : TextBox2.Select() : TextBox2.Focus() : TextBox2.SelectAll()
                Catch ex As Exception
                    TextBox1.Select() : TextBox1.Focus() : TextBox1.SelectAll()
                End Try
                ' The tree is rebuilt from the table so the new row appears in its place.
                lode_tree()

            End If

        Catch ex As Exception
            ' Any failure in the chain above stops the remaining steps and shows the message.
            ' Nothing written before the failure is undone in this method.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1678")

        End Try
    End Sub


    Sub lode_tree()
        Try

            ' The tree is cleared first because every node is added again from the query below.
            TreeView1.Nodes.Clear()
            ProgressBar1.Value = 50
            TreeView1.ImageList = ImageList1
            ' Ordering by fraction is what puts each parent row before its children, and the
            ' nesting below depends on it.
            strSQL = "select * from employee order by fraction asc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' kk is the last row index. It is -1 for an empty table, so the loop then runs zero
            ' times.
            kk = data_set.Tables(0).Rows.Count - 1
            ProgressBar1.Value = 80

            For iui = 0 To kk
                data_row = data_set.Tables(0).Rows(iui)
                ' The bar takes the shared ppr after Sppr receives the current and last row index.
                Sppr(iui, kk)
                ProgressBar1.Value = ppr
                ch = data_row("chek")
                ' A chek value of 1 counts toward m_count and every other value toward g_count.
                ' Neither counter is reset in this method.
                If ch = 1 Then
                    m_count = m_count + 1
                Else
                    g_count = g_count + 1
                End If

                ' flength gives the depth from 1 to 7 and must convert to a number. Any other
                ' depth adds no node for that row.
                level1 = data_row("flength").ToString
                des = data_row("ecom").ToString
                nodeup = data_row("ecom").ToString

                ' A level-1 row becomes a root, and each deeper level is added under the node
                ' field last set for the level above. For example, a level-3 row that follows a
                ' level-2 row nests under that level-2 node.
                If level1 = 1 Then
                    ' Column 4, the fifth column of select *, supplies the node text, so the label
                    ' depends on the table's column order.
                    name_node = TreeView1.Nodes.Add(data_row(4).ToString.Trim)
                    name_node.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node.ForeColor = Color.Red
                    ' Images by chek are as follows: 0, 2 and 3 give image 0, 1 gives 1, 4 gives 3
                    ' and 5 gives 2. Any other value leaves the index unset, and the same mapping
                    ' repeats at every level.
                    If ch = 0 Then name_node.ImageIndex = 0
                    If ch = 1 Then name_node.ImageIndex = 1
                    If ch = 2 Then name_node.ImageIndex = 0
                    If ch = 3 Then name_node.ImageIndex = 0
                    If ch = 4 Then name_node.ImageIndex = 3
                    If ch = 5 Then name_node.ImageIndex = 2
                    ProgressBar1.Value = 20

                ElseIf level1 = 2 Then
                    ' If no level-1 row has been read yet in this pass, name_node still holds its
                    ' earlier value. If that value is Nothing, this line throws and the load ends
                    ' at the catch.
                    name_node1 = name_node.Nodes.Add(data_row(4).ToString.Trim)
                    name_node1.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    If ch = 0 Then name_node1.ImageIndex = 0
                    If ch = 1 Then name_node1.ImageIndex = 1
                    If ch = 2 Then name_node1.ImageIndex = 0
                    If ch = 3 Then name_node1.ImageIndex = 0
                    If ch = 4 Then name_node1.ImageIndex = 3
                    If ch = 5 Then name_node1.ImageIndex = 2
                    name_node1.ForeColor = Color.ForestGreen
                    ProgressBar1.Value = 60
                ElseIf level1 = 3 Then

                    name_node2 = name_node1.Nodes.Add(data_row(4).ToString.Trim)
                    name_node2.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    If ch = 0 Then name_node2.ImageIndex = 0
                    If ch = 1 Then name_node2.ImageIndex = 1
                    If ch = 2 Then name_node2.ImageIndex = 0
                    If ch = 3 Then name_node2.ImageIndex = 0
                    If ch = 4 Then name_node2.ImageIndex = 3
                    If ch = 5 Then name_node2.ImageIndex = 2
                    name_node2.ForeColor = Color.Indigo
                    ProgressBar1.Value = 40
                ElseIf level1 = 4 Then

                    name_node3 = name_node2.Nodes.Add(data_row(4).ToString.Trim)
                    name_node3.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node3.ForeColor = Color.Firebrick
                    If ch = 0 Then name_node3.ImageIndex = 0
                    If ch = 1 Then name_node3.ImageIndex = 1
                    If ch = 2 Then name_node3.ImageIndex = 0
                    If ch = 3 Then name_node3.ImageIndex = 0
                    If ch = 4 Then name_node3.ImageIndex = 3
                    If ch = 5 Then name_node3.ImageIndex = 2
                    ProgressBar1.Value = 80
                ElseIf level1 = 5 Then

                    name_node4 = name_node3.Nodes.Add(data_row(4).ToString.Trim)
                    name_node4.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node4.ForeColor = Color.Indigo
                    If ch = 0 Then name_node4.ImageIndex = 0
                    If ch = 1 Then name_node4.ImageIndex = 1
                    If ch = 2 Then name_node4.ImageIndex = 0
                    If ch = 3 Then name_node4.ImageIndex = 0
                    If ch = 4 Then name_node4.ImageIndex = 3
                    If ch = 5 Then name_node4.ImageIndex = 2
                    ProgressBar1.Value = 60
                ElseIf level1 = 6 Then

                    name_node5 = name_node4.Nodes.Add(data_row(4).ToString.Trim)
                    name_node5.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node5.ForeColor = Color.Indigo
                    If ch = 0 Then name_node5.ImageIndex = 0
                    If ch = 1 Then name_node5.ImageIndex = 1
                    If ch = 2 Then name_node5.ImageIndex = 0
                    If ch = 3 Then name_node5.ImageIndex = 0
                    If ch = 4 Then name_node5.ImageIndex = 3
                    If ch = 5 Then name_node5.ImageIndex = 2
                    ProgressBar1.Value = 60
                ElseIf level1 = 7 Then

                    name_node6 = name_node5.Nodes.Add(data_row(4).ToString.Trim)
                    name_node6.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node6.ForeColor = Color.Indigo
                    If ch = 0 Then name_node6.ImageIndex = 0
                    If ch = 1 Then name_node6.ImageIndex = 1
                    If ch = 2 Then name_node6.ImageIndex = 0
                    If ch = 3 Then name_node6.ImageIndex = 0
                    If ch = 4 Then name_node6.ImageIndex = 3
                    If ch = 5 Then name_node6.ImageIndex = 2
                    ProgressBar1.Value = 60
                End If

            Next

            TreeView1.ExpandAll()
            ' Only when rows exist is the first root scrolled into view and selected. If rows
            ' exist but none is level 1, Item(0) throws and the catch reports it.
            If kk > -1 Then
                With TreeView1
                    Dim mn As TreeNode = .Nodes.Item(0)
                    If mn Is Nothing Then Exit Sub
                    mn.EnsureVisible()
                    .SelectedNode = mn
                End With
            End If

            ' The bar returns to zero only on this path. The early Exit Sub above and the catch
            ' both leave it where it stood.
            ProgressBar1.Value = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1313")

        End Try
    End Sub

    ''' <summary>
    ''' cutnum returns "int" when t1 is exactly one digit from "0" to "9" and "st" otherwise, so "7"
    ''' gives "int" while "12" or "" gives "st". The result is also left in the shared field nt.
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
        Return nt
    End Function

End Class
