' Rewrites a saved transaction by deleting its old records and writing new ones from the form's
' current fields. The old number is padded to six digits to find its drarador015 rows, and their
' taa31 value, padded to eight digits, finds the voucher's bond1 lines. Each bond1 line names an
' account, which Modify_table turns into the table that holds that account's lines; those lines
' are deleted, then bond1 and drarador015. New drarador015, bond1, per-account and daily rows are
' then written from the shared fields bba, k_num, cr11, dtt1 and old_orderz1, which this method
' reads but does not set.
Imports System.Data.SqlClient

Partial Public Class Form218
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites transaction t1: finds its drarador015 row, deletes the voucher's ledger lines, bond1
    ''' lines and drarador015 rows, then records it again under number bba and voucher k_num. If no
    ''' drarador015 row matches, nothing is changed and no message is shown.
    ''' </summary>
    Public Sub updatee(ByVal t1 As String)


        ' Any exception from the queries, deletes or inserts below goes to the single catch at the
        ' end, and the success message is then not shown.
        Try


            ' The description is built from the new number bba, not from t1. It is used for every
            ' header-account line below, and the fee lines add a label in front of it.
            bb1 = ComboBox8.Text.Trim & " " & bba & " " & ComboBox5.Text.Trim & " " & ComboBox6.Text.Trim & " " & ComboBox9.Text.Trim & " / " & TextBox7.Text.Trim

            ' Val turns non-numeric text into 0, so "abc" becomes "000000".
            nnb = Val(t1)
            ' This pads the number to six characters so it matches taa01 as stored. For example,
            ' 42 takes the "0000" branch and becomes "000042". Numbers above 99999 skip padding,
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

            strSQL3 = "select * from drarador015 where taa01 = '" & snnb & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' A transaction can have several drarador015 rows, one per grid line. The last row
            ' supplies serial and the voucher number.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' Only the last row is read. The other rows of the same transaction are assumed to
                ' carry the same taa31.
                data_row3 = data_set3.Tables(0).Rows(kk3)

                sere = data_row3.Item("serial")
                ' taa31 holds the voucher number that links this transaction to its bond1 lines.
                nnb1 = Val(data_row3.Item("taa31"))
                ' This pads to eight characters for bnumber in bond1. For example, 42 takes the
                ' "000000" branch and becomes "00000042", while 12345678 is left as it is.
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
                strSQL4 = "select * from bond1 where bnumber = '" & snnb1 & "' "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                ' With no bond1 rows this is -1, so the loop below does not run and only the
                ' whole-table deletes follow.
                kk4 = data_set4.Tables(0).Rows.Count - 1

                Dim sqls As String
                ' Each bond1 line names its account in "acount". That name goes through
                ' Modify_table three times to get the table holding that account's lines, and then
                ' the lines of this voucher are removed from that table.
                For i1 As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i1)
                    sqls = data_row4.Item("acount")
                    name2 = Modify_table(sqls)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' The account tables are matched on the unpadded number (Val of "00000042" is
                    ' 42) and on the same kind literal that the inserts below write. bond1 is
                    ' matched on the padded text instead.
                    delet_record5(name2, "bkind", "قيد", "bnumber", Val(snnb1))
                Next i1


                ' Keep this order. The ledger deletes read account names from bond1, so bond1 has
                ' to be deleted after them, and drarador015 last.
                delet_record4("bond1", "bnumber", snnb1)

                ' This removes every drarador015 row for the old number, including all the grid-line
                ' rows.
                delet_record4("drarador015", "taa01", snnb)

                ' snnb is overwritten from here on, so both deletes above must run while it still
                ' holds the old number.
                nnb = bba

                ' This uses the same six-character padding as the lookup above, now for the new
                ' transaction number.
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
                ' k_num becomes the new voucher number and is padded to eight characters the same
                ' way. The drarador015 rows, bond1 lines and account lines all carry it.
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
                ' cr11 = -1 means the grid is empty. One drarador015 row is written with a zero grid
                ' amount and blank grid fields.
                If cr11 = -1 Then
                    ' The three grid arguments are written as 0, "" and "", so the transaction
                    ' keeps one drarador015 row even with no grid lines.
                    insert_record003("drarador015", snnb, dtt1, TextBox13.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, ComboBox7.Text.Trim, ComboBox9.Text.Trim, ComboBox8.Text.Trim, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim), Val(TextBox10.Text.Trim), Label22.Text, TextBox11.Text.Trim, 0, 0, "", "", ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, ToolStripLabel4.Text, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, snnb1, old_orderz1, ComboBox4.Text, Val(TextBox15.Text.Trim), Label31.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Else

                    ' Otherwise one drarador015 row is written per grid line, each repeating the full
                    ' header fields.
                    For i2 As Integer = 0 To cr11
                        ' Grid column 0 is the amount, column 1 the account and column 2 the line
                        ' description. cr11 must not be greater than the grid's last row index, or
                        ' Item throws and the catch reports it.
                        insert_record003("drarador015", snnb, dtt1, TextBox13.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, ComboBox7.Text.Trim, ComboBox9.Text.Trim, ComboBox8.Text.Trim, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim), Val(TextBox10.Text.Trim), Label22.Text, TextBox11.Text.Trim, 0, Val(DataGridView1.Item(0, i2).Value), DataGridView1.Item(1, i2).Value, DataGridView1.Item(2, i2).Value, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, ToolStripLabel4.Text, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, snnb1, old_orderz1, ComboBox4.Text, Val(TextBox15.Text.Trim), Label31.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Next i2
                End If

                ' Indices 0 to 5 are the six header accounts and 6 onward are grid rows (da = j1 -
                ' 6). With cr11 = 2, j1 runs from 0 to 8 and covers grid rows 0, 1 and 2. With
                ' cr11 = -1, only the header accounts are handled.
                For j1 As Integer = 0 To cr11 + 6
                    If j1 = 0 Then
                        ' Each account line is written three times: to bond1 under the padded
                        ' voucher, to the account's own table (name2) under the numeric voucher,
                        ' and to daily. The same account table name comes from Modify_table here
                        ' as in the delete loop above.
                        name2 = Modify_table(TextBox13.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        ' get_nannn runs with the same account just before the bond1 insert, which
                        ' passes namze, kind_m, E_Name_acc, Name_acc and code_acc. Keep it ahead
                        ' of the insert.
                        get_nannn(TextBox13.Text.Trim)
                        ' This account is written whatever its amount, with Label31.Text in the
                        ' second argument. The later accounts put 0 there and their amount in the
                        ' third argument.
                        insert_record("bond1", Label31.Text, 0, TextBox13.Text.Trim, bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, Label31.Text, 0, Label31.Text, E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        insert_record3(name2, Label31.Text, 0, TextBox13.Text.Trim, bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Label31.Text, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        ' The daily reference is the kind literal followed by the unpadded
                        ' voucher, so voucher "00000042" is shown as the literal plus "42".
                        insert_record5("daily", Label31.Text, 0, TextBox13.Text.Trim, bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", Label31.Text, 0, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ElseIf j1 = 1 Then

                        ' This line is written only when ComboBox4 names an account, and it uses
                        ' the same column as the first account, with amount TextBox15. No amount
                        ' check is made here.
                        If ComboBox4.Text.Trim <> "" Then
                            name2 = Modify_table(ComboBox4.Text)
                            name2 = Modify_table(name2)
                            name2 = Modify_table(name2)
                            get_nannn(ComboBox4.Text.Trim)
                            insert_record("bond1", Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, Val(TextBox15.Text.Trim), 0, Val(TextBox15.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            insert_record3(name2, Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox15.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                            insert_record5("daily", Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", Val(TextBox15.Text.Trim), 0, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        End If

                    ElseIf j1 = 2 Then
                        name2 = Modify_table(ComboBox1.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        get_nannn(ComboBox1.Text.Trim)
                        ' The fee accounts (steps 2 to 5) and the grid rows add lines only for
                        ' amounts greater than zero. get_nannn still runs first even when nothing
                        ' is written.
                        If Val(TextBox8.Text.Trim) > 0 Then
                            ' A fee line puts 0 in the second argument and the fee in the third,
                            ' which is the opposite of the first account. Its description is a
                            ' label followed by bb1.
                            insert_record("bond1", 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox8.Text.Trim), Val(TextBox8.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            insert_record3(name2, 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox8.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                            insert_record5("daily", 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox8.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        End If
                    ElseIf j1 = 3 Then
                        name2 = Modify_table(ComboBox2.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        get_nannn(ComboBox2.Text.Trim)
                        ' This works like step 2, with ComboBox2 as the account and TextBox9 as
                        ' the amount.
                        If Val(TextBox9.Text.Trim) > 0 Then

                            insert_record("bond1", 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox9.Text.Trim), Val(TextBox9.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            insert_record3(name2, 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox9.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                            insert_record5("daily", 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox9.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        End If
                    ElseIf j1 = 4 Then
                        name2 = Modify_table(ComboBox10.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        get_nannn(ComboBox10.Text.Trim)
                        ' This works like step 2, with ComboBox10 as the account and TextBox12 as
                        ' the amount.
                        If Val(TextBox12.Text.Trim) > 0 Then
                            insert_record("bond1", 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox12.Text.Trim), Val(TextBox12.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            insert_record3(name2, 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox12.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                            insert_record5("daily", 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox12.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        End If
                    ElseIf j1 = 5 Then
                        name2 = Modify_table(ComboBox3.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        get_nannn(ComboBox3.Text.Trim)
                        ' This works like step 2, with ComboBox3 as the account and TextBox10 as
                        ' the amount.
                        If Val(TextBox10.Text.Trim) > 0 Then

                            insert_record("bond1", 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(TextBox10.Text.Trim), Val(TextBox10.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                            insert_record3(name2, 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox10.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                            insert_record5("daily", 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, Val(TextBox10.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        End If

                    Else
                        ' da maps the loop index back to the grid row. j1 = 6 is row 0.
                        Dim da As Integer = j1 - 6
                        name2 = Modify_table(DataGridView1.Item(1, da).Value)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        get_nannn(DataGridView1.Item(1, da).Value)
                        ' Grid rows with a zero, negative or non-numeric amount add no ledger
                        ' lines, but they still got a drarador015 row above.
                        If Val(DataGridView1.Item(0, da).Value) > 0 Then


                            ' A grid line uses its own column 2 text as the description rather
                            ' than bb1, and it goes in the same column as the fee lines.
                            insert_record("bond1", 0, DataGridView1.Item(0, da).Value, DataGridView1.Item(1, da).Value, DataGridView1.Item(2, da).Value, dtt1, snnb1, "قيد",
                                                  bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, old_orderz1, "", 1, namze, kind_m, 0, Val(DataGridView1.Item(0, da).Value), Val(DataGridView1.Item(0, da).Value), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")

                            ' The account table gets the same numeric voucher that the delete loop
                            ' matches on. This is how a later rewrite of this transaction finds
                            ' and removes these lines.
                            insert_record3(name2, 0, DataGridView1.Item(0, da).Value, DataGridView1.Item(1, da).Value, DataGridView1.Item(2, da).Value, dtt1, Val(snnb1), "قيد",
                                  bb1, "", old_orderz1, 0, 0, 0, "", 0, DataGridView1.Item(0, da).Value, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


                            insert_record5("daily", 0, DataGridView1.Item(0, da).Value, DataGridView1.Item(1, da).Value, DataGridView1.Item(2, da).Value, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", old_orderz1, 0, 0, 0, "", 0, DataGridView1.Item(0, da).Value, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        End If

                    End If
                Next j1

                ' This is reached only when the old transaction was found and every step
                ' succeeded.
                MsgBox("تم تعديل المعاملة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

            End If
        Catch ex As Exception

            ' Any failure shows only the exception message. Deletes or inserts that finished
            ' before the failure are not undone here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2734")

        End Try


    End Sub

End Class
