' Fills rows of DataGridView1 from item codes picked in ListView1. Each code is looked up in
' treetable1, and one matching row supplies the item number, name, unit choices, price and
' per-unit price for the grid row at mow_data1_row. The handler first counts the ticked list items
' and takes one of three paths: none ticked uses the highlighted item, one ticked fills the
' current row, and several ticked fill consecutive rows. The shared fields mow_data1_row, lap1,
' halh and cr11 carry the grid position between clicks, so the order of the increments decides
' where the next pick lands. When CheckBox1 is ticked, Panel3 is hidden after filling and focus
' returns to the same row; otherwise the pointer advances and the ticks are cleared.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes directly into the cells of row mow_data1_row, so that row must already exist in
    ''' DataGridView1. An index past the last row raises an exception, which the Catch block
    ''' reports, and cells written before the failure keep their new values.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Holds the item code read from the fourth subitem (index 3) of the chosen list item. It
        ' is the only key passed to the treetable1 query.
        Dim dds As String
        Try
            ' The Finally block restores the cursor on every exit, including the GoTo jumps and
            ' any exception.
            Me.Cursor = Cursors.WaitCursor
            ' Runs before the list is read or any grid cell is written.
            lap_datagridveiw1()

            ' Resetting halh to 0 lets the multi-tick paths fill the current row with the first
            ' ticked item and move the pointer only for later ones.
            halh = 0
            ' aa ends as the number of ticked items minus one. No ticks give -1, one tick gives 0
            ' and three ticks give 2, and the If chain below branches on these three ranges.
            Dim aa As Integer = -1
            For d As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items(d).Checked Then
                    aa = aa + 1
                End If
            Next
            ' With no ticks, the highlighted row is used instead. When several rows are
            ' highlighted, the loop leaves dds holding the code of the last one.
            If aa < 0 Then
                For Each item As ListViewItem In ListView1.SelectedItems
                    dds = item.SubItems(3).Text.Trim
                Next

                ' If nothing is highlighted, dds stays Nothing, and VB string comparison treats
                ' that as equal to an empty string, so this reset branch is taken as well. The
                ' branch clears the number and name on the current row, hides Panel3, empties the
                ' list and jumps to fddddd without advancing mow_data1_row.
                If dds = "" Then
                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
                    Panel3.Visible = False
                    ListView1.Items.Clear()
                    CheckBox2.Checked = False
                    ' lap1 returns to 0 here. A normal run sets it to 1 at the end, and the
                    ' multi-tick path subtracts it from mow_data1_row before comparing with cr11.
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView1.Enabled = True
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    GoTo fddddd
                End If
                ' Column4 is a combo cell whose item list is rebuilt from the three units of the
                ' looked-up item further down.
                Dim user As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                Dim user1 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                Dim user11 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column18")
                ' The code goes in as a parameter value instead of being joined into the SQL text.
                strsql11 = "select * from treetable1 where mnumber = @mnumber "
                ' Fill opens and closes the connection itself when it is not already open.
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", dds)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                ' kk11 is the row count minus one, so it equals 0 only when exactly one row
                ' matched. No match gives -1 and duplicates give 1 or more; in both cases the grid
                ' row is left as it was, but the pointer below still advances.
                kk11 = data_set11.Tables(0).Rows.Count - 1
                If kk11 = 0 Then
                    data_row11 = data_set11.Tables(0).Rows(kk11)
                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1")
                    ' When tarkhname equals either of two fixed strings and Column12 is still
                    ' empty, Column12 also receives the item name. A Column12 value already
                    ' present is kept.
                    If (tarkhname = "الأستاذ سامر نبيل فهمي1" Or tarkhname = "الأستاذ سامر نبيل فهمي2") AndAlso DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("mname")
                    End If
                    ' Quantity floor: Val of a blank, "0", "0.5" or "1" is at most 1, so the cell
                    ' becomes 1, while "3" is kept. The price total below multiplies by this
                    ' value.
                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                        DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1

                    End If
                    ' A blank or negative Column14 becomes 0; positive values are kept.
                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0

                    End If
                    ' The floor of 1 here is replaced further down, where Column5 is recomputed
                    ' from unit_2.
                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                        DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1
                    End If

                    ' The old choices are cleared so the combo only offers this item's units. The
                    ' value is set after the items are added so that it is one of the cell's
                    ' choices.
                    user.Items.Clear()
                    user.Items.Add(data_row11.Item("unite1"))
                    user.Items.Add(data_row11.Item("unite2"))
                    user.Items.Add(data_row11.Item("unite3"))

                    user.Value = data_row11.Item("unite1")

                    ' The price written to the row is whatever d_price holds right after get_price
                    ' is called with the item name, TextBox2 text and ComboBox6 text.
                    Call get_price(data_row11.Item("mname"), TextBox2.Text, ComboBox6.Text)
                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                    ' Column7 receives the raw price; Column10 below holds the price times
                    ' quantity.
                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                    ' A blank or negative Column8 becomes 0. In this path it is set after the
                    ' price; the other paths set it before.
                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) <= 0 Then
                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                    End If
                    ' Uses the quantity after its floor. A price of 25 with a blank quantity gives
                    ' 25 × 1 = 25; with quantity 4 it gives 100.
                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                    ' Column11 and Column18 copy the text of ComboBox2 and ComboBox13 as they
                    ' stand at click time.
                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                    ' Val turns text that does not start with a number into 0, and the per-unit
                    ' branch below handles that 0.
                    unit_2 = Val(data_row11.Item("trem27"))
                    ' Multiplies unit_2 by the Column3 value of grid row uu, the shared index uu,
                    ' and stores the result on the row being filled.
                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11.Item("trem26")
                    ' Column24 gets the per-unit price. With a price of 120 and unit_2 of 12 it is
                    ' 10. A unit_2 of 0 keeps the full price, which avoids dividing by zero, and a
                    ' zero price writes 0. The value is rounded through the countn format pattern
                    ' and converted back to Double.
                    If d_price <> 0 Then
                        If unit_2 <> 0 Then
                            pr_un1 = d_price / unit_2
                        Else
                            pr_un1 = d_price
                        End If
                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                    Else
                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 0
                    End If

                End If
                ' Single-pick mode: hide Panel3, reset the list and lap1, give focus back to the
                ' grid, then make the current cell the first visible of Column12, Column13 or
                ' Column3, in that order. After refdata, the jump to fddddd skips the advance, so
                ' mow_data1_row stays on the row just filled.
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
                    If Column12.Visible = True Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column12")
                    ElseIf Column12.Visible = False And Column13.Visible = True Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column13")
                    ElseIf Column12.Visible = False And Column13.Visible = False Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    End If
                    Call refdata()
                    GoTo fddddd

                End If
                ' Otherwise the pointer moves one row down so the next pick fills the next row,
                ' and every list item is unticked.
                mow_data1_row = mow_data1_row + 1
                For d As Integer = 0 To ListView1.Items.Count - 1
                    ListView1.Items(d).Checked = False
                Next
            ElseIf aa = 0 Then
                ' Exactly one item is ticked. The loop finds it and fills the current row with the
                ' same steps as the no-tick path; any highlighted item is ignored.
                For d As Integer = 0 To ListView1.Items.Count - 1

                    If ListView1.Items(d).Checked Then
                        Dim user As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        Dim user1 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        Dim user11 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column18")
                        ' The code comes from the ticked item itself, not from the selection.
                        dds = ListView1.Items(d).SubItems(3).Text.Trim
                        strsql11 = "select * from treetable1 where mnumber = @mnumber "
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", dds)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        ' As before, only a single matching row fills the grid; zero or duplicate
                        ' matches leave the row unchanged.
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 = 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                            DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1")
                            If (tarkhname = "الأستاذ سامر نبيل فهمي1" Or tarkhname = "الأستاذ سامر نبيل فهمي2") AndAlso DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("mname")
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                            End If

                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1
                            End If
                            ' Here Column8 is floored before the price is fetched, and its value
                            ' is not used in the totals that follow.
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) <= 0 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                            End If

                            user.Items.Clear()
                            user.Items.Add(data_row11.Item("unite1"))
                            user.Items.Add(data_row11.Item("unite2"))
                            user.Items.Add(data_row11.Item("unite3"))

                            user.Value = data_row11.Item("unite1")

                            ' d_price is read right after this call, so it must hold this item's
                            ' price at this point.
                            Call get_price(data_row11.Item("mname"), TextBox2.Text, ComboBox6.Text)
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                            ' Price times the floored quantity, as in the no-tick path.
                            DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                            DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                            unit_2 = Val(data_row11.Item("trem27"))
                            ' Column3 is read from row uu here as well.
                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                            DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11.Item("trem26")
                            ' Same per-unit rule: price divided by unit_2 when both are non-zero,
                            ' otherwise the full price or 0.
                            If d_price <> 0 Then
                                If unit_2 <> 0 Then
                                    pr_un1 = d_price / unit_2
                                Else
                                    pr_un1 = d_price
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 0
                            End If
                        End If
                    End If
                Next
                ' Same single-pick close-down as the no-tick path. The row just filled stays
                ' current.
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
                    If Column12.Visible = True Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column12")
                    ElseIf Column12.Visible = False And Column13.Visible = True Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column13")
                    ElseIf Column12.Visible = False And Column13.Visible = False Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    End If
                    Call refdata()
                    GoTo fddddd
                End If

                ' Move past the filled row and clear the ticks for the next round.
                mow_data1_row = mow_data1_row + 1
                For d As Integer = 0 To ListView1.Items.Count - 1
                    ListView1.Items(d).Checked = False
                Next
            ElseIf aa > 0 Then
                ' Several items are ticked. When mow_data1_row minus lap1 equals cr11, the first
                ' ticked item fills the current row and each later one moves the pointer down
                ' first. For example, starting at row 5 with three ticks, rows 5, 6 and 7 are
                ' filled and the pointer ends at 8 after the advance below.
                If (mow_data1_row - lap1) = cr11 Then
                    For d As Integer = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(d).Checked Then
                            ' halh is 0 only until the first ticked item is handled. It then
                            ' becomes 1 whether or not the lookup matched, so every later ticked
                            ' item goes to the else branch.
                            If halh = 0 Then
                                Dim user As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                                Dim user1 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                                Dim user11 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column18")
                                ' Each ticked item supplies its own code, read from the same
                                ' fourth subitem.
                                dds = ListView1.Items(d).SubItems(3).Text.Trim
                                strsql11 = "select * from treetable1 where mnumber = @mnumber "
                                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", dds)
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                ' Same single-match rule: the row is filled only when exactly one
                                ' treetable1 row has this code.
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1")
                                    If (tarkhname = "الأستاذ سامر نبيل فهمي1" Or tarkhname = "الأستاذ سامر نبيل فهمي2") AndAlso DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("mname")
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                                    End If

                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                                    End If

                                    ' The current row's Column4 choices are rebuilt, replacing any
                                    ' units left from an earlier item.
                                    user.Items.Clear()
                                    user.Items.Add(data_row11.Item("unite1"))
                                    user.Items.Add(data_row11.Item("unite2"))
                                    user.Items.Add(data_row11.Item("unite3"))

                                    user.Value = data_row11.Item("unite1")
                                    ' The price used for Column7, Column10 and Column24 is d_price
                                    ' as it stands right after this call.
                                    Call get_price(data_row11.Item("mname"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                    unit_2 = Val(data_row11.Item("trem27"))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11.Item("trem26")
                                    If d_price <> 0 Then
                                        If unit_2 <> 0 Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 0
                                    End If
                                End If
                                ' Marks that the current row is taken, so the next ticked item
                                ' steps to a new row.
                                halh = 1
                            Else
                                ' The pointer moves before filling so this item goes in the row
                                ' after the previous one. Each extra ticked item needs one more
                                ' existing grid row.
                                mow_data1_row = mow_data1_row + 1
                                Dim user As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                                Dim user1 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                                Dim user11 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column18")
                                dds = ListView1.Items(d).SubItems(3).Text.Trim
                                strsql11 = "select * from treetable1 where mnumber = @mnumber "
                                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", dds)
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                ' When the code matches no row or several rows, the stepped-to row
                                ' is left as it was, but the pointer has already moved.
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1")
                                    If (tarkhname = "الأستاذ سامر نبيل فهمي1" Or tarkhname = "الأستاذ سامر نبيل فهمي2") AndAlso DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("mname")
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                                    End If

                                    user.Items.Clear()
                                    user.Items.Add(data_row11.Item("unite1"))
                                    user.Items.Add(data_row11.Item("unite2"))
                                    user.Items.Add(data_row11.Item("unite3"))

                                    user.Value = data_row11.Item("unite1")

                                    ' The same price lookup as for the first item; d_price is read
                                    ' immediately after.
                                    Call get_price(data_row11.Item("mname"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                    unit_2 = Val(data_row11.Item("trem27"))
                                    ' As in the other paths, the unit multiplier is applied to
                                    ' Column3 of row uu.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11.Item("trem26")
                                    ' Per-unit price for this row: for example, a price of 60 with
                                    ' unit_2 of 6 gives 10.
                                    If d_price <> 0 Then
                                        If unit_2 <> 0 Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 0
                                    End If
                                End If
                            End If

                        End If
                    Next
                Else
                    ' Position does not equal cr11. The first ticked item still fills the current
                    ' row. For a later ticked item, the pointer steps back one when its list index
                    ' is 0 and forward one otherwise.
                    For d As Integer = 0 To ListView1.Items.Count - 1

                        If ListView1.Items(d).Checked Then
                            If halh = 0 Then
                                ' Only the Column4 combo cell is fetched in this branch, since it
                                ' is the only one whose items are rebuilt.
                                Dim user As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                                dds = ListView1.Items(d).SubItems(3).Text.Trim
                                strsql11 = "select * from treetable1 where mnumber = @mnumber "
                                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", dds)
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                ' Same single-match check before any cell is written.
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1")
                                    If (tarkhname = "الأستاذ سامر نبيل فهمي1" Or tarkhname = "الأستاذ سامر نبيل فهمي2") AndAlso DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("mname")
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1

                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1

                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                                    End If

                                    ' Rebuild the unit choices for this item before selecting the
                                    ' first unit.
                                    user.Items.Clear()
                                    user.Items.Add(data_row11.Item("unite1"))
                                    user.Items.Add(data_row11.Item("unite2"))
                                    user.Items.Add(data_row11.Item("unite3"))

                                    user.Value = data_row11.Item("unite1")

                                    ' d_price must hold this item's price right after this call,
                                    ' because the next lines write it out.
                                    Call get_price(data_row11.Item("mname"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                    unit_2 = Val(data_row11.Item("trem27"))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11.Item("trem26")
                                    If d_price <> 0 Then
                                        If unit_2 <> 0 Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 0
                                    End If
                                End If
                                ' Later ticked items now use the stepping rules in the else
                                ' branch.
                                halh = 1
                            Else
                                ' d is the position in the whole list, not a count of ticked
                                ' items, so the step-back rule applies only to the item at list
                                ' index 0.
                                If d = 0 Then
                                    ' The guard keeps the pointer from going below 0: a pointer at
                                    ' 0 stays at 0.
                                    If mow_data1_row > 0 Then
                                        mow_data1_row = mow_data1_row - 1
                                    End If

                                Else
                                    ' Any ticked item after the first list position moves one row
                                    ' down before filling.
                                    mow_data1_row = mow_data1_row + 1
                                End If
                                Dim user As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                                Dim user1 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                                Dim user11 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column18")
                                ' The code again comes from the ticked item's fourth subitem.
                                dds = ListView1.Items(d).SubItems(3).Text.Trim
                                strsql11 = "select * from treetable1 where mnumber = @mnumber "
                                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", dds)
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                ' Only a single treetable1 match fills the row reached after
                                ' stepping.
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1")
                                    If (tarkhname = "الأستاذ سامر نبيل فهمي1" Or tarkhname = "الأستاذ سامر نبيل فهمي2") AndAlso DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("mname")
                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1

                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                                    End If

                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1

                                    End If
                                    If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) <= 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                                    End If

                                    user.Items.Clear()
                                    user.Items.Add(data_row11.Item("unite1"))
                                    user.Items.Add(data_row11.Item("unite2"))
                                    user.Items.Add(data_row11.Item("unite3"))

                                    user.Value = data_row11.Item("unite1")
                                    ' The row's price comes from d_price after this call, as in
                                    ' every other path.
                                    Call get_price(data_row11.Item("mname"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                    unit_2 = Val(data_row11.Item("trem27"))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11.Item("trem26")
                                    ' Same per-unit rule as above, with 0 written when the price
                                    ' is 0.
                                    If d_price <> 0 Then
                                        If unit_2 <> 0 Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, countn))
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 0
                                    End If

                                End If
                            End If
                        End If
                    Next
                End If

                ' Single-pick close-down after the multi-tick fill. Focus lands on the last row
                ' that was filled.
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
                    If Column12.Visible = True Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column12")
                    ElseIf Column12.Visible = False And Column13.Visible = True Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column13")
                    ElseIf Column12.Visible = False And Column13.Visible = False Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    End If
                    Call refdata()
                    GoTo fddddd
                End If

                ' Moves past the last filled row. After filling rows 5 to 7, the pointer becomes
                ' 8.
                mow_data1_row = mow_data1_row + 1
                For d As Integer = 0 To ListView1.Items.Count - 1
                    ListView1.Items(d).Checked = False
                Next
            End If
            ' lap1 becomes 1 after the first run that does not close down. It stays 1 until one of
            ' the reset branches sets it back to 0, which changes the cr11 comparison on later
            ' multi-tick clicks.
            If lap1 = 0 Then
                lap1 = 1
            End If
            ' refdata runs once after all rows are written, then focus goes back to the grid.
            Call refdata()
            DataGridView1.Select()
            DataGridView1.Focus()
' Reached both by normal flow and by the three early jumps. The current cell moves to Column3 of
' mow_data1_row only when Column12 and Column13 are both hidden and at least one of Column1 and
' Column2 is visible; in any other column layout the current cell is left unchanged.
fddddd:
15:
            If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                Me.DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
            ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                Me.DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True

            ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(mow_data1_row).Cells("Column3")
                Me.DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True

            End If
        Catch ex As Exception
            ' Any failure, such as a database error, a missing column or a row index past the
            ' grid's end, is shown as a warning box with the exception text. Cells already written
            ' keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2190")

        Finally

            ' Restores the normal cursor whether the handler finished, jumped to fddddd or failed.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
