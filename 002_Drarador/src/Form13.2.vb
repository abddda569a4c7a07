' Maintains a hierarchy of up to seven levels of records in the SQL Server table mklfa, which the
' prompts call cost centres, and shows it in TreeView1. Opening the form or pressing
' ToolStripButton1 clears the inputs, proposes the next top-level number, rebuilds the tree and
' puts the form in new mode (ddn = "n"). ToolStripButton2 rejects a number or name already held by
' another record, then inserts or updates according to ddn, and rebuilds the tree again. The tree
' relies on rows sorted by mklfa4, a path code that checc1 rebuilds from each row's parent named
' in mklfa9. Every shown query builds its own adapter or connection from the shared string CSUD,
' and update1_record and update_up2 write columns of the rows they match.
Imports System.Data.SqlClient
Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' TreeView1 is cleared and refilled by lod_tree, and ImageList1 supplies its icons, where
    ''' index 0 or 1 is chosen from each row's mklfa8.
    ''' </summary>
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    '-------------------------------
    Dim name_node As TreeNode
    ''' <summary>
    ''' name_node (above) and name_node1 to name_node6 keep the node added last at levels 1 to 7;
    ''' lod_tree hangs each deeper row under the node kept for the level above it, so they are valid
    ''' only while rows arrive in mklfa4 order.
    ''' </summary>
    Dim name_node1 As TreeNode
    Dim name_node2 As TreeNode
    Dim name_node3 As TreeNode
    Dim name_node4 As TreeNode
    Dim name_node5 As TreeNode
    Dim name_node6 As TreeNode
    '-------------------------------------------------
    Dim data_adapter As SqlDataAdapter
    Dim data_row As DataRow
    ''' <summary>
    ''' kk and kk1 hold the index of the last row of a result set, so -1 means the query returned
    ''' nothing and a loop from 0 To kk then runs zero times.
    ''' </summary>
    Dim kk, kk1 As Integer
    Dim strSQL, strSQL3 As String
    ''' <summary>
    ''' ch2 is 2 when CheckBox2 is ticked and 1 otherwise; serr receives the serial of the row whose
    ''' mklfa8 is reset after a save; ser_lod is compared with the serial of a matching row, so in
    ''' update mode the record being edited is not counted as its own duplicate.
    ''' </summary>
    Dim ch2, serr, ser_lod As Integer
    ''' <summary>
    ''' ddn picks the save path, "n" through save and "u" through Updatee, and
    ''' ToolStripButton1_Click sets "n"; mtgrr joins the name, TextBox4 and the number with spaces
    ''' before either call.
    ''' </summary>
    Dim ddn, mtgrr As String
    ''' <summary>
    ''' father_n, code1 and ser1 take the parent name (mklfa9), the number (mklfa1) and the serial
    ''' of the row being handled by the loops in lod_tree and checc1.
    ''' </summary>
    Dim father_n, code1, ser1 As String
    '-------------------------
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            ' CDbl throws on text that is not a number, and the empty Catch then leaves the text
            ' as typed; otherwise the value is rewritten in the countn format, and the TextBox8,
            ' TextBox9 and TextBox10 handlers below do the same.
            TextBox1.Text = Format(Val(CDbl(TextBox1.Text.Trim)), countn)
        Catch ex As Exception
        End Try
    End Sub
    '---------------------------------------------------
    Private Sub TextBox8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Leave
        Try
            TextBox8.Text = Format(Val(CDbl(TextBox8.Text.Trim)), countn)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TextBox9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.Leave
        Try
            TextBox9.Text = Format(Val(CDbl(TextBox9.Text.Trim)), countn)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TextBox10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.Leave
        Try
            TextBox10.Text = Format(Val(CDbl(TextBox10.Text.Trim)), countn)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Keeps TextBox9 at TextBox6 percent of TextBox15: for example, 15 with 200 gives 200 * 15 /
    ''' 100 = 30, shown in countn format. Text that is not numeric makes CDbl throw and shows
    ''' message A5515.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Try
            If TextBox6.Text = "" Then
                ' Writing "0" raises TextChanged again inside this handler; the nested call sees
                ' "0", sets TextBox9 to 0 and returns before this call goes on, and the caret is
                ' moved after the zero so typing continues there.
                TextBox6.Text = 0
                TextBox6.Focus()
                TextBox6.SelectionStart = TextBox6.Text.Length
                TextBox6.SelectionLength = 0
            End If

            ' A negative percentage is not kept: the percentage and the derived amount both go
            ' back to 0 and the calculation is skipped.
            If CDec(Val(CDbl(TextBox6.Text.Trim))) < 0 Then

                TextBox6.Text = 0
                TextBox9.Text = 0
                Exit Sub

            End If
            If TextBox1.Text = "" Then
                TextBox1.Text = 0
            End If
            Dim k As Decimal = Val(CDbl(TextBox15.Text.Trim)) * Val(CDbl(TextBox6.Text.Trim)) / 100
            ' k goes through the countn string and back to Decimal, so the stored value carries
            ' the same rounding as the displayed text.
            k = Format(k, countn)
            TextBox9.Text = Format(k, countn)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5515")
        End Try
    End Sub
    '-----------------------------------------
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    '------------------------
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The proposed number comes from level-1 rows (mklfa3 = '1') sorted by mklfa4. The last of
        ' them, which has the highest path code, gives mklfa1 + 1, so a 4 becomes 5. With no
        ' level-1 rows, numbering starts at 1.
        Try
            '------------------------------
            strSQL1 = "select * from mklfa where mklfa3 ='1' order by mklfa4"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                TextBox3.Text = data_row1("mklfa1") + 1
                '-----------------------
            Else
                TextBox3.Text = 1
            End If
            '-------------------------------
            Label10.Text = bas42
            Label16.Text = bas42
            Label23.Text = bas42
            Label33.Text = bas42

            TextBox5.Text = ""
            TextBox1.Text = 0
            TextBox12.Text = 0
            TextBox11.Text = 0


            TextBox8.Text = 0
            TextBox14.Text = 0
            Label30.Text = 0
            TextBox15.Text = 0
            TextBox10.Text = 0

            TextBox7.Text = 0
            TextBox17.Text = 0
            TextBox6.Text = 0
            TextBox9.Text = 0
            ' TextBox14 was set to 0 a few lines above, and this line replaces that with bas726.
            TextBox14.Text = bas726
            TextBox2.Text = ""
            TextBox4.Text = ""
            TextBox16.Text = ""
            ListBox2.Visible = False
            CheckBox2.Checked = False

            lod_tree()
            ' With ddn at "n", the next ToolStripButton2 click inserts a record instead of
            ' updating one.
            ddn = "n"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2892")
        End Try
    End Sub
    Private Sub Form13_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(DirectCast(mnuColoring, ProfessionalColorTable))
        ' Loading runs the same reset as ToolStripButton1, so the form opens in new mode with the
        ' tree filled.
        Call ToolStripButton1_Click(sender, e)

    End Sub
    '------------------
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' name16 stays Nothing when TextBox16 is empty, and VB compares Nothing as equal to "", so
        ' the menu call further down is then skipped.
        Dim name16 As String
        Try
            ' A blank name stops the save and sends focus back to the name box.
            If TextBox5.Text.Trim = "" Then
                If MessageBox.Show("! يرجى ادخال اسم مركز الكلفة ", "تنبيه", MessageBoxButtons.OK) = Windows.Forms.DialogResult.OK Then
                    TextBox5.Focus()
                    Exit Sub
                End If
            End If
            If CheckBox2.Checked = True Then
                ch2 = 2
            Else
                ch2 = 1
            End If
            '----------------------------
            strSQL3 = "select * from mklfa where mklfa1 = @mklfa1"
            ' Number check: a row with the same mklfa1 blocks a new record outright. In update
            ' mode it blocks only when its serial differs from ser_lod, meaning it belongs to
            ' another record. Only the last matching row is compared.
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mklfa1", TextBox3.Text.Trim)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                If ddn = "n" Then
                    MsgBox("الرجاء تغير رقم مركز الكلفة لانه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                    TextBox3.Select()
                    TextBox3.Focus()
                    Exit Sub
                ElseIf ddn = "u" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If CInt(data_row3("serial")) <> ser_lod Then
                        MsgBox("الرجاء تغير رقم مركز الكلفة لانه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                        TextBox3.Select()
                        TextBox3.Focus()
                        Exit Sub
                    End If
                End If
            End If
            '----------------------------------------
            strSQL3 = "select * from mklfa where mklfa2 = @mklfa2"
            ' The same rule is applied to the name in mklfa2, so this form refuses a name already
            ' held by another record.
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mklfa2", TextBox5.Text.Trim)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                If ddn = "n" Then
                    MsgBox("الرجاء تغير اسم مركز الكلفة لانه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                    TextBox5.Select()
                    TextBox5.Focus()
                    Exit Sub
                ElseIf ddn = "u" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If CInt(data_row3("serial")) <> ser_lod Then
                        MsgBox("الرجاء تغير اسم مركز الكلفة لانه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                        TextBox5.Select()
                        TextBox5.Focus()
                        Exit Sub
                    End If
                End If
            End If
            '--------------
            If TextBox4.Text.Trim = "" Then
                ' An empty TextBox4 takes the name, so mtgrr always has three parts: name "A" and
                ' number 12 give "A A 12".
                TextBox4.Text = TextBox5.Text.Trim
            End If
            mtgrr = TextBox5.Text.Trim & " " & TextBox4.Text.Trim & " " & TextBox3.Text.Trim

            If ddn = "n" Then
                If MessageBox.Show("هل تريد حفظ مركز الكلفة بالتأكيد ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
                save()
                ' After the insert, the row whose mklfa2 equals TextBox16 has mklfa8 set to 0,
                ' which lod_tree draws with image 0. The success message appears only when that
                ' row is found.
                If TextBox16.Text.Trim <> "" Then
                    strSQL3 = "select * from mklfa where mklfa2 = @mklfa2"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mklfa2", TextBox16.Text.Trim)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        serr = data_row3("serial")
                        update1_record("mklfa", "mklfa8", 0, "serial", serr)

                        MsgBox("تمت عملية الحفظ بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    '--------------------
                    name16 = TextBox16.Text

                End If
                ' The reset also reloads the tree and proposes the next number, so
                ' ToolStripMenuItem1_Click runs against an already cleared form.
                ToolStripButton1_Click(sender, e)
                If name16 <> "" Then
                    ToolStripMenuItem1_Click(sender, e)
                End If
                '---------------------------------
            ElseIf ddn = "u" Then
                ' Runs only in mode "u". Any other ddn value saves nothing but still reaches the
                ' tree rebuild below.
                If MessageBox.Show("هل تريد تعديل مركز الكلفة بالتأكيد ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
                                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub

                Updatee()
                ' The same mklfa8 reset as for a new record, done after Updatee.
                If TextBox16.Text.Trim <> "" Then
                    strSQL3 = "select * from mklfa where mklfa2 = @mklfa2"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mklfa2", TextBox16.Text.Trim)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        serr = data_row3("serial")
                        update1_record("mklfa", "mklfa8", 0, "serial", serr)

                        MsgBox("تمت عملية التعديل بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                End If

            End If
            '------------------
            Call lod_tree()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2893")
        End Try
    End Sub
    '----------------------------------------
    Public Sub lod_tree()
        ' Reloads every mklfa row in ascending mklfa4 order. mklfa3 gives the level (1 to 7), and
        ' each row is added under the node last added one level up, so a parent row must come
        ' before its children; the fixed-width path codes built by checc1 give that order. A
        ' deeper row met before any row of the level above finds a Nothing parent, and the
        ' exception ends the load with message A2897.
        Try
            TreeView1.SelectedNode = Nothing
            TreeView1.Nodes.Clear()
            ProgressBar1.Value = 50
            Dim ip1, ip2 As Integer
            TreeView1.ImageList = ImageList1
            ' ---------------------
            strSQL = "select * from mklfa order by mklfa4 asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1


            ProgressBar1.Value = 80


            For x As Integer = 0 To kk


                data_row = data_set.Tables(0).Rows(x)
                Sppr(x, kk)
                ProgressBar1.Value = ppr

                ' mklfa3 and mklfa8 are converted from text to Integer. A level outside 1 to 7
                ' adds no node, and an mklfa8 other than 0 or 1 leaves the node's default image.
                ip1 = data_row("mklfa3").ToString
                ip2 = data_row("mklfa8").ToString

                father_n = data_row("mklfa9").ToString

                code1 = data_row("mklfa1").ToString.Trim
                ser1 = data_row("serial").ToString.Trim

                Dim tttt As String = data_row("mklfa2").ToString()
                ' A row with a blank name or a blank path code is deleted from the table during
                ' the load, not merely left out of the tree.
                If tttt.Trim = "" Or data_row("mklfa4").ToString.Trim = "" Then
                    delet_record100("mklfa", "serial", data_row("serial"))
                Else
                    ' A level-1 row starts a new root. Every level uses bold Arial 11 but its own
                    ' colour, such as red for roots and forest green for level 2.
                    If ip1 = 1 Then
                        Dim fty1 As New Font("Arial", 11, FontStyle.Bold)
                        name_node = TreeView1.Nodes.Add(tttt)
                        name_node.NodeFont = fty1
                        name_node.ForeColor = Color.Red
                        If ip2 = 0 Then
                            name_node.ImageIndex = 0
                        ElseIf ip2 = 1 Then
                            name_node.ImageIndex = 1
                        End If
                        ProgressBar1.Value = 20
                        '-----------------------------------
                    ElseIf ip1 = 2 Then
                        Dim fty2 As New Font("Arial", 11, FontStyle.Bold)

                        name_node1 = name_node.Nodes.Add(tttt)
                        name_node1.NodeFont = fty2
                        If ip2 = 0 Then
                            name_node1.ImageIndex = 0
                        ElseIf ip2 = 1 Then
                            name_node1.ImageIndex = 1
                        End If

                        name_node1.ForeColor = Color.ForestGreen
                        ProgressBar1.Value = 60
                        '------------------------------------------
                    ElseIf ip1 = 3 Then
                        Dim ftycash As New Font("Arial", 11, FontStyle.Bold)

                        name_node2 = name_node1.Nodes.Add(tttt)
                        name_node2.NodeFont = ftycash
                        If ip2 = 0 Then
                            name_node2.ImageIndex = 0
                        ElseIf ip2 = 1 Then
                            name_node2.ImageIndex = 1
                        End If
                        name_node2.ForeColor = Color.Indigo
                        ProgressBar1.Value = 40
                        '-----------------------------------------------
                    ElseIf ip1 = 4 Then
                        Dim fty3 As New Font("Arial", 11, FontStyle.Bold)

                        name_node3 = name_node2.Nodes.Add(tttt)
                        name_node3.NodeFont = fty3
                        name_node3.ForeColor = Color.Firebrick
                        If ip2 = 0 Then
                            name_node3.ImageIndex = 0
                        ElseIf ip2 = 1 Then
                            name_node3.ImageIndex = 1
                        End If
                        ProgressBar1.Value = 80
                        '---------------------------------------
                    ElseIf ip1 = 5 Then
                        Dim fty3 As New Font("Arial", 11, FontStyle.Bold)

                        name_node4 = name_node3.Nodes.Add(tttt)
                        name_node4.NodeFont = fty3
                        name_node4.ForeColor = Color.Indigo
                        If ip2 = 0 Then
                            name_node4.ImageIndex = 0
                        ElseIf ip2 = 1 Then
                            name_node4.ImageIndex = 1
                        End If
                        ProgressBar1.Value = 60
                        '------------------
                    ElseIf ip1 = 6 Then
                        Dim fty3 As New Font("Arial", 11, FontStyle.Bold)

                        name_node5 = name_node4.Nodes.Add(tttt)
                        name_node5.NodeFont = fty3
                        name_node5.ForeColor = Color.Indigo
                        If ip2 = 0 Then
                            name_node5.ImageIndex = 0
                        ElseIf ip2 = 1 Then
                            name_node5.ImageIndex = 1
                        End If
                        ProgressBar1.Value = 60
                        '------------------
                    ElseIf ip1 = 7 Then
                        Dim fty3 As New Font("Arial", 11, FontStyle.Bold)

                        name_node6 = name_node5.Nodes.Add(tttt)
                        name_node6.NodeFont = fty3
                        name_node6.ForeColor = Color.Indigo
                        If ip2 = 0 Then
                            name_node6.ImageIndex = 0
                        ElseIf ip2 = 1 Then
                            name_node6.ImageIndex = 1
                        End If
                        ProgressBar1.Value = 60
                    End If
                    '-----------------------------
                End If


            Next
            TreeView1.ExpandAll()
            '---------

            If doo = 1 Then
                ' When doo is 1, the first root is selected once and doo is cleared; the inner
                ' Catch covers an empty tree, where Nodes(0) does not exist.
                Try
                    TreeView1.Select()
                    TreeView1.SelectedNode = TreeView1.Nodes(0)
                Catch ex As Exception

                End Try
                doo = 0
            End If

            '----
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2897")
        End Try
    End Sub
    '---
    Private Sub checc1()
        ' Rebuilds mklfa3 and mklfa4 for each row whose mklfa9 matches some row's mklfa2. The
        ' level becomes the parent's level + 1, and the path code becomes the parent's mklfa4
        ' followed by the row's number padded to seven digits. The parent is read again from the
        ' database for each row, so a parent rewritten earlier in the loop passes on its new code.
        ' Rows with no matching parent keep their values, and the form closes after the loop.
        Dim cc1, cc2, cc3, cc5 As String
        Try
            '-----------------------------
            Cursor = Cursors.WaitCursor

            '-------------------------------
            strSQL = "select * from mklfa order by mklfa4 asc"

            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ProgressBar1.Value = 80

            For x As Integer = 0 To kk
                data_row = data_set.Tables(0).Rows(x)
                Sppr(x, kk)
                ProgressBar1.Value = ppr
                cc3 = data_row("mklfa3").ToString
                cc5 = data_row("mklfa8").ToString
                father_n = data_row("mklfa9").ToString
                code1 = data_row("mklfa1").ToString.Trim
                ser1 = data_row("serial").ToString.Trim
                '-------------
                strSQL3 = "select * from mklfa where mklfa2 = @mklfa2"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mklfa2", father_n)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    cc3 = data_row3("mklfa3")
                    cc2 = data_row3("mklfa4")
                    cc3 = cc3 + 1
                    ' code1 is compared as a number. Parent code "0000002" with number "15" gives
                    ' "0000002" + "00000" + "15" = "00000020000015". Equal-width segments make
                    ' text order match number order, so sibling "00000020000003" sorts first.
                    ' Numbers of seven or more digits are appended as they are.
                    If code1 <= 9 Then
                        cc1 = cc2 + "000000" + code1
                    ElseIf code1 <= 99 Then
                        cc1 = cc2 + "00000" + code1

                    ElseIf code1 <= 999 Then
                        cc1 = cc2 + "0000" + code1

                    ElseIf code1 <= 9999 Then
                        cc1 = cc2 + "000" + code1

                    ElseIf code1 <= 99999 Then
                        cc1 = cc2 + "00" + code1

                    ElseIf code1 <= 999999 Then
                        cc1 = cc2 + "0" + code1
                    Else
                        cc1 = cc2 + code1
                    End If
                    update_up2("mklfa", "mklfa4", cc1, "mklfa3", cc3, "serial", ser1)
                End If
                '--------------------------------------


            Next
            ' Closing inside the Try still runs the Finally, which restores the cursor.
            Me.Close()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5222")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    '-----------------------
    Public Sub update1_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' Sets column t1 to t2 on rows where column t3 equals t4. Table and column names are
        ' joined into the SQL text, values go as parameters, and Nothing is sent as "". Numeric
        ' arguments arrive as strings, so 0 becomes "0". Errors show message A2896 and are not
        ' raised, so the caller's next steps, such as its success message, still run. Each call
        ' opens and closes its own connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim requete As String
        requete = "update " & table_name & " set " & t1 & " = @v1 where " & t3 & " = @v2"
        Dim Command As New SqlCommand(requete, oCmd.Connection)
        Command.Parameters.AddWithValue("@v1", If(t2, ""))
        Command.Parameters.AddWithValue("@v2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2896")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for two columns: t1 = t2 and t3 = t4 on rows where t5 = t6. checc1 uses it to
    ''' write mklfa4 and mklfa3 by serial, and the Finally closes the connection whether the command
    ''' succeeds or fails.
    ''' </summary>
    Public Sub update_up2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim requete As String
        requete = "update " & table_name & " set " & t1 & " = @v1," & t3 & " = @v2" & " where " & t5 & " = @v3"
        Dim Command As New SqlCommand(requete, oCmd.Connection)
        Command.Parameters.AddWithValue("@v1", If(t2, ""))
        Command.Parameters.AddWithValue("@v2", If(t4, ""))
        Command.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2902")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    '-----------------------------------------------------------
End Class
