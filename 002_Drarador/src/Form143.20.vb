' Backs a sales-entry form. It updates rows through parameterized SQL and reloads DataGridView1
' when a filter combo box changes. It rearranges the payment controls for credit, cash or card,
' and when an item's unit changes in the grid it swaps in that unit's price and barcode. It also
' shows an item's stock balance and latest mmed value in a side panel. Handlers share form-level
' fields (sbar, cr11, wd1, wd2 and the data_adapterN/data_setN/kkN sets), so the grid's
' CellBeginEdit must run before CurrentCellDirtyStateChanged for a unit change to be detected.
Imports System.Data.SqlClient
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets column t1 of table_name to t2 for the current print's rows, turning a Nothing t2 into
    ''' an empty string. It builds its command on the connection already held by oCmd, so oCmd must
    ''' exist before the call; update_20 creates one.
    ''' </summary>
    Public Sub update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim sSQL As String
        sSQL = "update " & table_name & " set " & t1 & " = @t2 where hamza40 = @hamza40 "
        Dim cmd = New SqlClient.SqlCommand(sSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        ' Only this print's rows (hamza40 = tarkhname) are updated.
        cmd.Parameters.AddWithValue("@hamza40", If(tarkhname, ""))
        ' Open, execute and close sit in one Try so Finally closes the connection even when the
        ' update fails; the error is shown in a message box and not rethrown.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2502")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes t2, t3 and t4 into tba46, tba9 and tba38 of the rows whose tba49 equals t1, storing
    ''' each Nothing argument as an empty string. It first replaces oCmd with a new command on a new
    ''' CSUD connection, which later calls that reuse oCmd.Connection, such as update_record8, will
    ''' use.
    ''' </summary>
    Public Sub update_20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As String
        sSQL = "update " & table_name & " set tba46 = @t2, tba9 = @t3, tba38 = @t4 where tba49 = @t1"
        Dim cmd = New SqlClient.SqlCommand(sSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2587")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ComboBox20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox20.SelectedIndexChanged
        ' Reloads the grid only while sbar is 1, then puts the cursor on Column1 of the row after
        ' cr11; for example cr11 = 3 selects row index 4.
        If sbar = 1 Then
            Call lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Same sbar-gated reload and cursor move as ComboBox20.
        If sbar = 1 Then
            Call lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Same sbar-gated reload as the other combo boxes, before the payment layout is rearranged
        ' below.
        If sbar = 1 Then
            Call lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If


        ' Each payment option is matched by either its Arabic or its English text. Credit and cash
        ' keep ComboBox1 wide at (4,125), hide TextBox9 and show ComboBox4 instead of ComboBox12.
        ' Only cash enables ToolStripButton10, and only credit copies TextBox1's trimmed text into
        ' ComboBox4.
        If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
            ToolStripButton10.Enabled = False
            Label41.Visible = False
            Label42.Visible = False
            ComboBox1.Location = New System.Drawing.Point(4, 125)
            ComboBox1.Size = New System.Drawing.Size(203, 27)
            TextBox9.Visible = False
            ' close_lan picks the caption language: 1 and 3 set the same Arabic text and 2 sets
            ' English, while any other value leaves the captions as they were.
            If close_lan = "1" Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            ElseIf close_lan = "2" Then
                Label42.Text = "Deposit"
                Label80.Text = "Box"
            ElseIf close_lan = "3" Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            End If
            ComboBox4.Text = TextBox1.Text.Trim
            ComboBox4.Visible = True
            ComboBox12.Visible = False
        ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
            ToolStripButton10.Enabled = True
            Label41.Visible = False
            Label42.Visible = False
            ComboBox1.Location = New System.Drawing.Point(4, 125)
            ComboBox1.Size = New System.Drawing.Size(203, 27)
            TextBox9.Visible = False
            If close_lan = "1" Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            ElseIf close_lan = "2" Then
                Label42.Text = "Deposit"
                Label80.Text = "Box"
            ElseIf close_lan = "3" Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            End If
            ComboBox4.Visible = True
            ComboBox12.Visible = False
        ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
            ' Card narrows ComboBox1 to 75 pixels at x 131 so that TextBox9 fits beside it, shows
            ' Label42 and swaps ComboBox4 for ComboBox12.
            ToolStripButton10.Enabled = False
            Label41.Visible = False
            Label42.Visible = True
            If close_lan = "1" Then
                Label42.Text = "تفويض"
                Label80.Text = "البطاقة"
            ElseIf close_lan = "2" Then
                Label42.Text = "Authorization"
                Label80.Text = "Card"
            ElseIf close_lan = "3" Then
                Label42.Text = "تفويض"
                Label80.Text = "البطاقة"
            End If
            ComboBox1.Location = New System.Drawing.Point(131, 125)
            ComboBox1.Size = New System.Drawing.Size(75, 27)
            TextBox9.Visible = True
            ComboBox4.Visible = False
            ComboBox12.Visible = True
        End If
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        If sbar = 1 Then
            Call lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
    End Sub
    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        ' Finds the selected card by matching either taa03 or taa04 and keeps both columns of the
        ' last matching row in ar_card and en_card; with no match kk2 is -1 and both keep their
        ' previous values.
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)
            ar_card = data_row2.Item("taa03")
            en_card = data_row2.Item("taa04")
        End If
    End Sub

    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        ' Moves the keyboard focus to TextBox17.
        TextBox17.Select()
        TextBox17.Focus()
    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' When editing starts in column index 6, keeps that row's current Column4 unit in wd1
        ' (otherwise clears it) so the dirty-state handler can tell whether the unit really
        ' changed; errors such as a missing current row are ignored.
        Try
            Dim c10 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim r10 As Integer = DataGridView1.CurrentRow.Index.ToString
            If c10 = 6 Then wd1 = DataGridView1.Rows(r10).Cells("Column4").Value Else wd1 = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        ' EndEdit commits the pending value at once so Column4 already holds the new unit. The
        ' price and barcode are refreshed only when wd1 and wd2 are both non-empty and differ.
        ' Copying wd2 into wd1 stops a second dirty-state event for the same value from repeating
        ' the lookup.
        Try
            Dim dd As String
            Me.DataGridView1.EndEdit()
            Dim c10 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim r10 As Integer = DataGridView1.CurrentRow.Index.ToString
            If c10 = 6 Then
                Try
                    wd2 = DataGridView1.Rows(r10).Cells("Column4").Value.ToString
                    dd = DataGridView1.Rows(r10).Cells("Column2").Value
                Catch ex As Exception
                    wd2 = ""
                End Try
            Else
                wd2 = ""
            End If
            If wd1 <> wd2 And wd1 <> "" And wd2 <> "" Then
                wd1 = wd2
                Call get_price_un(dd, TextBox2.Text.Trim, ComboBox6.Text, wd2)
                ' get_price_un leaves its result in d_price, which is rounded to the decimals
                ' countn specifies before being stored in Column7 as a Double.
                DataGridView1.Rows(r10).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                wd3 = brcod(dd, wd2)
                DataGridView1.Rows(r10).Cells("Column1").Value = wd3
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2616")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the barcode of item t1 in unit t2: mnumber for unite1, trem10 for unite2 and trem11
    ''' for unite3. It falls back to mnumber when the alternate code is empty or t2 matches no unit.
    ''' Only rows with mchek 1, 4 or 5 are searched, and anything but exactly one match, or an
    ''' error, returns Nothing.
    ''' </summary>
    Function brcod(ByVal t1 As String, ByVal t2 As String)
        Dim res10 As String
        Try
            strSQL1 = "select * from treetable1 where mchek = 1 and mname = @mname or mchek = 4 and mname = @mname or mchek = 5 and mname = @mname "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' kk1 = 0 means exactly one row matched; an item name shared by two qualifying rows
            ' gives kk1 = 1 and no barcode.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                If t2 = data_row1.Item("unite1") Then
                    res10 = data_row1.Item("mnumber")
                ElseIf t2 = data_row1.Item("unite2") Then
                    res10 = data_row1.Item("trem10")
                    If res10 = "" Then res10 = data_row1.Item("mnumber")
                ElseIf t2 = data_row1.Item("unite3") Then
                    res10 = data_row1.Item("trem11")
                    If res10 = "" Then res10 = data_row1.Item("mnumber")

                Else
                    res10 = data_row1.Item("mnumber")
                End If
            End If
            brcod = res10
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2617")
        End Try
    End Function

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' Asks before the grid acts on Delete; Cancel marks the key handled so the grid does
            ' not go on to remove the row.
            If (e.KeyCode = Keys.Delete) Then
                Dim result As DialogResult = MessageBox.Show("really delete row?", "Confirm", MessageBoxButtons.OKCancel)
                If result = DialogResult.Cancel Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try
    End Sub

    Private Sub ListView1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseUp
        Try
            Dim wd10 As String
            ' Works only while the stock panel is shown. The loop leaves wd10 with the
            ' second-column text of the last selected item; with no selection wd10 stays Nothing,
            ' which VB compares as equal to an empty string, so nothing loads.
            If CheckBox3.Checked = True Then
                For Each qq As ListViewItem In ListView1.SelectedItems
                    wd10 = qq.SubItems.Item(1).Text.Trim
                Next
                If wd10 <> "" Then
                    ComboBox11.Items.Clear()
                    strSQL30 = "select * from treetable1 where mname = @mname "
                    data_adapter30 = New SqlClient.SqlDataAdapter(strSQL30, CSUD)
                    data_adapter30.SelectCommand.Parameters.AddWithValue("@mname", wd10)
                    data_set30 = New DataSet
                    data_adapter30.Fill(data_set30)
                    kk30 = data_set30.Tables(0).Rows.Count - 1
                    ' The unit list is filled, and unite1 preselected, only when exactly one item
                    ' row matches; otherwise ComboBox11 stays empty and lode_ls2 gets an empty
                    ' unit.
                    If kk30 = 0 Then
                        data_row30 = data_set30.Tables(0).Rows(kk30)
                        ComboBox11.Items.Add(data_row30.Item("unite1"))
                        ComboBox11.Items.Add(data_row30.Item("unite2"))
                        ComboBox11.Items.Add(data_row30.Item("unite3"))

                        ComboBox11.Text = data_row30.Item("unite1")
                    End If
                    ' The date goes to the query as a yyyy/MM/dd string, which bdate is compared
                    ' against.
                    datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    Call lode_ls2(wd10, ComboBox11.Text, datese)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2648")
        End Try
    End Sub

    ''' <summary>
    ''' Shows in Label196 the stock of item t1 up to date t3, expressed in unit t2, and in Label197
    ''' the mmed value of the latest movement on or before t3. The movement table name is the item's
    ''' mcom field after three passes of Modify_table. The balance is the sum of a_in minus the sum
    ''' of a_out over every row dated on or before t3.
    ''' </summary>
    Sub lode_ls2(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        Try
            strSQL30 = "select * from treetable1 where mname = @mname "
            data_adapter30 = New SqlClient.SqlDataAdapter(strSQL30, CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            kk30 = data_set30.Tables(0).Rows.Count - 1
            If kk30 = 0 Then
                Dim s1, s2, sb1, sb2, s3 As Decimal
                data_row30 = data_set30.Tables(0).Rows(kk30)
                Dim wh1 As String = data_row30.Item("unite1")
                Dim wh2 As String = data_row30.Item("unite2")
                Dim wh3 As String = data_row30.Item("unite3")
                sb1 = data_row30.Item("sub1")
                sb2 = data_row30.Item("sub2")
                name2 = data_row30.Item("mcom")
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                s1 = 0 : s2 = 0
                strSQL32 = "select * from " & name2 & " where bdate <= @bdate order by bdate,orderz "
                data_adapter32 = New SqlClient.SqlDataAdapter(strSQL32, CSUD)
                data_adapter32.SelectCommand.Parameters.AddWithValue("@bdate", If(t3, ""))
                data_set32 = New DataSet
                data_adapter32.Fill(data_set32)
                kk32 = data_set32.Tables(0).Rows.Count - 1
                If kk32 >= 0 Then
                    For x1 As Integer = 0 To kk32
                        data_row32 = data_set32.Tables(0).Rows(x1)


                        s1 = s1 + CType(data_row32.Item("a_in"), Double)
                        s2 = s2 + CType(data_row32.Item("a_out"), Double)

                    Next

                    s3 = s1 - s2
                    ' Assigning the formatted string back to the Decimal rounds the balance to the
                    ' decimals countn specifies.
                    s3 = s3.ToString(countn)
                    ' Balances are counted in unite1, and unite2 multiplies by sub1 while unite3
                    ' multiplies by sub2. For example, 10 in minus 4 out with sub1 = 12 shows 6 in
                    ' unite1 and 72 in unite2. A t2 matching no unit leaves the label unchanged.
                    If t2 = wh1 Then Label196.Text = s3 Else If t2 = wh2 Then Label196.Text = CType(s3 * sb1, String) Else If t2 = wh3 Then Label196.Text = CType(s3 * sb2, String)

                Else
                    Label196.Text = "0"
                End If

                ' Rows are sorted by bdate and then orderz, so index kk32 is the most recent
                ' movement up to t3, and its mmed is scaled by the same unit factors.
                If kk32 >= 0 Then
                    data_row32 = data_set32.Tables(0).Rows(kk32)
                    If t2 = wh1 Then Label197.Text = CType(data_row32.Item("mmed"), Double) Else If t2 = wh2 Then Label197.Text = CType(data_row32.Item("mmed"), Double) * sb1 Else If t2 = wh3 Then Label197.Text = CType(data_row32.Item("mmed"), Double) * sb2

                Else
                    Label197.Text = "0"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2650")
        End Try
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Showing Panel4 shrinks ListView1 from 302 to 238 pixels and brings the panel to the
        ' front; unchecking hides it and restores the height.
        If CheckBox3.Checked = True Then
            ListView1.Height = 238
            Panel4.Visible = True
            Panel4.BringToFront()
        Else
            Panel4.Visible = False
            ListView1.Height = 302
        End If
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs)
        JbsaPrintDataGridView.PrintJbsaDataGridView.Print_Grid(DataGridView1)
    End Sub
End Class
