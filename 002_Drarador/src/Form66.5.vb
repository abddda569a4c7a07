' Fills rows of a data grid with items picked from a list panel, looking each one up in the
' treetable1 database table. Button1 counts the checked list items, queries the table once per
' item, and writes each match into the grid row held in mow_data1_row, moving that row down as it
' goes. Form-level fields carry state between clicks: lap1 marks whether the panel has already
' added rows in this session, halh marks the first item of a click, and cr11 gives the last filled
' grid row. Button2 and the CheckBox4 path close the panel and reset that state.
Partial Public Class Form66
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reruns the TextBox10 change handler with this event's sender and arguments, so changing this
    ''' combo box refreshes the list the same way that editing the text does.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        TextBox10_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Acts as a select-all box for ListView2. When the close paths set it to False after clearing
    ''' ListView2, this loop runs over no items.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            For i As Integer = 0 To ListView2.Items.Count - 1
                ListView2.Items(i).Checked = True
            Next
        Else
            For i As Integer = 0 To ListView2.Items.Count - 1
                ListView2.Items(i).Checked = False
            Next
        End If

    End Sub
    ''' <summary>
    ''' Sets cr12 to the number of grid rows whose first or second cell holds text, and cr11 to the
    ''' index of the last such row, or -1 if none does. For example, if rows 0 and 2 are filled and
    ''' row 1 is blank, cr12 = 2 and cr11 = 2.
    ''' </summary>
    Sub lap_datagridveiw1()
        ' Once i passes the grid's last row, Rows(i) throws and the empty Catch ends the scan. The
        ' counts gathered up to that point are kept.
        Try
            cr11 = -1
            cr12 = 0
            For i As Integer = 0 To 1000
                With DataGridView1
                    ' A cell holding Nothing becomes Nothing here, and VB compares Nothing as
                    ' equal to "", so blank and never-filled cells both count as empty.
                    Dim x As String = .Rows(i).Cells(0).Value
                    Dim y As String = .Rows(i).Cells(1).Value
                    If x <> "" Or y <> "" Then
                        cr12 = cr12 + 1
                        cr11 = i

                    End If
                End With
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds the chosen list items to the grid. What happens depends on how many items are checked:
    ''' none (the selected item is used), exactly one, or several. A failure in any step is shown in
    ''' a message box, and the Finally block always restores the cursor, even after Exit Sub.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Refreshes cr11 from the grid as it stands before this click, so the multi-item test
            ' further down compares against rows filled by earlier clicks.
            lap_datagridveiw1()
            ' halh = 0 marks that no item has been written yet in this click. The multi-item loops
            ' use it to put the first item in the current row and each later item in a following
            ' row.
            halh = 0
            Dim cr13 As Integer
            Dim dt1 As String
            ' After the loop, cr13 is the checked count minus one: -1 for none, 0 for one, and 2
            ' when three items are checked.
            cr13 = -1
            For i As Integer = 0 To ListView2.Items.Count - 1
                If ListView2.Items(i).Checked = True Then

                    cr13 = cr13 + 1


                End If

            Next
            If cr13 < 0 Then
                ' With no checked items, the code of the selected item (sub-item 3) is used
                ' instead. If several items are selected, the last one in the loop wins.
                For Each x As ListViewItem In ListView2.SelectedItems
                    dt1 = x.SubItems(3).Text.Trim()
                Next
                ' An empty code clears the first two cells of the target row, closes the panel and
                ' returns focus to the grid without querying the database.
                If dt1 = "" Then
                    DataGridView1(0, mow_data1_row).Value = ""
                    DataGridView1(1, mow_data1_row).Value = ""
                    Panel3.Visible = False
                    ListView2.Items.Clear()
                    CheckBox2.Checked = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView2.Items.Clear()
                    DataGridView1.Enabled = True
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    Exit Sub
                End If

                With DataGridView1
                    Dim cbc1 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column4")
                    Dim cbc2 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column11")
                    ' Binds the one @dt1 parameter to all three columns, so a row matches if the
                    ' code equals mnumber, trem10 or trem11.
                    strsql11 = "select * from treetable1 where mnumber = @dt1 or trem10 = @dt1 or trem11 = @dt1"

                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@dt1", dt1)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the match count minus one, so the row is filled only when exactly
                    ' one record matches. With zero matches (kk11 = -1) or duplicates (kk11 = 1 or
                    ' more) the grid row is left as it was.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                        DataGridView1(2, mow_data1_row).Value = data_row11.Item("trem1")
                        ' Val turns blank or non-numeric text into 0, so a missing or below-one
                        ' quantity becomes 1. For example, 0.5 becomes 1, while 3 stays 3.
                        If Val(DataGridView1(3, mow_data1_row).Value) <= 1 Then
                            DataGridView1(3, mow_data1_row).Value = 1
                        End If
                        ' Replaces the unit choices of this row's Column4 combo cell with the
                        ' record's three units, then preselects the first one, so the cell value
                        ' is always one of its own items.
                        cbc1.Items.Clear()
                        cbc1.Items.Add(data_row11.Item("unite1"))
                        cbc1.Items.Add(data_row11.Item("unite2"))
                        cbc1.Items.Add(data_row11.Item("unite3"))
                        cbc1.Value = data_row11.Item("unite1")

                        ' Column 5 takes whatever ComboBox1 shows at the moment of the click, not
                        ' a value from the database.
                        DataGridView1(5, mow_data1_row).Value = ComboBox1.Text
                    End If


                    ' When CheckBox4 is ticked, the panel closes after one add and the target row
                    ' is not advanced. Otherwise the panel stays open, the next add goes to the
                    ' following row, and the checks are cleared for a new pick.
                    If CheckBox4.Checked = True Then
                        Panel3.Visible = False
                        ListView2.Items.Clear()
                        CheckBox2.Checked = False
                        lap1 = 0
                        TextBox10.Text = ""
                        ListView2.Items.Clear()
                        DataGridView1.Enabled = True
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        Exit Sub
                    End If
                    mow_data1_row = mow_data1_row + 1
                    For i As Integer = 0 To ListView2.Items.Count - 1
                        ListView2.Items(i).Checked = False
                    Next

                End With
            ElseIf cr13 = 0 Then
                ' Exactly one item is checked. The loop finds it and fills the current target row
                ' the same way as the selected-item path.
                For i As Integer = 0 To ListView2.Items.Count - 1
                    If ListView2.Items(i).Checked = True Then
                        With DataGridView1
                            Dim cbc1 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column4")
                            Dim cbc2 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column11")
                            dt1 = ListView2.Items(i).SubItems(3).Text.Trim()
                            strsql11 = "select * from treetable1 where mnumber = @dt1 or trem10 = @dt1 or trem11 = @dt1"

                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@dt1", dt1)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                DataGridView1(2, mow_data1_row).Value = data_row11.Item("trem1")
                                If Val(DataGridView1(3, mow_data1_row).Value) <= 1 Then
                                    DataGridView1(3, mow_data1_row).Value = 1
                                End If
                                cbc1.Items.Clear()
                                cbc1.Items.Add(data_row11.Item("unite1"))
                                cbc1.Items.Add(data_row11.Item("unite2"))
                                cbc1.Items.Add(data_row11.Item("unite3"))
                                cbc1.Value = data_row11.Item("unite1")

                                DataGridView1(5, mow_data1_row).Value = ComboBox1.Text
                            End If

                        End With
                    End If

                Next

                If CheckBox4.Checked = True Then
                    Panel3.Visible = False
                    ListView2.Items.Clear()
                    CheckBox2.Checked = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView2.Items.Clear()
                    DataGridView1.Enabled = True
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    Exit Sub
                End If
                mow_data1_row = mow_data1_row + 1
                For i As Integer = 0 To ListView2.Items.Count - 1
                    ListView2.Items(i).Checked = False
                Next
            ElseIf cr13 > 0 Then
                ' Compares the target row with the last filled row. While lap1 is 0 it tests
                ' whether the target is the last filled row; once lap1 is 1 it tests whether the
                ' target is one past it. For example, with cr11 = 4, lap1 = 1 and mow_data1_row =
                ' 5, 5 - 1 = 4, so this branch runs.
                If mow_data1_row - lap1 = cr11 Then
                    For i As Integer = 0 To ListView2.Items.Count - 1
                        If ListView2.Items(i).Checked = True Then
                            ' The first checked item goes into the current target row. Each later
                            ' item first moves the target down one row, so three checked items
                            ' starting at row 3 fill rows 3, 4 and 5.
                            If halh = 0 Then
                                With DataGridView1
                                    Dim cbc1 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column4")
                                    Dim cbc2 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column11")
                                    dt1 = ListView2.Items(i).SubItems(3).Text.Trim()
                                    strsql11 = "select * from treetable1 where mnumber = @dt1 or trem10 = @dt1 or trem11 = @dt1 "

                                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@dt1", dt1)
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                        DataGridView1(2, mow_data1_row).Value = data_row11.Item("trem1")
                                        If Val(DataGridView1(3, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(3, mow_data1_row).Value = 1
                                        End If
                                        cbc1.Items.Clear()
                                        cbc1.Items.Add(data_row11.Item("unite1"))
                                        cbc1.Items.Add(data_row11.Item("unite2"))
                                        cbc1.Items.Add(data_row11.Item("unite3"))
                                        cbc1.Value = data_row11.Item("unite1")

                                        DataGridView1(5, mow_data1_row).Value = ComboBox1.Text
                                    End If
                                    ' Set after the first item even when the lookup found no
                                    ' single match, so the next checked item still moves to a new
                                    ' row.
                                    halh = 1
                                End With
                            Else
                                mow_data1_row = mow_data1_row + 1
                                With DataGridView1
                                    Dim cbc1 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column4")
                                    Dim cbc2 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column11")
                                    dt1 = ListView2.Items(i).SubItems(3).Text.Trim()

                                    strsql11 = "select * from treetable1 where mnumber = @dt1 or trem10 = @dt1 or trem11 = @dt1 "

                                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@dt1", dt1)
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                        DataGridView1(2, mow_data1_row).Value = data_row11.Item("trem1")
                                        If Val(DataGridView1(3, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(3, mow_data1_row).Value = 1
                                        End If
                                        cbc1.Items.Clear()
                                        cbc1.Items.Add(data_row11.Item("unite1"))
                                        cbc1.Items.Add(data_row11.Item("unite2"))
                                        cbc1.Items.Add(data_row11.Item("unite3"))
                                        cbc1.Value = data_row11.Item("unite1")

                                        DataGridView1(5, mow_data1_row).Value = ComboBox1.Text
                                    End If

                                End With
                            End If
                        End If

                    Next

                Else
                    For i As Integer = 0 To ListView2.Items.Count - 1
                        If ListView2.Items(i).Checked = True Then
                            ' Same filling as the branch above, but rows are advanced differently
                            ' when the target row and cr11 do not line up.
                            If halh = 0 Then
                                With DataGridView1
                                    Dim cbc1 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column4")
                                    dt1 = ListView2.Items(i).SubItems(3).Text.Trim()
                                    strsql11 = "select * from treetable1 where mnumber = @dt1 or trem10 = @dt1 or trem11 = @dt1 "

                                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@dt1", dt1)
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                        DataGridView1(2, mow_data1_row).Value = data_row11.Item("trem1")
                                        If Val(DataGridView1(3, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(3, mow_data1_row).Value = 1
                                        End If
                                        cbc1.Items.Clear()
                                        cbc1.Items.Add(data_row11.Item("unite1"))
                                        cbc1.Items.Add(data_row11.Item("unite2"))
                                        cbc1.Items.Add(data_row11.Item("unite3"))
                                        cbc1.Value = data_row11.Item("unite1")
                                        DataGridView1(5, mow_data1_row).Value = ComboBox1.Text
                                    End If
                                    halh = 1
                                End With
                            Else
                                ' For a later item, index 0 moves the target up one row, never
                                ' below 0. Any other index moves it down one.
                                If i = 0 Then
                                    If mow_data1_row > 0 Then
                                        mow_data1_row = mow_data1_row - 1
                                    End If
                                Else
                                    mow_data1_row = mow_data1_row + 1
                                End If

                                With DataGridView1
                                    Dim cbc1 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column4")
                                    Dim cbc2 As DataGridViewComboBoxCell = .Rows(mow_data1_row).Cells("Column11")
                                    dt1 = ListView2.Items(i).SubItems(3).Text.Trim()
                                    strsql11 = "select * from treetable1 where mnumber = @dt1 or trem10 = @dt1 or trem11 = @dt1 "

                                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@dt1", dt1)
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                        DataGridView1(2, mow_data1_row).Value = data_row11.Item("trem1")
                                        If Val(DataGridView1(3, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(3, mow_data1_row).Value = 1
                                        End If
                                        cbc1.Items.Clear()
                                        cbc1.Items.Add(data_row11.Item("unite1"))
                                        cbc1.Items.Add(data_row11.Item("unite2"))
                                        cbc1.Items.Add(data_row11.Item("unite3"))
                                        cbc1.Value = data_row11.Item("unite1")
                                        DataGridView1(5, mow_data1_row).Value = ComboBox1.Text
                                    End If

                                End With
                            End If
                        End If

                    Next
                End If


                ' Shared close-or-continue step for the multi-item paths. After the last filled
                ' row, the target moves one further down so the next add starts on a fresh row.
                If CheckBox4.Checked = True Then
                    Panel3.Visible = False
                    ListView2.Items.Clear()
                    CheckBox2.Checked = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView2.Items.Clear()
                    DataGridView1.Enabled = True
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    Exit Sub
                End If
                mow_data1_row = mow_data1_row + 1
                For i As Integer = 0 To ListView2.Items.Count - 1
                    ListView2.Items(i).Checked = False
                Next
            End If

            ' Records that this panel session has added rows. This changes the offset used in the
            ' cr11 comparison on later clicks until a close path resets lap1 to 0.
            If lap1 = 0 Then
                lap1 = 1
            End If
            DataGridView1.Select()
            DataGridView1.Focus()

        Catch ex As Exception
            ' Any exception from the grid or the database lands here. Rows already written before
            ' the failure stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1134")

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Cancels the panel: hides it, resets the session flag lap1, and blanks the first two cells of
    ''' the target row before handing control back to the grid.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Panel3.Visible = False
        ' Unchecking here also unchecks every ListView2 item through CheckBox2_CheckedChanged, but
        ' only if the box was checked, because setting False on an unchecked box raises no change
        ' event.
        CheckBox2.Checked = False
        lap1 = 0
        DataGridView1(1, mow_data1_row).Value = ""
        DataGridView1(0, mow_data1_row).Value = ""
        DataGridView1.Enabled = True
        DataGridView1.Select()
        TextBox10.Text = ""
        ' And binds tighter than Or, so the cursor moves to Column1 when Column1 and Column15 are
        ' both visible, or when Column2 is visible regardless of the other two.
        If Column1.Visible = True And Column15.Visible = True Or Column2.Visible = True Then
            ' Puts the current cell on Column1 of the target row so editing resumes in the row
            ' that was just blanked.
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")
        End If

        ListView1.Items.Clear()
    End Sub

End Class
