' Fills rows of the DataGridView2 line grid with items picked in ListView1 and keeps the grid's
' totals current. Button5_Click is reached by a button click, a double-click or Enter. It looks
' each picked name up in treetable1, then reads the last row of a per-item table, and writes code,
' name, quantity, units, price and line total into the row at mow_data1_row. Button4_Click (also
' Escape) closes the picker and checks the current row's name, and refdata recomputes the sums
' into the labels. All of these share form-level state: mow_data1_row, lap1, cr11, dd_price and
' the adapter and dataset fields, which each lookup overwrites. update_record84 is a standalone
' single-column update helper.
Imports System.Data.SqlClient
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates one column in every row of table_name whose t3 column equals t4. Table and column
    ''' names are spliced into the SQL text, while both values go in as parameters, with a null
    ''' value sent as an empty string.
    ''' </summary>
    Sub update_record84(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Example: update_record84("items", "price", "10", "id", "5") builds "update items set
        ' price = @t2 where id = @t4", with @t2 = "10" and @t4 = "5".
        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2" & " where " & t3 & " = @t4"
        ' The command runs on the connection just stored in the shared oCmd field, so the Finally
        ' block below closes the same connection that was opened.
        Dim d_command As New SqlCommand(strSQL, oCmd.Connection)
        d_command.Parameters.AddWithValue("@t2", If(t2, ""))
        d_command.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            d_command.ExecuteNonQuery()
        Catch Errobj As Exception
            ' A failure is shown in a message box and not rethrown, so the caller carries on with
            ' no sign that the update did not happen.
            MsgBox(Errobj.Message, MsgBoxStyle.Exclamation, "DorroRio - A2502")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub Form62_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When umats is "0", the form shows a right-aligned notice that access is not permitted
        ' and closes itself. Exit Sub keeps the setup below from running on a form that is
        ' closing.
        If umats = "0" Then
            MsgBox("أنت لا تملك صلاحية الدخول إلى دليل المواد", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Me.Close()
            Exit Sub
        End If
        ' The Process1_Exited handler is called directly so that its work runs as part of loading.
        Process1_Exited(sender, e)
    End Sub
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Button5_Click(sender, e)
    End Sub
    Private Sub ListView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView1.KeyPress
        ' Enter (character 13) confirms the pick the same way as Button5, and Escape (character
        ' 27) cancels it through Button4.
        If e.KeyChar = Chr(13) Then
            Button5_Click(sender, e)
        ElseIf e.KeyChar = Chr(27) Then
            Button4_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Places the picked items into the grid. Which path runs depends on how many ListView1 rows
    ''' are checked, and an exception on any row, such as an out-of-range grid row, stops the rest
    ''' and is reported in a message box.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Dim i, q, n, w1 As Integer
            Dim name As String
            Me.Cursor = Cursors.WaitCursor
            lap_datagridveiw(DataGridView2)
            w1 = 0
            ' q ends as the checked count minus one. For example, three checked items give q = 2,
            ' one gives q = 0, and none leaves q at -1.
            q = -1
            For n = 0 To ListView1.Items.Count - 1
                If ListView1.Items(n).Checked = True Then
                    q = q + 1
                End If
            Next
            ' With nothing checked, the highlighted row is used instead. If several rows are
            ' highlighted, the loop keeps only the last one's name.
            If q < 0 Then
                For Each itm As ListViewItem In ListView1.SelectedItems
                    name = itm.SubItems.Item(1).Text.Trim
                Next
                ' The units combo cell in column Column33 belongs to the current row and is
                ' refilled from the item's record below.
                Dim combo0 As DataGridViewComboBoxCell = DataGridView2.Rows(mow_data1_row).Cells("Column33")
                ' Only items with mchek = 1 can be found, and the name is sent as a parameter.
                strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(name, ""))
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                ' kk11 is the row count minus one. The row is filled only when exactly one item
                ' matches (kk11 = 0), and zero or duplicate matches leave the row untouched.
                kk11 = data_set11.Tables(0).Rows.Count - 1
                If kk11 = 0 Then
                    data_row11 = data_set11.Tables(0).Rows(kk11)
                    DataGridView2(0, mow_data1_row).Value = data_row11("mnumber")
                    DataGridView2(1, mow_data1_row).Value = data_row11("mname")
                    ' Val turns blank or non-numeric text into 0, so an empty quantity becomes 1.
                    ' A quantity above 1 that the user typed earlier is kept.
                    If Val(DataGridView2(2, mow_data1_row).Value) <= 1 Then
                        DataGridView2(2, mow_data1_row).Value = 1

                    End If
                    ' The combo is cleared before adding so its list holds exactly the three unit
                    ' columns of this item, with unite1 as the default.
                    combo0.Items.Clear()
                    combo0.Items.Add(data_row11("unite1"))
                    combo0.Items.Add(data_row11("unite2"))
                    combo0.Items.Add(data_row11("unite3"))
                    combo0.Value = data_row11("unite1")
                    ' Column 5 and column 6 are written from dd_price after this call, which is
                    ' made with the item's name.
                    get_price(data_row11("mname"))

                    ' Get_t's result is used as a table name, and the rows of that table are
                    ' sorted by bdate and then bnumber.
                    Dim table_num As String = Get_t(name, 2)
                    strSQL3 = "select * from " & table_num & " order by bdate,bnumber"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    ' kk3 indexes the last row in that order, the one with the latest bdate and
                    ' then the highest bnumber, and its mmed goes into column 4. An empty table
                    ' puts 0 there instead.
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        DataGridView2(4, mow_data1_row).Value = data_row3("mmed")
                    Else
                        DataGridView2(4, mow_data1_row).Value = 0
                    End If
                    DataGridView2(5, mow_data1_row).Value = dd_price  ' price
                    ' The line total is price times quantity. For example, dd_price 12.5 with
                    ' quantity 2 gives 25.
                    DataGridView2(6, mow_data1_row).Value = dd_price * DataGridView2(2, mow_data1_row).Value
                End If

                ' With CheckBox1 ticked, each pick closes the picker. It hides GroupBox5, clears
                ' the list and search text, and resets lap1. Focus then goes to the quantity cell
                ' (column 2) of the row just filled, and the totals are recomputed.
                If CheckBox1.Checked = True Then
                    GroupBox5.Visible = False
                    CheckBox3.Checked = False

                    lap1 = 0
                    TextBox20.Text = ""
                    ListView1.Items.Clear()
                    DataGridView2.Enabled = True
                    DataGridView2.Select()
                    DataGridView2.Focus()
                    DataGridView2.CurrentCell = DataGridView2.Rows(mow_data1_row).Cells(2)
                    refdata()
                    ' This early exit also skips the lap1 = 1 step at the end of the method.
                    Exit Sub
                Else
                    ' With CheckBox1 clear, the picker stays open. The target moves one row down
                    ' and the checks are cleared so the next pick starts fresh.
                    mow_data1_row = mow_data1_row + 1
                    For n = 0 To ListView1.Items.Count - 1
                        ListView1.Items(n).Checked = False

                    Next
                End If
            ElseIf q = 0 Then

                ' Exactly one item is checked, so this loop finds it and fills the current row the
                ' same way as the path above.
                For n = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(n).Checked = True Then
                        name = ListView1.Items(n).SubItems.Item(1).Text.Trim
                        Dim combo0 As DataGridViewComboBoxCell = DataGridView2.Rows(mow_data1_row).Cells("Column33")
                        strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(name, ""))
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 = 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView2(0, mow_data1_row).Value = data_row11("mnumber")
                            DataGridView2(1, mow_data1_row).Value = data_row11("mname")
                            If Val(DataGridView2(2, mow_data1_row).Value) <= 1 Then
                                DataGridView2(2, mow_data1_row).Value = 1

                            End If
                            combo0.Items.Clear()
                            combo0.Items.Add(data_row11("unite1"))
                            combo0.Items.Add(data_row11("unite2"))
                            combo0.Items.Add(data_row11("unite3"))
                            combo0.Value = data_row11("unite1")
                            get_price(data_row11("mname"))

                            Dim table_num As String = Get_t(name, 2)
                            strSQL3 = "select * from " & table_num & " order by bdate,bnumber"
                            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            If kk3 >= 0 Then
                                data_row3 = data_set3.Tables(0).Rows(kk3)
                                DataGridView2(4, mow_data1_row).Value = data_row3("mmed")
                            Else
                                DataGridView2(4, mow_data1_row).Value = 0
                            End If
                            DataGridView2(5, mow_data1_row).Value = dd_price  ' price
                            DataGridView2(6, mow_data1_row).Value = dd_price * DataGridView2(2, mow_data1_row).Value
                        End If

                    End If

                Next
                ' The picker is closed, or the row is advanced, by the same rule as in the
                ' single-item path.
                If CheckBox1.Checked = True Then
                    GroupBox5.Visible = False
                    CheckBox3.Checked = False
                    lap1 = 0
                    TextBox20.Text = ""
                    ListView1.Items.Clear()
                    DataGridView2.Enabled = True
                    DataGridView2.Select()
                    DataGridView2.Focus()
                    DataGridView2.CurrentCell = DataGridView2.Rows(mow_data1_row).Cells(2)
                    refdata()
                    Exit Sub
                Else
                    mow_data1_row = mow_data1_row + 1

                    For n = 0 To ListView1.Items.Count - 1
                        ListView1.Items(n).Checked = False


                    Next

                End If
            ElseIf q > 0 Then
                ' When mow_data1_row minus lap1 equals cr11, the checked items are written from
                ' the current row onward. For example, with cr11 = 4 and lap1 = 0, this branch
                ' runs only when the target row is 4.
                If mow_data1_row - lap1 = cr11 Then

                    For n = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(n).Checked = True Then
                            ' w1 marks whether the first checked item has been placed. That first
                            ' item fills the current row, and each later one first moves
                            ' mow_data1_row down by one.
                            If w1 = 0 Then
                                name = ListView1.Items(n).SubItems.Item(1).Text.Trim
                                Dim combo11 As DataGridViewComboBoxCell = DataGridView2.Rows(mow_data1_row).Cells("Column33")
                                strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname"
                                data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(name, ""))
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)

                                    DataGridView2(0, mow_data1_row).Value = data_row11("mnumber")
                                    DataGridView2(1, mow_data1_row).Value =
                                                         data_row11("mname")
                                    If Val(DataGridView2(2, mow_data1_row).Value) <=
                                                           1 Then
                                        DataGridView2(2, mow_data1_row).Value = 1

                                    End If
                                    combo11.Items.Clear()
                                    combo11.Items.Add(data_row11("unite1"))
                                    combo11.Items.Add(data_row11("unite2"))
                                    combo11.Items.Add(data_row11("unite3"))
                                    combo11.Value = data_row11("unite1")
                                    get_price(data_row11("mname"))

                                    Dim table_num As String = Get_t(name, 2)
                                    strSQL3 = "select * from " & table_num & " order by bdate,bnumber"
                                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    kk3 = data_set3.Tables(0).Rows.Count - 1
                                    If kk3 >= 0 Then
                                        data_row3 = data_set3.Tables(0).Rows(kk3)
                                        DataGridView2(4, mow_data1_row).Value = data_row3("mmed")
                                    Else
                                        DataGridView2(4, mow_data1_row).Value = 0
                                    End If
                                    DataGridView2(5, mow_data1_row).Value = dd_price  ' price
                                    DataGridView2(6, mow_data1_row).Value = dd_price * DataGridView2(2, mow_data1_row).Value
                                End If
                                w1 = 1
                            Else
                                ' Each checked item after the first gets its own next row, so
                                ' three checked items take the current row and the two rows below
                                ' it.
                                mow_data1_row = mow_data1_row + 1
                                Dim combo11 As DataGridViewComboBoxCell = DataGridView2.Rows(mow_data1_row).Cells("Column6")
                                name = ListView1.Items(n).SubItems.Item(1).Text.Trim
                                Dim combo0 As DataGridViewComboBoxCell = DataGridView2.Rows(mow_data1_row).Cells("Column33")
                                strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(name, ""))
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView2(0, mow_data1_row).Value =
                                                         data_row11("mnumber")
                                    DataGridView2(1, mow_data1_row).Value =
                                                         data_row11("mname")
                                    If Val(DataGridView2(2, mow_data1_row).Value) <=
                                                           1 Then
                                        DataGridView2(2, mow_data1_row).Value = 1

                                    End If
                                    combo0.Items.Clear()
                                    combo0.Items.Add(data_row11("unite1"))
                                    combo0.Items.Add(data_row11("unite2"))
                                    combo0.Items.Add(data_row11("unite3"))
                                    combo0.Value = data_row11("unite1")
                                    get_price(data_row11("mname"))

                                    Dim table_num As String = Get_t(name, 2)
                                    strSQL3 = "select * from " & table_num & " order by bdate,bnumber"
                                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    kk3 = data_set3.Tables(0).Rows.Count - 1
                                    If kk3 >= 0 Then
                                        data_row3 = data_set3.Tables(0).Rows(kk3)
                                        DataGridView2(4, mow_data1_row).Value = data_row3("mmed")
                                    Else
                                        DataGridView2(4, mow_data1_row).Value = 0
                                    End If
                                    DataGridView2(5, mow_data1_row).Value = dd_price  ' price
                                    DataGridView2(6, mow_data1_row).Value = dd_price * DataGridView2(2, mow_data1_row).Value
                                End If
                            End If
                        End If
                    Next
                Else
                    ' Otherwise the first checked item again fills the current row, and later ones
                    ' are placed in rows that follow it.
                    For n = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(n).Checked = True Then
                            If w1 = 0 Then
                                name = ListView1.Items(n).SubItems.Item(1).Text.Trim
                                Dim combo0 As DataGridViewComboBoxCell = DataGridView2.Rows(mow_data1_row).Cells("Column33")
                                strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname"
                                data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(name, ""))
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)

                                    DataGridView2(0, mow_data1_row).Value = data_row11("mnumber")
                                    DataGridView2(1, mow_data1_row).Value = data_row11("mname")
                                    If Val(DataGridView2(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView2(2, mow_data1_row).Value = 1

                                    End If
                                    combo0.Items.Clear()
                                    combo0.Items.Add(data_row11("unite1"))
                                    combo0.Items.Add(data_row11("unite2"))
                                    combo0.Items.Add(data_row11("unite3"))
                                    combo0.Value = data_row11("unite1")
                                    get_price(data_row11("mname"))

                                    Dim table_num As String = Get_t(name, 2)
                                    strSQL3 = "select * from " & table_num & " order by bdate,bnumber"
                                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    kk3 = data_set3.Tables(0).Rows.Count - 1
                                    If kk3 >= 0 Then
                                        data_row3 = data_set3.Tables(0).Rows(kk3)
                                        DataGridView2(4, mow_data1_row).Value = data_row3("mmed")
                                    Else
                                        DataGridView2(4, mow_data1_row).Value = 0
                                    End If
                                    DataGridView2(5, mow_data1_row).Value = dd_price  ' price
                                    DataGridView2(6, mow_data1_row).Value = dd_price * DataGridView2(2, mow_data1_row).Value
                                End If
                                ' Keeps the target row from going negative before the later items
                                ' are placed.
                                If mow_data1_row < 0 Then
                                    mow_data1_row = 0
                                End If
                                w1 = 1
                            Else
                                ' A later item placed at list position 0 steps the row back by one
                                ' while the row is above 0, and every other later item steps it
                                ' forward by one.
                                If n = 0 Then
                                    If mow_data1_row > 0 Then
                                        mow_data1_row = mow_data1_row - 1
                                    End If
                                Else
                                    mow_data1_row = mow_data1_row + 1
                                End If
                                name = ListView1.Items(n).SubItems.Item(1).Text.Trim
                                Dim combo0 As DataGridViewComboBoxCell = DataGridView2.Rows(mow_data1_row).Cells("Column33")
                                strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(name, ""))
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView2(0, mow_data1_row).Value =
                                                         data_row11("mnumber")
                                    DataGridView2(1, mow_data1_row).Value =
                                                         data_row11("mname")
                                    If Val(DataGridView2(2, mow_data1_row).Value) <=
                                                           1 Then
                                        DataGridView2(2, mow_data1_row).Value = 1

                                    End If
                                    combo0.Items.Clear()
                                    combo0.Items.Add(data_row11("unite1"))
                                    combo0.Items.Add(data_row11("unite2"))
                                    combo0.Items.Add(data_row11("unite3"))
                                    combo0.Value = data_row11("unite1")
                                    get_price(data_row11("mname"))

                                    Dim table_num As String = Get_t(name, 2)
                                    strSQL3 = "select * from " & table_num & " order by bdate,bnumber"
                                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                                    data_set3 = New DataSet
                                    data_adapter3.Fill(data_set3)
                                    kk3 = data_set3.Tables(0).Rows.Count - 1
                                    If kk3 >= 0 Then
                                        data_row3 = data_set3.Tables(0).Rows(kk3)
                                        DataGridView2(4, mow_data1_row).Value = data_row3("mmed")
                                    Else
                                        DataGridView2(4, mow_data1_row).Value = 0
                                    End If
                                    DataGridView2(5, mow_data1_row).Value = dd_price  ' price
                                    DataGridView2(6, mow_data1_row).Value = dd_price * DataGridView2(2, mow_data1_row).Value
                                End If
                            End If
                        End If

                    Next
                End If
                ' After several items are placed, mow_data1_row points at the last filled row.
                ' That row gets focus when the picker closes, or the row below it becomes the next
                ' target.
                If CheckBox1.Checked = True Then
                    GroupBox5.Visible = False
                    CheckBox3.Checked = False
                    lap1 = 0
                    TextBox20.Text = ""
                    ListView1.Items.Clear()
                    DataGridView2.Enabled = True
                    DataGridView2.Select()
                    DataGridView2.Focus()
                    DataGridView2.CurrentCell = DataGridView2.Rows(mow_data1_row).Cells(2)
                    refdata()
                    Exit Sub
                Else
                    mow_data1_row = mow_data1_row + 1

                    For n = 0 To ListView1.Items.Count - 1
                        ListView1.Items(n).Checked = False


                    Next

                End If

            End If
            ' lap1 becomes 1 after the first pick that leaves the picker open, and it stays 1
            ' until a close path resets it to 0. It feeds the mow_data1_row minus lap1 test above.
            If lap1 = 0 Then
                lap1 = 1
            End If

        Catch ex As Exception
            ' Any failure, such as a grid row index past the last row, is shown in a message box.
            ' The finally step then always restores the normal cursor.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2511")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Closes the picker without placing anything and hands control back to the grid.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        GroupBox5.Visible = False
        CheckBox3.Checked = False
        DataGridView2.Enabled = True
        lap1 = 0
        ' The value in column 1 of the current row is looked up as an item name in treetable1.
        f_name = DataGridView2(1, mow_data1_row).Value
        ' Only an active item (mchek = 1) with exactly that name counts as found. A null name is
        ' sent as an empty string.
        strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
        data_set11 = New DataSet
        data_adapter11.Fill(data_set11)
        kk11 = data_set11.Tables(0).Rows.Count - 1
        ' If the name matches no row or more than one row, the code in column 0 is blanked. The
        ' cursor is then moved to that cell so the user enters a valid item.
        If kk11 <> 0 Then
            DataGridView2(0, mow_data1_row).Value = ""
            DataGridView2.Select()
            DataGridView2.CurrentCell = DataGridView2.Rows(mow_data1_row).Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every line total and the two sums from the grid, then shows them in Label97,
    ''' Label102 and Label136.
    ''' </summary>
    Sub refdata()
        lap_datagridveiw(DataGridView2)
        Dim sal As Decimal = 0
        Dim sump As Decimal = 0
        Dim ms1 As Decimal = 0
        Dim ms2 As Decimal = 0
        ' Walks rows 0 through cr11 inclusive, so cr11 must be the last filled row index and must
        ' be less than the grid's row count.
        For n1 As Integer = 0 To cr11
            ms1 = Val(DataGridView2(2, n1).Value)
            ' A zero, negative or blank quantity is stored back as 1, so every row counts at least
            ' once in the sums.
            If ms1 <= 0 Then
                ms1 = 1
            End If

            DataGridView2(2, n1).Value = ms1
            ' Writing the price back through Val turns blank or text cells into a number, 0 for
            ' blanks.
            ms1 = Val(DataGridView2(5, n1).Value)
            DataGridView2(5, n1).Value = ms1
            ' The line total is always recomputed here rather than trusted from the cell. For
            ' example, price 5 with quantity 2 gives 10.
            DataGridView2(6, n1).Value = Val(DataGridView2(5, n1).Value) * Val(DataGridView2(2, n1).Value)
            sal = sal + Val(DataGridView2(6, n1).Value)
            ' sump adds column 4 times the quantity. For a row with mmed 3, quantity 2 and price
            ' 5, sal gains 10 and sump gains 6.
            sump = sump + (Val(DataGridView2(4, n1).Value) * Val(DataGridView2(2, n1).Value))
        Next
        ' The sum is formatted with countn and then converted through CDbl, so trailing zeros such
        ' as 12.50 are shown as 12.5.
        Label97.Text = CDbl((sal.ToString(countn)))
        Label102.Text = CDbl((sump.ToString(countn)))
        ' Label136 is the difference between the two sums. In the row example above it is 10 - 6 =
        ' 4.
        Label136.Text = Val(Label97.Text) - Val(Label102.Text)
        ' When RadioButton2 is checked, TextBox6 is kept equal to the grand total on every
        ' recalculation.
        If RadioButton2.Checked = True Then
            TextBox6.Text = Label97.Text
        End If
    End Sub

End Class
