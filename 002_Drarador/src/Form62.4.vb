' Builds a chart of accounts from the treetable1 table and fills combo boxes and list views on
' Form62. lode_tree first gives any row with an empty path a path built from a parent row's path,
' then restarts. It then walks the rows in path order, attaching each one under the last node
' added one level up. Several handlers just pass their event on to handlers defined elsewhere. The
' state the methods share (data_row, strSQL, the name_node variables, counters and flags) lives in
' class-level or module-level variables rather than locals, so whichever method ran last leaves
' its values behind for the next.
Imports System.Data.SqlClient
Imports JbStDataGrid
Imports System.Data.OleDb

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks or unchecks every ListView1 item to match CheckBox3. An empty list leaves both loops
    ''' with nothing to do.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            For i = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).Checked = True
            Next i
        Else
            For i = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).Checked = False
            Next i

        End If
    End Sub

    ''' <summary>
    ''' Passes its own sender and arguments to TextBox20_TextChanged, so code there that reads
    ''' sender sees CheckBox5, not TextBox20.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        TextBox20_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Sends the event to the same TextBox20_TextChanged handler with ComboBox6 as sender, so a
    ''' change of selection and a change in the text box run the same code.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

        TextBox20_TextChanged(sender, e)

    End Sub
    ''' <summary>
    ''' Rebuilds TreeView1, ListView2 and the two count labels from treetable1. Columns mfraction
    ''' (path), mnumber, flength (depth), mcom, mprime and mchek drive the nesting, the node text,
    ''' the icon and the counters.
    ''' </summary>
    Public Sub lode_tree()

        Dim combqb1 As String
        Dim combqb11 As String
        Try
