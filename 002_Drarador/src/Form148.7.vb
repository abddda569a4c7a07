' Item lookup and grid entry for this form. While GroupBox3 is shown, TextBox10, ComboBox5 and
' CheckBox5 drive a treetable1 search that fills ListView1. Enter or a double-click there goes on
' to Button1_Click, and Escape goes to Button2_Click, which hides the popup and clears the current
' row of a grid. get_price sets the form-level cost and d_price from a treetable1 row and a
' per-item table, choosing by bas3 and data_row11("pricing"); data_row11 is assigned by the search
' loop. TextBox7 runs a similar account search into ListBox6, which Button9 closes.
Imports System.Data.SqlClient
Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' lap1 is reset here; Button2_Click is also reached through Escape in ListView1_KeyPress.
        GroupBox3.Visible = False
        lap1 = 0
        ' Focus is a method call that tries to give the tab page focus and returns whether it
        ' succeeded. So this branch depends on that result, and TabPage4 is only tried when
        ' TabPage1 did not take focus.
        If TabPage1.Focus = True Then
            ' Columns 0 and 1 of row mow_data1_row are blanked, and the cursor goes back to column
            ' 1 of that row so the entry can be typed again.
            DataGridView1.Item(1, mow_data1_row).Value = ""
            DataGridView1.Item(0, mow_data1_row).Value = ""
            DataGridView1.Enabled = True
            DataGridView1.Select()
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(1)
        ElseIf TabPage4.Focus = True Then

            ' Same reset as for DataGridView1, using the same mow_data1_row index.
            DataGridView4.Item(1, mow_data1_row).Value = ""
            DataGridView4.Item(0, mow_data1_row).Value = ""
            DataGridView4.Enabled = True
            DataGridView4.Select()
            DataGridView4.CurrentCell = DataGridView4.Rows(mow_data1_row).Cells(1)
        End If
    End Sub


    ''' <summary>
    ''' Colours rows alternately: rows 0, 2 and 4 get Lavender and rows 1 and 3 get Ivory. lap123
    ''' records which colour the previous row got.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim lap123 As Integer
        Try
            Dim x1 As Integer
            ' Rows.Count includes the new-row placeholder when the grid shows one, so that row is
            ' coloured too.
            For x1 = 0 To dgv.Rows.Count - 1
                If x1 = 0 Then
                    dgv.Rows(x1).DefaultCellStyle.BackColor = Color.Lavender
                    lap123 = 1
                ElseIf lap123 = 1 Then
                    dgv.Rows(x1).DefaultCellStyle.BackColor = Color.Ivory
                    lap123 = 0
                Else
                    dgv.Rows(x1).DefaultCellStyle.BackColor = Color.Lavender
                    lap123 = 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1-based numbers into the row headers. With 250 added rows plus the new row, the
    ''' headers read 1 to 250 and the new row stays unnumbered.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim value As Integer
        Try
            dgv.RowHeadersWidth = 65
            value = 1
            For Each row As DataGridViewRow In dgv.Rows
                ' Only data rows advance the counter, so the numbering has no gaps.
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = value.ToString()
                    value = value + 1
                Else
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds three grids with fixed row counts: 250, 150 and 150. Colouring and numbering must
    ''' run after Rows.Add, because both only loop over rows that already exist.
    ''' </summary>
    Sub cler_datagrid()
        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add(250)
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
        DataGridView3.Rows.Clear()
        DataGridView3.Rows.Add(150)
        Call coloring_rows_DataGridView(DataGridView3)
        Call AutoNumberDataGridRows(DataGridView3)
        DataGridView4.Rows.Clear()
        DataGridView4.Rows.Add(150)
        Call coloring_rows_DataGridView(DataGridView4)
        Call AutoNumberDataGridRows(DataGridView4)


    End Sub

    ''' <summary>
    ''' Looks up item t1 and sets cost and d_price. When the lookup does not find exactly one row,
    ''' neither value is assigned, so both keep their earlier values.
    ''' </summary>
    Sub get_price(t1 As String)
        Try


            ' The item name is passed as a parameter, and only rows with mchek = 1 are considered.
            strSQL12 = "select * from treetable1 where mchek = 1 and mname = @t1 "
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", t1)
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' kk12 is Count - 1, so 0 means exactly one match. Zero matches (-1) or duplicate
            ' names (1 or more) skip all pricing.
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' The name of the item's own table comes from mcom after three passes through
                ' Modify_table. It is then joined straight into the SQL text, so it must form a
                ' valid table name.
                name2 = Modify_table(data_row12("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' Ordering by bdate and then orderz puts the latest entry last. Index kk13
                ' therefore reads the newest row.
                strSQL13 = "select * from " & name2 & " order by bdate,orderz"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                ' An empty item table gives cost 0, which later turns every markup price into 0.
                If kk13 < 0 Then
                    cost = 0
                Else
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    cost = data_row13("mmed")
                End If
                ' bas3 values 0 to 5 pick columns pro6 down to pro1, in reverse order. pricing "0"
                ' takes that column as a fixed price. pricing "1" treats it as a percentage markup
                ' on cost: cost 200 with pro6 15 gives 200 + 3000 / 100 = 230. Any other pricing
                ' value leaves d_price unchanged.
                If bas3 = 0 Then
                    ' data_row11 is not set in this method. It holds whichever row the TextBox10
                    ' search loop left there.
                    If data_row11("pricing") = "0" Then
                        d_price = data_row12("pro6")
                    ElseIf data_row11("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro6")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf bas3 = 1 Then
                    If data_row11("pricing") = "0" Then
                        d_price = data_row12("pro5")
                    ElseIf data_row11("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro5")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf bas3 = 2 Then
                    If data_row11("pricing") = "0" Then
                        d_price = data_row12("pro4")
                    ElseIf data_row11("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro4")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf bas3 = 3 Then
                    If data_row11("pricing") = "0" Then
                        d_price = data_row12("pro3")
                    ElseIf data_row11("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro3")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf bas3 = 4 Then
                    If data_row11("pricing") = "0" Then
                        d_price = data_row12("pro2")
                    ElseIf data_row11("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro2")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf bas3 = 5 Then
                    If data_row11("pricing") = "0" Then
                        d_price = data_row12("pro1")
                    ElseIf data_row11("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro1")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf bas3 = 6 Then
                    ' Mode 6 reads the item table again, filtered to the two bkind values in
                    ' k_name1 and k_name2. It takes ppu from the latest of those rows, or 0 if
                    ' there are none.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf bas3 = 7 Then
                    ' Mode 7 uses the latest mmed found above as the price.
                    d_price = cost
                ElseIf bas3 = 8 Then
                    ' Mode 8 works like mode 6 but filters on a different pair of bkind values.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf bas3 = 9 Then


                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
            Exit Sub
        End Try



    End Sub

    ''' <summary>
    ''' Changing the match mode re-runs the search at once.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        TextBox10_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Changing the ComboBox5 filter re-runs the search at once.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        TextBox10_TextChanged(sender, e)
    End Sub


    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Button1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter (13) confirms the selection through Button1_Click, and Escape (27) cancels through
    ''' Button2_Click.
    ''' </summary>
    Private Sub ListView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView1.KeyPress
        If e.KeyChar = Chr(13) Then

            Button1_Click(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            Button2_Click(sender, e)
        End If
    End Sub


    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Try
            ' Searches only while GroupBox3 is shown, so text changes at other times do nothing.
            If GroupBox3.Visible = True Then

                Dim t1 As String, t2 As String

                t1 = Trim(ComboBox5.Text)
                t2 = Trim(TextBox10.Text)

                ' When CheckBox5 is checked, matches must start with t2; when it is not, t2 may
                ' appear anywhere. An empty t2 therefore matches every non-null value in either
                ' mode.
                If CheckBox5.Checked = True Then
                    If Trim(ComboBox5.Text) = "" Then
                        ' mchek = 1 is repeated in every OR branch because AND binds tighter than
                        ' OR. Each branch tests one of mname, mnumber, trem10 or trem11.
                        strsql11 = "select * from treetable1 where mchek = 1 and mname like @t2 + '%' or mchek = 1 and mnumber like @t2 + '%' or mchek = 1 and trem10 like @t2 + '%' or mchek = 1 and trem11 like @t2 + '%' order by mfraction"
                    Else

                        ' A non-empty ComboBox5 adds mprime = @t1 to each branch, so the search
                        ' stays inside that group.
                        strsql11 = "select * from treetable1 where mchek = 1 and mprime = @t1 and mname like @t2 + '%' or mchek = 1 and mprime = @t1 and mnumber like @t2 + '%' or mchek = 1 and mprime = @t1 and trem10 like @t2 + '%' or mchek = 1 and mprime = @t1 and trem11 like @t2 + '%' order by mfraction"
                    End If
                Else
                    If Trim(ComboBox5.Text) = "" Then
                        strsql11 = "select * from treetable1 where mchek = 1 and mname like '%' + @t2 + '%' or mchek = 1 and mnumber like '%' + @t2 + '%' or mchek = 1 and trem10 like '%' + @t2 + '%' or mchek = 1 and trem11 like '%' + @t2 + '%' order by mfraction"
                    Else
                        strsql11 = "select * from treetable1 where mchek = 1 and mprime = @t1 and mname like '%' + @t2 + '%' or mchek = 1 and mprime = @t1 and mnumber like '%' + @t2 + '%' or mchek = 1 and mprime = @t1 and trem10 like '%' + @t2 + '%' or mchek = 1 and mprime = @t1 and trem11 like '%' + @t2 + '%' order by mfraction"
                    End If
                End If

                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@t1", t1)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@t2", t2)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                ' With no rows, kk11 is -1: the loop does not run and Label31 shows 0.
                kk11 = data_set11.Tables(0).Rows.Count - 1
                ListView1.Items.Clear()

                For ii = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(ii)

                    ' The first column holds the 1-based position. The sub-items follow in the
                    ' order mname, unite1, mnumber, unite2, trem10, unite3, trem11.
                    Item = ListView1.Items.Add(ii + 1)
                    Item.SubItems.Add(data_row11("mname"))
                    Item.SubItems.Add(data_row11("unite1"))
                    Item.SubItems.Add(data_row11("mnumber"))
                    Item.SubItems.Add(data_row11("unite2"))
                    Item.SubItems.Add(data_row11("trem10"))
                    Item.SubItems.Add(data_row11("unite3"))
                    Item.SubItems.Add(data_row11("trem11"))

                Next


                Label31.Text = kk11 + 1

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
            Exit Sub
        End Try
    End Sub


    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Escape clears the text, which re-runs the search with an empty filter, and then closes
        ' the popup through Button9_Click.
        If e.KeyChar = Chr(27) Then
            TextBox7.Text = ""
            Button9_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Lists the acom of every treetable row whose acom contains the typed text, leaving out cchek
    ''' 2 and sorting by aname.
    ''' </summary>
    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        Try

            dd = TextBox7.Text.Trim
            ListBox6.Items.Clear()
            strSQL1 = "select * from treetable where acom like '%' + @dd + '%' AND cchek <> 2 order by aname asc"

            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' The single-row branch and the loop add the same value, so one match or many both
            ' list each acom. No match leaves ListBox6 empty.
            If kk2 = 0 Then


                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox6.Items.Add(data_row2("acom"))

            ElseIf kk2 > 0 Then

                For i = 0 To kk2


                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox6.Items.Add(data_row2("acom"))

                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2054")
            Exit Sub
        End Try
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        GroupBox2.Visible = False
        DataGridView3.Enabled = True
        DataGridView3.Focus()

        ' uu3 receives the row index as text and is later used as a row index again. The current
        ' row must exist when this runs.
        uu3 = DataGridView3.CurrentRow.Index.ToString()
        x2 = DataGridView3.CurrentCell.ColumnIndex


        ' Column 3 of the current row is blanked, and the cursor moves one column to the left.
        ' This needs the current column to be at least 1.
        DataGridView3.Item(3, uu3).Value = ""
        DataGridView3.CurrentCell = DataGridView3.Rows(uu3).Cells(x2 - 1)


    End Sub


End Class
