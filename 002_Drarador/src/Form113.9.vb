' Saves the edits to one account record shown on the form and then rebuilds the account tree from
' the database. up_m builds the new display name namedd from the name and number boxes, and writes
' every form field into the treetable row keyed by r_ser1. It then writes the matching address
' record. If the display name differs from oname, it calls sp_rename and pushes the new name into
' every table and column that stores the old one. It then re-links child accounts to the new name,
' reloads treetable, and rebuilds TreeView1 by depth. The work relies on form-level state shared
' with the rest of the class, such as oname, oname_e, namedd_e, ch, des, level1, ki and the data
' adapters.
Imports System.Data.SqlClient

Partial Public Class Form113
    Inherits Form

    ''' <summary>
    ''' Each stage writes straight to the database with no transaction, so a stage that fails leaves
    ''' the earlier stages saved. The handler at the end, A1596, catches any failure that has no
    ''' handler of its own.
    ''' </summary>
    Public Sub up_m()
        Try
            ' The display name is the name, two spaces, a dash, then the number, so name "Cash"
            ' and number "101" give "Cash  -101". The same pattern is rebuilt for acom, for the
            ' address records and for each tree node's text, and these must stay in step for the
            ' name comparisons to match.
            namedd = TextBox2.Text.Trim & "  -" & TextBox1.Text.Trim
            Dim newtable As String
            Dim firsttable As String
            Dim num As Integer
            Dim cchek1 As Integer

            ' Each variable keeps the most recently added node at its depth, from 1 to 11. A row
            ' at depth n is attached under the last node seen at depth n-1.
            Dim node1, node2, node3, node4, node5, node6, node7, node8, node9, node10, node11 As TreeNode

            newtable = namedd
            ' The new name and the old name go through the same three passes of Modify_table. This
            ' keeps the two sp_rename arguments built the same way from namedd and oname.
            newtable = Modify_table(newtable)
            newtable = Modify_table(newtable)
            newtable = Modify_table(newtable)

            firsttable = oname.Trim
            firsttable = Modify_table(firsttable)
            firsttable = Modify_table(firsttable)
            firsttable = Modify_table(firsttable)
            '///////////////////////////////////// Modify

            If TextBox3.Text.Trim <> "" Then
                ' This call runs only when TextBox3 has text. The same value is also written to
                ' aprim in the full update below.
                update_record1("treetable", 2, TextBox3.Text.Trim)
            End If

            ' end_acc is matched against either the Arabic or the English wording of ComboBox1, so
            ' "Trade" or its Arabic form both give 3. Text that matches none of the four choices
            ' leaves end_acc at whatever value it already held.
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

            ' This save has its own handler. If it fails, message A1612 is shown and the address,
            ' rename and tree steps do not run.
            Try

                ' The row is found by r_ser1 and the columns are given as name and value pairs.
                ' acom is rebuilt from the text boxes in the same pattern as namedd. trea10,
                ' trea12 and trea27 to trea30 are always written as empty strings. trea17 goes
                ' through Val, so "12abc" is stored as 12 and text with no leading digits is
                ' stored as 0.
                Update_record11("treetable", "serial", r_ser1, "anumber", TextBox1.Text.Trim,
                                "aname", TextBox2.Text.Trim, "aprim", TextBox3.Text.Trim,
                                             "aend", end_acc, "acom", TextBox2.Text.Trim & "  -" & TextBox1.Text.Trim, "fraction", des,
                                             "flength", level1, "tdate", lod_date, "cchek", ch, "firm", TextBox6.Text.Trim,
                                             "head", TextBox7.Text.Trim, "emp1", TextBox8.Text.Trim, "emp2", TextBox20.Text.Trim,
                                "phon1", TextBox9.Text.Trim, "phon2", TextBox10.Text.Trim, "phon3", TextBox11.Text.Trim,
                                "phon4", TextBox12.Text.Trim, "fax1", TextBox19.Text.Trim, "fax2", TextBox22.Text.Trim,
                                "mob1", TextBox13.Text.Trim, "mob2", TextBox14.Text.Trim, "mob3", TextBox15.Text.Trim,
                                "depo", TextBox5.Text.Trim, "credeb", rad,
                                "trea1", nemser, "trea2", perhas, "trea3", nhn, "trea4", TextBox27.Text.Trim,
                                "trea5", TextBox18.Text.Trim, "trea6", TextBox24.Text.Trim, "trea7", TextBox26.Text.Trim,
                                "trea8", TextBox25.Text.Trim, "trea9", new_namedd, "trea10", "", "trea11", TextBox4.Text.Trim,
                                "trea12", "", "trea13", namedd_e, "trea14", ComboBox2.Text.Trim, "trea15", chh2,
                                "trea16", ComboBox3.Text.Trim, "trea17", Val(TextBox17.Text.Trim), "trea18", chh3,
                                "trea19", chh4, "trea20", chh5, "trea21", p_acc, "trea22", TextBox30.Text.Trim,
                                "trea23", TextBox28.Text.Trim, "trea24", TextBox23.Text.Trim, "trea25", TextBox32.Text.Trim,
                                "trea26", ComboBox5.Text.Trim, "trea27", "", "trea28", "", "trea29", "", "trea30", "")

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1612")
                Exit Sub
            End Try

            ' The bar is set to 45 here. The rename branch later sets it to 20 and then 25, and
            ' the tree reload sets it to 60.
            ProgressBar1.Value = 45
            ' When ki is 1, the existing address record is updated from the form and from the
            ' stored values pro, fffra1, len1, en1, fi1, em11, em21, adate1 and num1. Unlike the
            ' tree update, these address fields are passed without Trim.
            If ki = 1 Then
                update_record2("addres", TextBox1.Text.Trim, TextBox2.Text.Trim, pro,
                               TextBox2.Text.Trim & "  -" & TextBox1.Text.Trim, fffra1, len1, TextBox6.Text,
                                             TextBox7.Text, TextBox8.Text, TextBox20.Text, TextBox9.Text, TextBox10.Text,
                                TextBox11.Text, TextBox12.Text, TextBox19.Text, TextBox22.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text, en1, fi1, em11, em21,
                                             adate1, num1)
            End If

            ' A new address record is added only when ki is 0 and RadioButton8 is checked. The
            ' remaining fields are filled with fixed values, 0, 1 and 0, and placeholder strings.
            ' When ki is any other value, no address record is written.
            If ki = 0 And RadioButton8.Checked = True Then

                insert_record2("addres", TextBox1.Text.Trim, TextBox2.Text.Trim, "", TextBox2.Text.Trim & "  -" & TextBox1.Text.Trim, 0, 1, 0, TextBox6.Text,
                               TextBox7.Text, TextBox8.Text, TextBox20.Text, TextBox9.Text, TextBox10.Text,
                               TextBox11.Text, TextBox12.Text, TextBox19.Text, TextBox22.Text, TextBox13.Text,
                               TextBox14.Text, TextBox15.Text, "http://", "", "", "", "",
                               "", "", "", "", "")
            End If


            ' Everything up to the line where the bar is set to 25 runs only when the display name
            ' has changed. All of it finds rows by the exact old text in oname.
            If oname <> namedd Then
                Dim sqq As String
                sqq = "exec sp_rename @oldname, @newname"
                Dim comm As New SqlCommand(sqq, oCmd.Connection)
                comm.Parameters.AddWithValue("@oldname", firsttable)
                comm.Parameters.AddWithValue("@newname", newtable)
                Try
                    ' The command borrows oCmd's connection, which is opened here and closed in
                    ' Finally even if the rename fails. A failure shows A1611 but does not stop
                    ' the name updates that follow.
                    oCmd.Connection.Open()
                    comm.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1611")
                Finally
                    oCmd.Connection.Close()
                End Try

                ' For each treetable row, the row's acom value is passed to update_acount4 in the
                ' place where the later calls pass a table name. It is passed with the old and new
                ' names.
                strSQL2 = "select * from treetable"

                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the row count minus one, so an empty table gives -1 and the loop body
                ' does not run.
                kk2 = data_set2.Tables(0).Rows.Count - 1

                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    update_acount4(data_row2("acom"), oname, namedd)
                Next


                ' Each call is given one table together with the old and new names. Different
                ' tables use different helpers, so a table added here must be paired with the
                ' helper that matches it.
                update_acount10("bond1", oname, namedd)
                update_acount("bond2", oname, namedd)
                update_acount("bond3", oname, namedd)
                update_acount("bond4", oname, namedd)
                update_acount4("bond5", oname, namedd)
                update_acount("bond6", oname, namedd)
                update_acount5("drarador004", oname, namedd)
                update_acount6("drarador003", oname, namedd)
                update_acount("drarador005", oname, namedd)
                update_acount11("daily", oname, namedd)
                update_acount12("drarador012", oname, namedd)

                ProgressBar1.Value = 20


                ' Rows whose last_mer equals oname are found first and then updated one at a time
                ' by serial. The same select-then-update-by-serial shape is repeated below for the
                ' other columns that hold the name.
                strSQL3 = "select * from treetable1 where last_mer = @oname"


                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ser = data_row3("serial")
                    update_record6("treetable1", "last_mer", namedd, "serial", ser)
                Next

                ' Each treetable1 row's mcom value is passed to update_acount7, in the same way
                ' acom was used for treetable above.
                strSQL2 = "select * from treetable1"

                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1


                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    update_acount7(data_row2("mcom"), oname, namedd)

                Next

                ' This handles treetable1 rows whose trem9 column holds the old name.
                strSQL4 = "select * from treetable1 where trem9 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("treetable1", "trem9", namedd, "serial", ser)
                Next

                ' bill2 stores the account name in two columns, kind and bill24, and each column
                ' is updated in its own pass.
                strSQL4 = "select * from bill2 where kind = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("bill2", "kind", namedd, "serial", ser)
                Next

                strSQL4 = "select * from bill2 where bill24 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("bill2", "bill24", namedd, "serial", ser)
                Next

                ' The drarador021 columns taa06 and taa07 are updated separately, matched by serial.
                strSQL4 = "select * from drarador021 where taa06 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("drarador021", "taa06", namedd, "serial", ser)
                Next

                strSQL4 = "select * from drarador021 where taa07 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("drarador021", "taa07", namedd, "serial", ser)
                Next

                ' These calls are made after the bill2 column passes above. bill2 therefore goes
                ' through both those passes and update_acount1.
                update_acount1("bill", oname, namedd)
                update_acount1("bill2", oname, namedd)
                update_acount1("bill3", oname, namedd)
                update_acount1("bill4", oname, namedd)
                update_bill5("bill5", oname, namedd)

                update_pr("profit", oname, namedd)

                update_acount2("bill9", oname, namedd)
                update_acount3("drarador006", oname, namedd)

                ' The taa06 and taa07 passes on drarador021 are run again here, after the bill,
                ' profit and drarador006 updates.
                strSQL4 = "select * from drarador021 where taa06 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("drarador021", "taa06", namedd, "serial", ser)
                Next

                strSQL4 = "select * from drarador021 where taa07 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("drarador021", "taa07", namedd, "serial", ser)
                Next

                ' The drarador39 columns taa38 and taa39 are updated separately, matched by serial.
                strSQL4 = "select * from drarador39 where taa38 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("drarador39", "taa38", namedd, "serial", ser)
                Next

                strSQL4 = "select * from drarador39 where taa39 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("drarador39", "taa39", namedd, "serial", ser)
                Next
                ProgressBar1.Value = 25
            End If

            ' This check does not depend on whether the display name changed. It compares oname_e
            ' with namedd_e, the value saved to trea13, and rewrites bill47 in bill2 when they
            ' differ.
            If oname_e <> namedd_e Then

                strSQL4 = "select * from bill2 where bill47 = @oname"

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname_e)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ser = data_row4("serial")
                    update_record6("bill2", "bill47", namedd_e, "serial", ser)
                Next

            End If

            ' ch is the same value saved to cchek. When it equals 2, each list box is read in
            ' groups of three items. The third item of each group, at index 3i+2, is passed to
            ' new_fraction with the new name.
            If Val(ch) = 2 Then

                If ListBox3.Items.Count > 0 Then
                    ' With 6 items, Count / 3 - 1 is 1, so i runs over 0 and 1 and items 2 and 5
                    ' are used. ListBox3 passes 1 as the last argument, and ListBox4 to ListBox8
                    ' pass 2.
                    For i = 0 To ListBox3.Items.Count / 3 - 1
                        new_fraction(ListBox3.Items(3 * i + 2).ToString.Trim, namedd.Trim, 1)
                    Next
                End If

                If ListBox4.Items.Count > 0 Then
                    For i = 0 To ListBox4.Items.Count / 3 - 1
                        new_fraction(ListBox4.Items(3 * i + 2).ToString.Trim, namedd.Trim, 2)
                    Next
                End If

                If ListBox5.Items.Count > 0 Then
                    For i = 0 To ListBox5.Items.Count / 3 - 1
                        new_fraction(ListBox5.Items(3 * i + 2).ToString.Trim, namedd.Trim, 2)
                    Next
                End If

                If ListBox6.Items.Count > 0 Then
                    For i = 0 To ListBox6.Items.Count / 3 - 1
                        new_fraction(ListBox6.Items(3 * i + 2).ToString.Trim, namedd.Trim, 2)
                    Next
                End If

                If ListBox7.Items.Count > 0 Then
                    For i = 0 To ListBox7.Items.Count / 3 - 1
                        new_fraction(ListBox7.Items(3 * i + 2).ToString.Trim, namedd.Trim, 2)
                    Next
                End If

                If ListBox8.Items.Count > 0 Then
                    For i = 0 To ListBox8.Items.Count / 3 - 1
                        new_fraction(ListBox8.Items(3 * i + 2).ToString.Trim, namedd.Trim, 2)
                    Next
                End If

            End If

            ' This runs on every save, whether or not the name changed. Each row whose aprim
            ' equals oname is pointed at namedd and placed one level below level1. Its fraction
            ' becomes des followed by its own anumber, so des "12" and anumber "5" give "125".
            strSQL4 = "select * from treetable where aprim = @oname"

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", oname)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                ser = data_row4("serial")
                update_record10("treetable", "aprim", namedd, "flength", level1 + 1,
                                "fraction", des & data_row4("anumber"), "serial", ser)
            Next

            Dim records2 As New DataSet
            Dim compare As String

            ' The tree is built in this sort order. A row at depth n must come after a row at
            ' depth n-1 under which it belongs, or it will be attached to the wrong parent.
            compare = "select * from treetable order by fraction asc,anumber asc"
            Dim data_adapter8 As New SqlDataAdapter(compare, CSUD)
            records2 = New DataSet
            data_adapter8.Fill(records2)
            num = records2.Tables(0).Rows.Count - 1
            ' The selection is cleared before the nodes are removed, so no removed node stays
            ' selected while the tree is rebuilt.
            TreeView1.SelectedNode = Nothing
            TreeView1.Nodes.Clear()
            ProgressBar1.Value = 60

            For row_num = 0 To num

                data_row = records2.Tables(0).Rows(row_num)

                ' The icon comes from cchek. A value of 0 gives image 1, 2 gives image 2, and any
                ' other value gives image 3.
                cchek1 = data_row("cchek")

                ' flength is compared as text against the numbers 1 to 11. A row outside that
                ' range matches no case and gets no node. A row whose parent depth has not yet
                ' appeared uses a node variable that is still Nothing, which raises an error that
                ' the A1596 handler catches.
                Select Case data_row("flength").ToString

                    Case 1
                        ' The node text is built from columns 2 and 1 by position, in the same
                        ' name-then-number pattern as namedd. This depends on the column order
                        ' that select * returns from treetable.
                        node1 = TreeView1.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node1.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node1.ForeColor = Color.Red
                        If cchek1 = 0 Then
                            node1.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node1.ImageIndex = 2
                        Else
                            node1.ImageIndex = 3
                        End If

                    ' Depth 1 nodes are red, depth 2 green, depth 3 indigo and depth 4 firebrick.
                    ' Depths 5 to 11 all use indigo.
                    Case 2
                        node2 = node1.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node2.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node2.ForeColor = Color.ForestGreen
                        If cchek1 = 0 Then
                            node2.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node2.ImageIndex = 2
                        Else
                            node2.ImageIndex = 3
                        End If
                    Case 3
                        node3 = node2.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node3.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node3.ForeColor = Color.Indigo
                        If cchek1 = 0 Then
                            node3.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node3.ImageIndex = 2
                        Else
                            node3.ImageIndex = 3
                        End If

                    Case 4
                        node4 = node3.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node4.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node4.ForeColor = Color.Firebrick
                        If cchek1 = 0 Then
                            node4.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node4.ImageIndex = 2
                        Else
                            node4.ImageIndex = 3
                        End If

                    Case 5
                        node5 = node4.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node5.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node5.ForeColor = Color.Indigo
                        If cchek1 = 0 Then
                            node5.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node5.ImageIndex = 2
                        Else
                            node5.ImageIndex = 3
                        End If
                    Case 6
                        node6 = node5.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node6.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node6.ForeColor = Color.Indigo
                        If cchek1 = 0 Then
                            node6.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node6.ImageIndex = 2
                        Else
                            node6.ImageIndex = 3
                        End If

                    Case 7
                        node7 = node6.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node7.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node7.ForeColor = Color.Indigo
                        If cchek1 = 0 Then
                            node7.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node7.ImageIndex = 2
                        Else
                            node7.ImageIndex = 3
                        End If
                    Case 8
                        node8 = node7.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node8.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node8.ForeColor = Color.Indigo
                        If cchek1 = 0 Then
                            node8.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node8.ImageIndex = 2
                        Else
                            node8.ImageIndex = 3
                        End If
                    Case 9
                        node9 = node8.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node9.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node9.ForeColor = Color.Indigo
                        If cchek1 = 0 Then
                            node9.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node9.ImageIndex = 2
                        Else
                            node9.ImageIndex = 3
                        End If
                    Case 10
                        node10 = node9.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node10.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node10.ForeColor = Color.Indigo
                        If cchek1 = 0 Then
                            node10.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node10.ImageIndex = 2
                        Else
                            node10.ImageIndex = 3
                        End If
                    Case 11
                        node11 = node10.Nodes.Add(data_row(2).ToString.Trim & "  -" & data_row(1).ToString.Trim)
                        node11.NodeFont = New Font("Arial", 11, FontStyle.Bold)
                        node11.ForeColor = Color.Indigo
                        If cchek1 = 0 Then
                            node11.ImageIndex = 1
                        ElseIf cchek1 = 2 Then
                            node11.ImageIndex = 2
                        Else
                            node11.ImageIndex = 3
                        End If
                End Select

                ' The bar is given whatever ppr holds after Sppr is called with the current row
                ' and the last row index.
                Sppr(row_num, num)


                ProgressBar1.Value = ppr
            Next
            ' After every row is placed, the whole tree is expanded. The bar is then moved to 75
            ' and straight on to 100.
            TreeView1.ExpandAll()
            ProgressBar1.Value = 75
            ProgressBar1.Value = 100
            ' The three choice buttons are cleared, including RadioButton8, which controls whether
            ' an address record is added on the next save.
            RadioButton6.Checked = False
            RadioButton7.Checked = False
            RadioButton8.Checked = False
            ' The cursor is reset and ListBox2 is hidden only when the method reaches this point.
            ' The early exit after A1612 and the A1596 handler both skip these steps.
            Me.Cursor = Cursors.Default
            ListBox2.Visible = False

        Catch ex As Exception
            ' Any failure that reaches this handler, whether from the name updates, the re-linking
            ' or the tree build, shows A1596. Every update completed before it stays saved.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1596")
        End Try

    End Sub

End Class
