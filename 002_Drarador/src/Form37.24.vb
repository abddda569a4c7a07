' Runs part of a sales-entry form: typing in TextBox1 searches treetable1 and lists matches in
' ListView1, and picking one hands the item code to add_new_item. Buttons then raise or lower the
' quantity of a grid row, recompute its line amount and call tut. The form-level flag doi_67 stops
' the search from re-running when the code itself sets TextBox1. pluss_row chooses which grid row
' the quantity buttons edit. Other handlers keep two toolstrip combo boxes paired through
' drarador026, switch the payment fields between card and cash, and save the search mode.
Imports System.Data.SqlClient
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column names come from the odd arguments t1, t3, t5 and t7 and are written into the SQL
    ''' text. The values come from the even arguments and are sent as parameters, with Nothing
    ''' turned into an empty string. All four conditions are joined with AND, so a row is deleted
    ''' only when it matches all four pairs.
    ''' </summary>
    Public Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand With {
            .Connection = New SqlConnection(CSUD)
        }
        Dim strSQL2 As String = "delete from " & table_name & " where " & t1 & " = @p2 and " & t3 & " = @p4 and " & t5 & " = @p6 and " & t7 & " = @p8 "
        ' Cmd2 shares oCmd's connection, so opening oCmd.Connection below is what lets Cmd2
        ' execute.
        Dim Cmd2 As New SqlCommand(strSQL2, oCmd.Connection)
        Cmd2.Parameters.AddWithValue("@p2", If(t2, ""))
        Cmd2.Parameters.AddWithValue("@p4", If(t4, ""))
        Cmd2.Parameters.AddWithValue("@p6", If(t6, ""))
        Cmd2.Parameters.AddWithValue("@p8", If(t8, ""))
        Try
            oCmd.Connection.Open()
            Cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4491")
        Finally
            ' Sits in Finally, so the connection is closed whether the open, the delete or neither
            ' failed.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Removes the grid's current row, and a new row is then needed before this runs again.
        ' Clearing TextBox1 afterwards fires TextChanged, and with empty text that handler hides
        ' the suggestion list.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        TextBox1.Select()
        TextBox1.Focus()
        TextBox1.Text = ""
    End Sub
    Private Sub tabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem1.Click
        PanelEx2.Size = New Size(535, 145)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The menu item has no logic of its own and runs the same handler as the label.
        Label34_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Label37_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Looks up drarador026 by taa01 and copies taa02 from the last matching row into the second
    ''' combo box. With 3 matches kk13 = 2, so the third row is used. With no match kk13 = -1 and
    ''' the box is left unchanged.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            query13 = "select * from drarador026 where taa01=@taa01 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", ToolStripComboBox1.Text)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ToolStripComboBox2.Text = data_row13("taa02")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4161")
        End Try
    End Sub
    ''' <summary>
    ''' Does the same lookup in reverse, matching on taa02 and copying taa01 into the first combo
    ''' box.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try
            query13 = "select * from drarador026 where taa02=@taa02 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa02", ToolStripComboBox2.Text)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ToolStripComboBox1.Text = data_row13("taa01")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4161")
        End Try
    End Sub
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        ' Runs on every row addition, so colouring and numbering are reapplied to the whole grid
        ' each time.
        Call coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            If SwitchButton2.Value = True Then
                ' doi_67 = 1 means ListView1_DoubleClick is writing the chosen code into the box.
                ' The Exit Sub still passes through Finally, which sets doi_67 back to 0, so the
                ' flag skips exactly one change.
                If doi_67 = 1 Then Exit Sub
                ListView1.Items.Clear()
                Dim I As String = TextBox1.Text.Trim
                ' Needs at least two non-blank characters: "a" or " a " hides the list and runs no
                ' query.
                If I = "" Or I.Length < 2 Then
                    ListView1.Visible = False
                    Exit Sub
                End If
                '------------------------------------------------------------
                '                   للبحث بكود المادة
                '------------------------------------------------------------
                strSQL2 = "select * from treetable1 where mname =@name AND mchek = '1' OR mname =@name AND mchek = '4' OR mname =@name AND mchek = '5' order by mname asc"
                ' The first query matches the exact text against mname for mchek 1, 4 or 5. When
                ' it finds exactly one row, kk2 is 0 and the list is hidden, though the name
                ' search below can show it again.
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name", I)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 = 0 Then
                    ListView1.Visible = False
                End If
                '----------------------------------------------------------
                '                   للبحث باسم المادة
                '----------------------------------------------------------
                strSQL2 = "select * from treetable1 where trem2 like '%' + @name + '%' AND mchek = '1' or trem2 like '%' + @name + '%' AND mchek = '4' or trem2 like '%' + @name + '%' AND mchek = '5' order by mname asc"
                ' The second query wraps the text in % on the server side, so the parameter holds
                ' only the typed text and any trem2 containing it matches.
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name", I)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                Dim i1 As Integer
                If kk2 < 0 Then
                    ListView1.Visible = False
                ElseIf kk2 >= 0 Then
                    ' The main text of each item is mnumber and its subitem is mname.
                    ' ListView1_DoubleClick reads SubItems(0), so the code it sends on is mnumber.
                    For k = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(k)
                        Item = ListView1.Items.Add(data_row2("mnumber"))
                        Item.SubItems.Add(data_row2("mname"))
                    Next k
                    ListView1.Visible = True
                    ListView1.BringToFront()
                End If
                i1 = 1
                Try
                    ' Rows alternate colours: index 0 light blue, 1 white, 2 light blue, and so
                    ' on.
                    For j = 0 To ListView1.Items.Count - 1
                        If i1 = 1 Then
                            ListView1.Items(j).BackColor = Color.LightSkyBlue
                            i1 = 2
                        ElseIf i1 = 2 Then
                            ListView1.Items(j).BackColor = Color.White
                            i1 = 1
                        End If
                    Next j
                    i1 = 1
                Catch ex As Exception
                End Try

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4583")
        Finally
            doi_67 = 0
        End Try

    End Sub
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            Dim tr1 As String
            ' When several items are selected, tr1 ends up holding the last one's code.
            For Each oItem As ListViewItem In ListView1.SelectedItems
                tr1 = oItem.SubItems(0).Text.Trim
                oItem.SubItems(1).Text.Trim()
            Next
            ' Raised before setting the text so that TextChanged skips the search for this change.
            ' The later clear of TextBox1 runs TextChanged with the flag already reset, and the
            ' empty text hides the list.
            doi_67 = 1
            TextBox1.Text = tr1
            add_new_item()
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
            ListView1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub
    Private Sub ListView1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Enter
        ' Preselects the first item on focus, so pressing Return at once picks it through
        ' ListView1_KeyPress.
        If ListView1.Items.Count >= 1 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub
    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ' Return reuses the double-click path; Escape closes the list and returns focus to an
            ' empty TextBox1.
            ListView1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListView1.Visible = False
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
        End If
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' التقليل من عدد الوحدات-------------------------------------------------
        If pluss_row >= 0 Then
            ' Column3 holds the quantity and never drops below 1. For example, 3 becomes 2 and
            ' Column10 becomes Column7 × 2. At 1 the quantity stays 1 and Column10 is not
            ' recomputed.
            If Val(DataGridView1.Rows(pluss_row).Cells("Column3").Value) <= 1 Then
                DataGridView1.Rows(pluss_row).Cells("Column3").Value = 1
            Else
                DataGridView1.Rows(pluss_row).Cells("Column3").Value = Val(DataGridView1.Rows(pluss_row).Cells("Column3").Value) - 1
                DataGridView1.Rows(pluss_row).Cells("Column10").Value = Val(DataGridView1.Rows(pluss_row).Cells("Column7").Value) * Val(DataGridView1.Rows(pluss_row).Cells("Column3").Value)
            End If
            Call tut()
        Else
            ' When pluss_row is negative, the current grid row is used instead, and it must exist.
            uu = DataGridView1.CurrentRow.Index
            If Val(DataGridView1.Rows(uu).Cells("Column3").Value) <= 1 Then
                DataGridView1.Rows(uu).Cells("Column3").Value = 1

            Else
                DataGridView1.Rows(uu).Cells("Column3").Value = Val(DataGridView1.Rows(uu).Cells("Column3").Value) - 1
                DataGridView1.Rows(uu).Cells("Column10").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
            End If
            Call tut()
        End If
        TextBox1.Text = ""
        TextBox1.Select()
        TextBox1.Focus()
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        '  زيادة عدد الوحدات-----------------------------------------------------
        If pluss_row >= 0 Then
            ' Raises the quantity by 1 and recomputes Column10. For example, Column7 = 2.5 and
            ' Column3 = 4 gives 5 and 12.5. tut is called after each change.
            DataGridView1.Rows(pluss_row).Cells("Column3").Value = Val(DataGridView1.Rows(pluss_row).Cells("Column3").Value) + 1
            DataGridView1.Rows(pluss_row).Cells("Column10").Value = Val(DataGridView1.Rows(pluss_row).Cells("Column7").Value) * Val(DataGridView1.Rows(pluss_row).Cells("Column3").Value)
            Call tut()
        Else
            uu = DataGridView1.CurrentRow.Index
            DataGridView1.Rows(uu).Cells("Column3").Value = Val(DataGridView1.Rows(uu).Cells("Column3").Value) + 1
            DataGridView1.Rows(uu).Cells("Column10").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
            Call tut()
        End If
        TextBox1.Text = ""
        TextBox1.Select()
        TextBox1.Focus()
    End Sub
    Private Sub SwitchButton1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwitchButton1.ValueChanged
        ' تغيير حالة نوع الفاتورة ...........................................
        Try
            ' When Label74 shows the credit value, only app_credit is set, and the switch position
            ' has no further effect.
            If Label74.Text = "آجل" Then
                app_credit = 1
                Label74.Visible = True
                Label74.BringToFront()
            Else
                app_credit = 0
                If SwitchButton1.Value = True Then
                    TextBox9.Visible = True
                    TabItem4.Visible = True
                    TabControl3.SelectedTab = TabItem4
                    ComboBox12.Visible = True
                    ' Card mode copies the total from Label13 into TextBox5 and locks it.
                    ' TextBox22 takes the total only when it is empty or zero. CDbl throws if
                    ' Label13 is not numeric, and the Catch reports that.
                    pay_kind67 = "بطاقة"
                    TextBox5.Text = Label13.Text 'الاجمالي
                    If Val(TextBox22.Text.Trim) = 0 Then
                        TextBox22.Text = CDbl(Label13.Text)
                    End If
                    TextBox5.Enabled = False
                    TextBox9.Select()
                    TextBox9.Focus()
                Else
                    TextBox9.Visible = False
                    TabItem4.Visible = False
                    ComboBox12.Visible = False
                    ' Cash mode clears every card-related field and unlocks TextBox5 so an amount
                    ' can be typed.
                    pay_kind67 = "نقدي"
                    TextBox5.Text = 0
                    TextBox5.Enabled = True
                    TextBox22.Text = 0
                    TextBox25.Text = 0
                    TextBox27.Text = 0
                    TextBox29.Text = 0
                    Label91.Text = 0
                    Label92.Text = 0
                    TextBox9.Text = ""
                    TextBox24.Text = ""
                    TextBox26.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4582")
        End Try
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Buttons 17 and 18 append to Label25 as a keypad would, adding "00" or "." to the end of
        ' the current text.
        Label25.Text = Label25.Text & "00"
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Label25.Text = Label25.Text & "."
    End Sub
    Private Sub SwitchButton2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwitchButton2.ValueChanged
        If SwitchButton2.Value Then
            serh67 = 1
        Else
            serh67 = 0
        End If
        ' Stores serh67 as 1 or 0 in the user's application settings so the search mode is kept
        ' between runs. Clearing TextBox1 afterwards runs TextChanged under the new mode.
        SaveSetting("Drarador2004", "Sami_Haddad", "serh67", serh67)
        TextBox1.Select()
        TextBox1.Focus()
        TextBox1.Text = ""
    End Sub
End Class
