' Handles a Button1 click by taking the items picked in ListView1, looking each one up by its code
' in treetable1, and writing the matching record into grid rows. The work runs twice in sequence:
' first into DataGridView1, but only when TabPage1 accepts focus, and then into DataGridView4 on
' every click unless the first part returned early. Both parts count the checked items to choose a
' path. With none checked the highlighted item is used, and with one checked that item fills the
' current row. With several checked, the items fill a run of rows whose start depends on comparing
' mow_data1_row - lap1 with cr11 or cr14. The row counter mow_data1_row, the flags halh and lap1,
' and the lookup fields live outside the method, so both parts and later clicks share them. With
' CheckBox1 checked, each part hides GroupBox3, clears the list and puts the cursor in the row
' just filled; otherwise it moves to the next row and unchecks the list.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Math
Imports BL
Imports System.Drawing.Printing
Partial Public Class Form74
    Inherits Form

    ''' <summary>
    ''' Two separate Try blocks run one after the other. Each one shows its own errors in a message
    ''' box and then carries on, so a failure while writing DataGridView1 does not stop the
    ''' DataGridView4 part. The only way to skip the second block is the Exit Sub taken in CheckBox1
    ''' mode inside the first block.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The wait cursor is set inside the Try so that this block's Finally always restores
            ' it: after a normal finish, after an exception, and on the Exit Sub paths.
            Me.Cursor = Cursors.WaitCursor
            ' Focus is called here as a method. It asks TabPage1 to take input focus and returns
            ' True only if that works, so the whole DataGridView1 part depends on that result
            ' rather than on which tab is shown.
            If TabPage1.Focus = True Then
                ' treg_text is assigned before lap_datagridveiw1 runs, so any code that reads it
                ' during that call already sees "1".
                treg_text = "1"
                lap_datagridveiw1()
                Dim nik As Integer
                ' halh records whether the first checked item has already been written. It has to
                ' start at 0 on each click. Otherwise the multi-item loops would treat the first
                ' item as a follow-up and move the row before writing it.
                halh = 0
                ' kol ends as the number of checked items minus one. It is -1 for none, 0 for
                ' exactly one and above 0 for two or more, and that value picks one of the three
                ' branches below. For example, three checked items give kol = 2. An empty list
                ' also gives -1.
                Dim kol As Integer = -1
                For nik = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(nik).Checked = True Then
                        kol = kol + 1
                    End If
                Next nik
                If kol < 0 Then
                    ' With nothing checked, the highlighted items decide. Each pass overwrites
                    ' hhhh, so the last selected item's second-column text wins. With no selection
                    ' at all, hhhh keeps whatever value it held before this click. SubItems(1)
                    ' needs every list item to have at least two columns, or the Catch below
                    ' reports the error.
                    For Each item As ListViewItem In ListView1.SelectedItems
                        hhhh = item.SubItems(1).Text.Trim
                    Next
                    ' The code travels as the @mnumber parameter instead of being pasted into the
                    ' SQL text, and only rows with mchek = 1 count. If(hhhh, "") turns a Nothing
                    ' code into an empty string, so AddWithValue always gets a value.
                    strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                    data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(hhhh, ""))
                    ' A new adapter and DataSet are made for each lookup, so data_set11 holds only
                    ' the latest result. Fill opens and closes the connection described by CSUD by
                    ' itself.
                    data_set11 = New System.Data.DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the row count minus one, so the test below passes only when exactly
                    ' one record matches. No match (kk11 = -1) or several matches (kk11 of 1 or
                    ' more) leave the grid row untouched, yet the row counter still moves on
                    ' further down.
                    kk11 = data_set11.Tables(0).Rows.Count - 1

                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(0)
                        ' Writes go to row mow_data1_row. DataGridView1 must already have a row at
                        ' that index; if not, the indexer throws and the Catch of this block shows
                        ' the message.
                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                        ' Val reads the leading number in the cell and returns 0 for blank or
                        ' non-numeric text. So an empty cell, 0 or 0.5 all become 1, while an
                        ' earlier value such as 3 is kept. The existing column 2 value therefore
                        ' survives a refill of the row.
                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                            DataGridView1(2, mow_data1_row).Value = 1
                        End If
                        Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column9"), DataGridViewComboBoxCell)
                        Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                        ' The unit list is rebuilt from the record's three unit fields before
                        ' Value is set. A combo cell's value has to be one of its Items for the
                        ' grid to show it without a data error. unite1 becomes the default choice.
                        cell21.Items.Clear()
                        cell21.Items.Add(data_row11.Item("unite1"))
                        cell21.Items.Add(data_row11.Item("unite2"))
                        cell21.Items.Add(data_row11.Item("unite3"))
                        cell21.Value = data_row11.Item("unite1")
                        ' Column 4 is always replaced by the record's trem35, turned into a number
                        ' by Val. Column 2 keeps the user's value, so the product computed next
                        ' mixes the two sources.
                        DataGridView1(4, mow_data1_row).Value = Val(data_row11.Item("trem35"))
                        ' Column 5 is column 2 times column 4. Format then applies the countn
                        ' pattern, and the text it returns is converted back into the Decimal, so
                        ' the stored total keeps only the precision that pattern allows. Example:
                        ' 3 × 2.3456 = 7.0368, which a two-decimal pattern such as 0.00 turns into
                        ' 7.04.
                        Dim mmmb11 As Decimal = Val(DataGridView1(2, mow_data1_row).Value) * Val(DataGridView1(4, mow_data1_row).Value)
                        mmmb11 = Format(mmmb11, countn)
                        DataGridView1(5, mow_data1_row).Value = mmmb11
                        ' Column 6 keeps the ComboBox1 text as it was at click time. The same text
                        ' is passed to waer and wer_hous_l, so all three stay consistent for this
                        ' row.
                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                        ' waer receives the ComboBox1 text and then 35 numeric record fields in a
                        ' fixed order: trem41 through trem55, then trem71 through trem90, each
                        ' passed through Val. Because select * returns every column, a missing
                        ' field name throws here. The argument order has to match waer's parameter
                        ' list.
                        DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row11.Item("trem41")), Val(data_row11.Item("trem42")), Val(data_row11.Item("trem43")), Val(data_row11.Item("trem44")), Val(data_row11.Item("trem45")), Val(data_row11.Item("trem46")), Val(data_row11.Item("trem47")), Val(data_row11.Item("trem48")), Val(data_row11.Item("trem49")), Val(data_row11.Item("trem50")), Val(data_row11.Item("trem51")), Val(data_row11.Item("trem52")), Val(data_row11.Item("trem53")), Val(data_row11.Item("trem54")), Val(data_row11.Item("trem55")), Val(data_row11.Item("trem71")), Val(data_row11.Item("trem72")), Val(data_row11.Item("trem73")), Val(data_row11.Item("trem74")), Val(data_row11.Item("trem75")), Val(data_row11.Item("trem76")), Val(data_row11.Item("trem77")), Val(data_row11.Item("trem78")), Val(data_row11.Item("trem79")), Val(data_row11.Item("trem80")), Val(data_row11.Item("trem81")), Val(data_row11.Item("trem82")), Val(data_row11.Item("trem83")), Val(data_row11.Item("trem84")), Val(data_row11.Item("trem85")), Val(data_row11.Item("trem86")), Val(data_row11.Item("trem87")), Val(data_row11.Item("trem88")), Val(data_row11.Item("trem89")), Val(data_row11.Item("trem90")))
                        ' wer_hous_l gets the raw mnumber from the record, not the trimmed list
                        ' text, along with the same ComboBox1 text.
                        DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = wer_hous_l(data_row11.Item("mnumber"), ComboBox1.Text)
                        ' The remaining named columns copy record fields as they are, with no Val
                        ' conversion. These cells hold the database values directly, including
                        ' nulls.
                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("trem34")
                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11.Item("ulimit")
                        DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = data_row11.Item("unite1")
                        DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = data_row11.Item("unite2")
                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("sub1")
                        DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = data_row11.Item("unite3")
                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("sub2")

                    End If

                    ' CheckBox1 ends the selection after one pass. It hides GroupBox3, clears the
                    ' search text and the list, resets lap1 to 0, re-enables the grid and puts the
                    ' cursor in column 2 of the row just filled, ready for that value to be
                    ' edited.
                    If CheckBox1.Checked = True Then
                        GroupBox3.Visible = False
                        lap1 = 0
                        TextBox10.Text = ""
                        ListView1.Items.Clear()
                        DataGridView1.Enabled = True
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                        ' refdata runs before leaving, so it sees the grid with the new row
                        ' already written.
                        refdata()
                        ' Exit Sub leaves from inside the Try, so this block's Finally still
                        ' restores the cursor. The DataGridView4 block further down is skipped for
                        ' this click.
                        Exit Sub
                    End If

                    ' Otherwise the target moves to the next grid row even if the lookup found
                    ' nothing. The list is then unchecked so that the next click starts with no
                    ' checks while the list stays on screen.
                    mow_data1_row = mow_data1_row + 1

                    For nik = 0 To ListView1.Items.Count - 1
                        ListView1.Items(nik).Checked = False
                    Next nik
                ElseIf kol = 0 Then
                    ' Exactly one item is checked. The loop visits every item but does the lookup
                    ' and write only for the checked one, putting it in the current target row.
                    ' Unchecked items have no effect.
                    For nik = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(nik).Checked = True Then
                            ' Unlike the selection branch, the code comes from the checked item,
                            ' so the highlighted item is ignored here.
                            hhhh = ListView1.Items(nik).SubItems(1).Text.Trim
                            strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                            data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(hhhh, ""))
                            data_set11 = New System.Data.DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1

                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(0)
                                ' The field mapping is the same as in the no-check branch. A
                                ' change to any column has to be repeated in every copy of this
                                ' fill sequence for DataGridView1 in this method.
                                DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                    DataGridView1(2, mow_data1_row).Value = 1
                                End If
                                Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column9"), DataGridViewComboBoxCell)
                                Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                cell21.Items.Clear()
                                cell21.Items.Add(data_row11.Item("unite1"))
                                cell21.Items.Add(data_row11.Item("unite2"))
                                cell21.Items.Add(data_row11.Item("unite3"))
                                cell21.Value = data_row11.Item("unite1")
                                DataGridView1(4, mow_data1_row).Value = Val(data_row11.Item("trem35"))

                                ' The product is computed after column 2 has been raised to at
                                ' least 1. A blank count therefore yields column 5 equal to column
                                ' 4 rather than 0.
                                Dim mmmb11 As Decimal = Val(DataGridView1(2, mow_data1_row).Value) * Val(DataGridView1(4, mow_data1_row).Value)
                                mmmb11 = Format(mmmb11, countn)
                                DataGridView1(5, mow_data1_row).Value = mmmb11
                                DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row11.Item("trem41")), Val(data_row11.Item("trem42")), Val(data_row11.Item("trem43")), Val(data_row11.Item("trem44")), Val(data_row11.Item("trem45")), Val(data_row11.Item("trem46")), Val(data_row11.Item("trem47")), Val(data_row11.Item("trem48")), Val(data_row11.Item("trem49")), Val(data_row11.Item("trem50")), Val(data_row11.Item("trem51")), Val(data_row11.Item("trem52")), Val(data_row11.Item("trem53")), Val(data_row11.Item("trem54")), Val(data_row11.Item("trem55")), Val(data_row11.Item("trem71")), Val(data_row11.Item("trem72")), Val(data_row11.Item("trem73")), Val(data_row11.Item("trem74")), Val(data_row11.Item("trem75")), Val(data_row11.Item("trem76")), Val(data_row11.Item("trem77")), Val(data_row11.Item("trem78")), Val(data_row11.Item("trem79")), Val(data_row11.Item("trem80")), Val(data_row11.Item("trem81")), Val(data_row11.Item("trem82")), Val(data_row11.Item("trem83")), Val(data_row11.Item("trem84")), Val(data_row11.Item("trem85")), Val(data_row11.Item("trem86")), Val(data_row11.Item("trem87")), Val(data_row11.Item("trem88")), Val(data_row11.Item("trem89")), Val(data_row11.Item("trem90")))
                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = wer_hous_l(data_row11.Item("mnumber"), ComboBox1.Text)
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("trem34")
                                DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11.Item("ulimit")
                                DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = data_row11.Item("unite1")
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = data_row11.Item("unite2")
                                DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("sub1")
                                DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = data_row11.Item("unite3")
                                DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("sub2")
                            End If

                        End If
                    Next nik
                    If CheckBox1.Checked = True Then
                        GroupBox3.Visible = False
                        lap1 = 0
                        TextBox10.Text = ""
                        ListView1.Items.Clear()
                        DataGridView1.Enabled = True
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                        refdata()
                        Exit Sub
                    End If
                    ' The row advances once for the single item, whether or not its lookup
                    ' matched.
                    mow_data1_row = mow_data1_row + 1

                    For nik = 0 To ListView1.Items.Count - 1
                        ListView1.Items(nik).Checked = False
                    Next nik

                ElseIf kol > 0 Then
                    ' Two or more items are checked. Comparing mow_data1_row - lap1 with cr11
                    ' decides where the run of rows starts. Example: mow_data1_row = 4, lap1 = 1,
                    ' cr11 = 3 gives 3 = 3, so this loop runs and three checked items fill rows 4,
                    ' 5 and 6.
                    If mow_data1_row - lap1 = cr11 Then
                        For nik = 0 To ListView1.Items.Count - 1
                            If ListView1.Items(nik).Checked = True Then
                                ' The first checked item fills the current row without moving.
                                ' halh then becomes 1, so every later checked item first steps the
                                ' row down by one.
                                If halh = 0 Then
                                    hhhh = ListView1.Items(nik).SubItems(1).Text.Trim
                                    strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                    data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(hhhh, ""))
                                    data_set11 = New System.Data.DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    ' A failed lookup for the first item still sets halh to 1. The
                                    ' next item then moves down a row, leaving the current row as
                                    ' it was.
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(0)
                                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(2, mow_data1_row).Value = 1
                                        End If
                                        Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column9"), DataGridViewComboBoxCell)
                                        Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                        cell21.Items.Clear()
                                        cell21.Items.Add(data_row11.Item("unite1"))
                                        cell21.Items.Add(data_row11.Item("unite2"))
                                        cell21.Items.Add(data_row11.Item("unite3"))
                                        cell21.Value = data_row11.Item("unite1")
                                        DataGridView1(4, mow_data1_row).Value = Val(data_row11.Item("trem35"))

                                        Dim mmmb11 As Decimal = Val(DataGridView1(2, mow_data1_row).Value) * Val(DataGridView1(4, mow_data1_row).Value)
                                        mmmb11 = Format(mmmb11, countn)
                                        DataGridView1(5, mow_data1_row).Value = mmmb11
                                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                        DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row11.Item("trem41")), Val(data_row11.Item("trem42")), Val(data_row11.Item("trem43")), Val(data_row11.Item("trem44")), Val(data_row11.Item("trem45")), Val(data_row11.Item("trem46")), Val(data_row11.Item("trem47")), Val(data_row11.Item("trem48")), Val(data_row11.Item("trem49")), Val(data_row11.Item("trem50")), Val(data_row11.Item("trem51")), Val(data_row11.Item("trem52")), Val(data_row11.Item("trem53")), Val(data_row11.Item("trem54")), Val(data_row11.Item("trem55")), Val(data_row11.Item("trem71")), Val(data_row11.Item("trem72")), Val(data_row11.Item("trem73")), Val(data_row11.Item("trem74")), Val(data_row11.Item("trem75")), Val(data_row11.Item("trem76")), Val(data_row11.Item("trem77")), Val(data_row11.Item("trem78")), Val(data_row11.Item("trem79")), Val(data_row11.Item("trem80")), Val(data_row11.Item("trem81")), Val(data_row11.Item("trem82")), Val(data_row11.Item("trem83")), Val(data_row11.Item("trem84")), Val(data_row11.Item("trem85")), Val(data_row11.Item("trem86")), Val(data_row11.Item("trem87")), Val(data_row11.Item("trem88")), Val(data_row11.Item("trem89")), Val(data_row11.Item("trem90")))
                                        DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = wer_hous_l(data_row11.Item("mnumber"), ComboBox1.Text)
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("trem34")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11.Item("ulimit")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = data_row11.Item("unite1")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = data_row11.Item("unite2")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("sub1")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = data_row11.Item("unite3")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("sub2")
                                    End If
                                    halh = 1
                                Else
                                    ' Advancing before writing keeps the first item's row intact
                                    ' and puts each later item directly under the previous one. If
                                    ' an exception stops the loop part-way, rows already written
                                    ' keep their values and the items stay checked.
                                    mow_data1_row = mow_data1_row + 1
                                    hhhh = ListView1.Items(nik).SubItems(1).Text.Trim
                                    strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                    data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(hhhh, ""))
                                    data_set11 = New System.Data.DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1

                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(0)
                                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")

                                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(2, mow_data1_row).Value = 1
                                        End If
                                        Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column9"), DataGridViewComboBoxCell)
                                        Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                        cell21.Items.Clear()
                                        cell21.Items.Add(data_row11.Item("unite1"))
                                        cell21.Items.Add(data_row11.Item("unite2"))
                                        cell21.Items.Add(data_row11.Item("unite3"))
                                        cell21.Value = data_row11.Item("unite1")
                                        DataGridView1(4, mow_data1_row).Value = Val(data_row11.Item("trem35"))
                                        Dim mmmb11 As Decimal = Val(DataGridView1(2, mow_data1_row).Value) * Val(DataGridView1(4, mow_data1_row).Value)
                                        mmmb11 = Format(mmmb11, countn)
                                        DataGridView1(5, mow_data1_row).Value = mmmb11
                                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                        DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row11.Item("trem41")), Val(data_row11.Item("trem42")), Val(data_row11.Item("trem43")), Val(data_row11.Item("trem44")), Val(data_row11.Item("trem45")), Val(data_row11.Item("trem46")), Val(data_row11.Item("trem47")), Val(data_row11.Item("trem48")), Val(data_row11.Item("trem49")), Val(data_row11.Item("trem50")), Val(data_row11.Item("trem51")), Val(data_row11.Item("trem52")), Val(data_row11.Item("trem53")), Val(data_row11.Item("trem54")), Val(data_row11.Item("trem55")), Val(data_row11.Item("trem71")), Val(data_row11.Item("trem72")), Val(data_row11.Item("trem73")), Val(data_row11.Item("trem74")), Val(data_row11.Item("trem75")), Val(data_row11.Item("trem76")), Val(data_row11.Item("trem77")), Val(data_row11.Item("trem78")), Val(data_row11.Item("trem79")), Val(data_row11.Item("trem80")), Val(data_row11.Item("trem81")), Val(data_row11.Item("trem82")), Val(data_row11.Item("trem83")), Val(data_row11.Item("trem84")), Val(data_row11.Item("trem85")), Val(data_row11.Item("trem86")), Val(data_row11.Item("trem87")), Val(data_row11.Item("trem88")), Val(data_row11.Item("trem89")), Val(data_row11.Item("trem90")))
                                        DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = wer_hous_l(data_row11.Item("mnumber"), ComboBox1.Text)
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("trem34")

                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11.Item("ulimit")

                                        DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = data_row11.Item("unite1")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = data_row11.Item("unite2")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("sub1")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = data_row11.Item("unite3")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("sub2")

                                    End If
                                End If
                            End If
                        Next nik
                    Else
                        ' When the comparison fails, the first checked item still goes to the
                        ' current row, and then mow_data1_row is reset to cr11. Example:
                        ' mow_data1_row = 5, lap1 = 1, cr11 = 3 gives 4 ≠ 3. With three items
                        ' checked, the first fills row 5 and the next two fill rows 4 and 5 after
                        ' the jump.
                        For nik = 0 To ListView1.Items.Count - 1
                            If ListView1.Items(nik).Checked = True Then
                                If halh = 0 Then
                                    hhhh = ListView1.Items(nik).SubItems(1).Text.Trim
                                    strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                    data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(hhhh, ""))
                                    data_set11 = New System.Data.DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1

                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(0)
                                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(2, mow_data1_row).Value = 1
                                        End If
                                        Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column9"), DataGridViewComboBoxCell)
                                        Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                        cell21.Items.Clear()
                                        cell21.Items.Add(data_row11.Item("unite1"))
                                        cell21.Items.Add(data_row11.Item("unite2"))
                                        cell21.Items.Add(data_row11.Item("unite3"))
                                        cell21.Value = data_row11.Item("unite1")
                                        DataGridView1(4, mow_data1_row).Value = Val(data_row11.Item("trem35"))
                                        Dim mmmb11 As Decimal = Val(DataGridView1(2, mow_data1_row).Value) * Val(DataGridView1(4, mow_data1_row).Value)
                                        mmmb11 = Format(mmmb11, countn)
                                        DataGridView1(5, mow_data1_row).Value = mmmb11
                                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                        DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row11.Item("trem41")), Val(data_row11.Item("trem42")), Val(data_row11.Item("trem43")), Val(data_row11.Item("trem44")), Val(data_row11.Item("trem45")), Val(data_row11.Item("trem46")), Val(data_row11.Item("trem47")), Val(data_row11.Item("trem48")), Val(data_row11.Item("trem49")), Val(data_row11.Item("trem50")), Val(data_row11.Item("trem51")), Val(data_row11.Item("trem52")), Val(data_row11.Item("trem53")), Val(data_row11.Item("trem54")), Val(data_row11.Item("trem55")), Val(data_row11.Item("trem71")), Val(data_row11.Item("trem72")), Val(data_row11.Item("trem73")), Val(data_row11.Item("trem74")), Val(data_row11.Item("trem75")), Val(data_row11.Item("trem76")), Val(data_row11.Item("trem77")), Val(data_row11.Item("trem78")), Val(data_row11.Item("trem79")), Val(data_row11.Item("trem80")), Val(data_row11.Item("trem81")), Val(data_row11.Item("trem82")), Val(data_row11.Item("trem83")), Val(data_row11.Item("trem84")), Val(data_row11.Item("trem85")), Val(data_row11.Item("trem86")), Val(data_row11.Item("trem87")), Val(data_row11.Item("trem88")), Val(data_row11.Item("trem89")), Val(data_row11.Item("trem90")))
                                        DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = wer_hous_l(data_row11.Item("mnumber"), ComboBox1.Text)
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("trem34")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11.Item("ulimit")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = data_row11.Item("unite1")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = data_row11.Item("unite2")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("sub1")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = data_row11.Item("unite3")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("sub2")

                                    End If
                                    ' The jump to cr11 comes only after the first item's row is
                                    ' complete, so that write uses the old position.
                                    mow_data1_row = cr11

                                    halh = 1
                                Else

                                    If nik = 0 Then
                                        If mow_data1_row > 0 Then
                                            mow_data1_row = mow_data1_row - 1
                                        End If
                                    Else
                                        ' Each later checked item moves one row down from the
                                        ' previous target before it is written, starting from
                                        ' cr11.
                                        mow_data1_row = mow_data1_row + 1
                                    End If

                                    ' As in the other branches, the lookup uses only the trimmed
                                    ' second-column text of the checked item.
                                    hhhh = ListView1.Items(nik).SubItems(1).Text.Trim
                                    strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                    data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(hhhh, ""))
                                    data_set11 = New System.Data.DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1

                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(0)
                                        DataGridView1(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11.Item("mname")
                                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(2, mow_data1_row).Value = 1
                                        End If
                                        Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column9"), DataGridViewComboBoxCell)
                                        Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                        cell21.Items.Clear()
                                        cell21.Items.Add(data_row11.Item("unite1"))
                                        cell21.Items.Add(data_row11.Item("unite2"))
                                        cell21.Items.Add(data_row11.Item("unite3"))
                                        cell21.Value = data_row11.Item("unite1")
                                        DataGridView1(4, mow_data1_row).Value = Val(data_row11.Item("trem35"))
                                        Dim mmmb11 As Decimal = Val(DataGridView1(2, mow_data1_row).Value) * Val(DataGridView1(4, mow_data1_row).Value)
                                        mmmb11 = Format(mmmb11, countn)
                                        DataGridView1(5, mow_data1_row).Value = mmmb11
                                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                        DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = waer(ComboBox1.Text, Val(data_row11.Item("trem41")), Val(data_row11.Item("trem42")), Val(data_row11.Item("trem43")), Val(data_row11.Item("trem44")), Val(data_row11.Item("trem45")), Val(data_row11.Item("trem46")), Val(data_row11.Item("trem47")), Val(data_row11.Item("trem48")), Val(data_row11.Item("trem49")), Val(data_row11.Item("trem50")), Val(data_row11.Item("trem51")), Val(data_row11.Item("trem52")), Val(data_row11.Item("trem53")), Val(data_row11.Item("trem54")), Val(data_row11.Item("trem55")), Val(data_row11.Item("trem71")), Val(data_row11.Item("trem72")), Val(data_row11.Item("trem73")), Val(data_row11.Item("trem74")), Val(data_row11.Item("trem75")), Val(data_row11.Item("trem76")), Val(data_row11.Item("trem77")), Val(data_row11.Item("trem78")), Val(data_row11.Item("trem79")), Val(data_row11.Item("trem80")), Val(data_row11.Item("trem81")), Val(data_row11.Item("trem82")), Val(data_row11.Item("trem83")), Val(data_row11.Item("trem84")), Val(data_row11.Item("trem85")), Val(data_row11.Item("trem86")), Val(data_row11.Item("trem87")), Val(data_row11.Item("trem88")), Val(data_row11.Item("trem89")), Val(data_row11.Item("trem90")))
                                        DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = wer_hous_l(data_row11.Item("mnumber"), ComboBox1.Text)
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("trem34")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11.Item("ulimit")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = data_row11.Item("unite1")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = data_row11.Item("unite2")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("sub1")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = data_row11.Item("unite3")
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("sub2")
                                    End If
                                End If
                            End If
                        Next nik
                    End If

                    ' After a multi-item pass, mow_data1_row points at the last row targeted.
                    ' CheckBox1 mode puts the cursor there, and the normal path moves one row past
                    ' it.
                    If CheckBox1.Checked = True Then
                        GroupBox3.Visible = False
                        lap1 = 0
                        TextBox10.Text = ""
                        ListView1.Items.Clear()
                        DataGridView1.Enabled = True
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                        refdata()
                        Exit Sub
                    End If
                    mow_data1_row = mow_data1_row + 1

                    ' All items are unchecked, but the list itself stays filled for further picks.
                    For nik = 0 To ListView1.Items.Count - 1
                        ListView1.Items(nik).Checked = False
                    Next nik

                End If
                ' lap1 becomes 1 after the first click that completes this block and stays 1 until
                ' a CheckBox1 pass sets it back to 0. Its value shifts the mow_data1_row - lap1
                ' comparison that picks the multi-item layout.
                If lap1 = 0 Then
                    lap1 = 1
                End If
            End If
        Catch ex As Exception
            ' A missing grid row, a cell that is not a combo cell, an absent record field or a
            ' database error all end up here. The message carries caption code A2190, and
            ' afterwards execution goes on to the DataGridView4 block.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2190")
        Finally
            ' The cursor is restored here, so the DataGridView4 block below runs with the default
            ' cursor.
            Me.Cursor = Cursors.Default
        End Try
        ' This block runs on every click, whatever TabPage1's focus result was, and does the same
        ' item lookup for DataGridView4. It reuses mow_data1_row, lap1 and halh. When both blocks
        ' run, it writes at the row the first block left behind.
        Try
            lap_datagridveiw4()
            ' zx records which DataGridView4 column held the current cell before anything is
            ' written. It later decides whether column 5 is derived from column 4 or the other way
            ' round. With no current cell this line throws, and the block jumps straight to its
            ' Catch.
            zx = DataGridView4.CurrentCell.ColumnIndex
            Dim currentMouseOverRow As Integer = DataGridView4.CurrentRow.Index
            ron = currentMouseOverRow.ToString
            ' halh is cleared again because the first block may have left it at 1.
            halh = 0
            Dim kol As Integer = -1
            Dim nik As Integer
            ' The first block unchecks every item when it finishes normally. A click that ran it
            ' to the end therefore gets kol = -1 here and takes the selection branch.
            For nik = 0 To ListView1.Items.Count - 1
                If ListView1.Items(nik).Checked = True Then
                    kol = kol + 1
                End If
            Next nik
            If kol < 0 Then
                ' This block keeps the code in f_name rather than hhhh. With no selection, f_name
                ' keeps its earlier value.
                For Each item As ListViewItem In ListView1.SelectedItems
                    f_name = item.SubItems(1).Text.Trim
                Next
                strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(f_name, ""))
                data_set11 = New System.Data.DataSet
                data_adapter11.Fill(data_set11)
                ' The same one-match rule applies. Zero or several records for the code leave the
                ' DataGridView4 row unchanged.
                kk11 = data_set11.Tables(0).Rows.Count - 1

                If kk11 = 0 Then
                    data_row11 = data_set11.Tables(0).Rows(0)
                    DataGridView4(0, mow_data1_row).Value = data_row11.Item("mnumber")
                    DataGridView4(1, mow_data1_row).Value = data_row11.Item("mname")
                    ' As in DataGridView1, a blank or sub-1 value in column 2 becomes 1, and
                    ' larger values are kept.
                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                        DataGridView4(2, mow_data1_row).Value = 1
                    End If
                    Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column47"), DataGridViewComboBoxCell)
                    ' Column43 receives the three unit choices, with unite1 as the default. That
                    ' happens before Value is set, as in the DataGridView1 fill.
                    Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column43"), DataGridViewComboBoxCell)
                    cell21.Items.Clear()
                    cell21.Items.Add(data_row11.Item("unite1"))
                    cell21.Items.Add(data_row11.Item("unite2"))
                    cell21.Items.Add(data_row11.Item("unite3"))
                    cell21.Value = data_row11.Item("unite1")
                    ' Unlike DataGridView1, column 4 is not filled from the record. A value of 0
                    ' or less, or a blank, becomes 0 and clears column 5 to 0 with it, while a
                    ' positive value the user typed is kept.
                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                        DataGridView4(4, mow_data1_row).Value = 0
                        DataGridView4(5, mow_data1_row).Value = 0
                    End If

                    ' zx = 4 means the user was on column 4. Column 5 is then recomputed as column
                    ' 2 × column 4 and shaped by countn, as in DataGridView1. For any zx other
                    ' than 4 or 5, such as 0, both columns stay as they are.
                    If zx = 4 Then

                        Dim mmmb11 As Decimal = Val(DataGridView4(2, mow_data1_row).Value) * Val(DataGridView4(4, mow_data1_row).Value)
                        mmmb11 = Format(mmmb11, countn)
                        DataGridView4(5, mow_data1_row).Value = mmmb11
                    ElseIf zx = 5 Then
                        Dim mmmb11 As Decimal
                        ' zx = 5 works backwards: column 4 becomes column 5 divided by column 2.
                        ' Example: column 5 = 10 and column 2 = 4 give 2.5. A numeric column 2 is
                        ' at least 1 at this point. If column 4 had been 0 or less, column 5 was
                        ' already zeroed, so the result is 0.
                        mmmb11 = DataGridView4(5, mow_data1_row).Value / DataGridView4(2, mow_data1_row).Value
                        ' ToString(countn) stores the quotient as formatted text, whereas the zx =
                        ' 4 path stores a Decimal in column 5.
                        DataGridView4(4, mow_data1_row).Value = mmmb11.ToString(countn)
                    End If
                    ' Column 6 takes ComboBox2's text here, not ComboBox1's, and no waer or
                    ' wer_hous_l columns are filled for this grid.
                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                End If

                ' The CheckBox1 exit mirrors the first block but targets DataGridView4. Exit Sub
                ' triggers the Finally below, so refdata runs once here and once more there.
                If CheckBox1.Checked = True Then
                    GroupBox3.Visible = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView4.Enabled = True
                    DataGridView4.Select()
                    DataGridView4.Focus()
                    DataGridView4.CurrentCell = DataGridView4.Rows(mow_data1_row).Cells(2)
                    refdata()
                    Exit Sub
                End If
                ' The shared row counter moves on and the list is unchecked, so the next click
                ' starts from a clean state in both grids.
                mow_data1_row = mow_data1_row + 1

                For nik = 0 To ListView1.Items.Count - 1
                    ListView1.Items(nik).Checked = False
                Next nik
            ElseIf kol = 0 Then
                ' One checked item is looked up and written to the current DataGridView4 row,
                ' using the zx rule chosen at the start of the block.
                For nik = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(nik).Checked = True Then
                        f_name = ListView1.Items(nik).SubItems(1).Text.Trim
                        strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                        data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(f_name, ""))
                        data_set11 = New System.Data.DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1

                        ' Nothing is written for this item unless exactly one record matches, but
                        ' the row still advances further down.
                        If kk11 = 0 Then
                            data_row11 = data_set11.Tables(0).Rows(0)
                            DataGridView4(0, mow_data1_row).Value = data_row11.Item("mnumber")
                            DataGridView4(1, mow_data1_row).Value = data_row11.Item("mname")
                            If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                DataGridView4(2, mow_data1_row).Value = 1
                            End If
                            Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column47"), DataGridViewComboBoxCell)
                            Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column43"), DataGridViewComboBoxCell)
                            cell21.Items.Clear()
                            cell21.Items.Add(data_row11.Item("unite1"))
                            cell21.Items.Add(data_row11.Item("unite2"))
                            cell21.Items.Add(data_row11.Item("unite3"))
                            cell21.Value = data_row11.Item("unite1")
                            If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                DataGridView4(4, mow_data1_row).Value = 0
                                DataGridView4(5, mow_data1_row).Value = 0
                            End If

                            If zx = 4 Then

                                Dim mmmb11 As Decimal = Val(DataGridView4(2, mow_data1_row).Value) * Val(DataGridView4(4, mow_data1_row).Value)
                                mmmb11 = Format(mmmb11, countn)
                                DataGridView4(5, mow_data1_row).Value = mmmb11
                            ElseIf zx = 5 Then
                                Dim mmmb11 As Decimal
                                mmmb11 = DataGridView4(5, mow_data1_row).Value / DataGridView4(2, mow_data1_row).Value
                                DataGridView4(4, mow_data1_row).Value = mmmb11.ToString(countn)
                            End If
                            DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                        End If
                    End If
                Next nik
                If CheckBox1.Checked = True Then
                    GroupBox3.Visible = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView4.Enabled = True
                    DataGridView4.Select()
                    DataGridView4.Focus()
                    DataGridView4.CurrentCell = DataGridView4.Rows(mow_data1_row).Cells(2)
                    refdata()
                    Exit Sub
                End If
                mow_data1_row = mow_data1_row + 1

                For nik = 0 To ListView1.Items.Count - 1
                    ListView1.Items(nik).Checked = False
                Next nik

            ElseIf kol > 0 Then

                ' The multi-item layout compares against cr14 instead of cr11 and otherwise
                ' follows the same rule. Example: mow_data1_row = 2, lap1 = 0, cr14 = 2 match, so
                ' two checked items fill rows 2 and 3.
                If mow_data1_row - lap1 = cr14 Then
                    For nik = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(nik).Checked = True Then
                            ' halh splits the first checked item, written in place, from the rest,
                            ' each of which moves one row down first.
                            If halh = 0 Then
                                f_name = ListView1.Items(nik).SubItems(1).Text.Trim
                                strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(f_name, ""))
                                data_set11 = New System.Data.DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(0)
                                    DataGridView4(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                    DataGridView4(1, mow_data1_row).Value = data_row11.Item("mname")
                                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView4(2, mow_data1_row).Value = 1
                                    End If
                                    Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column47"), DataGridViewComboBoxCell)
                                    Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column43"), DataGridViewComboBoxCell)
                                    cell21.Items.Clear()
                                    cell21.Items.Add(data_row11.Item("unite1"))
                                    cell21.Items.Add(data_row11.Item("unite2"))
                                    cell21.Items.Add(data_row11.Item("unite3"))
                                    cell21.Value = data_row11.Item("unite1")
                                    ' Each row's own column 4 is checked separately, so a mix of
                                    ' priced and unpriced rows can come out of one pass.
                                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                        DataGridView4(4, mow_data1_row).Value = 0
                                        DataGridView4(5, mow_data1_row).Value = 0
                                    End If

                                    If zx = 4 Then

                                        Dim mmmb11 As Decimal = Val(DataGridView4(2, mow_data1_row).Value) * Val(DataGridView4(4, mow_data1_row).Value)
                                        mmmb11 = Format(mmmb11, countn)
                                        DataGridView4(5, mow_data1_row).Value = mmmb11
                                    ElseIf zx = 5 Then
                                        Dim mmmb11 As Decimal
                                        mmmb11 = DataGridView4(5, mow_data1_row).Value / DataGridView4(2, mow_data1_row).Value
                                        DataGridView4(4, mow_data1_row).Value = mmmb11.ToString(countn)
                                    End If

                                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                                End If

                                halh = 1
                            Else
                                ' Every row written in this loop gets the same zx rule, even
                                ' though zx came from the cell that was current before any writes.
                                mow_data1_row = mow_data1_row + 1
                                f_name = ListView1.Items(nik).SubItems(1).Text.Trim
                                strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(f_name, ""))
                                data_set11 = New System.Data.DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1

                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(0)
                                    DataGridView4(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                    DataGridView4(1, mow_data1_row).Value = data_row11.Item("mname")

                                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView4(2, mow_data1_row).Value = 1
                                    End If
                                    Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column47"), DataGridViewComboBoxCell)
                                    Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column43"), DataGridViewComboBoxCell)
                                    cell21.Items.Clear()
                                    cell21.Items.Add(data_row11.Item("unite1"))
                                    cell21.Items.Add(data_row11.Item("unite2"))
                                    cell21.Items.Add(data_row11.Item("unite3"))
                                    cell21.Value = data_row11.Item("unite1")
                                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                        DataGridView4(4, mow_data1_row).Value = 0
                                        DataGridView4(5, mow_data1_row).Value = 0
                                    End If

                                    If zx = 4 Then

                                        Dim mmmb11 As Decimal = Val(DataGridView4(2, mow_data1_row).Value) * Val(DataGridView4(4, mow_data1_row).Value)
                                        mmmb11 = Format(mmmb11, countn)
                                        DataGridView4(5, mow_data1_row).Value = mmmb11
                                    ElseIf zx = 5 Then
                                        Dim mmmb11 As Decimal
                                        mmmb11 = DataGridView4(5, mow_data1_row).Value / DataGridView4(2, mow_data1_row).Value
                                        DataGridView4(4, mow_data1_row).Value = mmmb11.ToString(countn)
                                    End If

                                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text

                                End If
                            End If
                        End If
                    Next nik
                Else
                    ' When the comparison with cr14 fails, the first item fills the current row
                    ' and the counter then jumps to cr14. Later items go to cr14 + 1, cr14 + 2 and
                    ' so on.
                    For nik = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(nik).Checked = True Then
                            If halh = 0 Then
                                f_name = ListView1.Items(nik).SubItems(1).Text.Trim
                                strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(f_name, ""))
                                data_set11 = New System.Data.DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1

                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(0)
                                    DataGridView4(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                    DataGridView4(1, mow_data1_row).Value = data_row11.Item("mname")
                                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView4(2, mow_data1_row).Value = 1
                                    End If
                                    Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column47"), DataGridViewComboBoxCell)
                                    Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column43"), DataGridViewComboBoxCell)
                                    cell21.Items.Clear()
                                    cell21.Items.Add(data_row11.Item("unite1"))
                                    cell21.Items.Add(data_row11.Item("unite2"))
                                    cell21.Items.Add(data_row11.Item("unite3"))
                                    cell21.Value = data_row11.Item("unite1")

                                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                        DataGridView4(4, mow_data1_row).Value = 0
                                        DataGridView4(5, mow_data1_row).Value = 0
                                    End If

                                    If zx = 4 Then

                                        Dim mmmb11 As Decimal = Val(DataGridView4(2, mow_data1_row).Value) * Val(DataGridView4(4, mow_data1_row).Value)
                                        mmmb11 = Format(mmmb11, countn)
                                        DataGridView4(5, mow_data1_row).Value = mmmb11
                                    ElseIf zx = 5 Then
                                        Dim mmmb11 As Decimal
                                        mmmb11 = DataGridView4(5, mow_data1_row).Value / DataGridView4(2, mow_data1_row).Value
                                        DataGridView4(4, mow_data1_row).Value = mmmb11.ToString(countn)
                                    End If

                                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text

                                End If
                                ' The jump happens only after the first item's row is finished.
                                mow_data1_row = cr14

                                halh = 1
                            Else

                                If nik = 0 Then
                                    If mow_data1_row > 0 Then
                                        mow_data1_row = mow_data1_row - 1
                                    End If
                                Else
                                    ' Each later item moves one row past the previous target
                                    ' before its lookup and write.
                                    mow_data1_row = mow_data1_row + 1
                                End If

                                f_name = ListView1.Items(nik).SubItems(1).Text.Trim
                                strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(f_name, ""))
                                data_set11 = New System.Data.DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1

                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(0)
                                    DataGridView4(0, mow_data1_row).Value = data_row11.Item("mnumber")
                                    DataGridView4(1, mow_data1_row).Value = data_row11.Item("mname")
                                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView4(2, mow_data1_row).Value = 1
                                    End If
                                    Dim cell11 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column47"), DataGridViewComboBoxCell)
                                    Dim cell21 As DataGridViewComboBoxCell = DirectCast(DataGridView4.Rows(mow_data1_row).Cells("Column43"), DataGridViewComboBoxCell)
                                    cell21.Items.Clear()
                                    cell21.Items.Add(data_row11.Item("unite1"))
                                    cell21.Items.Add(data_row11.Item("unite2"))
                                    cell21.Items.Add(data_row11.Item("unite3"))
                                    cell21.Value = data_row11.Item("unite1")
                                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                        DataGridView4(4, mow_data1_row).Value = 0
                                        DataGridView4(5, mow_data1_row).Value = 0
                                    End If
                                    If zx = 4 Then

                                        Dim mmmb11 As Decimal = Val(DataGridView4(2, mow_data1_row).Value) * Val(DataGridView4(4, mow_data1_row).Value)
                                        mmmb11 = Format(mmmb11, countn)
                                        DataGridView4(5, mow_data1_row).Value = mmmb11
                                    ElseIf zx = 5 Then
                                        Dim mmmb11 As Decimal
                                        ' A divisor of at least 1 applies here too, because column
                                        ' 2 of this row was raised just before.
                                        mmmb11 = DataGridView4(5, mow_data1_row).Value / DataGridView4(2, mow_data1_row).Value
                                        DataGridView4(4, mow_data1_row).Value = mmmb11.ToString(countn)
                                    End If

                                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text

                                End If

                            End If
                        End If
                    Next nik

                End If

                ' After the multi-item pass, CheckBox1 mode focuses column 2 of the last
                ' DataGridView4 row targeted and then returns.
                If CheckBox1.Checked = True Then
                    GroupBox3.Visible = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView4.Enabled = True
                    DataGridView4.Select()
                    DataGridView4.Focus()
                    DataGridView4.CurrentCell = DataGridView4.Rows(mow_data1_row).Cells(2)
                    refdata()
                    Exit Sub
                End If
                ' In the normal path the counter steps past the last row targeted, ready for the
                ' next click.
                mow_data1_row = mow_data1_row + 1

                For nik = 0 To ListView1.Items.Count - 1
                    ListView1.Items(nik).Checked = False
                Next nik
            End If

            ' lap1 is raised to 1 here as well. A click that skipped the first block still leaves
            ' lap1 at 1 for the next comparison.
            If lap1 = 0 Then
                lap1 = 1
            End If

        Catch ex As Exception
            ' Errors from the DataGridView4 block carry caption code A2195, which tells them apart
            ' from A2190 in the first block.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2195")
        Finally

            ' refdata sits in the Finally, so it runs after every pass through this block: on
            ' success, on failure and on leaving by Exit Sub.
            refdata()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
