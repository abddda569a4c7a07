' Copies the catalog items picked in ListView1 into DataGridView1, starting at the grid row held
' in mow_data1_row. Each item's code is looked up in drarador025. A single matching row fills the
' code, name and Column15 cells, and its taa03 category decides which choices the Column14 and
' Column20 combo cells offer and what they default to. How many items are checked picks the path:
' none, one, or several. State is kept in form-level fields between clicks: mow_data1_row, lap1,
' halh, name_Column14 and the shared adapter, data set and row fields. Afterwards the handler
' either closes the picker when CheckBox1 is checked or moves the row pointer down for the next
' click.
Imports System.Data.SqlClient
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checked count splits the handler into three paths. With nothing checked, the selected
    ''' item is used. With one item checked, that item is used. With several checked, the items are
    ''' written to consecutive rows. Every path writes through the same lookup-and-fill steps and
    ''' ends with the same finishing block.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            ' The Finally block restores this cursor on every exit, including the Exit Sub
            ' statements inside the Try and any caught exception.
            Cursor = Cursors.WaitCursor
            Call lap_datagridveiw1()

            ' halh marks whether the first checked item of this click has been written yet. It
            ' must start at 0 on each click, or the bulk paths would treat the first checked item
            ' as a follow-on item and move the row pointer before writing it.
            halh = 0

            ' Starting at -1 makes names equal the checked count minus one. Example: no items
            ' checked gives -1, one checked gives 0, and three checked gives 2. The If below then
            ' tests below zero, zero, and above zero.
            Dim names As Integer = -1
            Dim item_name As String

            ' Counts the checked items only; nothing is written to the grid in this loop.
            For t = 0 To ListView1.Items.Count - 1

                If ListView1.Items(t).Checked = True Then
                    names = names + 1

                End If
            Next

            ' No item is checked, so the item highlighted in the list is used instead.
            If names < 0 Then
                ' Each selected item overwrites item_name, so with several selected the last one
                ' wins. With none selected, item_name keeps no value.
                For Each item As ListViewItem In ListView1.SelectedItems
                    item_name = item.SubItems(1).Text.Trim
                Next
                ' In VB a String with no value compares equal to "", so an empty code and an empty
                ' selection both take this clearing branch.
                If item_name = "" Then
                    ' Blanks the code, name and Column15 cells of the current target row rather
                    ' than leaving an earlier item's data there. The row pointer does not move.
                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = ""
                    Panel3.Visible = False
                    ListView1.Items.Clear()

                    CheckBox2.Checked = False
                    ' lap1 goes back to 0 whenever the picker is closed. The handler sets it to 1
                    ' again after its next completed pass, and the several-items path compares
                    ' mow_data1_row minus lap1 against cr11.
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView1.Enabled = True
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    ' Leaves before refdata and the pointer advance, so a cleared row is not
                    ' counted as a filled one.
                    Exit Sub

                Else

                    ' Only rows of drarador025 with taa440 = '1' are looked up. The code is passed as
                    ' a parameter, so its text is never spliced into the SQL.
                    strsql11 = "select * from drarador025 where taa01 = @taa01 and taa440 = '1'"
                    ' A new adapter and data set are built for each lookup. The shared fields
                    ' therefore only ever hold the latest item's result.
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@taa01", item_name)
                    data_set11 = New DataSet

                    ' Fill runs the parameterised query and loads the matching drarador025 rows
                    ' into Tables(0).
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the index of the last returned row. Example: 1 row gives 0, no rows
                    ' give -1, and 2 rows give 1.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    ' The grid is written only when the code matches exactly one active row. With
                    ' no match or duplicates the target row is left unchanged, but the pointer
                    ' still advances below.
                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        ' taa01, taa02 and taa04 of the matched row go into Column1, Column2 and
                        ' Column15 of the target row.
                        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("taa01")
                        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("taa02")
                        DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("taa04")
                        Dim lapl As DataGridViewComboBoxCell
                        Dim lapls As DataGridViewComboBoxCell
                        ' Both cells are treated as combo cells. Their choice lists are rebuilt
                        ' below to suit the item's taa03 category.
                        lapl = DataGridView1.Rows(mow_data1_row).Cells("Column20")
                        lapls = DataGridView1.Rows(mow_data1_row).Cells("Column14")

                        ' Only the four taa03 groups tested here change the combo cells. Any other
                        ' category leaves both cells' lists and values as they were.
                        If data_row11("taa03") = "عامودية" Then
                            ' The current Column14 value is read before its list is cleared, so a
                            ' choice already made on this row survives and only an empty cell gets
                            ' the default.
                            name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                            ' Clearing and re-adding keeps the list to exactly the two choices of
                            ' this category. Setting the default afterwards relies on it being one
                            ' of those choices.
                            lapls.Items.Clear()
                            lapls.Items.Add("فتحة")
                            lapls.Items.Add("فتحتين")
                            If name_Column14 = "" Then
                                lapls.Value = "فتحة"
                            End If
                            lapl.Items.Clear()
                            lapl.Items.Add("عادية")
                            lapl.Items.Add("ضغط")
                            ' Column20 has its value checked directly, with no saved copy: an
                            ' existing value is kept, and an empty one becomes the first choice.
                            If lapl.Value = "" Then
                                lapl.Value = "عادية"
                            End If

                        ElseIf data_row11("taa03") = "ابواب" Then
                            name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                            lapls.Items.Clear()
                            lapls.Items.Add("فتحة")
                            lapls.Items.Add("فتحتين")
                            If name_Column14 = "" Then
                                lapls.Value = "فتحة"
                            End If

                        ElseIf data_row11("taa03") = "الرول" Then
                            lapls.Items.Clear()
                            lapls.Items.Add("يمين")
                            lapls.Items.Add("يسار")
                            If lapls.Value = "" Then
                                lapls.Value = "يمين"
                            End If
                            lapl.Items.Clear()
                            lapl.Items.Add("عادية")
                            lapl.Items.Add("سكة ديكور")
                            If lapl.Value = "" Then
                                lapl.Value = "عادية"
                            End If
                            DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = "بلاستيك"

                        ElseIf data_row11("taa03") = "معدنية 2.5" Or data_row11("taa03") = "معدنية 5" Or data_row11("taa03") = "خشب 5" Then
                            lapls.Items.Clear()
                            lapls.Items.Add("يمين")
                            lapls.Items.Add("يسار")
                            If lapls.Value = "" Then
                                lapls.Value = "يمين"
                            End If
                            lapl.Items.Clear()
                            lapl.Items.Add("صغيرة")
                            lapl.Items.Add("طويلة")
                            If lapl.Value = "" Then
                                lapl.Value = "صغيرة"
                            End If
                        End If


                    End If
                End If

                ' CheckBox1 decides whether the picker closes after this pick or stays open for
                ' further picks.
                If CheckBox1.Checked = True Then
                    Panel3.Visible = False
                    ListView1.Items.Clear()

                    CheckBox2.Checked = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView1.Enabled = True
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    ' The cursor lands on Column12 of the row just written, because the pointer is
                    ' not advanced when the picker closes.
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                    ' refdata is called here because the Exit Sub skips the call at the end of the
                    ' handler.
                    Call refdata()
                    Exit Sub
                Else
                    ' Moves the target to the next grid row so the next click fills it. That row
                    ' must already exist, or the Rows indexer below throws and the Catch reports
                    ' it.
                    mow_data1_row = mow_data1_row + 1
                End If
                ' Unchecks every item so the next click starts again from a count of zero.
                For p = 0 To ListView1.Items.Count - 1
                    ListView1.Items(p).Checked = False
                Next
                DataGridView1.Select()
                DataGridView1.Focus()
                ' Puts the edit cursor on Column12 of the new target row.
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
            ElseIf names = 0 Then

                ' Exactly one item is checked. The loop finds it and skips every unchecked item.
                For p = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(p).Checked = True Then
                        item_name = ListView1.Items(p).SubItems(1).Text.Trim


                        strsql11 = "select * from drarador025 where taa01 = @taa01 and taa440 = '1'"
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@taa01", item_name)
                        data_set11 = New DataSet

                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        ' Same rule as above: only a single matching row is written, and the same
                        ' taa03 groups set up the combo cells.
                        If kk11 = 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("taa01")
                            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("taa02")
                            DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("taa04")
                            Dim lapl As DataGridViewComboBoxCell
                            Dim lapls As DataGridViewComboBoxCell
                            lapls = DataGridView1.Rows(mow_data1_row).Cells("Column14")
                            lapl = DataGridView1.Rows(mow_data1_row).Cells("Column20")
                            ' Same category handling as the unchecked path. Only the first two
                            ' groups read Column14 before rebuilding it.
                            If data_row11("taa03") = "عامودية" Then
                                name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value

                                lapls.Items.Clear()
                                lapls.Items.Add("فتحة")
                                lapls.Items.Add("فتحتين")
                                If name_Column14 = "" Then
                                    lapls.Value = "فتحة"
                                End If
                                lapl.Items.Clear()
                                lapl.Items.Add("عادية")
                                lapl.Items.Add("ضغط")
                                If lapl.Value = "" Then
                                    lapl.Value = "عادية"

                                End If
                            ElseIf data_row11("taa03") = "ابواب" Then
                                name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                lapls.Items.Clear()
                                lapls.Items.Add("فتحة")
                                lapls.Items.Add("فتحتين")
                                If name_Column14 = "" Then
                                    lapls.Value = "فتحة"
                                End If
                            ElseIf data_row11("taa03") = "الرول" Then
                                lapls.Items.Clear()
                                lapls.Items.Add("يمين")
                                lapls.Items.Add("يسار")
                                If lapls.Value = "" Then
                                    lapls.Value = "يمين"
                                End If
                                lapl.Items.Clear()
                                lapl.Items.Add("عادية")
                                lapl.Items.Add("سكة ديكور")
                                If lapl.Value = "" Then
                                    lapl.Value = "عادية"
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = "بلاستيك"

                            ElseIf data_row11("taa03") = "معدنية 2.5" Or data_row11("taa03") = "معدنية 5" Or data_row11("taa03") = "خشب 5" Then
                                lapls.Items.Clear()
                                lapls.Items.Add("يمين")
                                lapls.Items.Add("يسار")
                                If lapls.Value = "" Then
                                    lapls.Value = "يمين"
                                End If
                                lapl.Items.Clear()
                                lapl.Items.Add("صغيرة")
                                lapl.Items.Add("طويلة")
                                If lapl.Value = "" Then
                                    lapl.Value = "صغيرة"
                                End If
                            End If


                        End If

                    End If

                Next


                ' The same closing steps as the unchecked path, so the picker closes with the
                ' pointer still on the filled row.
                If CheckBox1.Checked = True Then
                    Panel3.Visible = False
                    ListView1.Items.Clear()

                    CheckBox2.Checked = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView1.Enabled = True
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                    Call refdata()
                    Exit Sub
                Else

                    ' Advances one row past the single written item.
                    mow_data1_row = mow_data1_row + 1
                End If
                For p = 0 To ListView1.Items.Count - 1
                    ListView1.Items(p).Checked = False
                Next
                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
            ElseIf names > 0 Then
                ' This test picks one of two bulk paths, taken when the current row minus lap1
                ' equals cr11 or not. Both place only the checked items.
                If mow_data1_row - lap1 = cr11 Then
                    ' Walks every item in list order. The first checked item goes to the current
                    ' row, and the later checked items are handled by the ElseIf below.
                    For p = 0 To ListView1.Items.Count - 1
                        ' While halh is 0, each checked item is written to the current row without
                        ' moving the pointer.
                        If ListView1.Items(p).Checked = True AndAlso halh = 0 Then
                            item_name = ListView1.Items(p).SubItems(1).Text.Trim


                            strsql11 = "select * from drarador025 where taa01 = @taa01 and taa440 = '1'"
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@taa01", item_name)
                            data_set11 = New DataSet

                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            ' A code that finds no single active row writes nothing here and
                            ' leaves halh at 0.
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("taa01")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("taa02")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("taa04")
                                Dim lapl As DataGridViewComboBoxCell
                                Dim lapls As DataGridViewComboBoxCell
                                lapls = DataGridView1.Rows(mow_data1_row).Cells("Column14")
                                lapl = DataGridView1.Rows(mow_data1_row).Cells("Column20")

                                If data_row11("taa03") = "عامودية" Then
                                    name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                    lapls.Items.Clear()
                                    lapls.Items.Add("فتحة")
                                    lapls.Items.Add("فتحتين")
                                    If name_Column14 = "" Then
                                        lapls.Value = "فتحة"
                                    End If
                                    lapl.Items.Clear()
                                    lapl.Items.Add("عادية")
                                    lapl.Items.Add("ضغط")
                                    If lapl.Value = "" Then
                                        lapl.Value = "عادية"
                                    End If

                                ElseIf data_row11("taa03") = "ابواب" Then
                                    name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                    lapls.Items.Clear()
                                    lapls.Items.Add("فتحة")
                                    lapls.Items.Add("فتحتين")
                                    If name_Column14 = "" Then
                                        lapls.Value = "فتحة"
                                    End If

                                ElseIf data_row11("taa03") = "الرول" Then
                                    lapls.Items.Clear()
                                    lapls.Items.Add("يمين")
                                    lapls.Items.Add("يسار")
                                    If lapls.Value = "" Then
                                        lapls.Value = "يمين"
                                    End If
                                    lapl.Items.Clear()
                                    lapl.Items.Add("عادية")
                                    lapl.Items.Add("سكة ديكور")
                                    If lapl.Value = "" Then
                                        lapl.Value = "عادية"
                                    End If
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = "بلاستيك"

                                ElseIf data_row11("taa03") = "معدنية 2.5" Or data_row11("taa03") = "معدنية 5" Or data_row11("taa03") = "خشب 5" Then
                                    lapls.Items.Clear()
                                    lapls.Items.Add("يمين")
                                    lapls.Items.Add("يسار")
                                    If lapls.Value = "" Then
                                        lapls.Value = "يمين"
                                    End If
                                    lapl.Items.Clear()
                                    lapl.Items.Add("صغيرة")
                                    lapl.Items.Add("طويلة")
                                    If lapl.Value = "" Then
                                        lapl.Value = "صغيرة"
                                    End If
                                End If

                                ' halh is set only after a successful write. If the first checked
                                ' item's lookup fails, the next checked item is also written to
                                ' the same row instead of one row down.
                                halh = 1
                            End If
                        ElseIf ListView1.Items(p).Checked = True Then

                                ' This branch takes every checked item after the first one
                                ' written. Each such item advances the pointer one row and is
                                ' looked up by its own code. Example: with items 0 to 2, where 0
                                ' and 2 are checked and the pointer is at r, item 0 goes to r and
                                ' item 2 to r+1.
                                mow_data1_row = mow_data1_row + 1

                                ' The code comes from the item's second column, the same column
                                ' used by the other paths.
                                item_name = ListView1.Items(p).SubItems(1).Text.Trim


                                strsql11 = "select * from drarador025 where taa01 = @taa01 and taa440 = '1'"
                                data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@taa01", item_name)
                                data_set11 = New DataSet

                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                ' The pointer has already moved, so a failed lookup leaves a row
                                ' unfilled. The next checked item then goes to the row below it.
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("taa01")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("taa02")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("taa04")
                                    Dim lapl As DataGridViewComboBoxCell
                                    Dim lapls As DataGridViewComboBoxCell
                                    lapls = DataGridView1.Rows(mow_data1_row).Cells("Column14")
                                    lapl = DataGridView1.Rows(mow_data1_row).Cells("Column20")
                                    If data_row11("taa03") = "عامودية" Then
                                        name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                        lapls.Items.Clear()
                                        lapls.Items.Add("فتحة")
                                        lapls.Items.Add("فتحتين")
                                        If name_Column14 = "" Then
                                            lapls.Value = "فتحة"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("عادية")
                                        lapl.Items.Add("ضغط")
                                        If lapl.Value = "" Then
                                            lapl.Value = "عادية"
                                        End If

                                    ElseIf data_row11("taa03") = "ابواب" Then
                                        name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                        lapls.Items.Clear()
                                        lapls.Items.Add("فتحة")
                                        lapls.Items.Add("فتحتين")
                                        If name_Column14 = "" Then
                                            lapls.Value = "فتحة"
                                        End If

                                    ElseIf data_row11("taa03") = "الرول" Then
                                        lapls.Items.Clear()
                                        lapls.Items.Add("يمين")
                                        lapls.Items.Add("يسار")
                                        If lapls.Value = "" Then
                                            lapls.Value = "يمين"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("عادية")
                                        lapl.Items.Add("سكة ديكور")
                                        If lapl.Value = "" Then
                                            lapl.Value = "عادية"
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = "بلاستيك"

                                    ElseIf data_row11("taa03") = "معدنية 2.5" Or data_row11("taa03") = "معدنية 5" Or data_row11("taa03") = "خشب 5" Then
                                        lapls.Items.Clear()
                                        lapls.Items.Add("يمين")
                                        lapls.Items.Add("يسار")
                                        If lapls.Value = "" Then
                                            lapls.Value = "يمين"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("صغيرة")
                                        lapl.Items.Add("طويلة")
                                        If lapl.Value = "" Then
                                            lapl.Value = "صغيرة"
                                        End If
                                    End If


                                End If
                        End If
                    Next
                    ' Leaves the cursor on the last row written in the loop, before the closing
                    ' block below decides whether to advance it.
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                Else
                    ' The other bulk path, taken when the pointer minus lap1 differs from cr11. It
                    ' places the checked items the same way, with the halh and pointer rules shown
                    ' below.
                    For p = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(p).Checked = True Then
                            ' The first checked item seen in this click is written to the current
                            ' row.
                            If halh = 0 Then
                                item_name = ListView1.Items(p).SubItems(1).Text.Trim


                                strsql11 = "select * from drarador025 where taa01 = @taa01 and taa440 = '1'"
                                data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@taa01", item_name)
                                data_set11 = New DataSet

                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("taa01")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("taa02")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("taa04")
                                    Dim lapl As DataGridViewComboBoxCell
                                    Dim lapls As DataGridViewComboBoxCell

                                    lapls = DataGridView1.Rows(mow_data1_row).Cells("Column14")
                                    lapl = DataGridView1.Rows(mow_data1_row).Cells("Column20")
                                    If data_row11("taa03") = "عامودية" Then
                                        name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                        lapls.Items.Clear()
                                        lapls.Items.Add("فتحة")
                                        lapls.Items.Add("فتحتين")
                                        If name_Column14 = "" Then
                                            lapls.Value = "فتحة"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("عادية")
                                        lapl.Items.Add("ضغط")
                                        If lapl.Value = "" Then
                                            lapl.Value = "عادية"
                                        End If
                                    ElseIf data_row11("taa03") = "ابواب" Then
                                        name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                        lapls.Items.Clear()
                                        lapls.Items.Add("فتحة")
                                        lapls.Items.Add("فتحتين")
                                        If name_Column14 = "" Then
                                            lapls.Value = "فتحة"
                                        End If

                                    ElseIf data_row11("taa03") = "الرول" Then
                                        lapls.Items.Clear()
                                        lapls.Items.Add("يمين")
                                        lapls.Items.Add("يسار")
                                        If lapls.Value = "" Then
                                            lapls.Value = "يمين"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("عادية")
                                        lapl.Items.Add("سكة ديكور")
                                        If lapl.Value = "" Then
                                            lapl.Value = "عادية"
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = "بلاستيك"

                                    ElseIf data_row11("taa03") = "معدنية 2.5" Or data_row11("taa03") = "معدنية 5" Or data_row11("taa03") = "خشب 5" Then
                                        lapls.Items.Clear()
                                        lapls.Items.Add("يمين")
                                        lapls.Items.Add("يسار")
                                        If lapls.Value = "" Then
                                            lapls.Value = "يمين"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("صغيرة")
                                        lapl.Items.Add("طويلة")
                                        If lapl.Value = "" Then
                                            lapl.Value = "صغيرة"
                                        End If
                                    End If
                                End If
                                ' Unlike the first bulk path, halh is set whether or not the
                                ' lookup found a row. Example: with items 1 and 3 checked and the
                                ' pointer at r, item 1 targets r and item 3 goes to r+1, even if
                                ' item 1 matched nothing.
                                halh = 1
                            Else
                                ' For a follow-on item the pointer moves one row down. At list
                                ' index 0 it would move one row up instead.
                                If p = 0 Then
                                    If mow_data1_row > 0 Then
                                        ' The guard keeps the pointer from going below row 0.
                                        mow_data1_row = mow_data1_row - 1
                                    End If
                                Else
                                    ' Each later checked item gets the next row. Example: with
                                    ' items 0, 2 and 4 checked and the pointer at r, they land in
                                    ' r, r+1 and r+2.
                                    mow_data1_row = mow_data1_row + 1
                                End If
                                item_name = ListView1.Items(p).SubItems(1).Text.Trim
                                strsql11 = "select * from drarador025 where taa01 = @taa01 and taa440 = '1'"
                                data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@taa01", item_name)
                                data_set11 = New DataSet

                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                ' Same single-row rule and category handling as above, applied to
                                ' the row the pointer now holds.
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("taa01")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("taa02")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("taa04")
                                    Dim lapl As DataGridViewComboBoxCell
                                    Dim lapls As DataGridViewComboBoxCell

                                    lapls = DataGridView1.Rows(mow_data1_row).Cells("Column14")
                                    lapl = DataGridView1.Rows(mow_data1_row).Cells("Column20")
                                    If data_row11("taa03") = "عامودية" Then
                                        name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                        lapls.Items.Clear()
                                        lapls.Items.Add("فتحة")
                                        lapls.Items.Add("فتحتين")
                                        If name_Column14 = "" Then
                                            lapls.Value = "فتحة"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("عادية")
                                        lapl.Items.Add("ضغط")
                                        If lapl.Value = "" Then
                                            lapl.Value = "عادية"
                                        End If
                                    ElseIf data_row11("taa03") = "ابواب" Then
                                        name_Column14 = DataGridView1.Rows(mow_data1_row).Cells("Column14").Value
                                        lapls.Items.Clear()
                                        lapls.Items.Add("فتحة")
                                        lapls.Items.Add("فتحتين")
                                        If name_Column14 = "" Then
                                            lapls.Value = "فتحة"
                                        End If

                                    ElseIf data_row11("taa03") = "الرول" Then
                                        lapls.Items.Clear()
                                        lapls.Items.Add("يمين")
                                        lapls.Items.Add("يسار")
                                        If lapls.Value = "" Then
                                            lapls.Value = "يمين"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("عادية")
                                        lapl.Items.Add("سكة ديكور")
                                        If lapl.Value = "" Then
                                            lapl.Value = "عادية"
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = "بلاستيك"

                                    ElseIf data_row11("taa03") = "معدنية 2.5" Or data_row11("taa03") = "معدنية 5" Or data_row11("taa03") = "خشب 5" Then
                                        lapls.Items.Clear()
                                        lapls.Items.Add("يمين")
                                        lapls.Items.Add("يسار")
                                        If lapls.Value = "" Then
                                            lapls.Value = "يمين"
                                        End If
                                        lapl.Items.Clear()
                                        lapl.Items.Add("صغيرة")
                                        lapl.Items.Add("طويلة")
                                        If lapl.Value = "" Then
                                            lapl.Value = "صغيرة"
                                        End If
                                    End If


                                End If
                            End If
                        End If
                    Next


                End If


                ' Shared closing block for both bulk paths. When the picker closes, the pointer
                ' stays on the last written row.
                If CheckBox1.Checked = True Then
                    Panel3.Visible = False
                    ListView1.Items.Clear()

                    CheckBox2.Checked = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView1.Enabled = True
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                    Call refdata()
                    Exit Sub
                Else
                    ' Moves past the last written row. Example: three items written to r, r+1 and
                    ' r+2 leave the pointer at r+3.
                    mow_data1_row = mow_data1_row + 1
                End If
                ' Clears all checks so the next click counts from zero again.
                For p = 0 To ListView1.Items.Count - 1
                    ListView1.Items(p).Checked = False
                Next
            End If
            ' Reached only on paths that keep the picker open. lap1 becomes 1 after the first such
            ' click and stays 1 until a close resets it to 0.
            If lap1 = 0 Then
                lap1 = 1
            End If
            ' refdata runs once the rows are written, so it sees the grid including this click's
            ' items.
            Call refdata()
            DataGridView1.Select()
            DataGridView1.Focus()


            ' Ends the handler inside the Try; the Finally still restores the cursor.
            Exit Sub

        Catch myerror As Exception
            ' A failed query or a row index past the grid's end ends up here. Rows written before
            ' the failure keep their values, and the pointer keeps whatever value it reached.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2190")
        Finally
            ' Runs on every exit path, so the wait cursor never stays on.
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
