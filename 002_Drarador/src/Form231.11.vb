' Looks up treetable1 rows by their mcom text as the user types in TextBox16, lists partial
' matches in ListBox2, and fills Label125, Label128 and Label133 from the chosen row. Tree nodes
' are selected by text or by mouse, and the right-click menu, gated by the shared ch value,
' prefills either TextBox1 and TextBox3 or TextBox19 and TextBox16 through new_id. Other routines
' create a table with a fixed column set and total a_in minus a_out from such a table into
' Label82, quoting names through table_ident. Setting TextBox16.Text in code reruns its
' TextChanged search, so handlers hide ListBox2 afterwards.
Imports System.Data.SqlClient

Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Errors are silenced only when the context equals the combined Formatting-and-PreferredSize
    ''' value exactly; a context carrying just one of those flags, or any other flag, keeps
    ''' ThrowException as the grid set it.
    ''' </summary>
    Private Sub DataGridView2_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub
    ''' <summary>
    ''' Recomputes a balance from the table named t1: each row's a_in is added to amo1 and each
    ''' a_out to amo2, so the query's row order does not affect the total. An empty table leaves
    ''' kk10 at -1, skips the loop and shows a zero balance. Any failure, such as a missing table,
    ''' is shown in a message box and Label82 keeps its old text.
    ''' </summary>
    Sub mat_stok(ByVal t1 As String)
        Try

            ' The name goes through table_ident so it reaches the SQL bracket-quoted rather than
            ' pasted raw.
            strSQL10 = "select * from " & table_ident(t1) & " order by bdate,bkind,orderz"
            data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            amo1 = 0
            amo2 = 0
            ' ΤΟ ΥΠΟΛΟΙΠΟ ΑΡΧΙΚΟ
            For i = 0 To kk10


                data_row10 = data_set10.Tables(0).Rows(i)
                amo1 = amo1 + data_row10("a_in")
                amo2 = amo2 + data_row10("a_out")


            Next
            ' Example: rows with a_in 10 and 5 and a_out 3 give amo1 15, amo2 3 and amo3 12.
            amo3 = amo1 - amo2
            If amo3 <> 0 Then
                ' A nonzero balance is rounded to three decimals through the N3 string before
                ' being stored back in amo3; a zero balance is set to plain 0.
                amo3 = amo3.ToString("N3")
                amo3 = amo3
            Else
                amo3 = 0
            End If

            ' amo3 is formatted with the shared countn format and converted to Double, so the
            ' label shows that Double's default text.
            Label82.Text = CDbl(amo3.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1654")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Creates a table with an identity primary key serial, mostly varchar(1200) columns, and
    ''' decimal(18,4) a_in and a_out, the columns mat_stok sums. Success sets ero1 to 0; any
    ''' failure, including a table that already exists, shows a message and sets ero1 to 1, so
    ''' callers can test ero1 afterwards.
    ''' </summary>
    Sub insert_table(ByVal table_name As String)
        oCmd = New SqlCommand
        ' oCmd only carries the connection; the CREATE runs through oCmd1 on that same connection,
        ' and Finally closes it whether the statement succeeds or not.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd1 As SqlCommand
        oCmd1 = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd1.CommandText = "create table " & table_ident(table_name) & "(serial int not null Identity (1,1) primary key,bnumber varchar(1200) not null,acount varchar(1200) not null,material varchar(1200) not null,amo1 varchar(1200),ppu1 varchar(1200),sum1 varchar(1200),amo2 varchar(1200),ppu2 varchar(1200),sum2 varchar(1200),amo3 varchar(1200),ppu3 varchar(1200),sum3 varchar(1200),amo4 varchar(1200),ppu4 varchar(1200),sum4 varchar(1200),amo5 varchar(1200),ppu5 varchar(1200),sum5 varchar(1200),amo6 varchar(1200),ppu6 varchar(1200),sum6 varchar(1200),kind varchar(1200),a_out decimal(18, 4),a_in decimal(18, 4),ppu varchar(1200) not null ,s_house varchar(1200) not null,discount varchar(1200) not null ,c_amount varchar(1200) not null,bdate varchar(1200) not null,payway varchar(1200) not null,bkind varchar(1200) not null,price varchar(1200) not null ,mmed varchar(1200) not null ,declaration varchar(1200),scubnum varchar(1200),fdiscount varchar(1200) not null ,diskind varchar(1200) not null,msum varchar(1200) not null ,profit varchar(1200) not null ,transport varchar(1200) not null ,place varchar(1200),amo varchar(1200) ,unite varchar(1200),bname varchar(1200),brank varchar(1200),perprof varchar(1200),gprof varchar(1200),lpay varchar(1200),lsel varchar(1200),aco_bal varchar(1200),opp_aco varchar(1200),carde varchar(1200),v_end varchar(1200),orderz varchar(1200),mat1 varchar(1200),mat2 varchar(1200),mat3 varchar(1200),mat4 varchar(1200),mat5 varchar(1200),mat6 varchar(1200),mat7 varchar(1200),mat8 varchar(1200),mat9 varchar(1200),mat10 varchar(1200),mat11 varchar(1200),mat12 varchar(1200),mat13 varchar(1200),mat14 varchar(1200),mat15 varchar(1200),mat16 varchar(1200),mat17 varchar(1200),mat18 varchar(1200),mat19 varchar(1200),mat20 varchar(1200))"
            oCmd1.ExecuteNonQuery()
            ero1 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1424")
            ero1 = 1
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Turns a table name into one bracket-quoted identifier. Null becomes empty and the text is
    ''' trimmed; a name already wrapped in brackets is unwrapped, with doubled ]] restored to ], so
    ''' it is not quoted twice. QuoteIdentifier then adds brackets and doubles inner ]: stock gives
    ''' [stock], and [a]]b] gives a]b and then [a]]b] again. A dotted name is quoted as one
    ''' identifier, not split into schema and table.
    ''' </summary>
    Private Shared Function table_ident(ByVal t1 As String) As String
        Dim name As String = If(t1, "").Trim
        If name.Length >= 2 AndAlso name.StartsWith("[") AndAlso name.EndsWith("]") Then
            name = name.Substring(1, name.Length - 2).Replace("]]", "]")
        End If
        Return New SqlCommandBuilder().QuoteIdentifier(name)
    End Function

    ''' <summary>
    ''' Editing this box resets its paired label's back colour to transparent; the four handlers
    ''' below do the same for their own box and label.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Label4.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Label2.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Label45.BackColor = Color.Transparent
    End Sub
    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        Label88.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox18_TextChanged(sender As Object, e As EventArgs) Handles TextBox18.TextChanged
        Label87.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture for PictureBox3, starting from pth3, which holds the last
    ''' chosen file path, or from c: when pth3 is empty. FilterIndex 2 preselects the dialog's
    ''' second filter, since the index is one-based.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If pth3 = "" Then
            pth3 = "c:"
        End If
        OpenFileDialog1.InitialDirectory = pth3
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' picok and pth3 keep the full file path, and pth66 set to 1 marks that a picture was
            ' chosen.
            picok = OpenFileDialog1.FileName
            pth3 = OpenFileDialog1.FileName
            ' The old image is disposed only after the new one is in place, so the box never holds
            ' a disposed image; Image.FromFile keeps the chosen file locked while the image is in
            ' use.
            Dim oldImage As Image = PictureBox3.Image
            PictureBox3.Image = Image.FromFile(OpenFileDialog1.FileName)
            If oldImage IsNot Nothing Then oldImage.Dispose()
            pth66 = 1
        End If
    End Sub

    Private Sub TextBox16_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox16.KeyPress
        ' Escape clears the text, which runs the TextChanged search, and then hides the list that
        ' search shows.
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox16.Text = ""
            ListBox2.Visible = False
            TextBox16.Select()
            TextBox16.Focus()
            Exit Sub
        ElseIf e.KeyChar = ChrW(Keys.Enter) Then
            ' Focus moves to the list, so TextBox16_Leave runs first and may rebuild it, and
            ' ListBox2_Enter then selects its first item.
            ListBox2.Select()
            ListBox2.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Resolves the typed text by partial match when focus leaves the box. The WHERE clause reads
    ''' as (mcom like X and mchek = 3) or (mcom like X and mchek = 0), since AND binds tighter than
    ''' OR, and the parameter wraps the trimmed text in %, so ste matches any mcom containing ste.
    ''' </summary>
    Private Sub TextBox16_Leave(sender As Object, e As EventArgs) Handles TextBox16.Leave
        Try
            If TextBox16.Text = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            ListBox2.Items.Clear()
            dname = TextBox16.Text.Trim
            strSQL2 = "select * from treetable1 where mcom like @dname AND mchek = 3 OR mcom like @dname AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", "%" & dname & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' No match clears the box; that change raises TextChanged, which runs its own search
            ' on the now-empty text.
            If kk2 < 0 Then
                ListBox2.Visible = False

                TextBox16.Text = ""
            ElseIf kk2 = 0 Then

                ' A single match replaces the typed fragment with that row's full mcom.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox16.Text = data_row2("mcom")
                ListBox2.Visible = False

            ElseIf kk2 > 0 Then
                ' Several matches are listed with the first selected and focus on the list, so the
                ' user picks one by keyboard or double-click.
                For i = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2("mcom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Select()
                ListBox2.Focus()
                ListBox2.SetSelected(0, True)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1294")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every text change, including changes made in code. An exact mcom match leaves the
    ''' list cleared and its visibility unchanged, so a completed entry shows no suggestions; only
    ''' without an exact match does the % search fill ListBox2. Example: typing ste with no row
    ''' named exactly ste lists every mcom containing ste, ordered by mname.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        Try
            ListBox2.Items.Clear()
            dname = TextBox16.Text.Trim
            strSQL2 = "select * from treetable1 where mcom = @dname AND mchek = 3 OR mcom = @dname AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", dname)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then

            Else
                strSQL2 = "select * from treetable1 where mcom like @dname AND mchek = 3 OR mcom like @dname AND mchek = 0 order by mname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", "%" & dname & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("mcom"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                ElseIf kk2 > 0 Then
                    For i = 0 To kk2

                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("mcom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1293")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Lists every row with mchek 0 or 3 whose mname differs from the trimmed box text; it compares
    ''' mname while the list shows mcom. A row with a null mname fails the &lt;&gt; test under SQL
    ''' rules and is not listed.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        ListBox2.Items.Clear()
        dname = TextBox16.Text.Trim
        strSQL1 = "select * from treetable1 where mname <> @dname AND mchek = 0 OR  mname <> @dname AND mchek = 3 order by mname asc"
        Try
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dname", dname)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox2.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2("mcom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1295")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Setting TextBox16.Text raises TextChanged, which clears the list items, and the list is then
    ''' hidden. The chosen mcom is looked up again and the last row of the mname-ordered result
    ''' fills the labels from trem57, trem58 and trem59; with no row the labels keep their text.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick

        Try
            TextBox16.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
            strSQL2 = "select * from treetable1 where mcom = @mcom AND mchek = 3 OR mcom = @mcom AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", TextBox16.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                Label125.Text = data_row2("trem57")
                Label128.Text = data_row2("trem58")
                Label133.Text = data_row2("trem59")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4158")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first entry whenever the list gains focus and has items, so Enter from
    ''' TextBox16 lands on a selection.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Selects and expands the first node, in depth-first order across all roots, whose text equals
    ''' nnode. NFI is a shared found flag: reset here, set to 1 by select_node1 on a match, and
    ''' checked at every loop level to stop the search. With no match the selection is unchanged.
    ''' </summary>
    Sub select_node(ByVal nnode As String)
        NFI = 0

        For Each node As TreeNode In TreeView1.Nodes
            select_node1(node, nnode)
            If NFI = 1 Then
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks n itself before its children. A non-matching node sets NFI back to 0, which cannot
    ''' undo a find because every level returns at once after a match. Example: for Root &gt; A &gt;
    ''' B and t1 B, Root and A fail, B is selected, then A's and Root's loops exit in turn.
    ''' </summary>
    Sub select_node1(ByVal n As TreeNode, ByVal t1 As String)

        If t1 = n.Text Then
            TreeView1.SelectedNode = n
            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Sub
        Else : NFI = 0
        End If
        For Each node As TreeNode In n.Nodes

            select_node1(node, t1)
            If NFI = 1 Then
                Exit Sub
            End If
        Next
    End Sub

    Private Sub TreeView1_Click(sender As Object, e As EventArgs) Handles TreeView1.Click
        Try
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3027")
            Exit Sub
        End Try
    End Sub

    Private Sub TreeView1_Enter(sender As Object, e As EventArgs) Handles TreeView1.Enter
    End Sub

    ''' <summary>
    ''' A click selects the node under the mouse; the right button also opens ContextMenuStrip1 near
    ''' the cursor.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick

        Dim xxx1 As Integer
        Dim yyy1 As Integer
        If e.Button = MouseButtons.Right Then

            Try
                If e.Button = MouseButtons.Right Then
                    Dim p As New Point(e.X, e.Y)
                    ' e.X and e.Y are tree-view client coordinates, as GetNodeAt expects; Refresh
                    ' and DoEvents paint the new selection before the menu appears.
                    Dim selectedNode As TreeNode = TreeView1.GetNodeAt(p)
                    If TreeView1.SelectedNode IsNot selectedNode Then
                        TreeView1.SelectedNode = selectedNode
                    End If
                    Refresh()
                    Application.DoEvents()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1412")
            End Try

            Dim ttext As String = TreeView1.SelectedNode.Text
            ContextMenuStrip1.Visible = True
            xxx1 = Cursor.Position.X
            yyy1 = Cursor.Position.Y
            ' The menu is placed from the cursor's screen position, 190 pixels left and 14 down.
            ContextMenuStrip1.Location = New Point(xxx1 - 190, yyy1 + 14)
            ' ch decides the usable items: 0 enables both, 2 only ToolStripMenuItem2, 3 only
            ' ToolStripMenuItem5, and 1 or 4 neither; any other value leaves both as they were.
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
                    Dim p As New Point(e.X, e.Y)
                    Dim selectedNode As TreeNode = TreeView1.GetNodeAt(p)
                    If TreeView1.SelectedNode IsNot selectedNode Then
                        TreeView1.SelectedNode = selectedNode
                    End If
                    Refresh()
                    Application.DoEvents()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1412")
            End Try

            Dim ttext As String = TreeView1.SelectedNode.Text
        End If
    End Sub

    ''' <summary>
    ''' Copies mnumber, as text, and mprime from the last row whose mcom equals the trimmed name
    ''' into number1 and prim1. With no match both keep their previous values, and database errors
    ''' are not caught here but reach the caller.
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
    ''' <summary>
    ''' Starts a G entry on TabPage2 from the selected node. When ttranim1 is rr, the node text is
    ''' mapped back through ListView2: the first row whose second column equals it supplies its
    ''' first column instead.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Try
            TabControl1.SelectTab(TabPage2)
            ToolStripButton1_Click(sender, e)
            new_neme = TreeView1.SelectedNode.Text.Trim
            If ttranim1 = "rr" Then
                For rr As Integer = 0 To ListView2.Items.Count - 1
                    lst_tree_1 = ListView2.Items(rr).SubItems(0).Text.ToString
                    lst_tree_2 = ListView2.Items(rr).SubItems(1).Text.ToString
                    If new_neme = lst_tree_2 Then
                        new_neme = lst_tree_1
                        Exit For
                    End If
                Next
            End If
            ' TextBox3 still holds the previous name when passed to new_id and is overwritten only
            ' afterwards; swapping these two statements would change the argument.
            TextBox1.Text = new_id(new_neme, TextBox3.Text.Trim, "G")
            TextBox3.Text = new_neme
            ListBox1.Visible = False
            TextBox2.Select()
            TextBox2.Focus()
            selected_mat = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1413")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same start for an M entry on TabPage3, including the ListView2 mapping; new_id receives
    ''' TextBox19's current text, which its result then replaces.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Try
            TabControl1.SelectTab(TabPage3)
            ToolStripButton1_Click(sender, e)
            new_neme = TreeView1.SelectedNode.Text.Trim
            If ttranim1 = "rr" Then
                For rr As Integer = 0 To ListView2.Items.Count - 1
                    lst_tree_1 = ListView2.Items(rr).SubItems(0).Text.ToString
                    lst_tree_2 = ListView2.Items(rr).SubItems(1).Text.ToString
                    If new_neme = lst_tree_2 Then
                        new_neme = lst_tree_1
                        Exit For
                    End If
                Next
            End If

            TextBox19.Text = new_id(new_neme, TextBox19.Text.Trim, "M")
            selected_mat = ""
            ' Setting TextBox16 reruns its TextChanged search, so the list is hidden right after.
            TextBox16.Text = new_neme
            ListBox2.Visible = False
            TextBox18.Select()
            TextBox18.Focus()
            ' Fills the three labels from the last row for this mcom, as a double-click on the
            ' list does.
            strSQL2 = "select * from treetable1 where mcom = @mcom AND mchek = 3 OR mcom = @mcom AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", new_neme)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                Label125.Text = data_row2("trem57")
                Label128.Text = data_row2("trem58")
                Label133.Text = data_row2("trem59")
            End If
            ' A checked CheckBox4 also checks CheckBox6; otherwise CheckBox6 is left as it is.
            If CheckBox4.Checked = True Then
                CheckBox6.Checked = True
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1393")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Gives int when t1 is exactly one digit character, 0 to 9, and st for anything else, such as
    ''' 12, a padded 5 or a letter. The result is also kept in the shared nt field, and with no
    ''' declared return type the function returns Object.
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
