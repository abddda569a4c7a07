' Fills rows of DataGridView2 with items taken from ListView1, recomputes the grid's line amounts
' and totals, and writes one value across a whole database table. Button5 looks up each chosen
' item by name in treetable1. It writes that item's number, name, quantity, units, price and an
' mmed value into the row at mow_data1_row, taking mmed from a table whose name Get_t returns for
' the item. It then either hides GroupBox5 and calls refdata, or moves the row pointer on for the
' next pick. Button4 hides GroupBox5 without picking and re-checks the name already in the current
' row, while showing GroupBox5 reloads ComboBox6. The handlers share mow_data1_row, lap1, cr11,
' dd_price, the connection string CSUD and non-local query variables, so each call overwrites what
' the previous one left there.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets column t1 to t2 in every row of table_name, because the statement has no WHERE clause.
    ''' Only t2 is sent as a parameter, and a Nothing value becomes an empty string. table_name and
    ''' t1 are pasted into the SQL text as given, so they must be valid identifiers.
    ''' </summary>
    Sub update_record16(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Try
            ' oCmd only carries the new connection here, and SQLCmd is the command that runs on
            ' it.
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2"
            Dim SQLCmd As New SqlCommand(strSQL, oCmd.Connection())
            SQLCmd.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd.Connection.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The error is shown and swallowed, so the caller gets no sign that the update failed.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5074")
        Finally
            ' The connection is closed whether the update succeeded or the message box was shown.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the checked items of ListView1 into DataGridView2, or the selected item when nothing
    ''' is checked, starting at row mow_data1_row.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            lap_datagridveiw(DataGridView2)
            Dim grn As String
            Dim mco, mco1, cod As Integer
            cod = 0
            ' mco1 starts at -1, so after the loop it holds the number of checked items minus one.
            ' No checks gives -1, one check gives 0 and three checks give 2, and these are the
            ' three cases the branches below test.
            mco1 = -1
            For mco = 0 To ListView1.Items.Count - 1
                If ListView1.Items(mco).Checked = True Then
                    mco1 = mco1 + 1
                End If
            Next
            If mco1 < 0 Then
                ' With nothing checked, the selection is used instead. If several items are
                ' selected, grn ends as the last one's column-1 text. If none is selected, grn
                ' stays Nothing and the lookup runs with an empty string.
                For Each eachNode As ListViewItem In ListView1.SelectedItems
                    grn = eachNode.SubItems.Item(1).Text.Trim
                Next
                With DataGridView2
                    ' Cell Column33 of the target row must be a combo cell, or DirectCast throws.
                    ' A row index past the grid's last row also throws, and both errors land in
                    ' the Catch at the end of the handler.
                    Dim combo1 As DataGridViewComboBoxCell = DirectCast(.Rows(mow_data1_row).Cells("Column33"), DataGridViewComboBoxCell)
                    strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(grn, ""))
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the row count minus one, so only exactly one matching treetable1 row
                    ' fills the grid row. No match (-1) or duplicates (1 or more) leave the row
                    ' untouched, yet the pointer still advances below when CheckBox1 is cleared.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        .Item(0, mow_data1_row).Value = data_row11.Item("mnumber")
                        .Item(1, mow_data1_row).Value = data_row11.Item("mname")
                        ' Val gives 0 for an empty cell, so the quantity becomes 1 when it is
                        ' empty, 0.5 or 1. A quantity of 3 is kept.
                        If Val(.Item(2, mow_data1_row).Value) <= 1 Then
                            .Item(2, mow_data1_row).Value = 1
                        End If

                        ' The unit list is rebuilt on each fill from the item's three unit
                        ' columns, and unite1 is preselected.
                        combo1.Items.Clear()
                        combo1.Items.Add(data_row11.Item("unite1"))
                        combo1.Items.Add(data_row11.Item("unite2"))
                        combo1.Items.Add(data_row11.Item("unite3"))
                        combo1.Value = data_row11.Item("unite1")
                        ' Columns 5 and 6 use whatever dd_price holds once get_price returns for
                        ' this item name.
                        get_price(data_row11.Item("mname"))
                        ' The name from Get_t goes straight into the FROM clause. Rows sort
                        ' ascending by bdate and then bnumber, so the last row's mmed, the latest
                        ' entry, fills column 4, and an empty table gives 0.
                        Dim mdes As String = Get_t(grn, 2)
                        strSQL3 = "select * from " & mdes & " order by bdate,bnumber"
                        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            .Item(4, mow_data1_row).Value = data_row3.Item("mmed")
                        Else
                            .Item(4, mow_data1_row).Value = 0
                        End If
                        .Item(5, mow_data1_row).Value = dd_price
                        ' Column 6 is price times quantity. For example, dd_price 12.5 with
                        ' quantity 2 gives 25.
                        .Item(6, mow_data1_row).Value = dd_price * .Item(2, mow_data1_row).Value
                    End If
                    ' With CheckBox1 checked, one click finishes the pick: GroupBox5 is hidden,
                    ' the list is emptied and focus goes to the quantity cell of the row just
                    ' filled. Totals are then recomputed, and Exit Sub skips the lap1 update at
                    ' the end while Finally still restores the cursor.
                    If CheckBox1.Checked = True Then
                        GroupBox5.Visible = False
                        CheckBox3.Checked = False
                        lap1 = 0
                        TextBox20.Text = ""
                        ListView1.Items.Clear()
                        DataGridView2.Enabled = True
                        DataGridView2.Select()
                        DataGridView2.Focus()
                        DataGridView2.CurrentCell = .Rows(mow_data1_row).Cells(2)
                        refdata()
                        Exit Sub
                    Else
                        ' With CheckBox1 cleared, the next click fills the following row, and
                        ' clearing the checks keeps this pick from being written again.
                        mow_data1_row = mow_data1_row + 1
                        For mco = 0 To ListView1.Items.Count - 1
                            ListView1.Items(mco).Checked = False
                        Next
                    End If
                End With
            ElseIf mco1 = 0 Then
                For mco = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(mco).Checked = True Then
                        grn = ListView1.Items(mco).SubItems.Item(1).Text.Trim
                        With DataGridView2
                            Dim combo1 As DataGridViewComboBoxCell = DirectCast(.Rows(mow_data1_row).Cells("Column33"), DataGridViewComboBoxCell)
                            strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(grn, ""))
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                .Item(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                .Item(1, mow_data1_row).Value = data_row11.Item("mname")
                                If Val(.Item(2, mow_data1_row).Value) <= 1 Then
                                    .Item(2, mow_data1_row).Value = 1
                                End If

                                combo1.Items.Clear()
                                combo1.Items.Add(data_row11.Item("unite1"))
                                combo1.Items.Add(data_row11.Item("unite2"))
                                combo1.Items.Add(data_row11.Item("unite3"))
                                combo1.Value = data_row11.Item("unite1")
                                get_price(data_row11.Item("mname"))
                                Dim mdes As String = Get_t(grn, 2)
                                strSQL3 = "select * from " & mdes & " order by bdate,bnumber"
                                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                data_set3 = New DataSet
                                data_adapter3.Fill(data_set3)
                                kk3 = data_set3.Tables(0).Rows.Count - 1
                                If kk3 >= 0 Then
                                    data_row3 = data_set3.Tables(0).Rows(kk3)
                                    .Item(4, mow_data1_row).Value = data_row3.Item("mmed")
                                Else
                                    .Item(4, mow_data1_row).Value = 0
                                End If
                                .Item(5, mow_data1_row).Value = dd_price
                                .Item(6, mow_data1_row).Value = dd_price * .Item(2, mow_data1_row).Value
                            End If
                        End With
                    End If
                Next
                ' This close-or-advance step matches the one in the selection branch.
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
                    For mco = 0 To ListView1.Items.Count - 1
                        ListView1.Items(mco).Checked = False
                    Next
                End If
            ElseIf mco1 > 0 Then
                ' Several items are checked, and both branches write them to consecutive rows. The
                ' test compares the pointer less lap1 with cr11, the last row index that refdata
                ' totals.
                If mow_data1_row - lap1 = cr11 Then
                    For mco = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(mco).Checked = True Then
                            ' cod starts at 0 on each click and becomes 1 after the first checked
                            ' item, so only that item writes without moving the pointer. For
                            ' example, with rows starting at 3 and items 1, 4 and 6 checked, they
                            ' fill rows 3, 4 and 5.
                            If cod = 0 Then
                                grn = ListView1.Items(mco).SubItems.Item(1).Text.Trim
                                With DataGridView2
                                    Dim combo1 As DataGridViewComboBoxCell = DirectCast(.Rows(mow_data1_row).Cells("Column33"), DataGridViewComboBoxCell)
                                    strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname"
                                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(grn, ""))
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        .Item(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        .Item(1, mow_data1_row).Value = data_row11.Item("mname")
                                        If Val(.Item(2, mow_data1_row).Value) <= 1 Then
                                            .Item(2, mow_data1_row).Value = 1
                                        End If
                                        combo1.Items.Clear()
                                        combo1.Items.Add(data_row11.Item("unite1"))
                                        combo1.Items.Add(data_row11.Item("unite2"))
                                        combo1.Items.Add(data_row11.Item("unite3"))
                                        combo1.Value = data_row11.Item("unite1")
                                        get_price(data_row11.Item("mname"))
                                        Dim mdes As String = Get_t(grn, 2)
                                        strSQL3 = "select * from " & mdes & " order by bdate,bnumber"
                                        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                        data_set3 = New DataSet
                                        data_adapter3.Fill(data_set3)
                                        kk3 = data_set3.Tables(0).Rows.Count - 1
                                        If kk3 >= 0 Then
                                            data_row3 = data_set3.Tables(0).Rows(kk3)
                                            .Item(4, mow_data1_row).Value = data_row3.Item("mmed")
                                        Else
                                            .Item(4, mow_data1_row).Value = 0
                                        End If
                                        .Item(5, mow_data1_row).Value = dd_price
                                        .Item(6, mow_data1_row).Value = dd_price * .Item(2, mow_data1_row).Value
                                    End If
                                End With
                                cod = 1
                            Else
                                ' The pointer moves down before each later item, so it does not
                                ' overwrite the row the previous item just filled.
                                mow_data1_row = mow_data1_row + 1
                                With DataGridView2
                                    Dim cell3 As DataGridViewComboBoxCell = DirectCast(.Rows(mow_data1_row).Cells("Column6"), DataGridViewComboBoxCell)
                                End With
                                grn = ListView1.Items(mco).SubItems.Item(1).Text.Trim
                                With DataGridView2
                                    Dim combo1 As DataGridViewComboBoxCell = DirectCast(.Rows(mow_data1_row).Cells("Column33"), DataGridViewComboBoxCell)
                                    strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(grn, ""))
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        .Item(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        .Item(1, mow_data1_row).Value = data_row11.Item("mname")
                                        If Val(.Item(2, mow_data1_row).Value) <= 1 Then
                                            .Item(2, mow_data1_row).Value = 1
                                        End If
                                        combo1.Items.Clear()
                                        combo1.Items.Add(data_row11.Item("unite1"))
                                        combo1.Items.Add(data_row11.Item("unite2"))
                                        combo1.Items.Add(data_row11.Item("unite3"))
                                        combo1.Value = data_row11.Item("unite1")
                                        get_price(data_row11.Item("mname"))
                                        Dim mdes As String = Get_t(grn, 2)
                                        strSQL3 = "select * from " & mdes & " order by bdate,bnumber"
                                        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                        data_set3 = New DataSet
                                        data_adapter3.Fill(data_set3)
                                        kk3 = data_set3.Tables(0).Rows.Count - 1
                                        If kk3 >= 0 Then
                                            data_row3 = data_set3.Tables(0).Rows(kk3)
                                            .Item(4, mow_data1_row).Value = data_row3.Item("mmed")
                                        Else
                                            .Item(4, mow_data1_row).Value = 0
                                        End If
                                        .Item(5, mow_data1_row).Value = dd_price
                                        .Item(6, mow_data1_row).Value = dd_price * .Item(2, mow_data1_row).Value
                                    End If
                                End With

                            End If
                        End If
                    Next
                Else
                    ' The per-item lookup and fill are the same as in the branch above.
                    For mco = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(mco).Checked = True Then
                            If cod = 0 Then
                                grn = ListView1.Items(mco).SubItems.Item(1).Text.Trim
                                With DataGridView2
                                    Dim combo1 As DataGridViewComboBoxCell = DirectCast(.Rows(mow_data1_row).Cells("Column33"), DataGridViewComboBoxCell)
                                    strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname"
                                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(grn, ""))
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        .Item(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        .Item(1, mow_data1_row).Value = data_row11.Item("mname")
                                        If Val(.Item(2, mow_data1_row).Value) <= 1 Then
                                            .Item(2, mow_data1_row).Value = 1
                                        End If

                                        combo1.Items.Clear()
                                        combo1.Items.Add(data_row11.Item("unite1"))
                                        combo1.Items.Add(data_row11.Item("unite2"))
                                        combo1.Items.Add(data_row11.Item("unite3"))
                                        combo1.Value = data_row11.Item("unite1")
                                        get_price(data_row11.Item("mname"))
                                        Dim mdes As String = Get_t(grn, 2)
                                        strSQL3 = "select * from " & mdes & " order by bdate,bnumber"
                                        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                        data_set3 = New DataSet
                                        data_adapter3.Fill(data_set3)
                                        kk3 = data_set3.Tables(0).Rows.Count - 1
                                        If kk3 >= 0 Then
                                            data_row3 = data_set3.Tables(0).Rows(kk3)
                                            .Item(4, mow_data1_row).Value = data_row3.Item("mmed")
                                        Else
                                            .Item(4, mow_data1_row).Value = 0
                                        End If
                                        .Item(5, mow_data1_row).Value = dd_price
                                        .Item(6, mow_data1_row).Value = dd_price * .Item(2, mow_data1_row).Value
                                    End If
                                    ' This keeps the pointer from being negative before later
                                    ' items index rows with it.
                                    If mow_data1_row < 0 Then mow_data1_row = 0
                                End With
                                cod = 1
                            Else
                                If mco = 0 Then
                                    If mow_data1_row > 0 Then
                                        mow_data1_row = mow_data1_row - 1
                                    End If
                                Else
                                    mow_data1_row = mow_data1_row + 1
                                End If
                                ' Each later checked item is looked up and written the same way as
                                ' the first.
                                grn = ListView1.Items(mco).SubItems.Item(1).Text.Trim
                                With DataGridView2
                                    Dim combo1 As DataGridViewComboBoxCell = DirectCast(.Rows(mow_data1_row).Cells("Column33"), DataGridViewComboBoxCell)
                                    strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                    data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(grn, ""))
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        .Item(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        .Item(1, mow_data1_row).Value = data_row11.Item("mname")
                                        If Val(.Item(2, mow_data1_row).Value) <= 1 Then
                                            .Item(2, mow_data1_row).Value = 1
                                        End If
                                        combo1.Items.Clear()
                                        combo1.Items.Add(data_row11.Item("unite1"))
                                        combo1.Items.Add(data_row11.Item("unite2"))
                                        combo1.Items.Add(data_row11.Item("unite3"))
                                        combo1.Value = data_row11.Item("unite1")
                                        get_price(data_row11.Item("mname"))
                                        Dim mdes As String = Get_t(grn, 2)
                                        strSQL3 = "select * from " & mdes & " order by bdate,bnumber"
                                        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                        data_set3 = New DataSet
                                        data_adapter3.Fill(data_set3)
                                        kk3 = data_set3.Tables(0).Rows.Count - 1
                                        If kk3 >= 0 Then
                                            data_row3 = data_set3.Tables(0).Rows(kk3)
                                            .Item(4, mow_data1_row).Value = data_row3.Item("mmed")
                                        Else
                                            .Item(4, mow_data1_row).Value = 0
                                        End If
                                        .Item(5, mow_data1_row).Value = dd_price
                                        .Item(6, mow_data1_row).Value = dd_price * .Item(2, mow_data1_row).Value
                                    End If
                                End With
                            End If
                        End If
                    Next
                End If
                ' After several items are written, the pointer sits on the last filled row.
                ' Checking CheckBox1 puts the cursor on that row's quantity cell, and otherwise
                ' the pointer moves one row below it.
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
                    For mco = 0 To ListView1.Items.Count - 1
                        ListView1.Items(mco).Checked = False
                    Next
                End If
            End If
            ' This line is reached only when GroupBox5 stays open, since every closing path exits
            ' earlier. lap1 becomes 1 after the first such click, and each close, here or in
            ' Button4, resets it to 0.
            If lap1 = 0 Then lap1 = 1
        Catch ex As Exception
            ' A bad cast, a row index past the grid or a database error ends the handler with a
            ' message. Rows filled before the failure keep their new values.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2511")
        Finally
            ' The wait cursor set at the start is cleared here on every path, including the early
            ' Exit Sub calls.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes the picker and checks the value in column 1 of the current row against mname in
    ''' treetable1. With exactly one match, the row is left alone. Otherwise column 0 is cleared and
    ''' focus moves to that cell so it can be re-entered.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Closing resets lap1 and re-enables the grid, the same way Button5's closing path does.
        GroupBox5.Visible = False
        CheckBox3.Checked = False
        DataGridView2.Enabled = True
        lap1 = 0
        ' An empty cell reads as Nothing, which the query below sends as an empty string.
        f_name = DataGridView2.Item(1, mow_data1_row).Value
        strSQL11 = "select * from treetable1 where mchek = 1 and mname = @mname "
        data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
        data_set11 = New DataSet
        data_adapter11.Fill(data_set11)
        ' No matching row gives -1 and two duplicate rows give 1, and both take the clearing
        ' branch.
        kk11 = data_set11.Tables(0).Rows.Count - 1
        If kk11 = 0 Then
            Exit Sub
        Else
            DataGridView2.Item(0, mow_data1_row).Value = ""
            DataGridView2.Select()
            ' mow_data1_row is not changed, so later picks still target this row.
            DataGridView2.CurrentCell = DataGridView2.Rows(mow_data1_row).Cells(0)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the amounts of rows 0 through cr11 inclusive and then the form totals. The grid
    ''' must have more than cr11 rows, or Rows(mtr) throws, and there is no Try here, so the caller
    ''' handles the error (Button5 catches it).
    ''' </summary>
    Sub refdata()
        lap_datagridveiw(DataGridView2)
        Dim suma1, suma2 As Decimal
        Dim ded As Decimal
        suma1 = 0 : suma2 = 0
        For mtr = 0 To cr11
            ded = Val(DataGridView2.Rows(mtr).Cells("Column15").Value)
            ' A quantity that is empty, zero or negative becomes 1 and is written back. Unlike
            ' Button5's rule, a value of 0.5 is kept.
            If ded <= 0 Then ded = 1
            DataGridView2.Rows(mtr).Cells("Column15").Value = ded
            ' Each row's two amounts are quantity times Column16 and quantity times Column18. For
            ' example, quantity 3 with 10 and 8 gives 30 and 24.
            DataGridView2.Rows(mtr).Cells("Column17").Value = Val(DataGridView2.Rows(mtr).Cells("Column16").Value) * Val(DataGridView2.Rows(mtr).Cells("Column15").Value)
            DataGridView2.Rows(mtr).Cells("Column41").Value = Val(DataGridView2.Rows(mtr).Cells("Column18").Value) * Val(DataGridView2.Rows(mtr).Cells("Column15").Value)
            suma1 = suma1 + Val(DataGridView2.Rows(mtr).Cells("Column17").Value)
            suma2 = suma2 + Val(DataGridView2.Rows(mtr).Cells("Column41").Value)
        Next
        ' Each total is formatted with countn and then parsed back with CDbl, so the label shows
        ' the formatted rounding without trailing zeros. For example, a formatted "12.50" is shown
        ' as 12.5.
        Label97.Text = CDbl(suma1.ToString(countn))
        Label102.Text = CDbl(suma2.ToString(countn))
        ' The difference is taken from the label texts, so it uses the rounded totals. With the
        ' example above, 30 minus 24 gives 6.
        Label136.Text = Val(Label97.Text) - Val(Label102.Text)
        ' TextBox6 mirrors the Column17 total only while RadioButton2 is checked, and otherwise it
        ' is left unchanged.
        If RadioButton2.Checked = True Then
            TextBox6.Text = Val(Label97.Text)
        End If
    End Sub


    ''' <summary>
    ''' This runs on both showing and hiding, but only showing reloads ComboBox6. Button5 and
    ''' Button4 hide GroupBox5, so they trigger this handler too, and it does nothing in that case.
    ''' </summary>
    Private Sub GroupBox5_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox5.VisibleChanged
        Try
            If GroupBox5.Visible = True Then
                ComboBox6.Items.Clear()
                strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter2.Fill(data_set1)
                ' The list is rebuilt from the mcom values of rows with mchek = 3, in ascending
                ' mfraction order.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    ' The leading blank entry is added only when at least one row exists, so an
                    ' empty result leaves ComboBox6 with no items at all.
                    ComboBox6.Items.Add(" ")
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ComboBox6.Items.Add(data_row1.Item("mcom"))
                    Next
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' A query failure is reported, and ComboBox6 stays cleared or partly filled.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2189")
        End Try
    End Sub


End Class
