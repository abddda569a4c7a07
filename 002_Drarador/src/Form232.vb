' Fills DataGridView1 with one row per item from treetable1, plus price figures read from that
' item's own table over the DateTimePicker1 to DateTimePicker2 range. Process1_Exited does this
' work, and ToolStripButton1 also calls it. Which items it reads depends on TextBox1, Label10,
' Label20 and the two radio buttons. The text boxes, ListBox1, ListView2, Label7 and Label8 form a
' lookup: choosing an entry in ListView2 puts that item's mnumber and mname into Label10 and
' Label20, which narrows the report to that one item. Clicking a grid row stores its number and
' name in mhm1 and mhm2, and a double-click passes them and the date range to Form35.
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Public Class Form232
    Inherits Form
    Dim mnuColoring As New MenuColoring
    Private data_adapter6 As SqlDataAdapter
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Private data_set6 As New DataSet
    Private data_set5 As New DataSet
    Private data_set4 As New DataSet
    Private data_set3 As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet
    Private data_row6 As DataRow
    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow
    Private strSQL6 As String
    Private strSQL5 As String
    Private strSQL4 As String
    Private strSQL3 As String
    Private strSQL2 As String
    Private strSQL1 As String
    Private kk6 As Integer
    Private kk5 As Integer
    Private kk4 As Integer
    Private kk3 As Integer
    Private kk2 As Integer
    Private kk1 As Integer
    Private item As ListViewItem
    ''' <summary>
    ''' Set while Process1_Exited fills the grid and cleared in its Finally block. A second call
    ''' during the fill returns at once instead of clearing the rows under the running loop.
    ''' </summary>
    Private reportRunning As Boolean
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' mhm1 and mhm2 hold the Column54 and Column30 values of the row last clicked in
    ''' DataGridView1. MouseUp writes them and MouseDoubleClick reads them.
    ''' </summary>
    Dim mhm1 As String
    Dim mhm2 As String
    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        Try
            ' Form35 is shown before its controls are filled, because Show raises its Load event;
            ' values set afterwards overwrite anything Load put there. PerformClick then runs
            ' Form35's own toolbar action with this form's dates and item.
            Dim x As New Form35
            x.Show()
            x.DateTimePicker1.Value = DateTimePicker1.Value
            x.DateTimePicker2.Value = DateTimePicker2.Value
            x.Label26.Text = mhm1
            x.Label25.Text = mhm2
            x.ToolStripButton1.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4903")
        End Try
    End Sub
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp

        Try
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim currentMouseOverRow As Integer
            Try
                ' With no current cell, reading ColumnIndex throws, and the inner Catch leaves
                ' without touching mhm1 and mhm2, so they keep the previous row's values.
                Dim col As String = DataGridView1.CurrentCell.ColumnIndex
                currentMouseOverRow = CInt(DataGridView1.CurrentRow.Index.ToString)
            Catch ex As Exception
                Exit Sub
            End Try
            ' Column54 and Column30 are the columns Process1_Exited fills from mnumber and mname;
            ' the blank rows added at load give Nothing here.
            mhm1 = DataGridView1.Rows(currentMouseOverRow).Cells("Column54").Value
            mhm2 = DataGridView1.Rows(currentMouseOverRow).Cells("Column30").Value

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4902")
        End Try
    End Sub

    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        If reportRunning Then Exit Sub
        reportRunning = True
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim List1 As New ListBox
            Dim bbb As String
            Dim ccc As String
            ' Both bounds are formatted as yyyy/MM/dd text and bound as @bdate1 and @bdate2 in the
            ' two per-item queries, and both ends are inclusive.
            bbb = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ccc = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' This removes the 200 placeholder rows from Form232_Load and any earlier results;
            ' exactly one row per item is added back below, and ctl starts at -1 so its first
            ' increment addresses row 0.
            DataGridView1.Rows.Clear()
            Dim cou As Integer
            Dim ctl As Integer = -1
            ' With no text and no chosen item, RadioButton1 takes every item whose mchek is 1, 4
            ' or 5, and RadioButton2 takes only those with trem34 above '0'. With Label10 and
            ' Label20 both set, the run reads only the item whose mnumber equals Label10.
            If TextBox1.Text = "" And Label10.Text = "" And Label20.Text = "" Then
                If RadioButton1.Checked = True Then
                    strSQL3 = "select * from treetable1 where mchek = '1' OR mchek = '4' OR mchek = '5' order by mfraction asc"
                ElseIf RadioButton2.Checked = True Then
                    ' Each OR branch repeats trem34 > '0' because AND binds tighter than OR;
                    ' written once, it would apply only to the first mchek value.
                    strSQL3 = "select * from treetable1 where trem34 > '0' and mchek = '1' OR trem34 > '0' and mchek = '4' OR trem34 > '0' and mchek = '5' order by mfraction asc"
                End If
            ElseIf TextBox1.Text <> "" And Label10.Text = "" And Label20.Text = "" Then
            ElseIf Label10.Text <> "" And Label20.Text <> "" Then
                strSQL3 = "select * from treetable1 where mnumber = @mnumber order by mfraction asc"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' @mnumber is bound from Label10 on every run, though only the single-item query
            ' refers to it.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Label10.Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' kk3 is the last row index, so kk3 + 1 grid rows are added; for 3 items kk3 is 2,
                ' and rows 0 to 2 are filled in order.
                DataGridView1.Rows.Add(kk3 + 1)
                For iiii = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(iiii)
                    Dim mma1 As String = data_row3("mnumber")
                    Dim mma2 As String = data_row3("mname")
                    ' Val reads the leading number of the value's text and gives 0 when there is
                    ' none, so a blank trem34 or trem35 shows as 0.
                    Dim qty1 As Decimal = Val(data_row3("trem34")) ' الكمية الحالية
                    Dim qty2 As Decimal = Val(data_row3("trem35")) ' الوسطي الحالي
                    ' The item's table name comes from passing mcom through Modify_table three
                    ' times, each pass taking the previous result.
                    Dim min1 As String = Modify_table(data_row3("mcom"))
                    min1 = Modify_table(min1)
                    min1 = Modify_table(min1)
                    Dim avg1 As Decimal
                    Dim res1 As Decimal
                    Dim avg2, avg3, avg4 As Decimal
                    Dim res2, res3 As Decimal
                    avg1 = 0
                    cou = 0
                    List1.Items.Clear()
                    ' A table name cannot be a SQL parameter, so min1 is joined into the text
                    ' while the dates stay parameters. Rows with mat11 'i11' are ordered by bdate
                    ' and then orderz, which fixes which row counts as last.
                    strSQL5 = "select * from " & min1 & " where mat11='i11' and bdate >= @bdate1 and bdate <= @bdate2 ORDER BY bdate ,orderz"
                    data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                    data_adapter5.SelectCommand.Parameters.AddWithValue("@bdate1", bbb)
                    data_adapter5.SelectCommand.Parameters.AddWithValue("@bdate2", ccc)
                    data_set5 = New DataSet
                    data_adapter5.Fill(data_set5)
                    kk5 = data_set5.Tables(0).Rows.Count - 1
                    If kk5 >= 0 Then
                        For iiii2 = 0 To kk5
                            data_row5 = data_set5.Tables(0).Rows(iiii2)
                            ' res1 is overwritten on every row, so after the loop it holds the
                            ' lsel of the last row in that order, the same value avg3 receives.
                            res1 = data_row5("lsel")
                            ' The average is only computed on the last row, and only when there
                            ' are at least two rows; a single row gives its price to avg2 and avg3.
                            ' Example: lsel 10, 12, 14 gives avg1 = 36, cou = 3, avg2 = 12 and
                            ' avg3 = 14.
                            If iiii2 = 0 Then
                                List1.Items.Add(res1)
                                If iiii2 = kk5 Then
                                    avg2 = res1
                                    avg3 = res1
                                End If
                            ElseIf iiii2 = kk5 Then
                                res1 = data_row5("lsel")
                                List1.Items.Add(res1)
                                avg3 = data_row5("lsel")
                                '''''''استكمال الوسطي
                                For kmk = 0 To List1.Items.Count - 1
                                    avg1 += List1.Items(kmk)
                                    cou = cou + 1
                                Next
                                ' cou counts every price gathered in List1, so avg2 is their plain
                                ' mean. It is turned to text with the format countn and read back
                                ' with CDbl, which leaves it at the precision that format shows.
                                avg2 = avg1 / cou
                                avg2 = CDbl(avg2.ToString(countn))
                            Else
                                List1.Items.Add(res1)
                            End If
                        Next
                    Else
                        ' The zeros matter because VB keeps the values of locals declared inside a
                        ' loop from one pass to the next. Without them, an item with no rows would
                        ' show the previous item's figures.
                        res1 = 0
                        avg2 = 0
                        avg3 = 0
                    End If
                    ' avg1, cou and List1 are reset before the second query so the i5/i6 mean does
                    ' not include the i11 prices.
                    avg1 = 0
                    cou = 0
                    List1.Items.Clear()
                    ' Rows with mat11 'i5' or 'i6' are read together. The date bounds are repeated
                    ' on both sides of OR because AND binds tighter; without the copy, 'i6' rows
                    ' from any date would be included.
                    strSQL5 = "select * from " & min1 & " where mat11='i5' and bdate >= @bdate1 and bdate <= @bdate2 or mat11='i6' and bdate >= @bdate1 and bdate <= @bdate2 ORDER BY bdate ,orderz"
                    data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                    data_adapter5.SelectCommand.Parameters.AddWithValue("@bdate1", bbb)
                    data_adapter5.SelectCommand.Parameters.AddWithValue("@bdate2", ccc)
                    data_set5 = New DataSet
                    data_adapter5.Fill(data_set5)
                    kk5 = data_set5.Tables(0).Rows.Count - 1
                    If kk5 >= 0 Then
                        For iiii2 = 0 To kk5
                            data_row5 = data_set5.Tables(0).Rows(iiii2)
                            res2 = data_row5("lsel")
                            ' Same pattern as the opening-balance loop: res3 is the average and
                            ' avg4 the last price, both that row's price for a single row.
                            If iiii2 = 0 Then
                                List1.Items.Add(res2)
                                If iiii2 = kk5 Then
                                    avg4 = res2
                                    res3 = res2
                                End If
                            ElseIf iiii2 = kk5 Then
                                res2 = data_row5("lsel")
                                List1.Items.Add(res2)
                                avg4 = data_row5("lsel")
                                '''''''استكمال الوسطي
                                For kmk = 0 To List1.Items.Count - 1
                                    avg1 += List1.Items(kmk)
                                    cou = cou + 1
                                Next
                                ' With i5/i6 prices 5 and 7, res3 is 6, and res2 and avg4 are both
                                ' 7; res3 is rounded through countn the same way as avg2.
                                res3 = avg1 / cou
                                res3 = CDbl(res3.ToString(countn))
                            Else
                                List1.Items.Add(res2)
                            End If
                        Next
                    Else
                        ' Zeroed for the same reason as the i11 figures, so an item with no i5/i6
                        ' rows does not show the previous item's values.
                        res2 = 0
                        res3 = 0
                        avg4 = 0
                    End If
                    ctl = ctl + 1
                    ' Column54 and Column30 take mnumber and mname, which MouseUp later reads
                    ' back. Column1, Column2 and Column3 hold the i11 last price, mean and last
                    ' price; Column9, Column8 and Column7 hold the i5/i6 ones.
                    DataGridView1.Rows(ctl).Cells.Item("Column54").Value = mma1
                    DataGridView1.Rows(ctl).Cells.Item("Column30").Value = mma2
                    DataGridView1.Rows(ctl).Cells.Item("Column14").Value = qty1
                    DataGridView1.Rows(ctl).Cells.Item("Column13").Value = qty2
                    DataGridView1.Rows(ctl).Cells.Item("Column1").Value = res1
                    DataGridView1.Rows(ctl).Cells.Item("Column2").Value = avg2
                    DataGridView1.Rows(ctl).Cells.Item("Column3").Value = avg3
                    DataGridView1.Rows(ctl).Cells.Item("Column9").Value = res2
                    DataGridView1.Rows(ctl).Cells.Item("Column8").Value = res3
                    DataGridView1.Rows(ctl).Cells.Item("Column7").Value = avg4
                    ' ppr is read right after Sppr is given the current item index and the last
                    ' index.
                    Sppr(iiii, kk3)
                    ProgressBar1.Value = ppr
                    ' DoEvents repaints the progress bar, but it also processes clicks, so other
                    ' handlers of this form can run before the loop finishes. A run clicked meanwhile
                    ' is ignored (reportRunning).
                    Application.DoEvents()
                Next
            End If
            ' Striping and row numbers are redone after the fill, because Rows.Clear removed the
            ' rows that carried them.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4901")
        Finally
            ' Finally runs on success and on error, so the cursor, the progress bar and
            ' reportRunning are always restored and a failed run does not block the next one.
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
            reportRunning = False
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' The button and Process1's exit event share one routine, so the reportRunning guard
        ' applies to both.
        Process1_Exited(sender, e)
    End Sub
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try
            ListView2.Items.Clear()
            ' Lists every item whose mchek is 1, 4 or 5, by name. These are the same mchek values
            ' the report reads, so any listed item can be chosen for a single-item run.
            strSQL2 = "select * from treetable1 where mchek = '1' OR mchek = '4' OR mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
            ElseIf kk2 >= 0 Then
                For iii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(iii)
                    item = ListView2.Items.Add(data_row2.Item("mnumber"))
                    item.SubItems.Add(data_row2.Item("mname"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            ' Rows alternate LemonChiffon and White, starting with LemonChiffon, and shdd holds
            ' the colour for the next row. Errors in the striping alone are ignored.
            Dim shdd As Integer = 1
            Try
                For jjj = 0 To ListView2.Items.Count - 1
                    If shdd = 1 Then
                        ListView2.Items.Item(jjj).BackColor = Color.LemonChiffon
                        shdd = 2
                    ElseIf shdd = 2 Then
                        ListView2.Items.Item(jjj).BackColor = Color.White
                        shdd = 1
                    End If
                Next
                shdd = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4900")
        End Try
    End Sub
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        ' Setting TextBox1 runs TextBox1_TextChanged, which can refill and show ListBox1 again, so
        ' the list is hidden only afterwards. TextBox3 and the labels are cleared so only the
        ' TextBox1 filter remains.
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
        TextBox3.Text = ""
        Label10.Text = ""
        Label20.Text = ""
    End Sub
    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ' Selecting the first entry on focus lets Enter pick it straight away through
            ' ListBox1_KeyPress.
            ListBox1.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter (13) acts as a double-click. Escape (27) hides the list and returns to TextBox1
        ' with its text selected for retyping.
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim jom1, jom2 As String
            ' With several items selected, the last one wins; with none, jom1 and jom2 stay
            ' Nothing and both labels end up empty.
            For Each LI As ListViewItem In ListView2.SelectedItems
                jom1 = LI.SubItems(0).Text.Trim
                jom2 = LI.SubItems(1).Text.Trim
            Next
            Label10.Text = jom1
            Label20.Text = jom2
            ' Clearing the text boxes after the labels are set runs their TextChanged handlers
            ' with empty text, which hide both lists. Neither handler touches Label10 or Label20,
            ' so the choice survives.
            TextBox1.Text = ""
            TextBox3.Text = ""
            ListView2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ' Preselecting the first item lets Enter choose it at once through ListView2_KeyPress.
            ListView2.Items(0).Selected = True
        End If
    End Sub
    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListView2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListView2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Try
            ListBox1.Items.Clear()
            TextBox3.Text = ""
            ' Lists the mcom of items whose mchek is 0, 2 or 3, the set TextBox1 searches, not the
            ' 1, 4 and 5 set the report reads.
            strSQL2 = "select * from treetable1 where mchek = '0' OR mchek = '2' OR mchek = '3' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 >= 0 Then
                For iii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(iii)
                    ListBox1.Items.Add(data_row2.Item("mcom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4899")
        End Try
    End Sub
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(27) Then
            ' Escape empties TextBox3, whose TextChanged handler clears and hides ListView2, and
            ' keeps focus in the box.
            ListView2.Visible = False
            TextBox3.Text = ""
            ListView2.Visible = False
            TextBox3.Focus()
        End If
    End Sub
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            ListView2.Items.Clear()
            ' Typing here empties TextBox1, whose own handler then hides ListBox1, so only one of
            ' the two searches is active at a time.
            If TextBox3.Text <> "" Then TextBox1.Text = ""
            Dim MNO As String = TextBox3.Text.Trim
            ' Fewer than three characters start no search: "ab" hides the list and "abc" goes on.
            If MNO = "" Or MNO.Length < 3 Then
                ListView2.Visible = False
                Exit Sub
            End If
            strSQL2 = "select * from treetable1 where mname = @mno AND mchek = '1' OR mname = @mno AND mchek = '4' OR mname = @mno AND mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mno", MNO)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 = 0 means exactly one item has that exact mname, so no list is shown; with none
            ' or several matches, the contains-search below runs.
            If kk2 = 0 Then
                ListView2.Visible = False
                Exit Sub
            End If
            strSQL2 = "select * from treetable1 where trem2 like @pattern AND mchek = '1' or trem2 like @pattern AND mchek = '4' or trem2 like @pattern AND mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            ' The typed text is wrapped in % for a contains-match on trem2, so "abc" becomes
            ' "%abc%". A % or _ typed by the user also acts as a LIKE wildcard.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@pattern", "%" & MNO & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
            ElseIf kk2 >= 0 Then
                For iii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(iii)
                    item = ListView2.Items.Add(data_row2.Item("mnumber"))
                    item.SubItems.Add(data_row2.Item("mname"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            Dim shdd As Integer = 1
            Try
                For jjj = 0 To ListView2.Items.Count - 1
                    If shdd = 1 Then
                        ListView2.Items.Item(jjj).BackColor = Color.LemonChiffon
                        shdd = 2
                    ElseIf shdd = 2 Then
                        ListView2.Items.Item(jjj).BackColor = Color.White
                        shdd = 1
                    End If
                Next
                shdd = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4898")
        End Try
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            ' Unlike TextBox3, any non-empty text starts a search, even a single character.
            Dim MNO As String = TextBox1.Text.Trim
            If MNO = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            ListBox1.Items.Clear()
            TextBox3.Text = ""
            strSQL2 = "select * from treetable1 where mcom = @mno AND mchek = '0' OR mcom = @mno AND mchek = '2' OR mcom = @mno AND mchek = '3' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mno", MNO)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' As in TextBox3_TextChanged, exactly one exact mcom match shows no list, while none
            ' or several fall through to the contains-search.
            If kk2 = 0 Then
                ListBox1.Visible = False
                Exit Sub
            End If
            ' Each mchek condition repeats the LIKE test because AND binds tighter than OR.
            strSQL2 = "select * from treetable1 where mcom like @pattern AND mchek = '0' OR mcom like @pattern AND mchek = '2' OR mcom like @pattern AND mchek = '3' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@pattern", "%" & MNO & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 >= 0 Then
                For iii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(iii)
                    ListBox1.Items.Add(data_row2.Item("mcom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4897")
        End Try
    End Sub
    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        ' Clearing both labels ends single-item mode; with TextBox1 also empty, the radio buttons
        ' choose the items again.
        Label10.Text = ""
        Label20.Text = ""
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    Private Sub Form232_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' A uc160 of "0" closes the form, and a uc161 of "0" disables ToolStripButton2.
            If uc160 = "0" Then
                Close()
            End If
            ' The text "01/01" converts to 1 January of the current year, so the range starts at
            ' the beginning of the year; DateTimePicker2 keeps its own value.
            DateTimePicker1.Value = "01/01"
            Me.ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(Me.mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' 200 blank rows give the empty grid its stripes and numbers before any run, and
            ' Process1_Exited clears them.
            DataGridView1.Rows.Add(200)
            If uc161 = "0" Then
                ToolStripButton2.Enabled = False
            Else
                ToolStripButton2.Enabled = True
            End If
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4896")
        End Try
    End Sub
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            'When adding new rows, automatically give incremented number to row headers.
            DataGridView1.RowHeadersWidth = 62
            Dim rowNumber As Integer = 1

            ' The uncommitted new row, if shown, gets no number, so the headers run from 1 to n
            ' over the real rows.
            For Each rw As DataGridViewRow In dgv.Rows
                If Not rw.IsNewRow Then
                    rw.HeaderCell.Value = rowNumber.ToString
                    rowNumber = rowNumber + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim HHH As Integer
            Dim iii As Integer
            ' Row 0 is Lavender and HHH records whether the last row was Lavender, so rows
            ' alternate: 0 Lavender, 1 White, 2 Lavender.
            For iii = 0 To dgv.Rows.Count - 1
                If iii = 0 Then
                    dgv.Rows(iii).DefaultCellStyle.BackColor = Color.Lavender
                    HHH = 1
                ElseIf HHH = 1 Then
                    dgv.Rows(iii).DefaultCellStyle.BackColor = Color.White
                    HHH = 0
                Else
                    dgv.Rows(iii).DefaultCellStyle.BackColor = Color.Lavender
                    HHH = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
End Class
