' Saves a journal voucher from the grid and gives the form's clickable labels a hover style.
' Label63_Click checks every account named in grid column 4. It then either adds a new voucher
' numbered from new_number, or deletes the rows stored under old_number and writes them again;
' kin, read right after get_number("bond4"), picks which. Each grid row writes an operations-log
' row, a pair of account-table rows and a pair of "daily" rows; each pair passes grid columns 0
' and 1 in opposite order. Each ButtonN handler calls a label's handler, so Enter shows the
' label's bold-underline style, Leave clears it, and Click runs the label's action.
Partial Public Class Form101
    Inherits System.Windows.Forms.Form

    'إضافة جديد 
    Private Sub Label63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label63.Click

        ' Passing Nothing as the event args is allowed here because the handler only resets the
        ' Label63 and Label72 fonts to regular 13pt and never reads e.
        Label74_MouseMove(sender, Nothing)
        ' The date is written as text in "yyyy/MM/dd" form, for example 2020/03/07, and this one
        ' string is stored on every row written below.
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        '============================
        If DataGrid1.Item(lin, 2).ToString = "" Then
            lin = lin - 1
        End If

        ' Holds the table name built from each row's account. It is set again for every row in
        ' both loops.
        Dim acc_name As String
        'نتأكد من أن كل حسابات القيود موجودة
        For i = 0 To lin
            ' Each call can set the shared flag acoex to 1 when an account is not found. The flag
            ' is only checked after the loop, so every row is checked before the save is refused.
            acount_exist(DataGrid1.Item(i, 4).ToString)
        Next
        'إذا لم تكن الحسابات كلها موجودة
        If acoex = 1 Then
            acoex = 0
            GroupBox11.Visible = True
            Button20.Select()
            Exit Sub
        End If

        ' kin is read right after this call. When kin is 1 the voucher is written as new using
        ' new_number + 1; when kin is 2 the voucher already saved under old_number is replaced.
        ' Any other value writes nothing.
        get_number("bond4")
        If kin = 1 Then
            ' cardenal is a counter shared with the rest of the class. It goes up once per saved
            ' voucher, not once per row, so every row of this voucher carries the same value.
            cardenal += 1
            ' One history row is written for the whole voucher before the per-row loop, from
            ' fields (orderz, namz, numz and others) that must already be filled in.
            Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")
            For i = 0 To lin
                ' The account name from column 4 goes through Modify_table three times in a row to
                ' get the table name. The same three-step chain is used for name2 and in the edit
                ' branch; the delete calls find rows by those names, so all of them must stay in
                ' step.
                acc_name = Modify_table(DataGrid1.Item(i, 4).ToString)
                acc_name = Modify_table(acc_name)
                acc_name = Modify_table(acc_name)
                ' name2 is the counter account typed in TextBox3. It is worked out again on every
                ' pass even though it does not change inside the loop.
                name2 = Modify_table(TextBox3.Text.Trim)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                'في سجل العمليات
                insert_record1("bond4", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5) & DataGrid1.Item(i, 4), date1, Modify_num(new_number + 1), "يومية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, cardenal, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                ' The row's own account table gets column 1 then column 0. The TextBox3 account on
                ' the next line gets column 0 then column 1. Swapping the pair is what makes the
                ' two rows mirror each other, so changing one call's order without the other
                ' breaks that match.
                insert_record(acc_name, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5), date1, new_number + 1, "يومية", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' The description here joins column 5 and column 4 with two spaces. The bond4 row
                ' above joins them with no separator.
                insert_record(name2, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim, DataGrid1.Item(i, 5) & "  " & DataGrid1.Item(i, 4), date1 _
                              , new_number + 1, "يومية", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' The journal line is labelled "يومية " followed by the voucher number, for
                ' example "يومية 15" when new_number is 14. The edit branch deletes "daily" rows
                ' by exactly this text, so the format must match here and in both edit-branch
                ' calls.
                insert_record5("daily", DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 4), TextBox2.Text, date1, "يومية " & (new_number + 1), " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim, TextBox2.Text, date1, "يومية " & (new_number + 1), " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next

            ' After all rows are written, h goes up by one and the edit flag updat is cleared
            ' before Label26_Click runs.
            h += 1
            updat = 0
            Label26_Click(sender, e)
            ' The number box moves two past new_number, because this voucher used new_number + 1.
            ' For example, new_number 14 saves voucher 15 and shows 16.
            TextBox1.Text = new_number + 2
        ElseIf kin = 2 Then
            ' The progress bar is set to 40 while the old voucher's rows are deleted, and to 80
            ' once the rewrite starts.
            ProgressBar1.Value = 40
            'حذف القيد 
            For i = 0 To ListBox5.Items.Count - 1
                acc_name = Modify_table(ListBox5.Items(i))
                acc_name = Modify_table(acc_name)
                acc_name = Modify_table(acc_name)

                ' old_name is the counter account as first saved, so its table is found from that
                ' value and not from the current TextBox3 text.
                name2 = Modify_table(old_name)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' AndAlso runs the deletes in order and stops at the first that returns False. On
                ' a failure the progress bar is hidden and the save stops, leaving the rows
                ' already deleted gone and nothing written again. The bond4 delete passes
                ' Modify_num(old_number) because the bond4 rows were written with that form of the
                ' number, while the account tables use old_number as it is.
                If Not (delet_record(name2, "bnumber", old_number, "يومية") AndAlso
                        delet_record(acc_name, "bnumber", old_number, "يومية") AndAlso
                        delet_record("bond4", "bnumber", Modify_num(old_number), "يومية")) Then
                    ProgressBar1.Visible = False
                    Exit Sub
                End If
            Next
            ' All "daily" rows of the old voucher are removed at once by their bkind text. A
            ' failure here also stops the save before anything is written again.
            If Not delet_record1("daily", "bkind", "يومية " & (old_number)) Then
                ProgressBar1.Visible = False
                Exit Sub
            End If
            ProgressBar1.Value = 80
            'إعادة إدخال القيد
            For i = 0 To lin
                ' The rewrite keeps the original number old_number and uses car instead of
                ' cardenal, so an edited voucher keeps its identity and the counter is not
                ' advanced.
                acc_name = Modify_table(DataGrid1.Item(i, 4).ToString)
                acc_name = Modify_table(acc_name)
                acc_name = Modify_table(acc_name)
                name2 = Modify_table(TextBox3.Text.Trim)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                'في سجل العمليات
                insert_record1("bond4", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5).ToString, date1, Modify_num(old_number), "يومية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, car, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record(acc_name, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5).ToString, date1, old_number, "يومية", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' As in the add branch, the counter-account row takes columns 0 and 1 in the
                ' opposite order to the account row above it.
                insert_record(name2, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim, DataGrid1.Item(i, 5).ToString, date1, old_number, "يومية", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record5("daily", DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 4), TextBox2.Text, date1, "يومية " & (old_number), " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim, TextBox2.Text, date1, "يومية " & (old_number), " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next
            ' The progress bar is set to 50 after the rewrite loop, before the lists are rebuilt.
            ProgressBar1.Value = 50
            ' The lists are rebuilt for the voucher just rewritten, and then Label54_Click runs.
            get_newlists(old_number)
            Label54_Click(sender, e)

        End If

    End Sub

    Private Sub Label63_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label63.MouseMove
        ' Hover style: 14pt bold underline. Label74_MouseMove restores 13pt regular.
        Label63.Font = New System.Drawing.Font("Traditional Arabic", 14, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
    End Sub

    Private Sub Label74_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label74.MouseMove
        ' This one handler resets both Label63 and Label72. That is why every Enter, Leave and
        ' Click of Button1 and Button2 calls it first, so only one of the two looks active at a
        ' time.
        Label63.Font = New System.Drawing.Font("Traditional Arabic", 13, CType((System.Drawing.FontStyle.Regular), System.Drawing.FontStyle))

        Label72.Font = New System.Drawing.Font("Traditional Arabic", 13, CType((System.Drawing.FontStyle.Regular), System.Drawing.FontStyle))

    End Sub

    Private Sub Label72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label72.Click
        ' The fonts are reset before the group box is hidden, so neither label stays underlined
        ' once it reopens.
        Label74_MouseMove(sender, Nothing)
        ' GroupBox10 is only hidden, not disposed, so its controls keep their values for the next
        ' time it is shown.
        GroupBox10.Visible = False

    End Sub

    Private Sub Label72_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label72.MouseMove
        Label72.Font = New System.Drawing.Font("Traditional Arabic", 14, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))

    End Sub
    '==========================================================================================================

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 repeats Label63's save so it can be used from the keyboard. Each button in this
        ' list forwards its Click to a label handler in the same way.
        Label63_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Label72_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The reset runs before the hover style is applied, so moving focus from Button2 to Button1
    ''' leaves only Label63 highlighted.
    ''' </summary>
    Private Sub Button1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Label74_MouseMove(sender, Nothing)
        Label63_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Leaving clears the highlight from both labels, not just Label63.
    ''' </summary>
    Private Sub Button1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Label74_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Label74_MouseMove(sender, Nothing)
        Label72_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Label74_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Label60_Click(sender, e)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Label59_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button3 and Button4 share the reset handler Label62_MouseMove, following the same pattern as
    ''' Button1 and Button2.
    ''' </summary>
    Private Sub Button3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Enter
        Label62_MouseMove(sender, Nothing)
        Label60_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Leave
        Label62_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Enter
        Label62_MouseMove(sender, Nothing)
        Label59_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Leave
        Label62_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Label55_Click(sender, e)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Label54_Click(sender, e)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Label58_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button5, Button6 and Button7 share the reset handler Label56_MouseMove, so focusing any one
    ''' of them clears the highlight left by another before its own label is styled.
    ''' </summary>
    Private Sub Button5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Enter
        Label56_MouseMove(sender, Nothing)
        Label55_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Leave
        Label56_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Enter
        Label56_MouseMove(sender, Nothing)
        Label54_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Leave
        Label56_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Enter
        Label56_MouseMove(sender, Nothing)
        Label58_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Leave
        Label56_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Label51_Click(sender, e)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Label30_Click(sender, e)
    End Sub

    Private Sub Button8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Enter
        Label52_MouseMove(sender, Nothing)
        Label51_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Leave
        Label52_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button9_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Enter
        Label52_MouseMove(sender, Nothing)
        Label30_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Leave
        Label52_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Label34_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Unlike the grouped buttons, Button10's Enter only applies the hover style and does not call
    ''' a reset first.
    ''' </summary>
    Private Sub Button10_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Enter
        Label34_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Leave calls a different label's handler, Label49_MouseMove, and not Label34's.
    ''' </summary>
    Private Sub Button10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Leave
        Label49_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Label31_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button11 follows the same single-label pattern, with Label32_MouseMove called on Leave.
    ''' </summary>
    Private Sub Button11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Enter
        Label31_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Leave
        Label32_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Label47_Click(sender, e)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Label45_Click(sender, e)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Label46_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button12, Button13 and Button14 share Label29_MouseMove as their reset.
    ''' </summary>
    Private Sub Button12_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Enter
        Label29_MouseMove(sender, Nothing)
        Label47_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Leave
        Label29_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button13_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Enter
        Label29_MouseMove(sender, Nothing)
        Label45_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Leave
        Label29_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Enter
        Label29_MouseMove(sender, Nothing)
        Label46_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Leave
        Label29_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Label38_Click(sender, e)
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Label39_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button15 and Button16 share Label28_MouseMove as their reset.
    ''' </summary>
    Private Sub Button15_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Enter
        Label28_MouseMove(sender, Nothing)

        Label38_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Leave
        Label28_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button16_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Enter
        Label28_MouseMove(sender, Nothing)
        Label39_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button16_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Leave
        Label28_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Label35_Click(sender, e)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Label36_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button17 and Button18 share Label1_MouseMove as their reset.
    ''' </summary>
    Private Sub Button17_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Enter
        Label1_MouseMove(sender, Nothing)
        Label35_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Leave
        Label1_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button18_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Enter
        Label1_MouseMove(sender, Nothing)
        Label36_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Leave
        Label1_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Button19 runs Label75's action, which opens Form72 and closes this form.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Label75_Click(sender, e)

    End Sub

    Private Sub Button19_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Enter
        Label75_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button19_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Leave
        ' On Leave, Label76_MouseMove restores Label75's font.
        Label76_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Opens Form72 before closing this form, so the new window is already shown when this one
    ''' goes.
    ''' </summary>
    Private Sub Label75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label75.Click
        Dim x As New Form72
        x.Show()
        Me.Close()

    End Sub

    Private Sub Label75_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label75.MouseMove
        Label75.Font = New System.Drawing.Font("Traditional Arabic", 14, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
    End Sub

    Private Sub Label76_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label76.MouseMove
        ' Label75 goes back to regular at 14pt, the same size as its hover style, unlike Label63
        ' and Label72, which go back to 13pt.
        Label75.Font = New System.Drawing.Font("Traditional Arabic", 14, CType((System.Drawing.FontStyle.Regular), System.Drawing.FontStyle))

    End Sub

    Private Sub Label81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label81.Click
        ' This closes the missing-accounts box that Label63_Click opens when an account check
        ' fails. After that the user can correct the grid and save again.
        GroupBox11.Visible = False
    End Sub

    Private Sub Label81_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label81.MouseMove
        ' Label82_MouseMove restores this font.
        Label81.Font = New System.Drawing.Font("Traditional Arabic", 14, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
    End Sub

    Private Sub Label82_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label82.MouseMove
        Label81.Font = New System.Drawing.Font("Traditional Arabic", 14, CType((System.Drawing.FontStyle.Regular), System.Drawing.FontStyle))

    End Sub

    ''' <summary>
    ''' Button20 gets focus when GroupBox11 is shown, so pressing Enter or Space right away runs
    ''' this handler and dismisses the box.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Label81_Click(sender, e)
    End Sub

    Private Sub Button20_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Enter
        ' Entering Button20 highlights Label81 and leaving it clears the highlight, following the
        ' single-label pattern.
        Label81_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Leave
        Label82_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Button21 and Button22 forward their clicks to Label84 and Label85.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Label84_Click(sender, e)
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Label85_Click(sender, e)
    End Sub

    Private Sub Button21_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Enter
        ' Label86_MouseMove is the reset called first here, in the same way as the other grouped
        ' buttons.
        Label86_MouseMove(sender, Nothing)
        Label84_MouseMove(sender, Nothing)
    End Sub


End Class
