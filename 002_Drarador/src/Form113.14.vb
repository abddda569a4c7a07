' Builds the chart-of-accounts screen from treetable and copies that chart into caltevik for a
' report preview. When Process1 exits, the handler logs the opening and rewrites a joined key for
' each row whose fraction is "0". It then reloads treetable, nests each row under the last node
' one level up according to flength, selects the root and fills the filter list. ToolStripButton4
' walks the same table in fraction order, labels each row's final account and inserts it into
' caltevik before opening the preview. All steps share connection, data-set and user fields such
' as CSUD, oCmd, tarkhname and close_lan.
Imports System.Data.SqlClient
Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    ''' <summary>
    ''' These fields hold the state of the key-rewriting pass in Process1_Exited. kk15 is the last
    ''' row index, so -1 means treetable is empty.
    ''' </summary>
    Dim data_adapter15 As SqlDataAdapter
    Dim data_row15 As DataRow
    Dim strSQL15 As String
    Dim ie As Integer
    Dim kk15 As Integer

    ''' <summary>
    ''' Clears any highlight color on Label2 as soon as TextBox2 is edited.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Label2.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Deletes rows of table_name whose column t1 equals t2. Only the value is sent as a parameter;
    ''' the table and column names are joined into the SQL text as given, so callers must pass real
    ''' identifiers. A Nothing t2 is sent as an empty string, which matches empty values but not
    ''' NULLs.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' oCmd is a shared field that is replaced on every call. Only its connection is used; the
        ' statement itself runs through the local command.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Open runs before the Try, so a connection failure reaches the caller instead of the
        ' message box. A failed delete is shown, and the connection is still closed in Finally.
        oCmd.Connection.Open()
        Dim strSQLrh As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim command As SqlCommand = New SqlCommand(strSQLrh, oCmd.Connection)
        command.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2109")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row from table_name with no filter. Errors are shown rather than rethrown, and
    ''' the connection is closed in Finally.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQLrh As String = "delete from " & table_name
        Dim command As SqlCommand = New SqlCommand(strSQLrh, oCmd.Connection)
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every treetable row, in fraction order, into caltevik together with its final-account
    ''' label, then opens the chart-of-accounts preview.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' dd carries over between iterations. An aend value that is neither 1–4 nor blank keeps
        ' the previous row's label, and on the first row it stays Nothing.
        Dim dd As String
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Given caltevik, the column hamza40 and tarkhname, which is the same value each
            ' inserted row carries further down. It runs once, before any insert.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            If bas63 <> "" Then
                Dim t_v_mka As Double = bas63
            End If

            ' Rows are ordered only by fraction; rows that share a fraction arrive in whatever
            ' order the server returns.
            query3 = "select * from treetable order by fraction "
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last index. On an empty treetable the loop body never runs, and the
            ' preview still opens with nothing copied.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk3 - 0
                data_row3 = data_set3.Tables(0).Rows(i)

                ' The final-account code maps 1 to balance sheet, 2 to profit and loss, 3 to
                ' trading and 4 to manufacturing. For example, aend "3" gives "متاجرة".
                If data_row3("aend").ToString = "1" Then
                    dd = "ميزانية"
                ElseIf data_row3("aend").ToString = "2" Then
                    dd = "أرباح وخسائر"
                ElseIf data_row3("aend").ToString = "3" Then
                    dd = "متاجرة"
                ElseIf data_row3("aend").ToString = "4" Then
                    dd = "تصنيع"
                ElseIf data_row3("aend").ToString.Trim = "" Then
                    MsgBox("الرجاء التحقق من الحساب الخنامي للحساب " & data_row3("aname"), MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If

                ' i_qq keeps the index of the row being copied so the Catch can report where the
                ' copy failed. Being a String field, it holds the number as text.
                i_qq = i

                If i_qq = 2321 Then
                    i_qq = i_qq
                End If
                ' Arguments are positional: number, name, aprim, the label and flength, then
                ' tarkhname and bas676 among the empty strings. Moving any value shifts it into a
                ' different parameter.
                Insert_record_caltevik("caltevik", data_row3("anumber"), data_row3("aname"), data_row3("aprim"), dd, data_row3("flength"),
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "",
                    tarkhname, bas676,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "")
                Next
                ' lode_rep is set before Form76 is created and shown. The preview opens only after
                ' every row has been copied.
                lode_rep = "Report157.rdlc"
                Dim frm76 As New Form76
                frm76.Text = "معاينة دليل الحسابات"
                frm76.Show()

            Me.Cursor = Cursors.Default
        Catch ex As Exception

            ' Appends i_qq so the message shows the row index reached when the error was raised.
            MsgBox(ex.Message & " " & i_qq, MsgBoxStyle.Exclamation, "DorroRio - A3152")
        Finally

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fields used by the key rewrite in Process1_Exited: frasw holds a row's fraction, anp and arp
    ''' hold its anumber and aprim, frp holds the fraction found for aprim, and sad holds the joined
    ''' value. The dd field is shadowed by locals in both handlers.
    ''' </summary>
    Dim dd As String
    Dim sad As String
    Dim frasw As String
    Dim arp As String
    Dim anp As String
    Dim frp As String
    Dim i_qq As String
    ''' <summary>
    ''' Steps run in a fixed order: log the opening, rewrite keys, reload and build the tree, select
    ''' the root, then set columns and the filter list. An empty treetable stops the handler at the
    ''' first row check, leaving the tree cleared.
    ''' </summary>
    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process1.Exited
        Dim dd As String
        ' treeNode1–treeNode10 hold the most recent node at each depth. A row of depth n is
        ' attached under the last node of depth n-1, so these variables must live across loop
        ' iterations.
        Dim treeNode1, treeNode2, treeNode3, treeNode4, treeNode5, treeNode6, treeNode7, treeNode8, treeNode9, treeNode10 As TreeNode
        Try
            TreeView1.Nodes.Clear()
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.BackColor = Color.FromArgb(255, 216, 228, 248)

            ToolStripLabel1.Text = comp_name
            ' Logs an "Open" entry for the chart of accounts in libraa21 with the date, both a
            ' 12-hour and a 24-hour time, the user, the PC name and the IP address. At 14:05, for
            ' example, the two times read "02:05 PM" and "14:05".
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open",
                                "دليل الحسابات", "Accounts tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "",
                                "", "", "")

            Try

                strSQL15 = "select * from treetable order by fraction asc,anumber asc "
                data_adapter15 = New SqlDataAdapter(strSQL15, CSUD)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                ' This Exit Sub leaves the whole handler, not just this block. With no treetable
                ' rows, the tree, date picker, columns and filter list are never set, and only
                ' Finally resets the progress bar.
                If kk15 < 0 Then Exit Sub
                For ie = 0 To kk15

                    data_row15 = data_set15.Tables(0).Rows(ie)
                    frasw = data_row15("fraction")
                    dd = (data_row15("aname"))
                    ' Only rows whose fraction is "0" get a new value; all other rows pass through
                    ' unchanged.
                    If frasw = "0" Then
                        anp = data_row15("anumber")
                        arp = data_row15("aprim")
                        If arp <> "" Then

                            ' Looks up rows whose acom equals this row's aprim. When several rows
                            ' match, the last one returned supplies the fraction.
                            query3 = "select * from treetable where acom = @acom"
                            data_adapter3 = New SqlDataAdapter(query3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@acom", arp)
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            If kk3 >= 0 Then
                                data_row3 = data_set3.Tables(0).Rows(kk3)
                                frp = data_row3("fraction")
                            Else
                                ' When there is no match, or aprim is blank, the prefix is "0",
                                ' because the integer converts to text in the String field.
                                frp = 0
                            End If
                        Else
                            frp = 0
                        End If
                        ' This is string concatenation, not addition: frp "2" and anumber "1105"
                        ' give "21105", and with no parent match "0" and "1105" give "01105".
                        sad = frp & anp
                        ' update_record7 receives the table, the joined value and anumber. The
                        ' in-memory data_set15 is not refreshed, so the tree below is built from a
                        ' fresh query.
                        update_record7("treetable", sad, anp)
                    End If
                Next

            Catch ex As Exception
                ' A failure in the rewrite is reported, but setup continues, so the tree is still
                ' built from whatever was saved.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1419")

            End Try
            ProgressBar1.Value = 20
            Me.Top = 0
            Me.Left = 0

            DateTimePicker1.Value = new_date

            ProgressBar1.Value = 75

            TreeView1.BackColor = Color.FromArgb(255, 255, 255, 255)

            ProgressBar1.Value = 90

            ' Uses the same ordering as the rewrite pass; the tree builder depends on it placing
            ' each parent before its children.
            strSQL = "select * from treetable order by fraction asc,anumber asc "
            Try

                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                Dim kk As Integer = data_set.Tables(0).Rows.Count - 1
                ' kk is the last index, so kk + 1 is the row count.
                Label22.Text = kk + 1
                ProgressBar1.Value = 60

                TreeView1.ImageList = ImageList1
                For row_num = 0 To kk
                    data_row = data_set.Tables(0).Rows(row_num)

                    If row_num >= 0 Then
                        Dim d1 As String = data_row("anumber")
                        Dim d2 As String = data_row("aname")
                        ' dd is kept current so the Catch can name the account being processed.
                        dd = (data_row("aname"))
                    End If
                    ' cchek picks the icon: 0 gives image 1, 2 gives image 2, and any other number
                    ' gives image 3. A NULL cchek fails the conversion and ends the build in the
                    ' Catch.
                    Dim stp As Integer = data_row("cchek")


                    Dim paa As String = data_row(2).ToString.Trim
                    ' flength gives the depth. It stays a String, and VB converts it for each
                    ' numeric comparison, so a blank value throws. Values outside 1–11 add no
                    ' node.
                    Dim d As String = data_row("flength").ToString

                    If d = 1 Then

                        ' Node text is column 2 then column 1, both trimmed and joined by two
                        ' spaces and a dash, so "11" and "Assets" give "11  -Assets". Depth-1 rows
                        ' become red root nodes.
                        treeNode1 = TreeView1.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode1.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode1.ForeColor = Color.Red
                        If stp = 0 Then
                            treeNode1.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode1.ImageIndex = 2
                        Else
                            treeNode1.ImageIndex = 3
                        End If

                    ElseIf d = 2 Then

                        ' A depth-1 row must come earlier in the order; otherwise treeNode1 is
                        ' Nothing, Add throws, and the build stops in the Catch with the tree
                        ' partly filled. Deeper levels work the same way, each using the node one
                        ' level up.
                        treeNode2 = treeNode1.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode2.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode2.ForeColor = Color.ForestGreen
                        If stp = 0 Then
                            treeNode2.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode2.ImageIndex = 2
                        Else
                            treeNode2.ImageIndex = 3
                        End If


                    ElseIf d = 3 Then

                        treeNode3 = treeNode2.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode3.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode3.ForeColor = Color.Indigo
                        If stp = 0 Then
                            treeNode3.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode3.ImageIndex = 2
                        Else
                            treeNode3.ImageIndex = 3
                        End If

                    ElseIf d = 4 Then


                        treeNode4 = treeNode3.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode4.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode4.ForeColor = Color.Firebrick
                        If stp = 0 Then
                            treeNode4.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode4.ImageIndex = 2
                        Else
                            treeNode4.ImageIndex = 3
                        End If

                    ElseIf d = 5 Then

                        treeNode5 = treeNode4.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode5.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode5.ForeColor = Color.Indigo
                        If stp = 0 Then
                            treeNode5.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode5.ImageIndex = 2
                        Else
                            treeNode5.ImageIndex = 3
                        End If

                    ElseIf d = 6 Then


                        treeNode6 = treeNode5.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode6.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode6.ForeColor = Color.Indigo
                        If stp = 0 Then
                            treeNode6.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode6.ImageIndex = 2
                        Else
                            treeNode6.ImageIndex = 3
                        End If

                    ElseIf d = 7 Then
                        treeNode7 = treeNode6.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode7.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode7.ForeColor = Color.Indigo
                        If stp = 0 Then
                            treeNode7.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode7.ImageIndex = 2
                        Else
                            treeNode7.ImageIndex = 3
                        End If

                    ElseIf d = 8 Then
                        treeNode8 = treeNode7.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode8.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode8.ForeColor = Color.Indigo
                        If stp = 0 Then
                            treeNode8.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode8.ImageIndex = 2
                        Else
                            treeNode8.ImageIndex = 3
                        End If

                    ElseIf d = 9 Then
                        treeNode9 = treeNode8.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode9.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode9.ForeColor = Color.Indigo
                        If stp = 0 Then
                            treeNode9.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode9.ImageIndex = 2
                        Else
                            treeNode9.ImageIndex = 3
                        End If
                    ElseIf d = 10 Then
                        treeNode10 = treeNode9.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode10.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode10.ForeColor = Color.Indigo
                        If stp = 0 Then
                            treeNode10.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode10.ImageIndex = 2
                        Else
                            treeNode10.ImageIndex = 3
                        End If
                    ElseIf d = 11 Then
                        ' The deepest level keeps its node in a local, since nothing can be
                        ' attached under it.
                        Dim treeNode11 As TreeNode = treeNode10.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        treeNode11.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        treeNode11.ForeColor = Color.Indigo
                        If stp = 0 Then
                            treeNode11.ImageIndex = 1
                        ElseIf stp = 2 Then
                            treeNode11.ImageIndex = 2
                        Else
                            treeNode11.ImageIndex = 3
                        End If

                    End If

                    ' Sppr receives the current index and the last index, and ppr is then copied
                    ' into the progress bar.
                    Sppr(row_num, kk)
                    ProgressBar1.Value = ppr
                Next
                TreeView1.ExpandAll()
                ProgressBar1.Value = 0

            Catch ex As Exception
                ' The message carries row_num and the last account name so the failing row can be
                ' found.
                MsgBox(ex.Message & row_num & " " & dd, MsgBoxStyle.Exclamation, "Drarador05 - A1417")
            End Try
            ProgressBar1.Value = 100
            Dim rootNode As TreeNode
            ' Nodes(0) throws when the tree is empty, and the outer Catch reports it; the Nothing
            ' check below does not cover that case.
            rootNode = TreeView1.Nodes(0)
            If Not rootNode Is Nothing Then
                rootNode.EnsureVisible()
                TreeView1.SelectedNode = rootNode
                ' Runs ToolStripButton1's click logic with this handler's sender and arguments
                ' once the root is selected.
                ToolStripButton1_Click(sender, e)
                ' close_lan "1" or "3" shows Column5, and "2" shows Column6; any other value
                ' leaves both columns as they were.
                If close_lan = "1" Or close_lan = "3" Then
                    Column5.Visible = True
                    Column6.Visible = False
                ElseIf close_lan = "2" Then
                    Column5.Visible = False
                    Column6.Visible = True
                End If
                TextBox1.Focus()
                ComboBox5.Items.Clear()
                ' Fills the filter list from drarador026, using taa01 when close_lan is "1" or "3"
                ' and taa02 when it is "2".
                strSQL20 = "select * from drarador026 "
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                For numf As Integer = 0 To kk20

                    data_row20 = data_set20.Tables(0).Rows(numf)
                    ' The "view all" entry is added only while reading the first row. When
                    ' drarador026 is empty, the list stays empty even though the text below is
                    ' still set.
                    If numf = 0 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox5.Items.Add("عرض الكل")
                        ElseIf close_lan = "2" Then
                            ComboBox5.Items.Add("View all")
                        End If
                    End If
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox5.Items.Add(data_row20("taa01"))
                    ElseIf close_lan = "2" Then
                        ComboBox5.Items.Add(data_row20("taa02"))
                    End If
                Next
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox5.Text = "عرض الكل"
                ElseIf close_lan = "2" Then
                    ComboBox5.Text = "View all"
                End If
            End If
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1591")
        Finally
            ' Resets the bar on every exit path, including the early Exit Sub.
            ProgressBar1.Value = 0

        End Try
    End Sub

End Class
