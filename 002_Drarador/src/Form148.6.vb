' Fills order-grid rows from items picked in ListView1. Each picked name is looked up in
' treetable1 among rows with mchek = 1, and only an exact single match is copied into a grid row:
' its number, name, unit, a quantity of at least 1, a price, a total and the text of a combo box.
' One branch writes to DataGridView1 and takes the price from get_price. The other writes to
' DataGridView4, where it keeps the row's own price and total and derives one from the other
' according to the column being edited. Both branches share state held outside the handler:
' mow_data1_row is the row being written, lap1 marks that a pass has already run, halh flags the
' first checked item, and kk11 holds the last lookup's match count. When CheckBox1 is ticked, the
' picker is closed after one pass and the grid gets focus. Otherwise the row pointer moves past
' what was written and the ticks are cleared, so the next click continues below.
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports zxing
Imports System.Data.SqlClient

Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the DataGridView1 pass when the tab test succeeds. Every successful path through that
    ''' pass ends with Exit Sub. The DataGridView4 pass after the first Try runs only when the tab
    ''' test fails, or when the first pass throws and its Catch and Finally have run.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Focus() moves the focus and returns whether that worked. Because of OrElse,
            ' TabPage4.Focus() is only tried when TabPage1 could not take the focus.
            If TabPage1.Focus() OrElse Not TabPage4.Focus() Then
