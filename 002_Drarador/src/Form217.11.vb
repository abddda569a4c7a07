' Handles a multi-line record screen whose data lives in the drarador39 table, where each record
' number (taa01) owns one row per item line. The first, previous, next and last buttons and the
' number box all end in lod_card. lod_card either fills the header controls and the grid from the
' stored rows, or resets the screen for a new record with that number. A live search and a
' find-next button walk the grid rows by code or name, sharing the index of the last hit in mtgg
' so that repeated clicks continue past it. The three search-mode radio buttons store their choice
' and, like TextBox10, hand off to Process4_Exited.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing.Printing
Partial Public Class Form217
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the grid through lap_datagridveiw1, then scans rows 0 to cr11. It stops at the
    ''' first row whose Column1 code or Column2 name contains the trimmed search text, selects that
    ''' row, scrolls it to the top and stores its index in mtgg for Button5. An empty search box
    ''' matches row 0, since any string contains the empty string.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        Try
            lap_datagridveiw1()
            DataGridView1.ClearSelection()
            For idx As Integer = 0 To cr11
                i_kode = DataGridView1.Rows(idx).Cells("Column1").Value.ToString()
                i_name = DataGridView1.Rows(idx).Cells("Column2").Value.ToString()

                If i_kode.Trim().Contains(TextBox5.Text.Trim()) Then
                    DataGridView1.Rows(idx).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = idx
                    mtgg = idx
                    Exit For
                ElseIf i_name.Trim().Contains(TextBox5.Text.Trim()) Then
                    DataGridView1.Rows(idx).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = idx
                    mtgg = idx
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            ' MsgBox style 48 shows the exclamation icon, and the code in the title tells which
            ' handler failed.
            MsgBox(ex.Message, 48, "DorroRio - A2553")
        End Try
    End Sub

    ''' <summary>
    ''' Find-next uses the same matching as TextBox5_TextChanged, but skips rows at or before mtgg,
    ''' so each click moves to the next hit. Example with rows 0..10, matches at 2 and 7, and mtgg
    ''' at 2: the click selects row 7 and sets mtgg to 7. The next click finds nothing and resets
    ''' mtgg to -1, and the one after selects row 2 again.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            lap_datagridveiw1()

            For idx As Integer = 0 To cr11

                ' A hit on the last row exits the loop before the wrap check below, so mtgg stays
                ' at cr11. The following click has nothing after it to scan, so it is the one that
                ' wraps.
                If idx > mtgg Then
                    i_kode = DataGridView1.Rows(idx).Cells("Column1").Value.ToString()
                    i_name = DataGridView1.Rows(idx).Cells("Column2").Value.ToString()
                    If i_kode.Trim().Contains(TextBox5.Text.Trim()) Then
                        DataGridView1.Rows(idx).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = idx
                        mtgg = idx
                        Exit For
                    ElseIf i_name.Trim().Contains(TextBox5.Text.Trim()) Then
                        DataGridView1.Rows(idx).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = idx
                        mtgg = idx
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If

                ' When the scan reaches the last row without a match, the grid scrolls to the top
                ' and mtgg becomes -1. The next click then starts at row 0.
                If idx = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2554")
        End Try
    End Sub

    ''' <summary>
    ''' tajahl is 1 during the call to ToolStripButton2_Click, so that handler can see it was
    ''' started from here. Afterwards tajahl stays 1 only when dkyf is also 1; otherwise it goes
    ''' back to 0.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        GroupBox22.Visible = False
        tajahl = 1
        ToolStripButton2_Click(sender, e)
        If tajahl = 1 And dkyf = 1 Then Exit Sub
        tajahl = 0
    End Sub

    ''' <summary>
    ''' Closes GroupBox22 without running ToolStripButton2_Click and returns focus to the grid.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        GroupBox22.Visible = False
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Loads the lowest record number: rows are read ordered by taa01, so row 0 holds the smallest.
    ''' With an empty table, ToolStripButton1_Click runs instead.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try

            strSQL4 = "select * from drarador39 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim tr1 As Integer
                tr1 = data_row4.Item("taa01")
                Call lod_card(tr1)
            Else
                Call ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4213")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the previous record. lod_card raises any number below 1 to 1, so pressing this at
    ''' record 1, or with non-numeric text where Val gives 0, reloads record 1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        Call lod_card(Val(ToolStripTextBox1.Text.Trim()) - 1)
    End Sub

    ''' <summary>
    ''' Loads the next record, capped by the highest taa01, taken from the last row of the ordered
    ''' read. Example: the highest is 12 and the box shows 12, so 13 exceeds the cap and nothing
    ''' loads. With an empty table limitn stays 0, so nothing loads.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            strSQL4 = "select * from drarador39 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim limitn As Integer
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                limitn = Val(data_row4.Item("taa01"))
            End If
            If limitn >= Val(ToolStripTextBox1.Text.Trim()) + 1 Then
                Call lod_card(Val(ToolStripTextBox1.Text.Trim()) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4215")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the last record: the final row of the ordered read carries the highest taa01. An empty
    ''' table falls back to ToolStripButton1_Click, as in ToolStripButton6_Click.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from drarador39 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim tr1 As Integer
                tr1 = data_row4.Item("taa01")
                Call lod_card(tr1)
            Else
                Call ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4214")
        End Try
    End Sub

#Region "A00 _ lod_card"


    ''' <summary>
    ''' Loads record t1 into the screen. When drarador39 has rows for t1, the header comes from the
    ''' last row and one grid row is filled per stored row. Otherwise the screen is cleared for a
    ''' new record numbered t1, stamped with the current user and the current date, and
    ''' ToolStripButton3, ToolStripSplitButton3 and ToolStripButton10 are disabled.
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)
        Try
            ' Emptying the grid first means rows of the previously shown record never remain,
            ' whichever branch runs.
            DataGridView1.Rows.Clear()

            If t1 <= 0 Then t1 = 1
            query3 = "select * from drarador39 where taa01 = @taa01 "
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            ' The number is bound as a string parameter rather than joined into the SQL text.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", CStr(t1))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' Each drarador39 row with this taa01 is one item line. The header fields below are
                ' copied from the last of those rows.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' Val normalises the stored number before it is shown, and now_number_bill keeps
                ' that same text as the current record number.
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                now_number_bill = ToolStripTextBox1.Text
                ToolStripLabel3.Text = data_row3.Item("taa31")
                ToolStripLabel9.Text = data_row3.Item("taa37")
                ToolStripLabel5.Visible = False
                DateTimePicker1.Text = data_row3.Item("taa27")
                ' DateTime.Parse throws if taa28 is not a readable date. The Catch then reports
                ' A4212, and the grid is left unfilled.
                DateTimePicker2.Value = DateTime.Parse(data_row3.Item("taa28"))
                TextBox2.Text = data_row3.Item("taa38")
                ComboBox10.Text = data_row3.Item("taa39")
                TextBox7.Text = data_row3.Item("taa23")
                ComboBox19.Text = data_row3.Item("taa40")
                TextBox3.Text = data_row3.Item("taa24")
                ComboBox2.Text = data_row3.Item("taa26")
                Label2.Text = data_row3.Item("taa33")
                Label47.Text = data_row3.Item("taa34")
                ToolStripComboBox2.Text = data_row3.Item("taa29")
                ToolStripComboBox4.Text = data_row3.Item("taa30")
                old_orderz = data_row3.Item("taa35")
                DomainUpDown1.Text = data_row3.Item("taa32")
                ' kk3 is the last row index, so kk3 + 1 rows are filled below and 49 more stay
                ' blank. Example: 3 stored lines give kk3 = 2, so 52 grid rows are added and 3 of
                ' them are filled.
                DataGridView1.Rows.Add(kk3 + 50)
                coloring_rows_DataGridView(DataGridView1)
                Call AutoNumberDataGridRows(DataGridView1)
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row3.Item("taa03")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row3.Item("taa04")
                    DataGridView1.Rows(i).Cells("Column15").Value = data_row3.Item("taa05")
                    DataGridView1.Rows(i).Cells("Column32").Value = data_row3.Item("taa43")
                    DataGridView1.Rows(i).Cells("Column7").Value = data_row3.Item("taa06")
                    DataGridView1.Rows(i).Cells("Column8").Value = data_row3.Item("taa41")
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row3.Item("taa08")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row3.Item("taa09")
                    DataGridView1.Rows(i).Cells("Column21").Value = data_row3.Item("taa10")
                    DataGridView1.Rows(i).Cells("Column22").Value = data_row3.Item("taa11")
                    DataGridView1.Rows(i).Cells("Column23").Value = data_row3.Item("taa12")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row3.Item("taa13")
                    ' The unit choices come from the last treetable1 row whose mname equals this
                    ' line's name (taa04): unite1, unite2 and unite3 are offered and taa14 is
                    ' selected. With no match, the cell gets no choices and no value.
                    Dim comboBoxSz As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")
                    strsql11 = "select * from treetable1 where mname = @mname "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row3.Item("taa04"))
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        comboBoxSz.Dispose()
                        comboBoxSz.Items.Add(data_row11.Item("unite1"))
                        comboBoxSz.Items.Add(data_row11.Item("unite2"))
                        comboBoxSz.Items.Add(data_row11.Item("unite3"))
                        comboBoxSz.Value = data_row3.Item("taa14")
                    End If
                    ' Column19 repeats the same lookup to offer trem25, trem28 and trem29 and to
                    ' select taa15, so each line runs two treetable1 queries.
                    Dim comboBoxSz1 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")
                    strsql11 = "select * from treetable1 where mname = @mname "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row3.Item("taa04"))
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        comboBoxSz1.Dispose()
                        comboBoxSz1.Items.Add(data_row11.Item("trem25"))
                        comboBoxSz1.Items.Add(data_row11.Item("trem28"))
                        comboBoxSz1.Items.Add(data_row11.Item("trem29"))
                        comboBoxSz1.Value = data_row3.Item("taa15")
                    End If


                    ' A blank taa16 shows the current date and time instead of leaving Column17
                    ' empty.
                    If data_row3.Item("taa16").ToString.Trim = "" Then
                        DataGridView1.Rows(i).Cells("Column17").Value = Now
                    Else
                        DataGridView1.Rows(i).Cells("Column17").Value = data_row3.Item("taa16")
                    End If


                    DataGridView1.Rows(i).Cells("Column11").Value = data_row3.Item("taa17")
                    DataGridView1.Rows(i).Cells("Column18").Value = data_row3.Item("taa18")
                    DataGridView1.Rows(i).Cells("Column26").Value = data_row3.Item("taa22")
                Next
                ToolStripButton3.Enabled = True
                ToolStripSplitButton3.Enabled = True
                ToolStripButton10.Enabled = True

            Else
                ' No stored rows, so the number is kept for a new record. ToolStripLabel5 is shown
                ' only in this case, ComboBox10 takes the bas656 value, and both total labels
                ' restart at "0".
                ToolStripTextBox1.Text = t1
                now_number_bill = ToolStripTextBox1.Text
                ToolStripLabel3.Text = user_name
                ToolStripLabel9.Text = ""
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now()
                DateTimePicker2.Value = Now()
                TextBox2.Text = ""
                ComboBox10.Text = bas656
                ComboBox19.Text = ""
                TextBox7.Text = ""
                TextBox3.Text = ""
                Label2.Text = "0"
                Label47.Text = "0"
                ToolStripComboBox2.Text = ""
                ToolStripComboBox4.Text = ""
                Call cler_datagrid()
                ToolStripButton3.Enabled = False
                ToolStripSplitButton3.Enabled = False
                ToolStripButton10.Enabled = False
                DomainUpDown1.Text = 1
            End If
            ' Reached after either branch, so ref() and add_fa = 1 apply to loaded and new records
            ' alike. An exception earlier in the method skips them.
            TextBox7.Select()
            TextBox7.Focus()
            ref()
            add_fa = 1
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4212")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Enter (character 13) loads the typed number; other keys only edit the box.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            Call lod_card(Val(ToolStripTextBox1.Text.Trim()))
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box also loads, so a number that is typed and then left takes effect without
    ''' Enter.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        Call lod_card(Val(ToolStripTextBox1.Text.Trim()))
    End Sub

#Region "TextBox10_TextChanged"

    ''' <summary>
    ''' Any edit in TextBox10 reruns Process4_Exited, the same routine the search-mode buttons call.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Call Process4_Exited(sender, e)
    End Sub
#End Region


    ''' <summary>
    ''' While Form_Load217 is 1, the handler neither saves nor calls Process4_Exited. It reads all
    ''' three buttons rather than its sender, so whichever one is checked is saved as 1, 2 or 3 and
    ''' copied to serch1.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If Form_Load217 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            ' The choice is written to the current user's VB settings under Drarador/ranom/flat55, so
            ' the search mode is remembered between runs.
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        Call Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Same body as RadioButton6_CheckedChanged. A switch raises CheckedChanged on both the button
    ''' being cleared and the one being checked, so the save and Process4_Exited can run twice, both
    ''' times with the same value.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If Form_Load217 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        Call Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Third copy of the same handler, so a change to the saved values or to serch1 has to be made
    ''' in all three.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If Form_Load217 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        Call Process4_Exited(sender, e)
    End Sub

End Class
