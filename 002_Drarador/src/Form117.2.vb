' Rewrites one saved transaction and all of its journal lines from the values now on the form.
' updatee finds the stored rows in drarador015 and reads their entry number. It deletes every line
' filed under that number from bond1, daily and each account's own table, then deletes the
' transaction rows. It then inserts the transaction again, keyed by the shared values bba and
' k_num, and posts new lines in a fixed order: the total, an optional second pair, four charge
' lines, one line per grid row and an optional tax line. Each line is written three times, and
' ProgressBar1 tracks the stages and is cleared however the method ends.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Partial Public Class Form117
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t1 is the transaction number as typed, and it only selects which stored rows are removed.
    ''' The rows written back take their keys from bba and k_num, which this method reads but never
    ''' sets, so both must hold the intended numbers before the call.
    ''' </summary>
    Sub updatee(ByVal t1 As String)
        Try
            ' bb1, bb2 and bb3 are the Arabic line descriptions and each embeds bba. bb1 is also
            ' passed in the reference position of every bond1 and per-account insert below,
            ' including lines whose own description is bb2, bb3 or a grid cell.
            bb1 = ComboBox8.Text.Trim & " المعاملة " & bba & " " & ComboBox5.Text.Trim & " " & ComboBox6.Text.Trim & " " & ComboBox9.Text.Trim & " / " & TextBox7.Text.Trim
            bb2 = "دفعة على المعاملة رقم " & bba
            bb3 = "ضريبة على اتعاب المعاملة رقم " & bba
            ' Val returns 0 for text that does not start with a number, so a blank or non-numeric
            ' t1 is searched for as "000000".
            nnb = Val(t1)
            ' Left-pads the number to six characters to match how taa01 is stored. For example, 42
            ' becomes "000042" and 5071 becomes "005071". Values above 99999 are used as they are,
            ' so 123456 stays "123456".
            If nnb <= 9 Then
                snnb = "00000" & nnb
            ElseIf nnb <= 99 Then
                snnb = "0000" & nnb
            ElseIf nnb <= 999 Then
                snnb = "000" & nnb
            ElseIf nnb <= 9999 Then
                snnb = "00" & nnb
            ElseIf nnb <= 99999 Then
                snnb = "0" & nnb
            Else
                snnb = nnb
            End If
            ' The lookup compares text, so it matches only if the stored taa01 has exactly this
            ' zero-padded form.
            strSQL3 = "select * from drarador015 where taa01 = '" & snnb & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index, or -1 when nothing matched. In that case nothing is
            ' deleted or inserted, no message appears, and only the Finally block runs.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' Only the last matching row is read, and its taa31 field is taken as the journal
                ' entry number for the deletions that follow.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                sere = data_row3.Item("serial")
                nnb1 = Val(data_row3.Item("taa31"))
                ' Pads the entry number to eight characters, so 537 becomes "00000537" and 1234567
                ' becomes "01234567". This is the text form under which bond1 stores bnumber.
                If nnb1 <= 9 Then
                    snnb1 = "0000000" & nnb1
                ElseIf nnb1 <= 99 Then
                    snnb1 = "000000" & nnb1
                ElseIf nnb1 <= 999 Then
                    snnb1 = "00000" & nnb1
                ElseIf nnb1 <= 9999 Then
                    snnb1 = "0000" & nnb1
                ElseIf nnb1 <= 99999 Then
                    snnb1 = "000" & nnb1
                ElseIf nnb1 <= 999999 Then
                    snnb1 = "00" & nnb1
                ElseIf nnb1 <= 9999999 Then
                    snnb1 = "0" & nnb1
                Else
                    snnb1 = nnb1
                End If

                ' Reads the old bond1 lines for this entry number to learn which accounts received
                ' postings, because each account keeps its lines in a table of its own.
                strSQL4 = "select * from bond1 where bnumber = '" & snnb1 & "' "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i4 = 0 To kk4
                    Dim ty As String
                    data_row4 = data_set4.Tables(0).Rows(i4)
                    ' The account name is passed through Modify_table three times, and the result
                    ' names that account's table. The same three-step chain is used before every
                    ' insert_record3 call below, so both sides resolve to the same table.
                    ty = data_row4.Item("acount")
                    name2 = Modify_table(ty)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' The per-account tables key the entry by its kind and its numeric number (Val
                    ' strips the padding, so "00000537" is matched as 537), not by the padded text
                    ' used in bond1.
                    Call delet_record5(name2, "bkind", "قيد", "bnumber", Val(snnb1))
                Next
                ProgressBar1.Value = 10
                ' This must come after the loop, because the loop finds its target tables by
                ' reading the account column of these same bond1 rows.
                Call delet_record4("bond1", "bnumber", snnb1)
                ' daily stores the kind and the number together in one text field, such as "قيد
                ' 537", so the key is rebuilt in that form.
                Call delet_record4("daily", "bkind", "قيد " & Val(snnb1))
                ' Removes the old transaction rows under the number derived from t1. The rows
                ' inserted next use bba, so the transaction is refiled under bba's number when the
                ' two differ.
                Call delet_record4("drarador015", "taa01", snnb)
                ProgressBar1.Value = 20

                ' Same six-digit padding as above, now applied to bba. For example, bba = 315
                ' gives "000315".
                nnb = bba
                If nnb <= 9 Then
                    snnb = "00000" & nnb
                ElseIf nnb <= 99 Then
                    snnb = "0000" & nnb
                ElseIf nnb <= 999 Then
                    snnb = "000" & nnb
                ElseIf nnb <= 9999 Then
                    snnb = "00" & nnb
                ElseIf nnb <= 99999 Then
                    snnb = "0" & nnb
                Else
                    snnb = nnb
                End If

                ' k_num supplies the entry number for the new journal lines. It is padded to eight
                ' digits like taa31, so 88 becomes "00000088".
                nnb1 = k_num
                If nnb1 <= 9 Then
                    snnb1 = "0000000" & nnb1
                ElseIf nnb1 <= 99 Then
                    snnb1 = "000000" & nnb1
                ElseIf nnb1 <= 999 Then
                    snnb1 = "00000" & nnb1
                ElseIf nnb1 <= 9999 Then
                    snnb1 = "0000" & nnb1
                ElseIf nnb1 <= 99999 Then
                    snnb1 = "000" & nnb1
                ElseIf nnb1 <= 999999 Then
                    snnb1 = "00" & nnb1
                ElseIf nnb1 <= 9999999 Then
                    snnb1 = "0" & nnb1
                Else
                    snnb1 = nnb1
                End If

                ' cr11 is the last grid row index, and -1 means the grid is empty. With an empty
                ' grid, one transaction row is written with 0, "" and "" in the grid slots.
                ' Otherwise one row is written per grid row, each repeating every form value and
                ' adding that row's columns 0 to 2; cr11 = 2 writes three rows.
                If cr11 = -1 Then
                    Call insert_record003("drarador015", snnb, dtt1, TextBox13.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, ComboBox7.Text.Trim, ComboBox9.Text.Trim, ComboBox8.Text.Trim, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim), Val(TextBox10.Text.Trim), "", TextBox11.Text.Trim, 0, 0, "", "", ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, ToolStripLabel4.Text, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, snnb1, old_orderz1, ComboBox4.Text, Val(TextBox15.Text.Trim), Label31.Text, TextBox16.Text.Trim, Val(Label38.Text), Label35.Text, Val(TextBox17.Text.Trim), ComboBox11.Text, "", "", "", "", "", "", "", "", "", "")
                Else
                    For kk = 0 To cr11
                        Call insert_record003("drarador015", snnb, dtt1, TextBox13.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, ComboBox7.Text.Trim, ComboBox9.Text.Trim, ComboBox8.Text.Trim, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim), Val(TextBox10.Text.Trim), "", TextBox11.Text.Trim, 0, Val(DataGridView1.Item(0, kk).Value), DataGridView1.Item(1, kk).Value, DataGridView1.Item(2, kk).Value, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, ToolStripLabel4.Text, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, snnb1, old_orderz1, ComboBox4.Text, Val(TextBox15.Text.Trim), Label31.Text, TextBox16.Text.Trim, Val(Label38.Text), Label35.Text, Val(TextBox17.Text.Trim), ComboBox11.Text, "", "", "", "", "", "", "", "", "", "")
                    Next
                End If
                ProgressBar1.Value = 30
                ' Indexes 0 to 5 handle the fixed lines, 6 to cr11+6 handle the grid rows, and
                ' cr11+7 handles the tax line. For example, cr11 = 2 runs i from 0 to 9: the grid
                ' rows fall on 6 to 8 and tax on 9. With cr11 = -1 the grid range is empty and tax
                ' falls on i = 6.
                For i = 0 To cr11 + 7
                    If i = 0 Then
                        ' get_nannn is called with the same account just before each bond1 insert.
                        ' That insert passes the shared fields namze, kind_m, E_Name_acc, Name_acc
                        ' and code_acc, so this call-then-insert order is kept for every line.
                        name2 = Modify_table(TextBox13.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(TextBox13.Text.Trim)
                        ' The amount from Label35 goes in the first amount position. Each line
                        ' goes to bond1 with the padded entry number, to the account's table with
                        ' the numeric number, and to daily with the combined "قيد n" key, matching
                        ' the three deletion keys above.
                        Call insert_record("bond1", Label35.Text, 0, TextBox13.Text.Trim, bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, Label35.Text, 0, Label35.Text, E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, Label35.Text, 0, TextBox13.Text.Trim, bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Label35.Text, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", Label35.Text, 0, TextBox13.Text.Trim, bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", Label35.Text, 0, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        ProgressBar1.Value = 40
                    ElseIf i = 1 Then
                        ' This pair is posted only when ComboBox4 names an account and TextBox15
                        ' holds a nonzero amount. Unlike the charge lines below, a negative amount
                        ' also passes this check.
                        If ComboBox4.Text.Trim <> "" AndAlso Val(TextBox15.Text.Trim) <> 0 Then
                            name2 = Modify_table(ComboBox4.Text)
                            name2 = Modify_table(name2)
                            name2 = Modify_table(name2)
                            Call get_nannn(ComboBox4.Text.Trim)
                            ' The TextBox15 amount goes in the first amount position against
                            ' ComboBox4. The same amount goes in the second position against
                            ' TextBox13 two lines down, so the pair offsets itself.
                            Call insert_record("bond1", Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb2, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, Val(TextBox15.Text.Trim), 0, Val(TextBox15.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            Call insert_record3(name2, Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb2, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox15.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Call insert_record5("daily", Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb2, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", Val(TextBox15.Text.Trim), 0, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            name2 = Modify_table(TextBox13.Text.Trim)
                            name2 = Modify_table(name2)
                            name2 = Modify_table(name2)
                            Call get_nannn(TextBox13.Text.Trim)
                            Call insert_record("bond1", 0, Val(TextBox15.Text.Trim), TextBox13.Text.Trim, bb2, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox15.Text.Trim), Val(TextBox15.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            Call insert_record3(name2, 0, Val(TextBox15.Text.Trim), TextBox13.Text.Trim, bb2, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox15.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Call insert_record5("daily", 0, Val(TextBox15.Text.Trim), TextBox13.Text.Trim, bb2, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox15.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                        ProgressBar1.Value = 50
                    ElseIf i = 2 Then
                        name2 = Modify_table(ComboBox1.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(ComboBox1.Text.Trim)
                        ' Only positive amounts are posted. Modify_table and get_nannn still run
                        ' for the account when the amount is zero or blank.
                        If Val(TextBox8.Text.Trim) > 0 Then
                            Call insert_record("bond1", 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " + bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox8.Text.Trim), Val(TextBox8.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            Call insert_record3(name2, 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " + bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox8.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Call insert_record5("daily", 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " + bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox8.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                        ProgressBar1.Value = 60
                    ElseIf i = 3 Then
                        name2 = Modify_table(ComboBox2.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(ComboBox2.Text.Trim)
                        ' Same pattern as the previous step, for ComboBox2 with the amount in
                        ' TextBox9.
                        If Val(TextBox9.Text.Trim) > 0 Then
                            Call insert_record("bond1", 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " + bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox9.Text.Trim), Val(TextBox9.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            Call insert_record3(name2, 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " + bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox9.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Call insert_record5("daily", 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " + bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox9.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                        ProgressBar1.Value = 70
                    ElseIf i = 4 Then
                        name2 = Modify_table(ComboBox10.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(ComboBox10.Text.Trim)
                        ' Same pattern again, for ComboBox10 with the amount in TextBox12.
                        If Val(TextBox12.Text.Trim) > 0 Then
                            Call insert_record("bond1", 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " + bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox12.Text.Trim), Val(TextBox12.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            Call insert_record3(name2, 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " + bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox12.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Call insert_record5("daily", 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " + bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox12.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                        ProgressBar1.Value = 80
                    ElseIf i = 5 Then
                        name2 = Modify_table(ComboBox3.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(ComboBox3.Text.Trim)
                        ' Same pattern again, for ComboBox3 with the amount in TextBox10.
                        If Val(TextBox10.Text.Trim) > 0 Then
                            Call insert_record("bond1", 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " + bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox10.Text.Trim), Val(TextBox10.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            Call insert_record3(name2, 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " + bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox10.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Call insert_record5("daily", 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " + bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox10.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                        ProgressBar1.Value = 90

                    ElseIf i <= cr11 + 6 Then
                        Dim yy As Integer
                        ' Maps the loop index to a grid row: i = 6 is row 0, and i = cr11 + 6 is
                        ' the last row.
                        yy = i - 6
                        name2 = Modify_table(DataGridView1.Item(1, yy).Value)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(DataGridView1.Item(1, yy).Value)
                        ' The positive-amount check uses Val, but the inserts receive the raw cell
                        ' value in the amount positions. Column 1 supplies the account and column
                        ' 2 the description.
                        If Val(DataGridView1.Item(0, yy).Value) > 0 Then
                            Call insert_record("bond1", 0, DataGridView1.Item(0, yy).Value, DataGridView1.Item(1, yy).Value, DataGridView1.Item(2, yy).Value, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(DataGridView1.Item(0, yy).Value), Val(DataGridView1.Item(0, yy).Value), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            Call insert_record3(name2, 0, DataGridView1.Item(0, yy).Value, DataGridView1.Item(1, yy).Value, DataGridView1.Item(2, yy).Value, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, DataGridView1.Item(0, yy).Value, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Call insert_record5("daily", 0, DataGridView1.Item(0, yy).Value, DataGridView1.Item(1, yy).Value, DataGridView1.Item(2, yy).Value, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, DataGridView1.Item(0, yy).Value, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                        ProgressBar1.Value = 95
                    Else
                        ' The tax line is skipped when ComboBox11 is empty. When it is posted, the
                        ' amount is Label38's text, passed in the second amount position.
                        If ComboBox11.Text.Trim <> "" Then
                            name2 = Modify_table(ComboBox11.Text)
                            name2 = Modify_table(name2)
                            name2 = Modify_table(name2)
                            Call get_nannn(ComboBox11.Text.Trim)
                            Call insert_record("bond1", 0, Label38.Text, ComboBox11.Text, bb3, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Label38.Text, Label38.Text, E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            Call insert_record3(name2, 0, Label38.Text, ComboBox11.Text, bb3, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Label38.Text, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Call insert_record5("daily", 0, Label38.Text, ComboBox11.Text, bb3, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Label38.Text, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                    End If
                Next i
                ProgressBar1.Value = 100
                ' The success message is suppressed when msg1_117 is 5. It is shown only when a
                ' stored transaction was found and every insert completed.
                If msg1_117 <> 5 Then
                    MsgBox("تم تعديل المعاملة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
            End If

        Catch ex As Exception
            ' Any exception stops the method at the failing step and shows its message. Rows
            ' deleted or inserted before that point stay as written, since nothing here reverses
            ' them.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2734")
        Finally
            ' Runs on success, on failure and when no stored transaction was found, so the bar
            ' never stays partly filled.
            ProgressBar1.Value = 0
        End Try

    End Sub
End Class