12:             Call lap_datagridveiw1()
                ' halh is cleared so that the multi-item loops below treat the next checked item
                ' as the first one.
                halh = 0
                Dim f_name As String
                Dim rrw As Integer
                Dim i As Integer
                ' rrw ends as the number of checked items minus one. A value of -1 means none are
                ' checked, 0 means exactly one and anything higher means several. The branches
                ' below are chosen by this value.
                rrw = -1
                For i = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(i).Checked = True Then
                        rrw = rrw + 1
                    End If
                Next
                If rrw < 0 Then
                    ' With nothing checked, the selected items are used instead. The loop keeps
                    ' overwriting f_name, so the last selected item wins, and f_name stays Nothing
                    ' when nothing is selected.
                    For Each ita As ListViewItem In ListView1.SelectedItems
                        f_name = ita.SubItems(1).Text.Trim
                    Next
                    strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    ' If(f_name, "") sends an empty string instead of Nothing, because a Nothing
                    ' parameter value is not accepted by the command.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the row count minus one, so it is 0 only when exactly one row
                    ' matched. No match (-1) or several matches (1 or more) write nothing and
                    ' leave the row pointer where it is.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 = 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        DataGridView1(0, mow_data1_row).Value = data_row11("mnumber")
                        DataGridView1(1, mow_data1_row).Value = data_row11("mname")
                        ' Val turns an empty or non-numeric cell into 0, so a missing, zero,
                        ' fractional or negative quantity becomes 1. This keeps the total below
                        ' based on a quantity of at least 1.
                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                            DataGridView1(2, mow_data1_row).Value = 1
                        End If
                        DataGridView1(3, mow_data1_row).Value = data_row11("unite1")
                        ' get_price is called for its side effect: it leaves the price for this
                        ' name in d_price, which the next two lines read.
                        get_price(data_row11("mname"))
                        DataGridView1(4, mow_data1_row).Value = d_price
                        ' The total is price times quantity. For example, a d_price of 2.5 with a
                        ' quantity of 3 gives 7.5.
                        DataGridView1(5, mow_data1_row).Value = d_price * DataGridView1(2, mow_data1_row).Value
                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                    End If
                    ' In one-shot mode the picker is closed and reset: lap1 goes back to 0, and
                    ' the search box and list are emptied. The grid then gets focus on the
                    ' quantity cell of the row just written, refdata runs, and the handler exits
                    ' without advancing the row.
                    If CheckBox1.Checked = True Then
                        GroupBox3.Visible = False
                        lap1 = 0
                        TextBox10.Text = ""
                        ListView1.Items.Clear()
                        DataGridView1.Enabled = True
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        ' Cells(2) is the quantity column, so the user can type a quantity right
                        ' away. The index must be an existing row of DataGridView1.
                        DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                        Call refdata()
                        Exit Sub
                    Else
                        ' The row advances when an item was written, and the ticks are cleared,
                        ' so the next click writes into a fresh row and does not repeat these items.
                        If kk11 = 0 Then
                            mow_data1_row = mow_data1_row + 1
                        End If
                        For i = 0 To ListView1.Items.Count - 1
                            ListView1.Items(i).Checked = False
                        Next
                    End If
                ElseIf rrw = 0 Then
                    For i = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(i).Checked = True Then
                            f_name = ListView1.Items(i).SubItems(1).Text.Trim
                            strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                DataGridView1(0, mow_data1_row).Value = data_row11("mnumber")
                                DataGridView1(1, mow_data1_row).Value = data_row11("mname")
                                If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                    DataGridView1(2, mow_data1_row).Value = 1
                                End If
                                DataGridView1(3, mow_data1_row).Value = data_row11("unite1")
                                get_price(data_row11("mname"))
                                DataGridView1(4, mow_data1_row).Value = d_price
                                DataGridView1(5, mow_data1_row).Value = d_price * DataGridView1(2, mow_data1_row).Value
                                DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                            End If
                        End If
                    Next
                    If CheckBox1.Checked = True Then
                        GroupBox3.Visible = False
                        lap1 = 0
                        TextBox10.Text = ""
                        ListView1.Items.Clear()
                        DataGridView1.Enabled = True
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                        Call refdata()
                        Exit Sub
                    Else
                        ' Only the result of the last lookup decides whether the row advances. If
                        ' the one checked name had no single match, the same row is reused on the
                        ' next click.
                        If kk11 = 0 Then
                            mow_data1_row = mow_data1_row + 1
                        End If
                        For i = 0 To ListView1.Items.Count - 1
                            ListView1.Items(i).Checked = False
                        Next
                    End If
                ElseIf rrw > 0 Then
                    ' Because lap1 becomes 1 after the first pass, the test compares the pointer
                    ' minus 1 with cr11 on later clicks. It compares the pointer itself with cr11
                    ' on the first click.
                    If mow_data1_row - lap1 = cr11 Then
                        For i = 0 To ListView1.Items.Count - 1
                            If ListView1.Items(i).Checked = True Then
                                ' The first checked item goes into the current row without moving
                                ' the pointer. Setting halh to 1 sends every later checked item to
                                ' the Else branch.
                                If halh = 0 Then
                                    f_name = ListView1.Items(i).SubItems(1).Text.Trim
                                    strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        DataGridView1(0, mow_data1_row).Value = data_row11("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11("mname")
                                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(2, mow_data1_row).Value = 1
                                        End If
                                        DataGridView1(3, mow_data1_row).Value = data_row11("unite1")
                                        get_price(data_row11("mname"))
                                        DataGridView1(4, mow_data1_row).Value = d_price
                                        DataGridView1(5, mow_data1_row).Value = d_price * DataGridView1(2, mow_data1_row).Value
                                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                    End If
                                    halh = 1
                                Else
                                    ' The pointer moves before the write, so the items fill
                                    ' consecutive rows. For example, with the pointer at 4, three
                                    ' checked items fill rows 4, 5 and 6 and leave the pointer at
                                    ' 6.
                                    mow_data1_row = mow_data1_row + 1
                                    f_name = ListView1.Items(i).SubItems(1).Text.Trim
                                    strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        DataGridView1(0, mow_data1_row).Value = data_row11("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11("mname")
                                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(2, mow_data1_row).Value = 1
                                        End If
                                        DataGridView1(3, mow_data1_row).Value = data_row11("unite1")
                                        get_price(data_row11("mname"))
                                        DataGridView1(4, mow_data1_row).Value = d_price
                                        DataGridView1(5, mow_data1_row).Value = d_price * DataGridView1(2, mow_data1_row).Value
                                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                    End If
                                End If
                            End If
                        Next
                    Else
                        ' In this branch the first checked item still goes to the current row.
                        ' After that the pointer is set to cr11, so the following items are
                        ' written starting one row below cr11.
                        For i = 0 To ListView1.Items.Count - 1
                            If ListView1.Items(i).Checked = True Then
                                If halh = 0 Then
                                    f_name = ListView1.Items(i).SubItems(1).Text.Trim
                                    strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        DataGridView1(0, mow_data1_row).Value = data_row11("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11("mname")
                                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(2, mow_data1_row).Value = 1
                                        End If
                                        DataGridView1(3, mow_data1_row).Value = data_row11("unite1")
                                        get_price(data_row11("mname"))
                                        DataGridView1(4, mow_data1_row).Value = d_price
                                        DataGridView1(5, mow_data1_row).Value = d_price * DataGridView1(2, mow_data1_row).Value
                                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                    End If
                                    ' This jump happens whether or not the lookup matched. For
                                    ' example, if the pointer is 7 and cr11 is 2, the first item
                                    ' goes to row 7 and the next two go to rows 3 and 4.
                                    mow_data1_row = cr11
                                    halh = 1
                                Else
                                    If i = 0 Then
                                        If mow_data1_row > 0 Then
                                            mow_data1_row = mow_data1_row - 1
                                        End If
                                    Else
                                        ' Each later checked item moves one row down before its
                                        ' own lookup, even when an earlier lookup matched nothing,
                                        ' so a failed name leaves its row untouched.
                                        mow_data1_row = mow_data1_row + 1
                                    End If
                                    f_name = ListView1.Items(i).SubItems(1).Text.Trim
                                    strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                                    data_set11 = New DataSet
                                    data_adapter11.Fill(data_set11)
                                    kk11 = data_set11.Tables(0).Rows.Count - 1
                                    If kk11 = 0 Then
                                        data_row11 = data_set11.Tables(0).Rows(kk11)
                                        DataGridView1(0, mow_data1_row).Value = data_row11("mnumber")
                                        DataGridView1(1, mow_data1_row).Value = data_row11("mname")
                                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                            DataGridView1(2, mow_data1_row).Value = 1
                                        End If
                                        DataGridView1(3, mow_data1_row).Value = data_row11("unite1")
                                        get_price(data_row11("mname"))
                                        DataGridView1(4, mow_data1_row).Value = d_price
                                        DataGridView1(5, mow_data1_row).Value = d_price * DataGridView1(2, mow_data1_row).Value
                                        DataGridView1(6, mow_data1_row).Value = ComboBox1.Text
                                    End If
                                End If
                            End If
                        Next
                    End If
                    If CheckBox1.Checked = True Then
                        GroupBox3.Visible = False
                        lap1 = 0
                        TextBox10.Text = ""
                        ListView1.Items.Clear()
                        DataGridView1.Enabled = True
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                        Call refdata()
                        Exit Sub
                    Else
                        ' After a multi-item pass, the pointer always moves one past the last row
                        ' used, whatever the lookups returned. This is unlike the single-item
                        ' branches, which depend on kk11.
                        mow_data1_row = mow_data1_row + 1
                        For i = 0 To ListView1.Items.Count - 1
                            ListView1.Items(i).Checked = False
                        Next
                    End If
                End If
                If lap1 = 0 Then
                    lap1 = 1
                End If
                Exit Sub
            End If
        Catch ex As Exception
            ' An error from the lookup or from a grid cell index only shows its message. The
            ' Finally below still restores the cursor.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2190")
        Finally
            Me.Cursor = Cursors.Default
        End Try

13:
        ' This pass mirrors the DataGridView1 pass with DataGridView4, cr14 and ComboBox2. The
        ' difference is that the price is not fetched. It is kept from the row and reconciled with
        ' the total.
        Try
            Call lap_datagridveiw4()

            ' zx records which column the user is editing. Column 4 means the price was typed, so
            ' the total is recomputed. Column 5 means the total was typed, so the price is derived
            ' from it.
            zx = DataGridView4.CurrentCell.ColumnIndex
            ' ron holds the current row index as text. This handler does not read it again.
            ron = DataGridView4.CurrentRow.Index.ToString
            halh = 0

            Dim f_name As String
            Dim rrw As Integer
            Dim i As Integer
            rrw = -1
            For i = 0 To ListView1.Items.Count - 1

                If ListView1.Items(i).Checked = True Then
                    rrw = rrw + 1
                End If
            Next
            ' The same selected-item fallback as the DataGridView1 pass. The last selected item is
            ' used, and nothing is written unless exactly one row matches.
            If rrw < 0 Then
                For Each ita As ListViewItem In ListView1.SelectedItems
                    f_name = ita.SubItems(1).Text.Trim
                Next
                strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1
                If kk11 = 0 Then
                    data_row11 = data_set11.Tables(0).Rows(kk11)
                    ' The target row is still mow_data1_row, so one row pointer is shared between
                    ' both grids.
                    DataGridView4(0, mow_data1_row).Value = data_row11("mnumber")
                    DataGridView4(1, mow_data1_row).Value = data_row11("mname")
                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                        DataGridView4(2, mow_data1_row).Value = 1
                    End If
                    DataGridView4(3, mow_data1_row).Value = data_row11("unite1")

                    ' An empty, zero or negative price is set to 0. This runs before the branch
                    ' below. The total is cleared too, unless the total is being edited, so the
                    ' branch below can derive the price from it.
                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                        DataGridView4(4, mow_data1_row).Value = 0
                        If zx <> 5 Then
                            DataGridView4(5, mow_data1_row).Value = 0
                        End If
                    End If

                    ' Editing the price recomputes the total. For example, a price of 4 with a
                    ' quantity of 3 gives 12. A price reset to 0 above gives a total of 0.
                    If zx = 4 Then
                        DataGridView4(5, mow_data1_row).Value = DataGridView4(4, mow_data1_row).Value * DataGridView4(2, mow_data1_row).Value

                    ElseIf zx = 5 Then
                        ' Editing the total recomputes the price. For example, a total of 30 with
                        ' a quantity of 4 gives 7.5, which is stored as text formatted with
                        ' countn. The quantity step above keeps the divisor at 1 or more.
                        Dim hh As Decimal
                        hh = DataGridView4(5, mow_data1_row).Value / DataGridView4(2, mow_data1_row).Value
                        DataGridView4(4, mow_data1_row).Value = hh.ToString(countn)
                    End If

                    ' Column 6 takes ComboBox2 here, not ComboBox1 as in the other grid.
                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                End If
                If CheckBox1.Checked = True Then
                    GroupBox3.Visible = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView4.Enabled = True
                    DataGridView4.Select()
                    DataGridView4.Focus()
                    DataGridView4.CurrentCell = DataGridView4.Rows(mow_data1_row).Cells(2)
                    Call refdata()
                    Exit Sub
                Else
                    ' As in the DataGridView1 pass, the row advances only when the last lookup
                    ' wrote a row. All ticks are then cleared.
                    If kk11 = 0 Then
                        mow_data1_row = mow_data1_row + 1
                    End If
                    For i = 0 To ListView1.Items.Count - 1
                        ListView1.Items(i).Checked = False
                    Next
                End If
            ElseIf rrw = 0 Then
                For i = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(i).Checked = True Then
                        f_name = ListView1.Items(i).SubItems(1).Text.Trim
                        strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 = 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView4(0, mow_data1_row).Value = data_row11("mnumber")
                            DataGridView4(1, mow_data1_row).Value = data_row11("mname")
                            If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                DataGridView4(2, mow_data1_row).Value = 1
                            End If
                            DataGridView4(3, mow_data1_row).Value = data_row11("unite1")

                            If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                DataGridView4(4, mow_data1_row).Value = 0
                                If zx <> 5 Then
                                    DataGridView4(5, mow_data1_row).Value = 0
                                End If
                            End If

                            If zx = 4 Then
                                DataGridView4(5, mow_data1_row).Value = DataGridView4(4, mow_data1_row).Value * DataGridView4(2, mow_data1_row).Value

                            ElseIf zx = 5 Then
                                DataGridView4(4, mow_data1_row).Value = Val(DataGridView4(5, mow_data1_row).Value) / Val(DataGridView4(2, mow_data1_row).Value)

                            End If

                            DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                        End If
                    End If
                Next
                If CheckBox1.Checked = True Then
                    GroupBox3.Visible = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView4.Enabled = True
                    DataGridView4.Select()
                    DataGridView4.Focus()
                    DataGridView4.CurrentCell = DataGridView4.Rows(mow_data1_row).Cells(2)
                    Call refdata()
                    Exit Sub
                Else
                    If kk11 = 0 Then
                        mow_data1_row = mow_data1_row + 1
                    End If
                    For i = 0 To ListView1.Items.Count - 1
                        ListView1.Items(i).Checked = False
                    Next
                End If
            ElseIf rrw > 0 Then
                If mow_data1_row - lap1 = cr14 Then
                    For i = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(i).Checked = True Then
                            If halh = 0 Then
                                f_name = ListView1.Items(i).SubItems(1).Text.Trim
                                strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView4(0, mow_data1_row).Value = data_row11("mnumber")
                                    DataGridView4(1, mow_data1_row).Value = data_row11("mname")
                                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView4(2, mow_data1_row).Value = 1
                                    End If
                                    DataGridView4(3, mow_data1_row).Value = data_row11("unite1")

                                    ' In the multi-item paths, a missing or non-positive price
                                    ' clears the total even when the total column is being edited.
                                    ' A derived price on such a row then comes out as 0 divided by
                                    ' the quantity, which is 0.
                                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                        DataGridView4(4, mow_data1_row).Value = 0
                                        DataGridView4(5, mow_data1_row).Value = 0
                                    End If

                                    If zx = 4 Then
                                        DataGridView4(5, mow_data1_row).Value = DataGridView4(4, mow_data1_row).Value * DataGridView4(2, mow_data1_row).Value
                                    ElseIf zx = 5 Then
                                        DataGridView4(4, mow_data1_row).Value = Val(DataGridView4(5, mow_data1_row).Value) / Val(DataGridView4(2, mow_data1_row).Value)
                                    End If

                                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                                End If
                                ' After the first checked item is written in place, halh makes
                                ' every later item advance the pointer before its write.
                                halh = 1
                            Else
                                mow_data1_row = mow_data1_row + 1
                                f_name = ListView1.Items(i).SubItems(1).Text.Trim
                                strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView4(0, mow_data1_row).Value = data_row11("mnumber")
                                    DataGridView4(1, mow_data1_row).Value = data_row11("mname")
                                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView4(2, mow_data1_row).Value = 1
                                    End If
                                    DataGridView4(3, mow_data1_row).Value = data_row11("unite1")

                                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                        DataGridView4(4, mow_data1_row).Value = 0
                                        DataGridView4(5, mow_data1_row).Value = 0
                                    End If

                                    If zx = 4 Then
                                        DataGridView4(5, mow_data1_row).Value = DataGridView4(4, mow_data1_row).Value * DataGridView4(2, mow_data1_row).Value
                                    ElseIf zx = 5 Then
                                        DataGridView4(4, mow_data1_row).Value = Val(DataGridView4(5, mow_data1_row).Value) / Val(DataGridView4(2, mow_data1_row).Value)
                                    End If

                                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                                End If
                            End If
                        End If
                    Next
                Else
                    For i = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(i).Checked = True Then
                            If halh = 0 Then
                                f_name = ListView1.Items(i).SubItems(1).Text.Trim
                                strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView4(0, mow_data1_row).Value = data_row11("mnumber")
                                    DataGridView4(1, mow_data1_row).Value = data_row11("mname")
                                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView4(2, mow_data1_row).Value = 1
                                    End If
                                    DataGridView4(3, mow_data1_row).Value = data_row11("unite1")

                                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                        DataGridView4(4, mow_data1_row).Value = 0
                                        DataGridView4(5, mow_data1_row).Value = 0
                                    End If

                                    If zx = 4 Then
                                        DataGridView4(5, mow_data1_row).Value = DataGridView4(4, mow_data1_row).Value * DataGridView4(2, mow_data1_row).Value
                                    ElseIf zx = 5 Then
                                        DataGridView4(4, mow_data1_row).Value = Val(DataGridView4(5, mow_data1_row).Value) / Val(DataGridView4(2, mow_data1_row).Value)
                                    End If

                                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                                End If
                                mow_data1_row = cr14
                                halh = 1
                            Else
                                If i = 0 Then
                                    If mow_data1_row > 0 Then
                                        mow_data1_row = mow_data1_row - 1
                                    End If
                                Else
                                    mow_data1_row = mow_data1_row + 1
                                End If
                                f_name = ListView1.Items(i).SubItems(1).Text.Trim
                                strsql11 = "select * from treetable1 where mchek = 1 and mname = @mname "
                                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", If(f_name, ""))
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView4(0, mow_data1_row).Value = data_row11("mnumber")
                                    DataGridView4(1, mow_data1_row).Value = data_row11("mname")
                                    If Val(DataGridView4(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView4(2, mow_data1_row).Value = 1
                                    End If
                                    DataGridView4(3, mow_data1_row).Value = data_row11("unite1")

                                    If Val(DataGridView4(4, mow_data1_row).Value) <= 0 Then
                                        DataGridView4(4, mow_data1_row).Value = 0
                                        DataGridView4(5, mow_data1_row).Value = 0
                                    End If

                                    If zx = 4 Then
                                        DataGridView4(5, mow_data1_row).Value = DataGridView4(4, mow_data1_row).Value * DataGridView4(2, mow_data1_row).Value
                                    ElseIf zx = 5 Then
                                        DataGridView4(4, mow_data1_row).Value = Val(DataGridView4(5, mow_data1_row).Value) / Val(DataGridView4(2, mow_data1_row).Value)
                                    End If

                                    DataGridView4(6, mow_data1_row).Value = ComboBox2.Text
                                End If
                            End If
                        End If
                    Next
                End If
                If CheckBox1.Checked = True Then
                    GroupBox3.Visible = False
                    lap1 = 0
                    TextBox10.Text = ""
                    ListView1.Items.Clear()
                    DataGridView4.Enabled = True
                    DataGridView4.Select()
                    DataGridView4.Focus()
                    DataGridView4.CurrentCell = DataGridView4.Rows(mow_data1_row).Cells(2)
                    Call refdata()
                    Exit Sub
                Else
                    ' The pointer always moves one past the last row used, and all ticks are
                    ' cleared for the next pick.
                    mow_data1_row = mow_data1_row + 1
                    For i = 0 To ListView1.Items.Count - 1
                        ListView1.Items(i).Checked = False
                    Next
                End If
            End If
            If lap1 = 0 Then
                lap1 = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2195")
        Finally
            ' refdata runs on every exit from this block: after an error, after a normal pass, and
            ' after the one-shot path, which has already called it once.
            Call refdata()
            Me.Cursor = Cursors.Default
        End Try

    End Sub 'تحديد عناصر خامات 3  
End Class
