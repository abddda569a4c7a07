' Saves one transaction from the form's inputs by reading the highest existing numbers in
' drarador015, bond1 and history and adding one to each, giving the transaction, voucher and
' history numbers for the new rows. A history row is written first, then one or more drarador015
' rows, then a loop posts each positive amount to bond1, to an account table whose name
' Modify_table derives, and to daily. The text boxes, combo boxes, labels and DataGridView1 supply
' the entered values, and cr11 sets how many grid rows are read. Shared fields such as snnb,
' snnb1, orderz, bb1 and name2 carry numbers and text from one step to the next.
Imports System.Management
Imports System.Drawing.Imaging

Imports DevComponents.DotNetBar
Imports DevComponents.Editors

Imports Microsoft
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared

Partial Public Class Form218
    Inherits System.Windows.Forms.Form

    '============================================================================================================================
    Sub saave()
        ' Saves one transaction: numbers it, opens a new voucher, logs the voucher in history,
        ' writes the drarador015 rows, then posts each amount to bond1, its account ledger and daily.
        ' The steps depend on each other's numbers, so their order matters. Any failure jumps to
        ' the Catch, and rows already inserted before it are not removed here.
        Try
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ 
            strSQL2 = "select * from drarador015 order by taa01"
            ' Loads every drarador015 row only to read the last one in taa01 order. Its value plus
            ' one becomes the new transaction number, and an empty table starts at 1.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' Rows.Count - 1 is the index of the last row, so kk2 is -1 when the table is empty.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Val turns the stored taa01 value into a number before one is added.
                nnb = Val(data_row2.Item("taa01"))
                nnb = nnb + 1
            Else
                nnb = 1
            End If
            ' Left-pads the transaction number with zeros to six characters: 7 becomes "000007"
            ' and 4321 becomes "004321". bb1 on the next line uses the unpadded nnb.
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
                ' Numbers above 99999 get no padding, so 123456 stays "123456" and a seventh digit
                ' just makes the text longer.
                snnb = nnb
            End If
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ 
            bb1 = ComboBox8.Text.Trim & " " & nnb & " " & ComboBox5.Text.Trim & " " & ComboBox6.Text.Trim & " " & ComboBox9.Text.Trim & " / " & TextBox7.Text.Trim
            '=========================================================
            strSQL2 = "select * from bond1 order by bnumber"
            ' The voucher number works the same way on bond1, keyed on bnumber, but is padded to
            ' eight characters.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Read without Val, so the bnumber value is converted implicitly when one is
                ' added.
                nnb1 = data_row2.Item("bnumber")
                nnb1 = nnb1 + 1
            Else
                nnb1 = 1
            End If
            ' 42 becomes "00000042" and 1234567 becomes "01234567". snnb1 is stored in
            ' drarador015, bond1 and history.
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
                ' Values above 9999999 are used as they are, with no leading zeros.
                snnb1 = nnb1
            End If
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            strSQL69 = "select * from history order by bar"
            ' Ordered by bar, so the last row returned holds the highest number. orderz is this
            ' voucher's history number, and every row written below carries it.
            data_adapter69 = New SqlClient.SqlDataAdapter(strSQL69, CSUD)
            data_set69 = New DataSet
            data_adapter69.Fill(data_set69)
            ' kk69 is -1 on an empty history table, so the first voucher gets history number 1.
            kk69 = data_set69.Tables(0).Rows.Count - 1
            If kk69 >= 0 Then
                data_row69 = data_set69.Tables(0).Rows(kk69)
                orderz = data_row69.Item("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            '+++++++++++++++++++++++++++++++
            namz = "سند قيد"
            namze = "Journal"
            kind_m = "k1"
            numz = snnb1
            ' ToolStripLabel4.Text is the same value that is written to the drarador015, bond1 and
            ' daily rows below.
            emz = ToolStripLabel4.Text
            dnz = dtt1
            sdz = new_date
            ' The history row is inserted before any other row, so it already exists if a later
            ' insert fails.
            Call Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")
            '++++++++++++++++++++++++++++++++
            Dim aa As Integer
            ' cr11 = -1 means the grid has no extra rows. Then one drarador015 row is written, with
            ' zero and blanks where the grid amount, account and description would go.
            If cr11 = -1 Then
                '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                Call insert_record003("drarador015", snnb, dtt1, TextBox13.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, ComboBox7.Text.Trim, _
                                   ComboBox9.Text.Trim, ComboBox8.Text.Trim, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim), Val(TextBox10.Text.Trim), Label22.Text, TextBox11.Text.Trim, 0, 0, "", "", ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, _
                                    ToolStripLabel4.Text, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, snnb1, orderz, ComboBox4.Text, Val(TextBox15.Text.Trim), Label31.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Else
                ' Otherwise one drarador015 row is written per grid row 0..cr11. All of them share
                ' the same transaction number snnb and voucher snnb1.
                For kk As Integer = 0 To cr11
                    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    Call insert_record003("drarador015", snnb, dtt1, TextBox13.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, ComboBox7.Text.Trim, _
                                            ComboBox9.Text.Trim, ComboBox8.Text.Trim, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim), Val(TextBox10.Text.Trim), Label22.Text, TextBox11.Text.Trim, 0, Val(DataGridView1.Item(0, kk).Value), DataGridView1.Item(1, kk).Value, DataGridView1.Item(2, kk).Value, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, _
                                                 ToolStripLabel4.Text, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, snnb1, orderz, ComboBox4.Text, Val(TextBox15.Text.Trim), Label31.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Next

            End If ' ============================
            ' Slots 0 to 5 are the fixed postings from the form fields, and slot 6 onward maps to
            ' grid row kk - 6. With cr11 = 2 the loop runs 0..8 and reads grid rows 0, 1 and 2.
            ' With cr11 = -1 it runs 0..5 and reads no grid rows.
            For kk As Integer = 0 To cr11 + 6
                '===========================================================================================
                If kk = 0 Then
                    ' Modify_table is applied three times, each pass taking the previous result.
                    ' The final name2 is the table that insert_record3 writes to for this account.
                    name2 = Modify_table(TextBox13.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' Called right before the inserts, whose bond1 row passes E_Name_acc, Name_acc
                    ' and code_acc. Keeping this call ahead of them ties those fields to the same
                    ' account.
                    Call get_nannn(TextBox13.Text.Trim)
                    ' Slot 0 posts Label31.Text for the TextBox13 account in the first amount
                    ' position, with zero in the second. Unlike the other slots it has no check
                    ' that the amount is above zero. bond1 gets the padded snnb1 text, and the
                    ' ledger gets Val(snnb1).
                    Call insert_record("bond1", Label31.Text, 0, TextBox13.Text.Trim, bb1, dtt1, (snnb1), "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, Label31.Text, 0, Label31.Text, E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                    ' Same amount, account and description as the bond1 row. Val(snnb1) drops the
                    ' padding, so voucher "00000042" is stored here as 42.
                    Call insert_record3(name2, Label31.Text, 0, TextBox13.Text.Trim, bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Label31.Text, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    ' daily receives the voucher as a label followed by the unpadded number, for
                    ' example the label then "42".
                    Call insert_record5("daily", Label31.Text, 0, TextBox13.Text.Trim, bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", Label31.Text, 0, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    '=======================================================================================================
                ElseIf kk = 1 Then
                    ' ComboBox4.Text is used untrimmed here and in the inserts below, while the
                    ' other combo boxes are trimmed.
                    name2 = Modify_table(ComboBox4.Text)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox4.Text)
                    ' An amount of zero, a negative amount or non-numeric text (Val returns 0)
                    ' skips all three inserts. name2 and get_nannn still run.
                    If Val(TextBox15.Text.Trim) > 0 Then
                        ' Like slot 0, the ComboBox4 amount goes in the first amount position.
                        ' Slots 2 to 5 and the grid rows put theirs in the second.
                        Call insert_record("bond1", Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb1, dtt1, (snnb1), "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, Val(TextBox15.Text.Trim), 0, Val(TextBox15.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox15.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", Val(TextBox15.Text.Trim), 0, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If

                ElseIf kk = 2 Then
                    ' Slots 2 to 5 follow one pattern: an account from a combo box, an amount from
                    ' a text box, and a description made of an Arabic label followed by bb1.
                    name2 = Modify_table(ComboBox1.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox1.Text)
                    ' Only a TextBox8 amount above zero is posted. TextBox8 is also saved in the
                    ' drarador015 row whether it is zero or not.
                    If Val(TextBox8.Text.Trim) > 0 Then
                        Call insert_record("bond1", 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, (snnb1), "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox8.Text.Trim), Val(TextBox8.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox8.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox8.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                ElseIf kk = 3 Then
                    ' Slot 3 pairs the ComboBox2 account with the TextBox9 amount.
                    name2 = Modify_table(ComboBox2.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox2.Text)
                    ' A TextBox9 amount of zero or less writes nothing for this slot.
                    If Val(TextBox9.Text.Trim) > 0 Then
                        Call insert_record("bond1", 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, (snnb1), "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox9.Text.Trim), Val(TextBox9.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox9.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox9.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                ElseIf kk = 4 Then
                    ' Slot 4 pairs the ComboBox10 account with the TextBox12 amount.
                    name2 = Modify_table(ComboBox10.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox10.Text)
                    ' Same rule: only a positive TextBox12 amount is posted.
                    If Val(TextBox12.Text.Trim) > 0 Then
                        Call insert_record("bond1", 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, (snnb1), "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox12.Text.Trim), Val(TextBox12.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox12.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox12.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                ElseIf kk = 5 Then
                    ' Slot 5 pairs the ComboBox3 account with the TextBox10 amount.
                    name2 = Modify_table(ComboBox3.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox3.Text)
                    ' Same rule: only a positive TextBox10 amount is posted.
                    If Val(TextBox10.Text.Trim) > 0 Then
                        Call insert_record("bond1", 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, (snnb1), "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox10.Text.Trim), Val(TextBox10.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox10.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox10.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Else
                    ' Converts the loop slot to a grid row: kk = 6 reads row 0 and kk = 6 + cr11
                    ' reads row cr11.
                    aa = kk - 6
                    ' In a grid row, column 1 is the account, column 0 the amount and column 2 the
                    ' description.
                    name2 = Modify_table(DataGridView1.Item(1, aa).Value)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(DataGridView1.Item(1, aa).Value)
                    ' Val of an empty or non-numeric amount cell is 0, so that row is skipped.
                    If Val(DataGridView1.Item(0, aa).Value) > 0 Then
                        ' The raw cell value is passed in the amount position, while the later
                        ' amount fields get Val of the same cell. The description comes from grid
                        ' column 2, not bb1.
                        Call insert_record("bond1", 0, DataGridView1.Item(0, aa).Value, DataGridView1.Item(1, aa).Value, DataGridView1.Item(2, aa).Value, dtt1, (snnb1), "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(DataGridView1.Item(0, aa).Value), Val(DataGridView1.Item(0, aa).Value), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        ' The grid row's amount and description also go to its own account table,
                        ' named by the name2 derived from column 1.
                        Call insert_record3(name2, 0, DataGridView1.Item(0, aa).Value, DataGridView1.Item(1, aa).Value, DataGridView1.Item(2, aa).Value, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, DataGridView1.Item(0, aa).Value, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        ' After the last slot the loop ends and the success message is shown only
                        ' if no insert has thrown.
                        Call insert_record5("daily", 0, DataGridView1.Item(0, aa).Value, DataGridView1.Item(1, aa).Value, DataGridView1.Item(2, aa).Value, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, DataGridView1.Item(0, aa).Value, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                End If
                '===========================================================================================
            Next
            '============================

            MsgBox("تم اضافة المعاملة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            '==========================
        Catch ex As Exception
            ' Shows the error and ends the save. Any history, drarador015 or posting rows written
            ' before the error stay in place.
            MsgBox(ex.Message, 0 + 48, "DorroRio - A2728")
        End Try
    End Sub
End Class
