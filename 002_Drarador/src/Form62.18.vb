' Loads the stock movements of the material in selected_mat into DataGridView1, oldest first, with
' a running balance and totals for incoming, outgoing and net quantity. lode_haraka1 does the
' loading and runs again whenever the warehouse or view choice changes. When the user releases the
' mouse over a row, the handler reads that row's kind and number and sets the text of
' ToolStripMenuItem6. For transfer kinds it first checks the transfer against strmov. A click on
' that menu item then reads the kind back out of the text, stores the row number in the shared
' field number and opens the form for that kind. The remaining handlers show or hide filter
' controls and drive the pick lists beside TextBox16 and TextBox4.
Imports System.Math
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces TextBox19 with the value new_id builds from the trimmed TextBox16 text, the current
    ''' TextBox19 text and the letter "M".
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        TextBox19.Text = new_id(TextBox16.Text.Trim(), TextBox19.Text.Trim(), "M")
    End Sub
    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        TreeView1.ExpandAll()
    End Sub
    ''' <summary>
    ''' Escape closes the pick list, empties TextBox16 and puts the cursor back in it so the user
    ''' can type a new search. Enter is sent to the double-click handler so the keyboard and the
    ''' mouse pick an item the same way.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox16.Text = ""
            TextBox16.Select()
            TextBox16.Focus()
        End If
        If e.KeyChar = ChrW(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Gives the rows alternating background colours, starting with Lavender on row 0. x remembers
    ''' the colour of the previous row, so rows 0, 1, 2 and 3 come out Lavender, Ivory, Lavender and
    ''' Ivory. An empty grid skips the loop.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim x As Integer
        Try

            For i As Integer = 0 To dgv.Rows.Count - 1 Step 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    x = 1
                Else
                    If x = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        x = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        x = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers of real data rows and widens the header column
    ''' to 60 pixels so the numbers fit.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 60
            Dim i As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                ' The new-row placeholder gets no number, so the count matches the data rows.
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = i.ToString()
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Numbers the rows of dgv from 1 and skips the new-row placeholder; the header width is set on
    ''' dgv.
    ''' </summary>
    Sub AutoNumberDataGridRows2(ByVal dgv As DataGridView)
        Try
            ' This header column is 5 pixels narrower than the one AutoNumberDataGridRows sets.
            dgv.RowHeadersWidth = 55
            Dim i As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = i.ToString()
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2509")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 from the movement table of selected_mat. The table name is
    ''' selected_mat passed through Modify_table three times, and it is pasted straight into the SQL
    ''' text. Rows come back ordered by bdate, bkind and orderz, so the running balance follows the
    ''' order of the movements.
    ''' </summary>
    Sub lode_haraka1()
        Dim bkind As String
        Dim tar As Decimal
        Dim bnumber As Integer
        Dim bdate As String
        Dim amo As Integer
        Dim u As String
        Dim unite0 As String
        Dim a_in, a_out, num2 As Decimal
        Dim s1 As Decimal
        Dim v As Decimal
        Dim in2, c1 As Decimal
        Try
            ' With no material selected, the grid and the totals keep their previous contents.
            If selected_mat.Trim = "" Then
                Exit Sub
            End If
            name2 = Modify_table(selected_mat)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            mest = ComboBox5.Text.Trim
            kindd = ComboBox2.Text.Trim
            ' Choosing all warehouses leaves out the place filter. Any other choice keeps only the
            ' rows whose place equals the ComboBox5 text.
            If mest = "كل المستودعات" Then

                If kindd = "عرض الكل" Or kindd = "View all" Then

                    strSQL10 = "select * from " & name2 & " order by bdate,bkind,orderz "

                End If

            Else

                ' A query is built only for the show-all choice in ComboBox2 ("View all" in English,
                ' as Form62.13 sets it). For any other choice
                ' strSQL10 keeps whatever the previous load left in it.
                If kindd = "عرض الكل" Or kindd = "View all" Then
                    strSQL10 = "select * from " & name2 & " where place = @place order by bdate,bkind,orderz "
                End If

            End If


            ' If the first fill throws, insert_table is called with the table name and the same
            ' query runs once more. If that second attempt also fails, the outer Catch reports it.
            Try
                data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                data_adapter10.SelectCommand.Parameters.AddWithValue("@place", mest)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                kk10 = data_set10.Tables(0).Rows.Count - 1
            Catch ex As Exception
                insert_table(name2)
                data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                data_adapter10.SelectCommand.Parameters.AddWithValue("@place", mest)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                kk10 = data_set10.Tables(0).Rows.Count - 1
            End Try
            ' Clearing the grid first is what makes row i of the data set land in grid row i after
            ' each Rows.Add.
            DataGridView1.Rows.Clear()

            in2 = 0
            c1 = 0
            ' Column19 is shown only when the shared flag bas1 equals 1.
            If bas1 = 1 Then
                Column19.Visible = True
            Else
                Column19.Visible = False
            End If
            ' kk10 is the row count minus one, so an empty result gives -1 and the loop body never
            ' runs.
            For i As Integer = 0 To kk10 Step 1
                data_row10 = data_set10.Tables(0).Rows(i)
                DataGridView1.Rows.Add()
                bdate = data_row10.Item("bdate")
                bkind = data_row10.Item("bkind")
                bnumber = data_row10.Item("bnumber")
                ' Val returns 0 when the text has no leading number. A blank amo or ppu therefore
                ' shows as 0 instead of raising an error.
                amo = Val(data_row10.Item("amo"))
                u = data_row10.Item("unite")
                s1 = Val(data_row10.Item("ppu"))
                a_in = data_row10.Item("a_in")
                a_out = data_row10.Item("a_out")
                ' Sale kinds show lpay as the unit price, and the listed purchase, opening, return
                ' and import kinds show lsel. Any other kind falls back to lpay.
                If bkind = "مبيع نقدي" Or bkind = "مبيع آجل" Then
                    unpric = data_row10.Item("lpay")
                ElseIf bkind = "شراء نقدي" Or bkind = "شراء آجل" Or bkind = "أول مدة" Or bkind = "مرتجع مبيع نقدي" Or bkind = "مرتجع مبيع آجل" Or bkind = "مرتجع شراء نقدي" Or bkind = "مرتجع شراء آجل" Or bkind = "فاتورة استيراد" Then
                    unpric = data_row10.Item("lsel")
                Else
                    unpric = data_row10.Item("lpay")
                End If
                v = Val(data_row10.Item("ppu3"))
                ' in2 and c1 add up all incoming and outgoing quantities so far, and num2 is the
                ' balance after this row. For example, a first row with a_in 10 and a second with
                ' a_out 4 show balances of 10 and then 6.
                in2 = in2 + a_in
                c1 = c1 + a_out
                num2 = in2 - c1
                tar = data_row10.Item("mmed")
                DataGridView1.Item(0, i).Value = bdate

                DataGridView1.Item(1, i).Value = bkind
                DataGridView1.Item(2, i).Value = bnumber
                DataGridView1.Item(3, i).Value = amo
                DataGridView1.Item(4, i).Value = v
                DataGridView1.Item(5, i).Value = u
                DataGridView1.Item(6, i).Value = s1
                DataGridView1.Item(7, i).Value = a_in.ToString(countn)
                DataGridView1.Item(8, i).Value = a_out.ToString(countn)
                DataGridView1.Item(9, i).Value = num2.ToString(countn)
                ' Looks up the checked treetable1 entry for the material to get its unit for
                ' column 10.
                strSQL12 = "select * from treetable1 where mchek = 1 and mcom = @mcom "
                data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@mcom", selected_mat)
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
                ' kk12 = 0 means exactly one row matched. With no match or with several matches,
                ' column 10 stays empty for this row.
                If kk12 = 0 Then

                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    unite0 = data_row12.Item("unite1")
                    DataGridView1.Item(10, i).Value = unite0
                End If

                DataGridView1.Item(11, i).Value = unpric.ToString(countn)
                DataGridView1.Item(12, i).Value = tar.ToString(countn)
                DataGridView1.Rows(i).Cells("Column43").Value = data_row10.Item("place")
                DataGridView1.Rows(i).Cells("Column44").Value = data_row10.Item("mat19")
            Next

            ' A zero total is written as a plain 0. Any other total is formatted with countf.
            If in2 = 0 Then
                Label114.Text = 0
            Else
                Label114.Text = Format(in2, countf)
            End If
            If c1 = 0 Then
                Label122.Text = 0
            Else
                Label122.Text = Format(c1, countf)
            End If
            If num2 = 0 Then
                Label121.Text = 0
            Else
                Label121.Text = Format(num2, countf)
            End If

            ' Colouring and numbering run after every row has been added, so they cover the full
            ' grid.
            coloring_rows_DataGridView(DataGridView1)

            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2451")
        End Try
    End Sub
    ''' <summary>
    ''' Prepares the context menu for the row under the cursor. Transfer rows are first checked
    ''' against strmov. The menu text is then set to the fixed Arabic word, a space, the kind and
    ''' the number, which is the layout ToolStripMenuItem6_Click depends on.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp

        Try
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If


            Dim colIndex As Integer
            Dim row As Integer

            ' Reading the current cell throws when the grid has no current row, and the handler
            ' then just returns.
            Try

                colIndex = DataGridView1.CurrentCell.ColumnIndex
                Dim ss1 As Integer = DataGridView1.CurrentRow.Index
                Dim ss As String = ss1.ToString
                row = Int32.Parse(ss)
            Catch ex As Exception
                Exit Sub
            End Try
            Dim accname As String = Label27.Text.Trim
            Dim kind4 As String
            Dim num3 As String
            ' A row whose kind or number cell is empty has no value to call ToString on, so the
            ' handler returns without touching the menu.
            Try
                kind4 = DataGridView1.Item(1, row).Value.ToString
                num3 = DataGridView1.Item(2, row).Value.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            ' Only the two transfer kinds, outgoing and incoming, are checked against strmov.
            If kind4 = "مناقلة إخراج" Or kind4 = "مناقلة إدخال" Then
                strSQL16 = "select * from strmov where strmov1 = @strmov1 "

                data_adapter16 = New SqlDataAdapter(strSQL16, CSUD)
                ' strmov is matched on the row number after Modify_num, while the account table
                ' below is matched on the raw num3.
                data_adapter16.SelectCommand.Parameters.AddWithValue("@strmov1", Modify_num(num3))
                data_set16 = New DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1
                ' If no strmov row has this number, each row of the account table built from
                ' Label27 that is of either transfer kind with this number has its serial passed
                ' to delet_record10.
                If kk16 < 0 Then
                    acount1 = Modify_table(accname)
                    acount1 = Modify_table(acount1)
                    acount1 = Modify_table(acount1)
                    Dim kind2 As String = "مناقلة إخراج"
                    Dim kind3 As String = "مناقلة إدخال"

                    ' AND binds tighter than OR in SQL, so the condition reads as (outgoing kind
                    ' and number) or (incoming kind and number).
                    strSQL17 = "select * from " & acount1 & " where bkind = @kind2 and bnumber = @bnumber or bkind = @kind3 and bnumber = @bnumber"
                    data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
                    data_adapter17.SelectCommand.Parameters.AddWithValue("@kind2", kind2)
                    data_adapter17.SelectCommand.Parameters.AddWithValue("@kind3", kind3)
                    data_adapter17.SelectCommand.Parameters.AddWithValue("@bnumber", num3)
                    data_set17 = New DataSet
                    data_adapter17.Fill(data_set17)
                    kk17 = data_set17.Tables(0).Rows.Count - 1

                    ' kk17 is the count minus one, so when nothing matches, delet_record10 is
                    ' never called.
                    For rr = 0 To kk17
                        data_row17 = data_set17.Tables(0).Rows(rr)
                        ser = data_row17.Item("serial")
                        delet_record10(acount1, "serial", ser)

                    Next

                ElseIf kk16 = 0 Then
                    ' With exactly one strmov row, the same serials go to delet_record10 only when
                    ' that row's strmov5 does not equal the Label27 text. With two or more strmov
                    ' rows, nothing is passed on.
                    strSQL18 = "select * from strmov where strmov1 = @strmov1 and strmov5 = @strmov5 "
                    data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
                    data_adapter18.SelectCommand.Parameters.AddWithValue("@strmov1", Modify_num(num3))
                    data_adapter18.SelectCommand.Parameters.AddWithValue("@strmov5", accname)
                    data_set18 = New DataSet
                    data_adapter18.Fill(data_set18)
                    kk18 = data_set18.Tables(0).Rows.Count - 1
                    If kk18 < 0 Then
                        acount1 = Modify_table(accname)
                        acount1 = Modify_table(acount1)
                        acount1 = Modify_table(acount1)
                        Dim kind2 As String = "مناقلة إخراج"
                        Dim kind3 As String = "مناقلة إدخال"

                        strSQL17 = "select * from " & acount1 & " where bkind = @kind2 and bnumber = @bnumber or bkind = @kind3 and bnumber = @bnumber"
                        data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
                        data_adapter17.SelectCommand.Parameters.AddWithValue("@kind2", kind2)
                        data_adapter17.SelectCommand.Parameters.AddWithValue("@kind3", kind3)
                        data_adapter17.SelectCommand.Parameters.AddWithValue("@bnumber", num3)
                        data_set17 = New DataSet
                        data_adapter17.Fill(data_set17)
                        kk17 = data_set17.Tables(0).Rows.Count - 1

                        For rr = 0 To kk17
                            data_row17 = data_set17.Tables(0).Rows(rr)
                            ser = data_row17.Item("serial")
                            delet_record10(acount1, "serial", ser)

                        Next
                    End If
                End If
            End If

            ' The prefix "إظهار " is 6 characters long, so the kind always starts at index 6 of
            ' this text.
            ToolStripMenuItem6.Text = "إظهار " & kind4 & " " & num3
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2262")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the kind out of the menu text starting at index 6, sets the shared field number from
    ''' column 2 of the current row and opens the form for that kind. The kinds are tested from
    ''' shortest to longest. If the text runs out before a test's length is reached, Substring
    ''' throws and the Catch shows the message.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Try
            Dim colIndex As Integer

            colIndex = DataGridView1.CurrentCell.ColumnIndex
            Dim ss1 As Integer = DataGridView1.CurrentRow.Index
            Dim ss As String = ss1.ToString
            Dim row As Integer = CInt(ss)

            ' An empty menu text means no row has been prepared yet, so nothing opens.
            If ToolStripMenuItem6.Text = "" Then

                Exit Sub
            End If
            ' For example, kind "دفع" with number 12 gives "إظهار دفع 12", and Substring(6, 3)
            ' returns "دفع".
            If ToolStripMenuItem6.Text.Substring(6, 3) = "دفع" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form6
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 3) = "قبض" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form8
                show_pay.Show()

            ElseIf ToolStripMenuItem6.Text.Substring(6, 3) = "قيد" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form120
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 5) = "يومية" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form9
                show_pay.Show()

            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "أول مدة" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form80
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "ميزانية" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form14
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 7) = "افتتاحي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form20
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 8) = "شراء آجل" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form115
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 8) = "مبيع آجل" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form103
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 9) = "شراء نقدي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form115
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 9) = "مبيع نقدي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form103
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 12) = "مناقلة إدخال" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form66
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 12) = "مناقلة إخراج" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form66
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 14) = "مرتجع شراء آجل" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form241
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 14) = "مرتجع مبيع آجل" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form176
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 15) = "مرتجع شراء نقدي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form241
                show_pay.Show()
            ElseIf ToolStripMenuItem6.Text.Substring(6, 15) = "مرتجع مبيع نقدي" Then
                number = DataGridView1.Item(2, row).Value.ToString
                Dim show_pay As New Form176
                show_pay.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1685")
        End Try

    End Sub
    ''' <summary>
    ''' Changing the warehouse reloads the movements with the new place filter.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        lode_haraka1()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim branches As New Form79
        branches.Show()
    End Sub
    ''' <summary>
    ''' Changing the view choice reloads the movements. The query used depends on the existing note
    ''' inside lode_haraka1.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        lode_haraka1()
    End Sub
    ''' <summary>
    ''' This choice and the one for RadioButton7 hide every extra input and disable both group
    ''' boxes.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            Label30.Visible = False
            TextBox4.Visible = False
            ListBox3.Visible = False
            Label40.Visible = False
            Label197.Visible = False
            TextBox56.Visible = False
            ListBox5.Visible = False
            Label196.Visible = False
            GroupBox1.Enabled = False
            GroupBox7.Enabled = False
        End If
    End Sub
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton7.Checked = True Then
            Label30.Visible = False
            TextBox4.Visible = False
            ListBox3.Visible = False
            Label40.Visible = False
            Label197.Visible = False
            TextBox56.Visible = False
            ListBox5.Visible = False
            Label196.Visible = False
            GroupBox1.Enabled = False
            GroupBox7.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same hiding as RadioButton1, except that GroupBox1 is enabled.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            Label30.Visible = False
            TextBox4.Visible = False
            ListBox3.Visible = False
            Label40.Visible = False
            Label197.Visible = False
            TextBox56.Visible = False
            ListBox5.Visible = False
            Label196.Visible = False
            GroupBox1.Enabled = True
            GroupBox7.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Shows TextBox4, TextBox56 and their labels, but keeps both pick lists hidden and leaves the
    ''' enabled state of both group boxes as the previous choice set it.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            Label30.Visible = True
            TextBox4.Visible = True
            ListBox3.Visible = False
            Label40.Visible = True
            Label197.Visible = True
            TextBox56.Visible = True
            ListBox5.Visible = False
            Label196.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same hiding as RadioButton1, except that GroupBox7 is enabled.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked = True Then
            Label30.Visible = False
            TextBox4.Visible = False
            ListBox3.Visible = False
            Label40.Visible = False
            Label197.Visible = False
            TextBox56.Visible = False
            ListBox5.Visible = False
            Label196.Visible = False
            GroupBox1.Enabled = False
            GroupBox7.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen list item into TextBox4, hides the list and returns the cursor to the text
    ''' box.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.DoubleClick
        TextBox4.Text = ListBox3.SelectedItem
        ListBox3.Visible = False
        TextBox4.Select()
        TextBox4.Focus()
    End Sub
    ''' <summary>
    ''' Selecting the first item on entry means pressing Enter right away still has an item to copy.
    ''' </summary>
    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Enter
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter acts like a double-click, and Escape hides the list and selects the text in TextBox4
    ''' for retyping.
    ''' </summary>
    Private Sub ListBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox3.KeyPress
        If e.KeyChar = ChrW(13) Then
            ListBox3_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox3.Visible = False
            TextBox4.Focus()
            TextBox4.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Enter runs the same code as leaving TextBox4, so the typed value is processed without moving
    ''' focus.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox4_Leave(sender, e)
        End If
        ' Escape hides the pick list if it is open and always clears TextBox4.
        If e.KeyChar = ChrW(27) Then ' حين الضغط على زر الهروب

            If ListBox3.Visible = True Then
                ListBox3.Visible = False
            ElseIf ListBox3.Visible = True Then
                ListBox3.Visible = False
            End If

            TextBox4.Text = ""

        End If
    End Sub
End Class
