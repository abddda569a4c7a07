' Saves a new account row into treetable, rebuilds the whole account tree in TreeView1 from the
' table, and then resets the form so the next account can be typed. sav_m does the insert and the
' optional address and parent updates, then reloads every row and hangs each one under the last
' node of the level above it. After that it hands the account code in namedd to open_new, which
' loads that account's row back into the inputs, asks new_id2 for the next number and clears the
' other fields. The two methods share form-level fields such as data_set, data_row, strSQL,
' end_acc and end_acc1. close_lan picks whether the combo boxes show Arabic or English texts.
' cutnum is a separate helper that sorts a string into a single digit or anything else.
Imports System.Resources
Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Used only by sav_m to read treetable ordered by trea10, so that the last row read holds the
    ''' highest sequence value.
    ''' </summary>
    Dim data_adapter16 As SqlClient.SqlDataAdapter
    Dim data_adapter As SqlClient.SqlDataAdapter
    Dim data_row16 As DataRow
    Dim strSQL16, strSQL As String
    ''' <summary>
    ''' sav_m returns at once, before touching the cursor or the database, when na or nu equals 1;
    ''' rad and nhn are passed into insert_record as they stand.
    ''' </summary>
    Dim na, nu, rad, nhn, kk16 As Integer
    ''' <summary>
    ''' Kept as a form field, but its only use here is as the row index of the tree-rebuild loop in
    ''' sav_m.
    ''' </summary>
    Dim row_num As Integer
    Dim perhas As Decimal
    Dim nemser As String
    ''' <summary>
    ''' Set by cutnum as a side effect on every call, as well as being returned.
    ''' </summary>
    Dim nt As String
    Dim namedd_e As String
    Dim new_namedd As String
    ''' <summary>
    ''' chh2 to chh5, like namedd_e and new_namedd, are passed to insert_record unchanged.
    ''' </summary>
    Dim chh2 As Integer
    Dim chh3 As String
    Dim chh4 As String
    Dim chh5 As String


    ''' <summary>
    ''' Runs in three guarded stages: insert (error R1054), tree rebuild (R1053) and open_new. A
    ''' failure in one stage shows its message and still lets the later stages run. Only an error
    ''' outside those blocks reaches R1052, which also restores the cursor.
    ''' </summary>
    Sub sav_m()
        Try
            Dim namedd16, name9, pbnumber As String
            Dim ch16, kk9, proo As Integer
            Dim ds12 As DataSet


            Dim cur_treaty2 As TreeNode
            Dim cur_treaty21 As TreeNode
            Dim cur_treaty22 As TreeNode
            Dim cur_treaty23 As TreeNode
            Dim cur_treaty24 As TreeNode
            Dim cur_treaty25 As TreeNode
            Dim cur_treaty26 As TreeNode
            Dim cur_treaty27 As TreeNode
            Dim cur_treaty28 As TreeNode
            Dim cur_treaty29 As TreeNode

            If na = 1 Or nu = 1 Then
                Exit Sub

            End If
            Me.Cursor = Cursors.WaitCursor

            ' Next sequence value for the new row. For example, if trea10 holds 3, 7 and 9, the
            ' last row gives 9 and proo becomes 10; an empty table gives 1.
            strSQL16 = "select * from treetable order by trea10"
            data_adapter16 = New SqlClient.SqlDataAdapter(strSQL16, CSUD)
            data_set16 = New DataSet()
            data_adapter16.Fill(data_set16)
            kk16 = (data_set16.Tables(0).Rows.Count) - 1
            If kk16 >= 0 Then
                data_row16 = data_set16.Tables(0).Rows(kk16)
                proo = data_row16("trea10")
                proo = proo + 1
            Else
                proo = 1
            End If
            ProgressBar1.Value = 10
            '=============================================
            namedd16 = Modify_table(namedd)
            namedd16 = Modify_table(namedd16)
            namedd16 = Modify_table(namedd16)
            namedd16.Substring(0, 1)
            ' Both the Arabic and the English combo text map to the same code from 1 to 4. A text
            ' that matches none of them leaves end_acc at whatever value it already had.
            end_acc1 = ComboBox1.Text
            If end_acc1 = "ميزانية" Or end_acc1 = "Balance" Then
                end_acc = 1
            ElseIf end_acc1 = "أرباح وخسائر" Or end_acc1 = "profits and losses" Then
                end_acc = 2
            ElseIf end_acc1 = "متاجرة" Or end_acc1 = "Trade" Then
                end_acc = 3
            ElseIf end_acc1 = "تصنيع" Or end_acc1 = "Manufacturing" Then
                end_acc = 4
            End If
            Try

                insert_table(namedd16)
                ' The display value is name, two spaces, a dash and then number. The rebuilt tree
                ' nodes use this same shape, so they can be compared with it. proo is stored as
                ' this row's sequence value.
                insert_record("treetable",
                                                 TextBox1.Text.Trim, TextBox2.Text.Trim,
                                                 TextBox3.Text.Trim, end_acc,
                                                 TextBox2.Text.Trim + "  -" + TextBox1.Text.Trim,
                                                 des, level1,
                                                 date1, ch, TextBox6.Text.Trim, TextBox7.Text.Trim,
                                                 TextBox8.Text.Trim, TextBox20.Text.Trim, TextBox9.Text.Trim, TextBox10.Text.Trim, TextBox11.Text.Trim,
                                                 TextBox12.Text.Trim, TextBox19.Text.Trim, TextBox22.Text.Trim, Val(TextBox13.Text.Trim), Val(TextBox14.Text.Trim), Val(TextBox15.Text.Trim), Val(TextBox5.Text.Trim), rad, nemser, perhas, nhn, TextBox27.Text.Trim,
                                                 TextBox18.Text.Trim, TextBox24.Text.Trim, TextBox26.Text.Trim, TextBox25.Text.Trim, new_namedd, proo, TextBox4.Text.Trim, 0, namedd_e, ComboBox2.Text.Trim, chh2, ComboBox3.Text.Trim, Val(TextBox17.Text.Trim),
                                                 chh3, chh4, chh5, p_acc, TextBox30.Text.Trim, TextBox28.Text.Trim, TextBox23.Text.Trim, TextBox32.Text.Trim, ComboBox5.Text.Trim, 0, 0, 0, 0)

                If RadioButton7.Checked = True Then
                    insert_record2("addres", TextBox1.Text.Trim,
                                                   TextBox2.Text.Trim, "",
                                                    TextBox2.Text.Trim + "  -" + TextBox1.Text.Trim,
                                                    0, 1, 0, TextBox6.Text, TextBox7.Text,
                                                   TextBox8.Text, TextBox20.Text, TextBox9.Text, TextBox10.Text, TextBox11.Text,
                                                   TextBox12.Text, TextBox19.Text.Trim, TextBox22.Text.Trim, TextBox13.Text.Trim, TextBox14.Text.Trim, TextBox15.Text,
                                                   "http://", "", "", "", "", "", "", "", "", "")



                End If

                ' When a parent code is given in TextBox3, update_record1 is called on treetable
                ' with the code 2 and that parent.
                If TextBox3.Text <> "" Then


                    kk9 = 2
                    update_record1("treetable", kk9, TextBox3.Text)


                End If

                ProgressBar1.Value = 30
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1054")
            End Try
            '===========================
            Try
                ds12 = New DataSet()
                ' The order matters: each node attaches to the last node added one level up, so
                ' fraction then anumber must place every parent row before its children.
                strSQL = "select * from treetable order by fraction asc,anumber asc"
                Dim data_adapter12 As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                ds12 = New DataSet()
                data_adapter12.Fill(ds12)
                ' kk9 now holds the last row index, and the label shows the row count; 25 rows
                ' give kk9 = 24 and the label 25.
                kk9 = (ds12.Tables(0).Rows.Count) - 1
                Label22.Text = kk9 + 1


                ' The tree is rebuilt from scratch, so nodes from before the save are dropped. The selection is
                ' cleared first: removing a selected node may select another one, and its AfterSelect would make
                ' that account the one the next save edits.
                TreeView1.SelectedNode = Nothing
                TreeView1.Nodes.Clear()

                ProgressBar1.Value = 60
                For row_num = 0 To ds12.Tables(0).Rows.Count - 1

                    data_row = ds12.Tables(0).Rows(row_num)
                    ch16 = data_row("cchek")
                    ' pbnumber takes the anumber of the row whose acom equals TextBox3. If several
                    ' rows match, the last one wins; if none match or TextBox3 is empty, it stays
                    ' Nothing.
                    If TextBox3.Text <> "" Then
                        If data_row("acom") = TextBox3.Text Then
                            pbnumber = data_row("anumber")
                        End If
                    End If


                    ' flength gives the depth from 1 to 11, and the string is compared numerically
                    ' with each number. A row outside that range gets no node. If a depth-N row
                    ' comes before any depth N-1 row, the parent variable is Nothing, Add throws,
                    ' and the rest of the tree is not built.
                    name9 = data_row("flength").ToString
                    If name9 = 1 Then

                        ' Level 1 nodes go at the root in red. For the icon, cchek 0 gives image
                        ' 1, 2 gives image 2 and any other value gives image 3; every level below
                        ' uses the same rule.
                        cur_treaty2 = TreeView1.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty2.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty2.ForeColor = Color.Red
                        If ch16 = 0 Then
                            cur_treaty2.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty2.ImageIndex = 2

                        Else

                            cur_treaty2.ImageIndex = 3
                        End If

                    ElseIf name9 = 2 Then

                        ' Attaches under the most recent level-1 node; every deeper level follows
                        ' this pattern with its own parent variable.
                        cur_treaty21 = cur_treaty2.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty21.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty21.ForeColor = Color.ForestGreen
                        If ch16 = 0 Then
                            cur_treaty21.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty21.ImageIndex = 2

                        Else

                            cur_treaty21.ImageIndex = 3
                        End If

                    ElseIf name9 = 3 Then

                        cur_treaty22 = cur_treaty21.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty22.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty22.ForeColor = Color.Indigo
                        If ch16 = 0 Then
                            cur_treaty22.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty22.ImageIndex = 2

                        Else

                            cur_treaty22.ImageIndex = 3
                        End If
                    ElseIf name9 = 4 Then

                        cur_treaty23 = cur_treaty22.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty23.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty23.ForeColor = Color.Firebrick
                        If ch16 = 0 Then
                            cur_treaty23.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty23.ImageIndex = 2

                        Else

                            cur_treaty23.ImageIndex = 3

                        End If
                    ElseIf name9 = 5 Then

                        cur_treaty24 = cur_treaty23.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty24.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty24.ForeColor = Color.Indigo
                        If ch16 = 0 Then
                            cur_treaty24.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty24.ImageIndex = 2

                        Else

                            cur_treaty24.ImageIndex = 3

                        End If

                    ElseIf name9 = 6 Then

                        cur_treaty25 = cur_treaty24.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty25.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty25.ForeColor = Color.Indigo
                        If ch16 = 0 Then
                            cur_treaty25.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty25.ImageIndex = 2

                        Else

                            cur_treaty25.ImageIndex = 3

                        End If
                    ElseIf name9 = 7 Then

                        cur_treaty26 = cur_treaty25.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty26.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty26.ForeColor = Color.Indigo
                        If ch16 = 0 Then
                            cur_treaty26.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty26.ImageIndex = 2

                        Else

                            cur_treaty26.ImageIndex = 3

                        End If
                    ElseIf name9 = 8 Then

                        cur_treaty27 = cur_treaty26.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty27.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty27.ForeColor = Color.Indigo
                        If ch16 = 0 Then
                            cur_treaty27.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty27.ImageIndex = 2

                        Else

                            cur_treaty27.ImageIndex = 3

                        End If
                    ElseIf name9 = 9 Then

                        cur_treaty28 = cur_treaty27.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty28.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty28.ForeColor = Color.Indigo
                        If ch16 = 0 Then
                            cur_treaty28.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty28.ImageIndex = 2

                        Else

                            cur_treaty28.ImageIndex = 3

                        End If
                    ElseIf name9 = 10 Then

                        cur_treaty29 = cur_treaty28.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty29.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty29.ForeColor = Color.Indigo
                        If ch16 = 0 Then
                            cur_treaty29.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty29.ImageIndex = 2

                        Else

                            cur_treaty29.ImageIndex = 3

                        End If

                    ElseIf name9 = 11 Then

                        ' Level 11 is the deepest level; it uses a local node because no level
                        ' below it needs a parent.
                        Dim cur_treaty291 As TreeNode
                        cur_treaty291 = cur_treaty29.Nodes.Add(data_row(2).ToString.Trim + "  -" + data_row(1).ToString.Trim)
                        cur_treaty291.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        cur_treaty291.ForeColor = Color.Indigo
                        If ch16 = 0 Then
                            cur_treaty291.ImageIndex = 1

                        ElseIf ch16 = 2 Then
                            cur_treaty291.ImageIndex = 2

                        Else

                            cur_treaty291.ImageIndex = 3

                        End If

                    End If

                    ' Sppr gets the current row index and the last index, and ppr is then shown on
                    ' the progress bar.
                    Sppr(row_num, kk9)
                    ProgressBar1.Value = ppr
                Next row_num
                TreeView1.ExpandAll()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1053")
            End Try
            ' Runs even if the insert or the rebuild failed. pbnumber may be Nothing here.
            open_new(namedd, pbnumber)
            ProgressBar1.Value = 90
            ' Removes any bindings on the three key boxes, so their text is no longer driven by a
            ' bound data source.
            TextBox1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            ProgressBar1.Value = 100
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1052")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form for the next entry. It loads the row whose acom equals new_acount, takes its
    ''' number and parent, asks new_id2 for a new number and blanks every other field.
    ''' </summary>
    Private Sub open_new(ByVal new_acount As String, pbnumber As String)


        ' Any failing statement is skipped and the next one runs, so a missing row or column
        ' quietly leaves the earlier values in place.
        On Error Resume Next
        Dim rw As Integer
        Dim kk As TreeNode
        ' With an empty tree, Nodes(0) fails and kk stays Nothing, so the whole method does
        ' nothing.
        kk = TreeView1.Nodes(0)
        If kk IsNot Nothing Then

            kk.EnsureVisible()


            strSQL = "select * from treetable where acom = @acom"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            ' A Nothing account code is sent as an empty string.
            data_adapter.SelectCommand.Parameters.AddWithValue("@acom", If(new_acount, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            ' The last matching row is used. With no match, rw is -1 and the Rows(-1) read below
            ' fails.
            rw = data_set.Tables(0).Rows.Count - 1
            ' Cleared first so that, when the row read fails, the field reads below fail too
            ' instead of reusing a row from an earlier query.
            data_row = Nothing


            data_row = data_set.Tables(0).Rows(rw)
            TextBox1.Text = data_row("anumber")
            TextBox2.Text = data_row("aname")
            TextBox4.Text = data_row("trea11")

            ' The loaded account's aprim becomes the parent code used by the next save.
            TextBox3.Text = data_row("aprim")
            end_acc1 = data_row("aend")
            ' This reverses the mapping in sav_m. close_lan "1" and "3" give Arabic text and "2"
            ' gives English. Any other close_lan, or an aend outside 1 to 4, leaves ComboBox1
            ' unchanged.
            If end_acc1 = 1 Then
                If close_lan = "1" Then
                    ComboBox1.Text = "ميزانية"

                ElseIf close_lan = "2" Then
                    ComboBox1.Text = "Balance"

                ElseIf close_lan = "3" Then
                    ComboBox1.Text = "ميزانية"
                End If
            ElseIf end_acc1 = 2 Then
                If close_lan = "1" Then
                    ComboBox1.Text = "أرباح وخسائر"

                ElseIf close_lan = "2" Then
                    ComboBox1.Text = "profits and losses"

                ElseIf close_lan = "3" Then
                    ComboBox1.Text = "أرباح وخسائر"
                End If
            ElseIf end_acc1 = 3 Then
                If close_lan = "1" Then
                    ComboBox1.Text = "متاجرة"

                ElseIf close_lan = "2" Then
                    ComboBox1.Text = "Trade"

                ElseIf close_lan = "3" Then
                    ComboBox1.Text = "متاجرة"
                End If

            ElseIf end_acc1 = 4 Then
                If close_lan = "1" Then
                    ComboBox1.Text = "تصنيع"

                ElseIf close_lan = "2" Then
                    ComboBox1.Text = "Manufacturing"

                ElseIf close_lan = "3" Then
                    ComboBox1.Text = "تصنيع"
                End If
            End If

            ' new_id2 works from the loaded number and the pbnumber found in sav_m, and its result
            ' replaces the account number.
            TextBox1.Text = new_id2(TextBox1.Text.Trim, pbnumber)

            TextBox4.Text = ""
            Label34.Text = ""
            Label35.Text = ""
            Label78.Text = ""

            ' Contact and detail fields are blanked. TextBox5 is reset to "0" because sav_m reads
            ' it with Val.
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


            ' The "view all" text follows the same language rule, and any other close_lan value
            ' leaves the box as it is.
            If close_lan = "1" Or close_lan = "3" Then
                ComboBox5.Text = "عرض الكل"
            ElseIf close_lan = "2" Then
                ComboBox5.Text = "View all"
            End If
            ' The three radio buttons are re-enabled and reset to RadioButton6, so a later save
            ' writes no address record unless RadioButton7 is chosen again.
            RadioButton6.Enabled = True
            RadioButton7.Enabled = True
            RadioButton8.Enabled = True
            RadioButton6.Checked = True
            RadioButton7.Checked = False
            RadioButton8.Checked = False

            TextBox4.Text = ""
            RadioButton1.Checked = True
            DateTimePicker1.Value = Today

            ' Focus goes to the name box with its text selected, so typing replaces it right away.
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub


    ''' <summary>
    ''' Returns "int" when t1 is exactly one decimal digit and "st" otherwise, and stores the same
    ''' value in nt. For example, "7" gives "int", while "12", "" and "a" all give "st".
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
