' Handles an invoice form's payment, row-editing, search and profit actions, reading item data
' from SQL Server. Handlers share variables rather than passing values: cr11, mtgg, i_kode, oCmd
' and the data_adapter/data_set fields. Loops that run to cr11 therefore call lap_datagridveiw1
' first, and Button5's search continues from the mtgg left by TextBox5. An item is looked up in
' treetable1 by code, then its movement table is queried under a name taken from its mcom column
' and passed through Modify_table. The database and calculation routines catch exceptions and show
' the message in a message box.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Partial Public Class Form130
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripButton10_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton10.Click
        Try
            ' An empty TextBox7 is filled from the toolbar number, and scub_exist records that
            ' this happened.
            If TextBox7.Text = "" Then

                scub_exist = 1
                TextBox7.Text = ToolStripTextBox1.Text.Trim

            End If


            ' VB's And binds tighter than Or, so this reads as (Arabic cash label and empty
            ' TextBox2) or (English cash label and empty TextBox2).
            If ComboBox1.Text = "نقدي" And TextBox2.Text.Trim = "" Or ComboBox1.Text = "Cash" And TextBox2.Text.Trim = "" Then

                Label98.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                ' The paid amount starts at 0, so Label102 first shows the full TextBox17 amount
                ' as remaining; for example, 150 - 0 gives 150.
                TextBox16.Text = 0
                Label102.Text = CDbl(Label99.Text) - CDbl(TextBox16.Text.Trim)
                Panel2.Visible = True

                If close_lan = "1" Then
                    Button6.Text = "إضافة"
                ElseIf close_lan = "2" Then
                    Button6.Text = "Save"

                ElseIf close_lan = "3" Then
                    Button6.Text = "إضافة"

                End If

                ' The grid is disabled while the centred Panel2 is open, and depk = 1 marks that
                ' the panel was opened from here.
                DataGridView1.Enabled = False
                Panel2.BringToFront()
                Panel2.Top = (Me.Height / 2) - (Panel2.Height / 2)
                Panel2.Left = (Me.Width / 2) - (Panel2.Width / 2)
                Panel2.Select()
                TextBox16.Focus()
                depk = 1

            Else
                ' A cash sale with a value in TextBox2 is refused with a message and nothing is
                ' saved.
                If ComboBox1.Text = "نقدي" And TextBox2.Text.Trim <> "" Or ComboBox1.Text = "Cash" And TextBox2.Text.Trim <> "" Then

                    MsgBox("عذراً لايمكن حفظ فاتورة على دفعتين لزبون معلوم ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ElseIf ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then

                    Dim frd As New Form8
                    frd.Show()
                    frd.DateTimePicker1.Value = DateTimePicker1.Value
                    frd.DataGrid1.Select()
                    frd.DataGrid1.Focus()
                    ' Form8's grid is prefilled with the TextBox2 value and a description ending
                    ' in Val of the toolbar number; Val("125") gives 125, and non-numeric text
                    ' gives 0.
                    frd.DataGrid1(0, 1) = TextBox2.Text.Trim
                    frd.DataGrid1(0, 2) = "دفعة على الفاتورة رقم " & Val(ToolStripTextBox1.Text.Trim)
                    frd.TextBox2.Text = "دفعة على الفاتورة رقم " & Val(ToolStripTextBox1.Text.Trim)
                    frd.DataGrid1.Select()
                    frd.DataGrid1.Focus()
                    frd.DataGrid1.CurrentCell = New DataGridCell(0, 0)

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1689")
        End Try
    End Sub


    Public Sub insert_record15(ByVal table_name As [String], ByVal t1 As [String], ByVal t2 As [String], ByVal t3 As [String], ByVal t4 As [String], ByVal t5 As [String], ByVal t6 As [String], ByVal t7 As [String], ByVal t8 As [String], ByVal t9 As [String], ByVal t10 As [String], ByVal t11 As [String], ByVal t12 As [String], ByVal t13 As [String])
        ' oCmd gets a new connection here, and update_record22 later reuses whatever connection
        ' oCmd holds.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim strsql9 As [String] = "insert into " & table_name & " values ( " & "@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13" & ")"
        Dim insert_row9 As SqlCommand = New SqlCommand(strsql9, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13}
        For k As Integer = 0 To values.Length - 1
            insert_row9.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            insert_row9.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4183")
        Finally
            ' The connection is closed in Finally, so it is released even when the insert fails.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets pro6 to t1 on every row whose mcom equals t2, using the connection that oCmd currently
    ''' holds rather than creating one.
    ''' </summary>
    Sub update_record22(ByVal table_name As [String], ByVal t1 As [String], ByVal t2 As [String])
        Dim strsq0 As [String] = "update " & table_name & " set  " & " pro6 = @t1 where mcom = @t2 "
        Dim update_row0 As SqlCommand = New SqlCommand(strsq0, oCmd.Connection)
        update_row0.Parameters.AddWithValue("@t1", If(t1, ""))
        update_row0.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            update_row0.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1097")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)


        ' ucbos = 0 blocks access to Form104 before any state is set.
        If ucbos = 0 Then
            MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            Return

        End If

        Dim frm As New Form104
        ' tex10 is assigned before ShowDialog, so the value is already in place while the modal
        ' form runs.
        tex10 = TextBox10.Text.Trim
        frm.ShowDialog()

    End Sub
    Private Sub Label11_Click(sender As System.Object, e As System.EventArgs) Handles Label11.Click
        new_name10 = ""
        ftt = 1
        Form102.ShowDialog()


    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs)
        If sbar = 1 Then
            lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()

            ' Moves the cursor to Column1 of the row after index cr11. Rows raises an exception if
            ' that index is past the last row, and nothing here catches it.
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

        End If
    End Sub
    Private Sub ToolStripTextBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then

            ' Pressing Enter (Chr(13)) runs the same code as leaving the box.
            ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub
    Private Sub ToolStripMenuItem15_Click(sender As System.Object, e As System.EventArgs)
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        ' Inserting or removing a row shifts indices, so colours and row numbers are rebuilt after
        ' each change.
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    Private Sub ToolStripMenuItem16_Click(sender As System.Object, e As System.EventArgs)
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu + 1)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    Private Sub ToolStripMenuItem17_Click(sender As System.Object, e As System.EventArgs)
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)

    End Sub

    ''' <summary>
    ''' Sums (Column7 value - cost) × Column3 value over the grid rows 0 to cr11. The cost is mmed
    ''' from the latest movement dated on or before the invoice date, converted to the row's unit.
    ''' </summary>
    Public Function gprofit()
        Dim table_name As String
        Dim priz As String
        Dim priz_name, unit1, unit2, unit3 As String
        Dim sub1, sub2 As Decimal
        Dim ttmp22, ttmp23, barc As String
        Try

            ttmp23 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            lap_datagridveiw1()
            Dim totq, totm, tota As Decimal
            totq = 0
            For r = 0 To cr11

                Try
                    priz = DataGridView1.Rows(r).Cells("Column7").Value.ToString
                    ttmp22 = DataGridView1.Rows(r).Cells("Column1").Value.ToString
                    dd = DataGridView1.Rows(r).Cells("Column4").Value.ToString
                    ' Rows with an empty code, or whose cells throw while being read, set pio = 1
                    ' and are skipped.
                    If ttmp22 = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch
                    pio = 1
                End Try

                If pio = 1 Then Continue For

                strsql11 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@code", ttmp22)
                data_set11 = New DataSet()
                data_adapter11.Fill(data_set11)

                kk11 = data_set11.Tables(0).Rows.Count - 1
                ' Only a code that matches exactly one treetable1 row is counted; zero matches
                ' (kk11 = -1) or several matches skip the row.
                If kk11 <> 0 Then Continue For

                data_row11 = data_set11.Tables(0).Rows(kk11)
                table_name = data_row11("mcom")
                table_name = Modify_table(table_name)
                table_name = Modify_table(table_name)
                table_name = Modify_table(table_name)
                unit1 = data_row11("unite1")
                unit2 = data_row11("unite2")
                unit3 = data_row11("unite3")
                sub1 = data_row11("sub1")
                sub2 = data_row11("sub2")
                ' Ordering by bdate then orderz makes the last row (index da3) the newest
                ' movement, whose mmed is used. If no rows are found, the cost is 0.
                query3 = "select * from " & table_name & " where bdate <= @bdate order by bdate,orderz "

                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", ttmp23)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1

                If da3 < 0 Then
                    mmed = 0
                Else
                    data_row3 = data_set3.Tables(0).Rows(da3)
                    mmed = data_row3("mmed")
                End If

                If bas22 = 1 Then
                    ' When bas22 = 1 the cost is divided by the TextBox1 value; a value of 0 there
                    ' makes the Decimal division throw, and the Catch shows the message.
                    mmed = mmed / Val(TextBox1.Text.Trim)
                End If


                If unit1 = dd Then
                    mmed = mmed * 1
                ElseIf unit2 = dd Then
                    ' A row in the second unit multiplies the cost by sub1; for example, mmed 2
                    ' and sub1 12 give 24. With a Column7 value of 30 and a Column3 value of 2,
                    ' the row then adds (30 - 24) × 2 = 12.
                    mmed = mmed * sub1
                ElseIf unit3 = dd Then
                    mmed = mmed * sub2
                End If
                tota = (priz - mmed) * DataGridView1.Rows(r).Cells("Column3").Value.ToString
                totq = totq + tota
            Next
            ' Formatting with countn and converting back to Decimal rounds the total to that
            ' format's precision.
            totq = totq.ToString(countn)
            Return totq
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2550")
        End Try
    End Function


    ''' <summary>
    ''' Looks up the item by the shared i_kode, sums a_in - a_out over movements dated on or before
    ''' t2, and divides by t3. For example, (10 - 4) + (5 - 0) = 11 divided by 2 gives 5.5. If the
    ''' code does not match exactly one item, 0 is returned. If t3 is 0 the division throws, and
    ''' after the Catch the function returns Nothing.
    ''' </summary>
    Public Function jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)
        Dim tot As Decimal
        Try
            strsql11 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
            data_adapter3 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@code", If(i_kode, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)

            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                Dim table_name As String
                table_name = data_row3("mcom")
                table_name = Modify_table(table_name)
                table_name = Modify_table(table_name)
                table_name = Modify_table(table_name)
                query3 = "select * from " & table_name & " where bdate <= @bdate order by bdate "
                data_adapter4 = New SqlDataAdapter(query3, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@bdate", If(t2, ""))
                data_set4 = New DataSet()
                data_adapter4.Fill(data_set4)
                Dim m33 As Integer = data_set4.Tables(0).Rows.Count - 1
                tot = 0.0
                For i = 0 To m33
                    data_row4 = data_set4.Tables(0).Rows(i)
                    tot = tot + data_row4("a_in") - data_row4("a_out")
                Next

                tot = tot / t3
                tot = tot.ToString(countn)
            End If
            Return tot
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2544")
        End Try
    End Function
    Private Sub ToolStripMenuItem20_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim fn As New Form35
            ' Form35 is shown only when umatmovs is nonzero and i_kode matches exactly one
            ' treetable1 row. It then receives that row's mcom.
            If umatmovs <> 0 Then
                strsql11 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
                data_adapter3 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@code", If(i_kode, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    fn.Show()
                    fn.TextBox1.Text = data_row3("mcom")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub
    Private Sub Label22_TextChanged(sender As System.Object, e As System.EventArgs) Handles Label22.TextChanged

    End Sub

    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox6.TextChanged
        ' TextBox17 and TextBox6 each hold Label22 minus the other, using Val, which treats
        ' non-numeric text as 0; for example, 100 and 30 give 70.
        TextBox17.Text = Val(Label22.Text) - Val(TextBox6.Text)

    End Sub

    Private Sub TextBox17_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox17.TextChanged
        Try
            Dim val2 As Decimal = Val(Label22.Text) - Val(TextBox17.Text)
            TextBox6.Text = CDbl(val2.ToString(countn))
            ' The caret is put back at the end so typing in TextBox17 continues after its text.
            TextBox17.SelectionStart = TextBox17.Text.Length
            TextBox17.SelectionLength = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2551")
        End Try
    End Sub

    Private Sub TextBox5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox5.TextChanged
        Try
            lap_datagridveiw1()
            DataGridView1.ClearSelection()
            For r As Integer = 0 To cr11
                i_kode = DataGridView1.Rows(r).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows(r).Cells("Column2").Value.ToString
                ' Selects and scrolls to the first row whose code or name contains the search
                ' text, and stores its index in mtgg for Button5. Empty search text matches row 0,
                ' because Contains("") is true.
                If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(r).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = r
                    mtgg = r
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(r).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = r
                    mtgg = r
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
        End Try
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Try
            lap_datagridveiw1()
            For r As Integer = 0 To cr11
                ' Only rows after mtgg are searched, so each press finds the next match.
                If r > mtgg Then
                    i_kode = DataGridView1.Rows(r).Cells("Column1").Value.ToString
                    i_name = DataGridView1.Rows(r).Cells("Column2").Value.ToString
                    If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(r).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = r
                        mtgg = r
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(r).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = r
                        mtgg = r
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                ' Reaching index cr11 scrolls to the top and sets mtgg = -1, so the next press
                ' starts again from row 0. A match on that last row exits the loop before this
                ' reset.
                If r = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try
    End Sub

    Private Sub Button51_Click_1(sender As System.Object, e As System.EventArgs) Handles Button51.Click
        ' Each click opens another modeless Form107.
        Dim f As New Form107
        f.Show()
    End Sub

    Private Sub Button52_Click(sender As System.Object, e As System.EventArgs) Handles Button52.Click
        ' Hides GroupBox23 without changing any other state.
        GroupBox23.Visible = False
    End Sub
End Class