Start:
909090:
            ' The clearing sits after the Start label, so every GoTo Start clears the tree and
            ' list again before a fresh query. Without it, a repair would leave nodes from the
            ' first pass in place.
            TreeView1.SelectedNode = Nothing
            TreeView1.Nodes.Clear()
            ListView2.Items.Clear()
            ProgressBar1.Value = 50
            TreeView1.ImageList = ImageList1
            ' Sorting by mfraction as text puts each child right after its parent. For example,
            ' "01" < "0104" < "02", so account 0104 follows 01 and comes before 02. The loop below
            ' depends on this order, because it nests each row under the most recent node one
            ' level up.
            strSQL = "select * from treetable1 order by mfraction asc,mnumber asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' kk is the last row index. With no rows it is -1, the loop does not run, and the tree
            ' stays empty.
            kk = data_set.Tables(0).Rows.Count - 1
            ProgressBar1.Value = 80
            Dim g_count1 = 0
            Dim m_count1 = 0
            For iui = 0 To kk
                data_row = data_set.Tables(0).Rows(iui)
                Dim d As String
                Dim com_number As String
                ' Any error raised while reading or repairing the path is swallowed, for example a
                ' DBNull column that cannot become a String. The row is then still counted and
                ' shown with whatever values it has.
                Try
                    Dim com_number0 As String
                    Dim real_fraction0 As String
                    Dim serial0 As String
                    Dim prime_number As String
                    com_number0 = data_row("mfraction")
                    real_fraction0 = data_row("mnumber")
                    serial0 = data_row("serial")
                    ' A row with no path ("" or "0") is repaired before it is drawn, using the row
                    ' whose mcom equals this row's mprime.
                    If com_number0 = "" Or com_number0 = "0" Then
                        prime_number = data_row("mprime")


                        ' When more than one row matches, the last one returned (index kk191) is
                        ' used as the parent. With no match, the row is left as it is and
                        ' processing carries on.
                        strSQL191 = "select * from treetable1 where mcom = @mcom "
                        data_adapter191 = New SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@mcom", prime_number)
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            data_row191 = data_set191.Tables(0).Rows(kk191)
                            Dim m11 As String
                            m11 = data_row191("mfraction")
                            Dim mmf11 As String
                            Dim forg11 As String
                            ' The new path is the parent's path plus this row's mnumber, and the
                            ' depth is the parent's depth plus one. Example: parent mfraction "01"
                            ' with flength "1", and this row with mnumber "04", gives mfraction
                            ' "0104" and flength 2. These are passed to update_record22 together
                            ' with this row's serial.
                            mmf11 = Val(data_row191("flength")) + 1
                            forg11 = m11 & real_fraction0
                            update_record22("treetable1", "mfraction", forg11, "flength", mmf11, "serial", serial0)
                            ' Jumps back to before the clear and the query, because the loaded
                            ' DataSet still holds the old values. Each repaired row therefore
                            ' restarts the whole pass from row 0.
                            GoTo Start
                        End If
                    End If

                Catch ex As Exception
                End Try
                ' These counters are local and start at 0 on each pass, including after a restart.
                ' mchek values 1, 4 and 5 add to g_count1, and 2 and 3 add to m_count1; any other
                ' value adds to neither.
                If data_row("mchek") = "1" Or data_row("mchek") = "4" Or data_row("mchek") = "5" Then
                    g_count1 = g_count1 + 1
                ElseIf data_row("mchek") = "2" Or data_row("mchek") = "3" Then
                    m_count1 = m_count1 + 1
                End If
                ' Sppr is given the current and last index, and the ppr value it leaves is shown
                ' on the progress bar.
                Sppr(iui, kk)
                ProgressBar1.Value = ppr
                If iui = 48 Then
                    iui = iui
                End If
                ' m_count and g_count are not declared or reset in this method, so they keep
                ' adding across calls and across restarts. A row with mchek 1 adds to m_count; any
                ' other value adds to g_count.
                ch = data_row("mchek")

                If ch = 1 Then
                    m_count = m_count + 1

                Else
                    g_count = g_count + 1
                End If
                ' d holds flength as text and is compared with whole numbers below, so VB converts
                ' it to a number. Text that is not numeric raises a conversion error, which the
                ' outer handler reports, ending the rebuild.
                d = data_row("flength").ToString
                com_number = data_row("mcom").ToString
                namm1 = data_row("mnumber")
                If namm1 = "04" Then
                    namm1 = namm1
                End If
                ' Depth 1 makes a top-level node in bold red. Its variable, name_node, becomes the
                ' parent for depth 2 rows.
                If d = 1 Then
                    ' With ttranim1 = "rr", the node text is column 1 then column 2. The same row
                    ' is also added to ListView2 with the two columns reversed in the item and in
                    ' order in the subitem. In every other case, the node text is column 2 then
                    ' column 1, and ListView2 gets nothing.
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    name_node = TreeView1.Nodes.Add(combqb1)
                    name_node.NodeFont = New Font("Arial", 10, FontStyle.Bold)
                    name_node.ForeColor = Color.Red
                    ' Icon by mchek: 1 gives image 1, 4 gives image 3, 5 gives image 2, and 0, 2
                    ' and 3 give image 0. Any other value keeps the node's default image. The same
                    ' mapping is repeated at every depth.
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
                    End If
                ElseIf d = 2 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    ' A depth 2 row goes under name_node, the last depth 1 node added. Because of
                    ' the sort order, that node is the row's own parent when the paths are
                    ' consistent.
                    name_node1 = name_node.Nodes.Add(combqb1)
                    name_node1.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                    ' Colours depend only on depth: red at 1, forest green at 2, indigo at 3,
                    ' firebrick at 4, and indigo again from 5 on. All levels use bold Arial 10.
                    name_node1.ForeColor = Color.ForestGreen
                ElseIf d = 3 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    ' Each deeper level repeats the same pattern: depth n goes under the node last
                    ' stored for depth n-1, then becomes the parent for depth n+1.
                    name_node2 = name_node1.Nodes.Add(combqb1)
                    name_node2.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                    name_node2.ForeColor = Color.Indigo
                ElseIf d = 4 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    ' If no node has been added yet at the level above in this pass, the parent
                    ' variable still holds whatever an earlier call left in it.
                    name_node3 = name_node2.Nodes.Add(combqb1)
                    name_node3.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                ElseIf d = 5 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    name_node4 = name_node3.Nodes.Add(combqb1)
                    name_node4.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                ElseIf d = 6 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    name_node5 = name_node4.Nodes.Add(combqb1)
                    name_node5.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                ElseIf d = 7 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    name_node6 = name_node5.Nodes.Add(combqb1)
                    name_node6.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                ElseIf d = 8 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    name_node7 = name_node6.Nodes.Add(combqb1)
                    name_node7.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                ElseIf d = 9 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    name_node8 = name_node7.Nodes.Add(combqb1)
                    name_node8.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                ElseIf d = 10 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    name_node9 = name_node8.Nodes.Add(combqb1)
                    name_node9.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                ElseIf d = 11 Then
                    If ttranim1 = "rr" Then

                        combqb1 = (data_row.Item(1).ToString.Trim & "  -" & data_row.Item(2).ToString.Trim)
                        combqb11 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                        Item = ListView2.Items.Add(combqb11)
                        Item.SubItems.Add(combqb1)
                    Else

                        combqb1 = (data_row.Item(2).ToString.Trim & "  -" & data_row.Item(1).ToString.Trim)
                    End If
                    ' Depth 11 is the deepest level drawn. A row with a flength above 11, or below
                    ' 1, gets no node, but is still counted above.
                    name_node10 = name_node9.Nodes.Add(combqb1)
                    name_node10.NodeFont = New Font("Arial", 10, FontStyle.Bold)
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
                    End If
                End If
            Next


            ' The tree starts collapsed, so only the top-level accounts show.
            TreeView1.CollapseAll()

            ' doo is a one-time request: when it is 1, the first top-level node is selected, and
            ' doo is then reset so later rebuilds leave the selection alone. An empty tree makes
            ' Nodes(0) fail, and that error is ignored.
            If doo = 1 Then
                Try
                    TreeView1.SelectedNode = TreeView1.Nodes(0)
                Catch ex As Exception

                End Try
                doo = 0
            End If
            ' The labels show the local counts from the final pass only, not from passes that
            ' ended in a restart.
            Label22.Text = m_count1

            Label5.Text = g_count1
        Catch ex As Exception
            ' The message adds the last mnumber read (namm1) and roww, which this method does not
            ' set, to help place the failing row.
            MsgBox(ex.Message & namm1 & " ROW " & roww, MsgBoxStyle.Exclamation, "DorroRio - A1313")
        Finally
            ' The progress bar goes back to 0 whether the rebuild finished or failed.
            ProgressBar1.Value = 0
        End Try
    End Sub
    ''' <summary>
    ''' Sets mfraction and flength on the row of table_name whose serial equals t3, using a new
    ''' connection each call. Errors are shown in a message box rather than passed to the caller.
    ''' </summary>
    Public Sub update_record71(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            ' Only the three values are parameters. table_name is pasted into the SQL text, so it
            ' must be a plain table name that has those columns.
            Dim str As String = "update " & table_name & " set mfraction = @t1 , flength= @t2 where serial = @t3"
            Dim oCmd1 As New SqlClient.SqlCommand(str, oCmd.Connection)
            ' A Nothing argument is sent as an empty string, not as a database null.
            oCmd1.Parameters.AddWithValue("@t1", If(t1, ""))
            oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd1.Parameters.AddWithValue("@t3", If(t3, ""))
            oCmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1418")

        Finally
            ' Closing in Finally releases the connection whether or not the update succeeded. oCmd
            ' only supplies the connection; oCmd1 runs the statement.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Lists in ComboBox7 the acom value of each treetable row with aend '3' and cchek 0, in acom
    ''' order, then chooses the displayed text.
    ''' </summary>
    Private Sub la_aco()
        Dim kk As Integer = 0
        ComboBox7.Items.Clear()
        query2 = "select * from treetable where aend ='3' and cchek <> 1 and cchek = 0 order by acom "
        data_adapter2 = New SqlDataAdapter(query2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk = data_set2.Tables(0).Rows.Count - 1
        If kk >= 0 Then

            For i = 0 To kk
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox7.Items.Add(data_row("acom"))
            Next i
            ' A non-empty bas786 is shown as it is. Otherwise the last of the three fixed texts
            ' below is the one that stays, because each assignment replaces the one before. With
            ' no matching rows, ComboBox7's text is not touched.
            If bas786 <> "" Then
                ComboBox7.Text = bas786
            Else
                ComboBox7.Text = "بضاعة آخر مدة  -1004"
                ComboBox7.Text = "بضاعة آخر مدة  -1005"
                ComboBox7.Text = "بضاعة آخر مدة  -0908"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads the unit lists from the unites table, in unumber order, into six combo boxes that
    ''' are cleared first.
    ''' </summary>
    Private Sub unites_in()

        query2 = "select * from unites order by unumber asc"
        data_adapter2 = New SqlDataAdapter(query2, CSUD)
        data_set2 = New DataSet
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
            ' A unit with an empty uname is passed by serial to delet_record11 and does not go
            ' into any list.
            If combqb1 = "" Then
                delet_record11("unites", "serial", data_row2("serial"))
            Else
                ' Each kept row adds uname to ComboBox1, 3, 4 and 8 and uname1 to ComboBox9 and 10
                ' in the same step. Item i is therefore the same unit in all six lists, since
                ' skipped rows are skipped in all of them.
                ComboBox1.Items.Add(CObj(combqb1))
                ComboBox3.Items.Add(CObj(combqb1))
                ComboBox4.Items.Add(CObj(combqb1))
                ComboBox8.Items.Add(CObj(combqb1))
                ComboBox9.Items.Add(CObj(data_row2("uname1")))
                ComboBox10.Items.Add(CObj(data_row2("uname1")))
            End If
        Next i


    End Sub
    ''' <summary>
    ''' Calls the Process2_Exited handler directly, passing on the button's sender and arguments.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Process2_Exited(sender, e)

    End Sub
    ''' <summary>
    ''' Sets cr7 to the index of the last row, among the first 1001 of DataGridView7, whose first
    ''' cell is not blank.
    ''' </summary>
    Public Sub lap_datagridveiw7()
        Dim i2 As Integer

        Try

            ' cr7 stays -1 when no such row is found. Example: rows 0 and 1 filled, row 2 blank,
            ' row 3 filled, and no row 4 gives cr7 = 3, because the loop ends on the error for
            ' index 4.
            cr7 = -1
            ' The start value "0" is text and is converted to the Integer 0 for the loop counter.
            For i2 = "0" To 1000
                ' The scan stops at the first exception, such as a row index past the end of
                ' the grid. A first cell whose value is Nothing counts as blank. cr7 keeps the
                ' last index found before that point.
                If Convert.ToString(DataGridView7.Rows(i2).Cells(0).Value).Trim <> "" Then
                    cr7 = i2
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
End Class
