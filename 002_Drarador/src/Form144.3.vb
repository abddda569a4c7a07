' Handles saving and browsing contracts in the drarador012 table. A contract is one header row
' tagged رأس, plus one row per terms grid line (شروط) and one per notes grid line (ملاحظات), all
' written with the same contract number. Saving either numbers a new contract after the last taa01
' or deletes and rewrites every row of the number held in bba. Both paths join delet_record4 and
' insert_record_drarador012 to one transaction through the shared sqlTrans field. The first,
' previous, next and last buttons work out a target number and pass it to lod_card, which finds a
' header row with taa88 = 1 and hands its number to lood.
Imports System.Data.SqlClient
Imports System.Math
Imports JbsaPrintDataGridView

Partial Public Class Form144
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Start, end and writing dates of the contract as yyyy/MM/dd strings, set at the start of each
    ''' save and written into the header row. The zero-padded year-month-day format makes plain
    ''' string comparison follow date order.
    ''' </summary>
    Dim datese1 As String
    Dim datese2 As String
    Dim datese3 As String
    ''' <summary>
    ''' Checkbox states as 1 or 0 for the header insert: chh1 from CheckBox1, chh2 from CheckBox2.
    ''' </summary>
    Dim chh1 As Integer
    Dim chh2 As Integer
    ''' <summary>
    ''' bba holds the contract number that the edit branch of the save rewrites; vda is passed
    ''' unchanged into the header row.
    ''' </summary>
    Dim vda, bba As Integer
    ''' <summary>
    ''' snnb takes bba's value when an existing contract is saved; mmda is passed unchanged into the
    ''' header row.
    ''' </summary>
    Private snnb, mmda As String
    ''' <summary>
    ''' While set, delet_record4 and insert_record_drarador012 run on this transaction's connection
    ''' and hand their errors to the caller.
    ''' </summary>
    Dim sqlTrans As SqlTransaction
    ''' <summary>
    ''' Saves the contract on screen after an OK confirmation. When now_count is "n" it adds a new
    ''' contract; any other value rewrites the contract numbered bba. Every exception, including one
    ''' rethrown after a rollback, ends at the outer Catch, so a failed save shows the error and
    ''' never reaches a success message.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Try
            If MessageBox.Show("هل تريد حفظ العقد بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
       MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' In demo mode c_dem1 is consulted first; when it leaves tajw as "d" the save stops,
            ' GroupBox23 is shown on top and both save buttons are disabled.
            If demo1 = 1 Then
                c_dem1("drarador012")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If
            'رقم الملف
            If ComboBox1.Text.Trim = "" Then
                ' An empty file number, or an empty opposing agent at the next check, stops the
                ' save before anything is written: the matching label turns red and focus moves to
                ' that box.
                Label9.BackColor = Color.Red : ComboBox1.Select() : ComboBox1.Focus() : Exit Sub
            End If
            'وكيل الخصم
            If ComboBox2.Text.Trim = "" Then
                Label1.BackColor = Color.Red : ComboBox2.Select() : ComboBox2.Focus() : Exit Sub
            End If
            'تاريخ بداية العقد
            datese1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            'تاريخ نهاية العقد
            datese2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            'تاريخ كتابة العقد
            datese3 = Format(DateTimePicker3.Value, "yyyy/MM/dd")
            ' The checkbox states are read on every save, so the flags always match the screen at
            ' the moment of saving.
            If CheckBox1.Checked = True Then chh1 = 1 Else chh1 = 0
            If CheckBox2.Checked = True Then chh2 = 1 Else chh2 = 0
            ' The dates are compared as strings; this works only because of the yyyy/MM/dd format
            ' set above. When the test holds, the save stops and focus moves to the end-date
            ' picker.
            If datese2 > datese1 Then
                MsgBox("تاريخ بداية العقد أكبر من تاريخ نهاية العقد", vbInformation + vbMsgBoxRight, "تنبيه") : DateTimePicker2.Select() : DateTimePicker2.Focus() : Exit Sub
            End If
                ' New contract: the next number comes from the last row when ordered by taa01.
                If now_count = "n" Then
                    strSQL2 = "select * from drarador012 order by taa01"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    ' kk2 is the index of the last row, or -1 for an empty table. Example: rows
                    ' with taa01 1, 2 and 7 give kk2 = 2, read taa01 = 7 and set nnb = 8. An empty
                    ' table gives nnb = 1.
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        nnb = Val(data_row2("taa01"))
                        nnb = nnb + 1
                    Else
                        nnb = 1
                    End If
                    ' The header, terms and notes are written in one transaction, so a failed insert
                    ' leaves no part of the contract and no success message follows.
                    Dim cn As New SqlConnection(CSUD)
                    ' The connection must be open before BeginTransaction. The Finally below
                    ' closes it whether the commit or the rollback ran.
                    cn.Open()
                    sqlTrans = cn.BeginTransaction()
                    Try
                    ' This writes the header row, tagged "رأس". Arguments are positional, so their
                    ' order must match the parameter list of insert_record_drarador012 exactly.
                    ' The amount (TextBox19) goes into taa17 and, as the contract's first payment,
                    ' into taa43, from which Form161 reads the dues.
                    insert_record_drarador012("drarador012", nnb, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, TextBox2.Text.Trim, TextBox1.Text.Trim, ComboBox4.Text, ComboBox9.Text.Trim, "", TextBox5.Text.Trim, TextBox18.Text.Trim, ComboBox6.Text.Trim, "", datese2, datese1, "", TextBox19.Text.Trim, Label27.Text, 0, "", 0, "", "", "", "", "", ToolStripLabel4.Text, "رأس", datese3, "", "", "", mmda, "", "", chh2, Val(TextBox20.Text.Trim), "", "", "", "", vda, _
                    TextBox19.Text.Trim, "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", ComboBox5.Text, _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "0", "0", ComboBox8.Text.Trim, TextBox4.Text.Trim, ComboBox7.Text.Trim, TextBox8.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox10.Text.Trim, TextBox12.Text.Trim, _
                    TextBox14.Text.Trim, TextBox13.Text.Trim, TextBox15.Text.Trim, TextBox17.Text.Trim, TextBox16.Text.Trim, 1, chh1, TextBox24.Text.Trim, TextBox23.Text.Trim, _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "")
                    ' EndEdit commits a cell still being edited, so its typed value is read by the
                    ' loop. cr11 is read only after lap_datagridveiw1 has run.
                    DataGridView1.EndEdit() : lap_datagridveiw1()
                    ' The bound is inclusive: cr11 = 2 writes three terms rows (indexes 0, 1, 2),
                    ' and cr11 = -1 writes none. Each row puts the grid's first two columns in the
                    ' terms slots of the argument list, with the same nnb as the header.
                    For ig As Integer = 0 To cr11
                        insert_record_drarador012("drarador012", nnb, _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", DataGridView1.Item(0, ig).Value, DataGridView1.Item(1, ig).Value, "", "", "", "شروط", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "")
                    Next
                    ' Same pattern as the terms: EndEdit first, then lap_datagridveiw2, then cr12
                    ' bounds the inclusive loop. Notes values sit two places later in the argument
                    ' list than terms values and carry the ملاحظات tag.
                    DataGridView2.EndEdit() : lap_datagridveiw2()
                    For i As Integer = 0 To cr12
                        insert_record_drarador012("drarador012", nnb, _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", DataGridView2.Item(0, i).Value, DataGridView2.Item(1, i).Value, "", "ملاحظات", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "")
                    Next
                    ' Commit runs only after the header and every grid row were inserted without
                    ' an exception.
                    sqlTrans.Commit()
                    Catch
                        sqlTrans.Rollback()
                        Throw
                    Finally
                        ' Clearing sqlTrans lets later calls of delet_record4 and
                        ' insert_record_drarador012 outside a save open their own connections
                        ' instead of reusing a closed one.
                        sqlTrans = Nothing
                        cn.Close()
                    End Try
                    ' Shown only after a commit, because the Throw after the rollback skips it.
                    MsgBox("تم اضافة العقد بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
                    ' After a new contract is added, ToolStripButton1's handler runs with the same
                    ' sender and arguments.
                    ToolStripButton1_Click(sender, e)
                Else
                    ' The integer bba becomes the string key used for the lookup, the delete and
                    ' every insert.
                    snnb = bba
                    strSQL3 = "select * from drarador012 where taa01 = @taa01 "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", snnb)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    ' If no row carries this number, the branch writes nothing and shows no
                    ' message.
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        Dim bnb As Integer = data_row3("serial")
                        ' Every row with this taa01 is deleted first: header, terms and notes.
                        ' They are then written again from the form, so grid rows removed on
                        ' screen do not survive. The delete and the inserts run in one
                        ' transaction, so a failed insert brings the deleted contract back and no
                        ' success message follows.
                        Dim cn As New SqlConnection(CSUD)
                        cn.Open()
                        sqlTrans = cn.BeginTransaction()
                        Try
                        ' The delete runs on the transaction first, so a rollback restores the old
                        ' rows together with undoing any inserts.
                        delet_record4("drarador012", "taa01", snnb)
                    ' Same argument list as the new-contract header insert, with snnb in place of
                    ' nnb. A change to one list must be made to the other, or edits and new
                    ' contracts will store fields in different columns.
                    insert_record_drarador012("drarador012", snnb, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, TextBox2.Text.Trim, TextBox1.Text.Trim, ComboBox4.Text, ComboBox9.Text.Trim, "", TextBox5.Text.Trim, TextBox18.Text.Trim, ComboBox6.Text.Trim, "", datese2, datese1, "", TextBox19.Text.Trim, Label27.Text, 0, "", 0, "", "", "", "", "", ToolStripLabel4.Text, "رأس", datese3, "", "", "", mmda, "", "", chh2, Val(TextBox20.Text.Trim), "", "", "", "", vda, _
                    TextBox19.Text.Trim, "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", ComboBox5.Text, _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "0", "0", ComboBox8.Text.Trim, TextBox4.Text.Trim, ComboBox7.Text.Trim, TextBox8.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, _
                    TextBox10.Text.Trim, TextBox12.Text.Trim, TextBox14.Text.Trim, TextBox13.Text.Trim, TextBox15.Text.Trim, TextBox17.Text.Trim, TextBox16.Text.Trim, 1, chh1, TextBox24.Text.Trim, _
                    TextBox23.Text.Trim, _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "")
                    ' As in the add branch, pending edits are committed and lap_datagridveiw1 runs
                    ' before cr11 is used as the inclusive bound.
                    DataGridView1.EndEdit() : lap_datagridveiw1()
                    For i As Integer = 0 To cr11
                        insert_record_drarador012("drarador012", snnb, _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", DataGridView1.Item(0, i).Value, DataGridView1.Item(1, i).Value, "", "", "", "شروط", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "")
                    Next
                    ' Notes rows are rewritten the same way, bounded by cr12.
                    DataGridView2.EndEdit() : lap_datagridveiw2()
                    For i As Integer = 0 To cr12
                        insert_record_drarador012("drarador012", snnb, _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", DataGridView2.Item(0, i).Value, DataGridView2.Item(1, i).Value, "", "ملاحظات", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "", "", "", "", "", "", "", "", "", _
                        "", "")
                    Next
                    sqlTrans.Commit()
                    Catch
                        sqlTrans.Rollback()
                        Throw
                    Finally
                        sqlTrans = Nothing
                        cn.Close()
                    End Try
                    ' Shown only when rows for snnb existed and the transaction committed.
                    MsgBox("تم تعديل العقد بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                End If
        Catch ex As Exception
            ' Any exception ends the save here. A failed delete or insert has already rolled its
            ' transaction back.
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1028")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Inside a save it joins sqlTrans;
    ''' otherwise it opens its own connection.
    ''' </summary>
    Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Table and column names are concatenated because SQL parameters can hold only values; the
        ' compared value is bound as @t2. table_name and t1 must therefore come from code, never
        ' from user input.
        Dim strQuery As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd As SqlCommand = New SqlCommand(strQuery, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", t2)
        Try
            ' With a transaction set, the command moves to the transaction's already open
            ' connection, and oCmd's own connection is never opened.
            If sqlTrans IsNot Nothing Then
                cmd.Connection = sqlTrans.Connection
                cmd.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Inside the save's transaction the error goes to the save, which rolls back.
            ' Otherwise it is shown and not rethrown, so the caller carries on as if the delete
            ' succeeded.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3197")
        Finally
            ' Closing oCmd's connection never touches the transaction's connection, which stays
            ' open for the inserts that follow. Closing a connection that was never opened does
            ' nothing.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Recolours the terms and notes grids with alternating row backgrounds.
    ''' </summary>
    Sub cler_datagrid()
        coloring_rows_DataGridView(DataGridView1)
        coloring_rows_DataGridView(DataGridView2)
    End Sub
    ''' <summary>
    ''' Gives even-indexed rows Lavender and odd-indexed rows Ivory, toggling cc after row 0.
    ''' Example: four rows come out Lavender, Ivory, Lavender, Ivory. An empty grid is left
    ''' untouched.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim cc As Integer
        Try
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    cc = 1
                Else
                    If cc = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        cc = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        cc = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1028")
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Pads the chosen number with leading zeros to five characters, looks it up in qq1, and copies
    ''' four of that row's columns into boxes the save later writes into the header row.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox9.SelectedIndexChanged
        Try
            Dim is_n1 As String = ComboBox9.Text.Trim
            Dim is_n2 As String
            ' Examples: "7" becomes "00007", "42" becomes "00042", "1234" becomes "01234", and
            ' "12345" stays as it is. Text that CDbl cannot convert raises an exception that ends
            ' at the A3198 message without querying.
            If CDbl(is_n1) <= 9 Then
                is_n2 = "0000" & is_n1
            ElseIf CDbl(is_n1) <= 99 Then
                is_n2 = "000" & is_n1
            ElseIf CDbl(is_n1) <= 999 Then
                is_n2 = "00" & is_n1
            ElseIf CDbl(is_n1) <= 9999 Then
                is_n2 = "0" & is_n1
            Else
                is_n2 = is_n1
            End If
            ' The padded string is bound as a parameter. If qq1 has several matches, the last row
            ' returned is used.
            strSQL3 = "select * from qq1 where taa01 = @taa01 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", is_n2)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With no match, the four boxes keep whatever they held before.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ComboBox4.Text = data_row3("taa06")
                ComboBox5.Text = data_row3("taa04")
                ComboBox7.Text = data_row3("taa139")
                TextBox24.Text = data_row3("taa192")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3198")
        End Try
    End Sub

    ''' <summary>
    ''' First button: loads the contract with the lowest taa01 among rows with taa88 = '1'. When
    ''' there are none, it runs ToolStripButton1's handler instead.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL2 = "select * from drarador012 where taa88 = '1' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                lod_card(Val(data_row2("taa01")))
            Else
                ToolStripButton1_Click(sender, e) : Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1035")
        End Try
    End Sub

    ''' <summary>
    ''' Previous button: steps one below the number shown in ToolStripTextBox1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        Try
            ' Val gives 0 for empty or non-numeric text. Examples: "5" becomes 4 and is loaded
            ' through lod_card, while "1" or an empty box becomes 0 or -1, which loads the first
            ' row with taa88 = '1'.
            Dim kk As Integer = Val(ToolStripTextBox1.Text.Trim)
            kk = kk - 1
            If kk < 1 Then
                strSQL2 = "select * from drarador012 where taa88 = '1' order by taa01"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    lod_card(Val(data_row2("taa01")))
                End If
            Else
                ' lod_card falls back to the nearest lower header when number kk has none.
                lod_card(kk)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1034")
        End Try
    End Sub

    ''' <summary>
    ''' Next button: steps one above the number in ToolStripTextBox1, but never past the highest
    ''' taa01 among rows with taa88 = '1'.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton8.Click
        Try
            Dim kk1 As Integer = Val(ToolStripTextBox1.Text.Trim)
            kk1 = kk1 + 1
            Dim last_no As Integer
            strSQL2 = "select * from drarador012 where taa88 = '1' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                last_no = data_row2("taa01")
            Else : ToolStripButton1_Click(sender, e)
            End If
            ' Example: with 5 shown and 9 as the last number, lod_card(6) is called; with 9 shown,
            ' 10 exceeds last_no and contract 9 is loaded again.
            If kk1 > last_no Then
                lod_card(last_no)
            Else
                lod_card(kk1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1032")
        End Try
    End Sub

    ''' <summary>
    ''' Last button: loads the contract with the highest taa01 among rows with taa88 = '1'. When
    ''' there are none, it runs ToolStripButton1's handler instead.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL2 = "select * from drarador012 where taa88 = '1' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                lod_card(Val(data_row2("taa01")))
            Else
                ToolStripButton1_Click(sender, e) : Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1033")
        End Try
    End Sub
    ''' <summary>
    ''' Loads contract t1 through lood when a header row (رأس) with taa88 = 1 exists for it;
    ''' otherwise it loads the nearest lower such header. If neither exists, nothing is loaded and
    ''' no message is shown.
    ''' </summary>
    Public Sub lod_card(t1 As String)
        Try
            ' This is a string comparison, so "0" and any text starting with "-" fall below "1"
            ' and are replaced by "1". "10" does not, since it sorts after "1".
            If t1 = "" Or t1 < "1" Then t1 = "1"
            Dim zz1 As String = t1
            Dim zz2 As String = "رأس"
            ' Only the number is a parameter; the concatenated tag is a fixed literal from the
            ' line above.
            strSQL3 = "select * from drarador012 where taa01 = @taa01 and taa28 = '" & zz2 & "' and taa88 =1"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", zz1)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' lood receives the requested number itself; the fetched row is kept in data_row3.
                lood(zz1)
            Else
                ' If the exact number has no header row, this falls back to a lower number. The
                ' query is ordered by taa01, so the last row taken is the nearest lower number.
                strSQL3 = "select * from drarador012 where taa01 < @taa01 and taa28 = '" & zz2 & "' and taa88 =1 order by taa01"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", zz1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    zz1 = data_row3("taa01")
                    lood(zz1)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1036")
        End Try
    End Sub

End Class
