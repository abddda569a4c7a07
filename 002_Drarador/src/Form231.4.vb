' Loads the hierarchy stored in treetable1 into TreeView1, and fills several combo boxes from
' treetable1, treetable and unites. lode_tree reads the rows sorted by mfraction and then mnumber.
' Each row's flength gives its depth, and the row is hung under the node most recently added one
' level up, which is held in the shared name_node…name_node10 fields. The sort order must
' therefore place every parent row ahead of its children. update_record71 writes the mfraction and
' flength values that drive that order and depth. Several handlers reuse other handlers instead of
' holding their own logic.
Imports System.Data.SqlClient
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    Private Sub GroupBox5_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox5.VisibleChanged

        Try
            ' The list is rebuilt only when the group box becomes visible; hiding it leaves the
            ' current items in place.
            If GroupBox5.Visible = True Then
                ComboBox6.Items.Clear()
                strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter2.Fill(data_set1)


                ' kk1 is the last row index, so it is -1 when no row has mchek = 3, and the combo
                ' then stays empty with no blank entry.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    ' A single-space item goes first, so the record values start at index 1 and
                    ' the user can pick an empty choice ahead of them.
                    ComboBox6.Items.Add(" ")
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ComboBox6.Items.Add(data_row1("mcom"))
                    Next
                End If
            End If
        Catch ex As Exception
            ' A failed query or fill only shows a message, and the combo keeps whatever was added
            ' before the error.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2189")
        End Try
    End Sub
    ''' <summary>
    ''' Copies this box's state onto every ListView1 item. Setting Checked on each item raises that
    ''' list's own check events once per item.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then


            For i = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).Checked = True
            Next


        Else

            For i = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).Checked = False
            Next
        End If

    End Sub
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ' Routes this change through TextBox20's handler, so the same logic runs as when that text
        ' box is edited.
        TextBox20_TextChanged(sender, e)
    End Sub
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' As with CheckBox5, picking an entry re-runs TextBox20's handler rather than acting on
        ' its own.
        TextBox20_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Rebuilds TreeView1 from scratch on each call. ListView2 is also refilled, but only in "rr"
    ''' mode. The voltage and current counts are written to Label5 and Label22 at the end. Any
    ''' exception stops the load and leaves a partly built tree.
    ''' </summary>
    Sub lode_tree()

        Try
            ' The selection is dropped before the nodes are cleared, so no handler sees a selected
            ' node that is no longer in the tree.
            TreeView1.SelectedNode = Nothing
            TreeView1.Nodes.Clear()
            ListView2.Items.Clear()


            ProgressBar1.Value = 50
            ' The ImageIndex values set below (0 to 3) refer to images in ImageList1.
            TreeView1.ImageList = ImageList1


            ' The order by mfraction, mnumber is what makes the depth-based nesting below work: a
            ' child row must come after the last row of the level above it.
            strSQL = "select * from treetable1 order by mfraction asc,mnumber asc"

            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet

            data_adapter.Fill(data_set)

            kk = data_set.Tables(0).Rows.Count - 1

            ProgressBar1.Value = 80
            Dim name As String, mname As String
            Dim r As Integer = 0
            Dim rr As Integer = 0
            For iui = 0 To kk

                data_row = data_set.Tables(0).Rows(iui)
                i = iui
                ' Rows with mchek 1, 4 or 5 count toward r and rows with 2 or 3 toward rr. Any
                ' other value counts toward neither.
                If data_row("mchek") = "1" Or data_row("mchek") = "4" Or data_row("mchek") = "5" Then

                    r = r + 1 '''الجهد
                ElseIf data_row("mchek") = "2" Or data_row("mchek") = "3" Then

                    rr = rr + 1 '''التيار
                End If

                Sppr(iui, kk)
                ' After each row, the bar takes the ppr value left by Sppr, called with the
                ' current and last row index.
                ProgressBar1.Value = ppr

                If iui = 48 Then
                    Dim trr As Integer
                    trr = iui
                End If


                ' m_count counts rows with mchek 1 and g_count all other rows. Neither is reset in
                ' this method, so each call adds to the totals already held.
                ch = data_row("mchek")
                If ch = 1 Then
                    m_count = m_count + 1
                Else
                    g_count = g_count + 1
                End If
                ' flength is the row's depth in the tree: 1 is a root, and n is a child of the
                ' last node added at depth n-1.
                Dim ccc As String = data_row("flength").ToString()

                Dim donna As String = data_row("mcom").ToString()


                ' namm1 keeps the mnumber of the row being processed, so the error message can
                ' name the row where loading stopped.
                namm1 = data_row("mnumber")
                If namm1 = "010101" Then
                    namm1 = namm1
                End If


                ' ccc is a string compared with a number, so VB converts it numerically. A
                ' non-numeric flength throws and ends the load in the catch below. Depths outside
                ' 1 to 11 add no node, although the row is still counted.
                If ccc = 1 Then
                    ' In "rr" mode the node text is column 1 then column 2. ListView2 also gets an
                    ' item with the reversed text, plus the node text as a subitem. Otherwise the
                    ' text is column 2 then column 1, and ListView2 gets nothing.
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    ' Depth-1 rows become roots. name_node is kept as the parent for the depth-2
                    ' rows that follow. Example: flengths 1,2,2,3 give root A, children B and C
                    ' under A, and a grandchild D under C.
                    name_node = TreeView1.Nodes.Add(name)
                    name_node.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node.ForeColor = Color.Red
                    ' The icon mapping is the same at every depth: mchek 1 gives image 1, 5 gives
                    ' image 2, 4 gives image 3, and all other values give image 0.
                    If ch = 0 Then


                        name_node.ImageIndex = 0


                    ElseIf ch = 1 Then
                        name_node.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node.ImageIndex = 2

                    Else
                        name_node.ImageIndex = 0
                    End If


                ElseIf ccc = 2 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    ' Attaches to whichever root name_node last held. If no depth-1 row came
                    ' before this one, the child lands under a node left over from earlier.
                    name_node1 = name_node.Nodes.Add(name)
                    name_node1.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)


                    If ch = 0 Then


                        name_node1.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node1.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node1.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node1.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node1.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node1.ImageIndex = 2

                    Else
                        name_node1.ImageIndex = 0
                    End If

                    ' Colours mark the depth: red for roots, forest green for depth 2, indigo for
                    ' depth 3, firebrick for depth 4, and indigo again from depth 5 on.
                    name_node1.ForeColor = Color.ForestGreen


                ElseIf ccc = 3 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    ' Each deeper level repeats this step one field down, so name_nodeN is the
                    ' latest node at depth N+1 and the parent for the next depth.
                    name_node2 = name_node1.Nodes.Add(name)
                    name_node2.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)


                    If ch = 0 Then


                        name_node2.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node2.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node2.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node2.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node2.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node2.ImageIndex = 2

                    Else
                        name_node2.ImageIndex = 0
                    End If
                    name_node2.ForeColor = Color.Indigo


                ElseIf ccc = 4 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    ' A depth-4 row hangs under the latest depth-3 node, held in name_node2.
                    name_node3 = name_node2.Nodes.Add(name)
                    name_node3.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node3.ForeColor = Color.Firebrick
                    If ch = 0 Then


                        name_node3.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node3.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node3.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node3.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node3.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node3.ImageIndex = 2

                    Else
                        name_node3.ImageIndex = 0
                    End If

                ElseIf ccc = 5 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    ' From here on, every level up to depth 11 follows the same pattern with the
                    ' next name_node field.
                    name_node4 = name_node3.Nodes.Add(name)
                    name_node4.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node4.ForeColor = Color.Indigo

                    If ch = 0 Then


                        name_node4.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node4.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node4.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node4.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node4.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node4.ImageIndex = 2

                    Else
                        name_node4.ImageIndex = 0
                    End If

                ElseIf ccc = 6 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    name_node5 = name_node4.Nodes.Add(name)
                    name_node5.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node5.ForeColor = Color.Indigo

                    If ch = 0 Then


                        name_node5.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node5.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node5.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node5.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node5.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node5.ImageIndex = 2

                    Else
                        name_node5.ImageIndex = 0
                    End If

                ElseIf ccc = 7 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    name_node6 = name_node5.Nodes.Add(name)
                    name_node6.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node6.ForeColor = Color.Indigo

                    If ch = 0 Then


                        name_node6.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node6.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node6.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node6.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node6.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node6.ImageIndex = 2

                    Else
                        name_node6.ImageIndex = 0
                    End If

                ElseIf ccc = 8 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    name_node7 = name_node6.Nodes.Add(name)
                    name_node7.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node7.ForeColor = Color.Indigo

                    If ch = 0 Then


                        name_node7.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node7.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node7.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node7.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node7.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node7.ImageIndex = 2

                    Else
                        name_node7.ImageIndex = 0
                    End If

                ElseIf ccc = 9 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    name_node8 = name_node7.Nodes.Add(name)
                    name_node8.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node8.ForeColor = Color.Indigo

                    If ch = 0 Then


                        name_node8.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node8.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node8.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node8.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node8.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node8.ImageIndex = 2

                    Else
                        name_node8.ImageIndex = 0
                    End If

                ElseIf ccc = 10 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    name_node9 = name_node8.Nodes.Add(name)
                    name_node9.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node9.ForeColor = Color.Indigo

                    If ch = 0 Then


                        name_node9.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node9.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node9.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node9.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node9.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node9.ImageIndex = 2

                    Else
                        name_node9.ImageIndex = 0
                    End If


                ElseIf ccc = 11 Then
                    If ttranim1 = "rr" Then
                        name = data_row(1).ToString.Trim & "  -" & data_row(2).ToString.Trim
                        mname = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                        Item = ListView2.Items.Add(mname)
                        Item.SubItems.Add(name)
                    Else
                        name = data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim
                    End If


                    ' Depth 11 is the deepest level built; name_node10 is not used as a parent
                    ' anywhere in this method.
                    name_node10 = name_node9.Nodes.Add(name)
                    name_node10.NodeFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                    name_node10.ForeColor = Color.Indigo

                    If ch = 0 Then


                        name_node10.ImageIndex = 0
                    ElseIf ch = 1 Then
                        name_node10.ImageIndex = 1
                    ElseIf ch = 2 Then
                        name_node10.ImageIndex = 0
                    ElseIf ch = 3 Then
                        name_node10.ImageIndex = 0
                    ElseIf ch = 4 Then
                        name_node10.ImageIndex = 3
                    ElseIf ch = 5 Then
                        name_node10.ImageIndex = 2

                    Else
                        name_node10.ImageIndex = 0
                    End If
                End If

            Next
            ' The tree is shown fully collapsed after every load, whatever had been expanded
            ' before.
            TreeView1.CollapseAll()
            ' When doo is 1, the first root is selected and doo is cleared, so only this one load
            ' does the selection. An empty tree throws here, and the inner catch ignores it.
            If doo = 1 Then
                Try
                    TreeView1.SelectedNode = TreeView1.Nodes.Item(0)
                Catch ex As Exception
                End Try
                doo = 0
            End If
            ' Label22 shows the current-type count (rr) and Label5 the voltage-type count (r),
            ' both summed over all rows in the table.
            Label22.Text = rr
            Label5.Text = r


        Catch ex As Exception
            ' The message adds the last mnumber read, to show which row failed. The Finally resets
            ' the progress bar even on failure.
            MsgBox(ex.Message & namm1 & " ROW " & roww, MsgBoxStyle.Exclamation, "DorroRio - A1313")
        Finally
            ProgressBar1.Value = 0
        End Try
    End Sub
    ''' <summary>
    ''' Sets mfraction (t1) and flength (t2) on the row whose serial equals t3. These are the two
    ''' columns lode_tree sorts and nests by. A Nothing argument is sent as an empty string.
    ''' </summary>
    Public Sub update_record71(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)

        ''''''''''''''''''''''''''
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ''''''''''''''''''''''''''''''

        Try
            oCmd.Connection.Open()

            ' The table name is joined into the text, while the three values go in as parameters.
            ' They are passed as strings, so the server converts them to the column types.
            Dim strSQL As String = "update " & table_name & _
                                 " set  " & _
                                 " mfraction = @t1 , " _
                                 & "flength= @t2" _
                                 & " where serial = @t3"

            ' This command shares the connection opened on oCmd, so it runs on that open
            ' connection.
            Dim update_cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
            update_cmd.Parameters.AddWithValue("@t1", If(t1, String.Empty))
            update_cmd.Parameters.AddWithValue("@t2", If(t2, String.Empty))
            update_cmd.Parameters.AddWithValue("@t3", If(t3, String.Empty))

            update_cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed open or update only shows a message, and the caller is not told that
            ' nothing was written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1418")
        Finally
            ' Close runs on both success and failure. SqlConnection.Close does not throw on a
            ' connection that never opened.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Refills ComboBox7 with acom values from treetable rows with aend '3' and cchek 0, sorted by
    ''' acom. There is no Try here, so a query error passes to the caller.
    ''' </summary>
    Private Sub la_aco()
        Dim curr As Integer = 0
        ' The typed text is saved before the items are cleared, then put back only when at least
        ' one row is returned.
        Dim currr As String = ComboBox7.Text
        ComboBox7.Items.Clear()
        query2 = "select * from treetable where aend ='3' and cchek <> 1 and cchek = 0 order by acom "
        data_adapter2 = New SqlDataAdapter(query2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)


        curr = data_set2.Tables(0).Rows.Count - 1
        If curr >= 0 Then
            For i = 0 To curr
                data_row = data_set2.Tables(0).Rows(i)

                ComboBox7.Items.Add(data_row("acom"))
            Next
            ComboBox7.Text = currr
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds six combo boxes from the unites table in unumber order. ComboBox1, 3, 4 and 8 get
    ''' uname, while ComboBox9 and 10 get uname1 from the same rows. With no rows, kk2 is -1, the
    ''' loop is skipped and all six stay empty.
    ''' </summary>
    Private Sub unites_in()

        query2 = "select * from unites order by unumber asc"
        data_adapter2 = New SqlDataAdapter(query2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)

        kk2 = data_set2.Tables(0).Rows.Count - 1

        ComboBox1.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        ComboBox8.Items.Clear()
        ComboBox9.Items.Clear()
        ComboBox10.Items.Clear()
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            combqb1 = data_row2("uname")
            ' A row with an empty uname is deleted from unites by its serial and added to no
            ' combo. Every combo therefore gets the same rows in the same order, so an index means
            ' the same unit in each.
            If combqb1 = "" Then
                Call delet_record11("unites", "serial", data_row2("serial"))
            Else
                ComboBox1.Items.Add(combqb1)
                ComboBox3.Items.Add(combqb1)
                ComboBox4.Items.Add(combqb1)
                ComboBox8.Items.Add(combqb1)

                ComboBox9.Items.Add(data_row2("uname1"))
                ComboBox10.Items.Add(data_row2("uname1"))
            End If
        Next


    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Runs the Process2_Exited handler directly, so the button does exactly what that handler
        ' does.
        Process2_Exited(sender, e)
    End Sub
End Class
