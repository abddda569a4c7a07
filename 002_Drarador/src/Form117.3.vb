' Saves one transaction from Form117 and posts its journal entry. saave first reads the highest
' existing numbers in drarador015, bond1 and history to work out the next transaction number,
' journal number and history order. It then writes a history row, one or more drarador015 rows,
' and the individual entries. Each entry is written three times with the same values: to bond1, to
' a table whose name is derived from the account through Modify_table, and to daily. Accounts and
' amounts come from the form's text boxes, combo boxes, labels and DataGridView1 rows, while
' class-level variables such as dtt1, bas42, cr11 and the account details used after get_nannn are
' shared with other code in the class. All numbering is computed before any insert, and the same
' snnb1 and orderz tie every written row together.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports System.Math
Imports DevComponents.DotNetBar
Imports System.Management
Imports System.Exception
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form117
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save as one sequence where each step depends on the previous ones. Any
    ''' exception stops the remaining steps and shows its message; rows already inserted by earlier
    ''' calls are not removed by this method.
    ''' </summary>
    Sub saave()
        Try
            ' Next transaction number. The table is sorted by taa01 ascending, so the last row
            ' (index Rows.Count - 1) holds the highest value; Val converts it and 1 is added. An
            ' empty table gives kk2 = -1, so numbering starts at 1.
            strSQL2 = "select * from drarador015 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If (kk2 >= 0) Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb = Val(data_row2("taa01"))
                nnb = nnb + 1
            Else
                nnb = 1
            End If
            ' Left-pads nnb to six characters. For example, 42 falls in the <= 99 branch and
            ' becomes "000042". Values from 1000000 up are used as they are, so longer numbers are
            ' not truncated.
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
            bb1 = ComboBox8.Text.Trim & " المعاملة " & bba & " " & ComboBox5.Text.Trim & " " & ComboBox6.Text.Trim & " " & ComboBox9.Text.Trim & " / " & TextBox7.Text.Trim
            bb2 = "دفعة على المعاملة رقم " & bba
            bb3 = "ضريبة على اتعاب المعاملة رقم " & bba

            ' Next journal number. Only the single highest bnumber is fetched (top 1 with DESC),
            ' then incremented; an empty bond1 starts at 1.
            strSQL2 = "select top 1 * from bond1 order by bnumber DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If (kk2 >= 0) Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb1 = data_row2("bnumber")
                nnb1 = nnb1 + 1
            Else
                nnb1 = 1
            End If

            ' bb1 is rebuilt here with the new transaction number nnb instead of bba. This final
            ' value is the text of the first entry and the narration passed on every entry below.
            bb1 = ComboBox8.Text.Trim & " معاملة " & nnb & " " & ComboBox5.Text.Trim & " " & ComboBox6.Text.Trim & " " & ComboBox9.Text.Trim & " / " & TextBox7.Text.Trim
            ' Pads the journal number to eight characters. For example, nnb1 = 1234 reaches the <=
            ' 9999 branch and becomes "00001234". Later calls use Val(snnb1) where a plain number
            ' is wanted, which turns it back into 1234 and gives the daily reference "قيد 1234".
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

            ' orderz is the next history order (highest bar plus one, or 1 on an empty table). The
            ' same value is stored on the history row, the drarador015 rows and every entry,
            ' linking them together.
            strSQL69 = "select * from history order by bar"
            data_adapter69 = New SqlDataAdapter(strSQL69, CSUD)
            data_set69 = New DataSet
            data_adapter69.Fill(data_set69)
            kk69 = data_set69.Tables(0).Rows.Count - 1
            If (kk69 >= 0) Then
                data_row69 = data_set69.Tables(0).Rows(kk69)
                orderz = data_row69("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If

            namz = "سند قيد"
            namze = "Journal"
            kind_m = "k1"
            numz = snnb1
            emz = ToolStripLabel4.Text
            dnz = dtt1
            sdz = new_date
            ' The history row is written before any transaction or entry rows. It is labelled as a
            ' journal of kind k1 and carries the padded journal number, the user shown in
            ' ToolStripLabel4, and the dates dtt1 and new_date.
            Call Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")

            Dim a As Integer
            ' cr11 = -1 means there are no grid rows, so one drarador015 row is written with a
            ' zero amount and an empty account and description in the grid positions. Otherwise,
            ' grid rows 0 to cr11 each produce a row that repeats all header fields plus that
            ' row's amount, account and description cells.
            If cr11 = -1 Then
                insert_record003("drarador015", snnb, dtt1, TextBox13.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, ComboBox7.Text.Trim, ComboBox9.Text.Trim, ComboBox8.Text.Trim, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim), Val(TextBox10.Text.Trim), "", TextBox11.Text.Trim, 0, 0, "", "", ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, ToolStripLabel4.Text, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, snnb1, orderz, ComboBox4.Text, Val(TextBox15.Text.Trim), Label31.Text, TextBox16.Text.Trim, Val(Label38.Text.Trim), Label35.Text, Val(TextBox17.Text.Trim), ComboBox11.Text, "", "", "", "", "", "", "", "", "", "")
            Else
                For r11 As Integer = 0 To cr11
                    insert_record003("drarador015", snnb, dtt1, TextBox13.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, TextBox6.Text.Trim, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, ComboBox7.Text.Trim, ComboBox9.Text.Trim, ComboBox8.Text.Trim, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim), Val(TextBox10.Text.Trim), "", TextBox11.Text.Trim, 0, Val(DataGridView1.Item(0, r11).Value), DataGridView1.Item(1, r11).Value, DataGridView1.Item(2, r11).Value, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox3.Text.Trim, ToolStripLabel4.Text, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, snnb1, orderz, ComboBox4.Text, Val(TextBox15.Text.Trim), Label31.Text, TextBox16.Text.Trim, Val(Label38.Text.Trim), Label35.Text, Val(TextBox17.Text.Trim), ComboBox11.Text, "", "", "", "", "", "", "", "", "", "")
                Next
            End If

            ' Progress moves in steps of ten: 10 after the drarador015 rows, then 20 to 90 as each
            ' loop step finishes.
            ProgressBar1.Value = 10

            ' Loop steps are: 0 for the main account, 1 for the down payment, 2 to 5 for the four
            ' fee accounts, 6 to cr11 + 6 for one grid row each, and cr11 + 7 for tax. With cr11 =
            ' 1 the loop runs 0 to 8, steps 6 and 7 post grid rows 0 and 1, and step 8 posts tax.
            ' With cr11 = -1 the grid range 6..5 is empty, so step 6 falls through to the tax
            ' branch.
            For r11 As Integer = 0 To cr11 + 7

                If r11 = 0 Then

                    ' name2 is the account name passed through Modify_table three times, and it is
                    ' the table name given to insert_record3. get_nannn is called with the same
                    ' account before the inserts, which then pass E_Name_acc, Name_acc and
                    ' code_acc.
                    name2 = Modify_table(TextBox13.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(TextBox13.Text.Trim)

                    ' The main account from TextBox13 gets the Label35 total in the first amount
                    ' position and 0 in the second. The fee, grid and tax steps below use the
                    ' second position instead.
                    Call insert_record("bond1", Label35.Text, 0, TextBox13.Text.Trim, bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, Label35.Text, 0, Label35.Text, E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                    Call insert_record3(name2, Label35.Text, 0, TextBox13.Text.Trim, bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Label35.Text, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    Call insert_record5("daily", Label35.Text, 0, TextBox13.Text.Trim, bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", Label35.Text, 0, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ProgressBar1.Value = 20

                ElseIf r11 = 1 Then

                    ' This whole step, including the account lookups, is skipped unless an account
                    ' is chosen and the TextBox15 amount is non-zero.
                    If ComboBox4.Text.Trim <> "" AndAlso Val(TextBox15.Text.Trim) <> 0 Then

                        name2 = Modify_table(ComboBox4.Text)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(ComboBox4.Text.Trim)
                        ' The down payment is posted with the bb2 description twice: in the first
                        ' amount position for the ComboBox4 account, and in the second position
                        ' for the main TextBox13 account just below. The two accounts therefore
                        ' carry the same amount on opposite positions.
                        Call insert_record("bond1", Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb2, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, Val(TextBox15.Text.Trim), 0, Val(TextBox15.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb2, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox15.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", Val(TextBox15.Text.Trim), 0, ComboBox4.Text, bb2, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", Val(TextBox15.Text.Trim), 0, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        name2 = Modify_table(TextBox13.Text.Trim)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(TextBox13.Text.Trim)
                        Call insert_record("bond1", 0, Val(TextBox15.Text.Trim), TextBox13.Text.Trim, bb2, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox15.Text.Trim), Val(TextBox15.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox15.Text.Trim), TextBox13.Text.Trim, bb2, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox15.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox15.Text.Trim), TextBox13.Text.Trim, bb2, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox15.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                    ProgressBar1.Value = 30

                ElseIf r11 = 2 Then

                    ' Unlike step 1, Modify_table and get_nannn run even when the amount is zero;
                    ' only the inserts are skipped for amounts of 0 or less. Each fee step
                    ' prefixes bb1 with its own label in the description.
                    name2 = Modify_table(ComboBox1.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox1.Text)

                    If Val(TextBox8.Text.Trim) > 0 Then

                        Call insert_record("bond1", 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox8.Text.Trim), Val(TextBox8.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox8.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox8.Text.Trim), ComboBox1.Text.Trim, "رسوم " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox8.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                    ProgressBar1.Value = 40

                ElseIf r11 = 3 Then

                    name2 = Modify_table(ComboBox2.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox2.Text)

                    If Val(TextBox9.Text.Trim) > 0 Then

                        Call insert_record("bond1", 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox9.Text.Trim), Val(TextBox9.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox9.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox9.Text.Trim), ComboBox2.Text.Trim, "تأمين " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox9.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                    ProgressBar1.Value = 50

                ElseIf r11 = 4 Then

                    name2 = Modify_table(ComboBox10.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox10.Text)

                    If Val(TextBox12.Text.Trim) > 0 Then

                        Call insert_record("bond1", 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox12.Text.Trim), Val(TextBox12.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox12.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox12.Text.Trim), ComboBox10.Text.Trim, "فحص " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox12.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                    ProgressBar1.Value = 60

                ElseIf r11 = 5 Then

                    name2 = Modify_table(ComboBox3.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(ComboBox3.Text)

                    If Val(TextBox10.Text.Trim) > 0 Then

                        Call insert_record("bond1", 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(TextBox10.Text.Trim), Val(TextBox10.Text.Trim), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Val(TextBox10.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Val(TextBox10.Text.Trim), ComboBox3.Text.Trim, "أتعاب " & bb1, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Val(TextBox10.Text.Trim), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                    ProgressBar1.Value = 70

                ElseIf r11 >= 6 And r11 <= cr11 + 6 Then

                    ' a maps the loop step to a grid row index; for example, step 7 gives row 1.
                    ' Column 0 is the amount and column 1 the account. Column 2 is the
                    ' description, which replaces bb1 as the entry's text while bb1 stays as
                    ' narration.
                    a = r11 - 6

                    name2 = Modify_table(DataGridView1.Item(1, a).Value)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    Call get_nannn(DataGridView1.Item(1, a).Value)

                    If Val(DataGridView1.Item(0, a).Value) > 0 Then

                        Call insert_record("bond1", 0, DataGridView1.Item(0, a).Value, DataGridView1.Item(1, a).Value, DataGridView1.Item(2, a).Value, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Val(DataGridView1.Item(0, a).Value), Val(DataGridView1.Item(0, a).Value), E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, DataGridView1.Item(0, a).Value, DataGridView1.Item(1, a).Value, DataGridView1.Item(2, a).Value, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, DataGridView1.Item(0, a).Value, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, DataGridView1.Item(0, a).Value, DataGridView1.Item(1, a).Value, DataGridView1.Item(2, a).Value, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, DataGridView1.Item(0, a).Value, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                    ' Every grid step sets the same value, so the bar stays at 80 until the tax
                    ' step.
                    ProgressBar1.Value = 80

                Else

                    ' Tax step, skipped when no account is chosen in ComboBox11. The Label38
                    ' amount goes in the second position with the bb3 description.
                    If ComboBox11.Text.Trim <> "" Then

                        name2 = Modify_table(ComboBox11.Text)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        Call get_nannn(ComboBox11.Text.Trim)
                        Call insert_record("bond1", 0, Label38.Text, ComboBox11.Text, bb3, dtt1, snnb1, "قيد", bb1, "", bas42, "1", ToolStripLabel4.Text, 1, 0, orderz, "", 1, namze, kind_m, 0, Label38.Text, Label38.Text, E_Name_acc, "", Name_acc, code_acc, bas159, reselw, rsbar, "", "", "", "", "", "")
                        Call insert_record3(name2, 0, Label38.Text, ComboBox11.Text, bb3, dtt1, Val(snnb1), "قيد", bb1, "", orderz, 0, 0, 0, "", 0, Label38.Text, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Call insert_record5("daily", 0, Label38.Text, ComboBox11.Text, bb3, dtt1, "قيد " & Val(snnb1), " ", ToolStripLabel4.Text, 1, "", orderz, 0, 0, 0, "", 0, Label38.Text, bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If

                    ProgressBar1.Value = 90

                End If

            Next

            ' Reached only when every step ran without an exception; the success message follows.
            ProgressBar1.Value = 100

            MsgBox("تم اضافة المعاملة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            ' Shows the error text for any failure in the numbering queries or the inserts.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2728")
        Finally
            ' Runs after the success message box is closed or after the error message, so the bar
            ' is back at 0 for the next save either way.
            ProgressBar1.Value = 0
        End Try
    End Sub

End Class
