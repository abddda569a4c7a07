' Writes the rows of DataGrid1 as one numbered entry into several tables, and gives the form's
' labels keyboard twins in the form of buttons. Label63_Click is the central path. It checks each
' grid account through acount_exist, then, depending on kin, either inserts a new entry (kin = 1)
' or deletes and rewrites an existing one (kin = 2) across bond6, per-account tables and daily. It
' relies on form-level state kept outside these methods, such as lin, kin, acoex, new_number,
' old_number, cardenal, car and orderz. Each ButtonN mirrors a label: Click forwards to the
' label's Click handler, Enter resets the label's group and then bolds it, and Leave resets the
' group.
Partial Public Class Form14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the grid as entry new_number + 1 when kin is 1, or replaces entry old_number when kin
    ''' is 2. Any other kin value writes nothing but still closes GroupBox10 at the end.
    ''' Button1_Click also reaches this path.
    ''' </summary>
    Private Sub Label63_Click(sender As Object, e As EventArgs) Handles Label63.Click
        ' Clears the bold style from Label63 and Label72 first, so a save started from Button1,
        ' which bolded Label63 on focus, does not leave it highlighted.
        Label74_MouseMove(sender, Nothing)
        ' date1 is text in yyyy/MM/dd form with a zero-padded month and day. The slash is the
        ' culture's date separator, so the stored text follows the machine's culture. It is
        ' written into the TextBox3 account and daily rows below.
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        ' Rows run from 0 to lin inclusive, so lin must hold the last row index, not the row
        ' count. acount_exist runs for every row and the outcome is read afterwards through acoex.
        For i = 0 To lin
            acount_exist(DataGrid1.Item(i, 2).ToString)
        Next
        ' acoex = 1 stops the save before anything is written. It is reset to 0 so the next
        ' attempt is checked afresh, and GroupBox11 opens with Button20 focused so a key press
        ' dismisses it.
        If acoex = 1 Then
            acoex = 0
            GroupBox11.Visible = True
            Button20.Select()
            Exit Sub
        End If
        ' The branch taken depends on kin as it stands after get_number("bond6").
        get_number("bond6")
        If kin = 1 Then
            ' cardenal rises once per save, so every row of this entry carries the same value. The
            ' edit branch writes car in that position instead.
            cardenal = cardenal + 1
            ' The TextBox3 account name passes through Modify_table three times, the same number
            ' of passes each row's account name gets inside the loop.
            name2 = Modify_table(TextBox3.Text.Trim)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            ' Each grid row gives five writes: one bond6 row, one row in the row account's table,
            ' one in the TextBox3 account's table and two daily rows. The row account and the
            ' first daily row receive grid columns 1 and 0 in swapped order. bond6, the TextBox3
            ' account and the second daily row receive them as 0 then 1, so each row is recorded
            ' from both sides.
            For i = 0 To lin
                Dim c As String = Modify_table(DataGrid1.Item(i, 2).ToString)
                c = Modify_table(c)
                c = Modify_table(c)
                ' bond6 gets the number through Modify_num, while the account and daily tables get
                ' new_number + 1 directly. With new_number 41, the entry is 42, and the daily kind
                ' text is the kind literal, a space, then 42.
                insert_record1("bond6", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), Modify_num(new_number + 1), "ميزانية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, cardenal, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")  'bond6
                insert_record(c, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), new_number + 1, "ميزانية", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "") 'bsyco
                insert_record(name2, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text, TextBox2.Text, date1, new_number + 1, "ميزانية", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record5("daily", DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), TextBox2.Text, date1, "ميزانية " + (new_number + 1).ToString, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text, TextBox2.Text, date1, "ميزانية " + (new_number + 1).ToString, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next
            ' h and updat are raised only after all rows are written. Label26_Click then runs, and
            ' TextBox1 shows new_number + 2, which is 43 in the example above: one past the number
            ' just used.
            h = h + 1
            updat = 1
            Label26_Click(sender, e)
            TextBox1.Text = new_number + 2
        ElseIf kin = 2 Then
            ' The edit path first removes the old entry from each table it was written to, then
            ' re-inserts the grid under the same old_number, so the entry keeps its number.
            ProgressBar1.Value = 40
            ' Each ListBox5 name becomes a table name through two Modify_table passes. Rows in
            ' that table whose bnumber equals Modify_num(old_number) and whose kind is the kind
            ' literal are removed.
            For i = 0 To ListBox5.Items.Count - 1  'bsyco
                Dim c As String = Modify_table(ListBox5.Items.Item(i))
                c = Modify_table(c)
                delet_record(c, "bnumber", Modify_num(old_number), "ميزانية")
            Next
            ProgressBar1.Value = 60
            ' bond6 rows are removed by the plain old_number here, although the insert below
            ' stores Modify_num(old_number).
            delet_record("bond6", "bnumber", old_number, "ميزانية")  'bond6
            ' The table cleared is the one for old_name, not for TextBox3, so if the main account
            ' was changed in the form, its previous rows are still removed.
            name2 = Modify_table(old_name)
            name2 = Modify_table(name2)
            delet_record(name2, "bnumber", old_number, "ميزانية") 'account
            ' daily rows are removed by their bkind text: the kind literal, a space and
            ' old_number, the same text the inserts build.
            delet_record1("daily", "bkind", "ميزانية " + old_number.ToString)
            ProgressBar1.Value = 80
            name2 = Modify_table(TextBox3.Text.Trim)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            ' Same five writes per row as the new-entry path, but under old_number and with car in
            ' place of cardenal. cardenal is not incremented on an edit.
            For i = 0 To lin
                Dim c As String = Modify_table(DataGrid1.Item(i, 2).ToString)
                c = Modify_table(c)
                c = Modify_table(c)
                insert_record1("bond6", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), Modify_num(old_number), "ميزانية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, car, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "") 'bond6
                insert_record(c, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), old_number, "ميزانية", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "") 'bsyco
                insert_record(name2, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text, TextBox2.Text, date1, old_number, "ميزانية", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "") 'accounts
                insert_record5("daily", DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), TextBox2.Text, date1, "ميزانية " + old_number.ToString, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")  'daily
                insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text, TextBox2.Text, date1, "ميزانية " + old_number.ToString, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "") 'daily
            Next
            ' After the rewrite, get_newlists receives the same old_number, and Label58_Click runs
            ' on the rewritten entry.
            ProgressBar1.Value = 50
            get_newlists(old_number)
            Label58_Click(sender, e)
        End If
        ' Both branches end by hiding GroupBox10 through Label72_Click. The missing-account exit
        ' above returns earlier and leaves GroupBox10 open.
        Label72_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Closes GroupBox10 without saving. Button2_Click routes here, and Label63_Click calls it
    ''' after a save.
    ''' </summary>
    Private Sub Label72_Click(sender As Object, e As EventArgs) Handles Label72.Click
        Label74_MouseMove(sender, Nothing)
        GroupBox10.Visible = False
    End Sub

    ''' <summary>
    ''' Highlight for Label72: 14 pt bold underlined. It has no Handles clause, so it runs only when
    ''' Button2 gains focus.
    ''' </summary>
    Private Sub Label72_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Label72.Font = New System.Drawing.Font("Traditional Arabic", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))

    End Sub

    ''' <summary>
    ''' Highlight for Label63. Like Label72's, it is reached only through Button1_Enter.
    ''' </summary>
    Private Sub Label63_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Label63.Font = New System.Drawing.Font("Traditional Arabic", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))

    End Sub

    ''' <summary>
    ''' Resets Label63 and Label72 to 13 pt regular, so only one of the pair is bold at a time. It
    ''' has no Handles clause and never reads e, which is why callers pass Nothing.
    ''' </summary>
    Private Sub Label74_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Label63.Font = New System.Drawing.Font("Traditional Arabic", 13.0!, CType((System.Drawing.FontStyle.Regular), System.Drawing.FontStyle))
        Label72.Font = New System.Drawing.Font("Traditional Arabic", 13.0!, CType((System.Drawing.FontStyle.Regular), System.Drawing.FontStyle))
    End Sub

    ''' <summary>
    ''' Keyboard twin of Label63, so it takes the same account check and save path.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Label63_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Label72_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter first resets the pair and then bolds the matching label. Leave only resets. The button
    ''' pairs below follow the same pattern with their own group reset handler.
    ''' </summary>
    Private Sub Button1_Enter(sender As Object, e As EventArgs) Handles Button1.Enter
        Label74_MouseMove(sender, Nothing)
        Label63_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button1_Leave(sender As Object, e As EventArgs) Handles Button1.Leave
        Label74_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Enter(sender As Object, e As EventArgs) Handles Button2.Enter
        Label74_MouseMove(sender, Nothing)
        Label72_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Leave(sender As Object, e As EventArgs) Handles Button2.Leave
        Label74_MouseMove(sender, Nothing)

    End Sub

    ''' <summary>
    ''' Buttons 3 and 4 share Label62_MouseMove as their group reset.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Label60_Click(sender, e)

    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Label59_Click(sender, e)
    End Sub

    Private Sub Button3_Enter(sender As Object, e As EventArgs) Handles Button3.Enter
        Label62_MouseMove(sender, Nothing)
        Label60_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button3_Leave(sender As Object, e As EventArgs) Handles Button3.Leave
        Label62_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button4_Enter(sender As Object, e As EventArgs) Handles Button4.Enter
        Label62_MouseMove(sender, Nothing)
        Label59_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button4_Leave(sender As Object, e As EventArgs) Handles Button4.Leave
        Label62_MouseMove(sender, Nothing)

    End Sub

    ''' <summary>
    ''' Buttons 5 to 7 share Label57_MouseMove as their group reset. Button7 reaches Label58_Click,
    ''' the same handler the edit path calls after a rewrite.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Label55_Click(sender, e)

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Label54_Click(sender, e)

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Label58_Click(sender, e)

    End Sub

    Private Sub Button5_Enter(sender As Object, e As EventArgs) Handles Button5.Enter
        Label57_MouseMove(sender, Nothing)
        Label55_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button5_Leave(sender As Object, e As EventArgs) Handles Button5.Leave
        Label57_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button6_Enter(sender As Object, e As EventArgs) Handles Button6.Enter
        Label57_MouseMove(sender, Nothing)
        Label54_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button6_Leave(sender As Object, e As EventArgs) Handles Button6.Leave
        Label57_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button7_Enter(sender As Object, e As EventArgs) Handles Button7.Enter
        Label57_MouseMove(sender, Nothing)
        Label58_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button7_Leave(sender As Object, e As EventArgs) Handles Button7.Leave
        Label57_MouseMove(sender, Nothing)

    End Sub

    ''' <summary>
    ''' Buttons 8 and 9 share Label53_MouseMove as their group reset.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Label51_Click(sender, e)

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Label39_Click(sender, e)

    End Sub

    Private Sub Button8_Enter(sender As Object, e As EventArgs) Handles Button8.Enter
        Label53_MouseMove(sender, Nothing)
        Label51_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button8_Leave(sender As Object, e As EventArgs) Handles Button8.Leave
        Label53_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button9_Enter(sender As Object, e As EventArgs) Handles Button9.Enter
        Label53_MouseMove(sender, Nothing)
        Label39_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button9_Leave(sender As Object, e As EventArgs) Handles Button9.Leave
        Label53_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Label48_Click(sender, e)

    End Sub


    ''' <summary>
    ''' Button10 bolds its label without resetting first. Leave undoes the bold through
    ''' Label50_MouseMove, the handler of another label.
    ''' </summary>
    Private Sub Button10_Enter(sender As Object, e As EventArgs) Handles Button10.Enter
        Label48_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button10_Leave(sender As Object, e As EventArgs) Handles Button10.Leave
        Label50_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Label45_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Button11 bolds without a prior reset, and Leave resets through Label47_MouseMove.
    ''' </summary>
    Private Sub Button11_Enter(sender As Object, e As EventArgs) Handles Button11.Enter
        Label45_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button11_Leave(sender As Object, e As EventArgs) Handles Button11.Leave
        Label47_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Label42_Click(sender, e)

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Label43_Click(sender, e)

    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Label41_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Buttons 12 to 14 share Label34_MouseMove as their group reset.
    ''' </summary>
    Private Sub Button12_Enter(sender As Object, e As EventArgs) Handles Button12.Enter
        Label34_MouseMove(sender, Nothing)
        Label42_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button12_Leave(sender As Object, e As EventArgs) Handles Button12.Leave
        Label34_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button13_Enter(sender As Object, e As EventArgs) Handles Button13.Enter
        Label34_MouseMove(sender, Nothing)
        Label43_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button13_Leave(sender As Object, e As EventArgs) Handles Button13.Leave
        Label34_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button14_Enter(sender As Object, e As EventArgs) Handles Button14.Enter
        Label34_MouseMove(sender, Nothing)
        Label41_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button14_Leave(sender As Object, e As EventArgs) Handles Button14.Leave
        Label34_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Label35_Click(sender, e)

    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Label36_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Buttons 15 and 16 share Label33_MouseMove as their group reset.
    ''' </summary>
    Private Sub Button15_Enter(sender As Object, e As EventArgs) Handles Button15.Enter
        Label33_MouseMove(sender, Nothing)
        Label35_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button15_Leave(sender As Object, e As EventArgs) Handles Button15.Leave
        Label33_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button16_Enter(sender As Object, e As EventArgs) Handles Button16.Enter
        Label33_MouseMove(sender, Nothing)
        Label36_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button16_Leave(sender As Object, e As EventArgs) Handles Button16.Leave
        Label33_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Label30_Click(sender, e)

    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Label29_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Buttons 17 and 18 share Label1_MouseMove as their group reset.
    ''' </summary>
    Private Sub Button17_Enter(sender As Object, e As EventArgs) Handles Button17.Enter
        Label1_MouseMove(sender, Nothing)
        Label30_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button17_Leave(sender As Object, e As EventArgs) Handles Button17.Leave
        Label1_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button18_Enter(sender As Object, e As EventArgs) Handles Button18.Enter
        Label1_MouseMove(sender, Nothing)
        Label29_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button18_Leave(sender As Object, e As EventArgs) Handles Button18.Leave
        Label1_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Label75_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Button19 has a single label, so Enter bolds it directly, and Leave resets it through
    ''' Label76_MouseMove.
    ''' </summary>
    Private Sub Button19_Enter(sender As Object, e As EventArgs) Handles Button19.Enter
        Label75_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button19_Leave(sender As Object, e As EventArgs) Handles Button19.Leave
        Label76_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Creates and shows a new Form72 before this form closes, so the new window is already open
    ''' when this one goes.
    ''' </summary>
    Private Sub Label75_Click(sender As Object, e As EventArgs) Handles Label75.Click
        Dim F1 As New Form72
        F1.Show()
        Close()

    End Sub

    Private Sub Label75_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label75.MouseMove
        Label75.Font = New System.Drawing.Font("Traditional Arabic", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))

    End Sub

    ''' <summary>
    ''' Resets Label75 to regular but keeps it at 14 pt, unlike the 13 pt reset used for Label63 and
    ''' Label72.
    ''' </summary>
    Private Sub Label76_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label76.MouseMove
        Label75.Font = New System.Drawing.Font("Traditional Arabic", 14.0!, CType((System.Drawing.FontStyle.Regular), System.Drawing.FontStyle))

    End Sub

    ''' <summary>
    ''' Dismisses the notice that Label63_Click opens when acoex is 1. Nothing is saved, and because
    ''' acoex was already reset, pressing save again checks the grid afresh.
    ''' </summary>
    Private Sub Label81_Click(sender As Object, e As EventArgs) Handles Label81.Click
        GroupBox11.Visible = False

    End Sub

    Private Sub Label81_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label81.MouseMove
        Label81.Font = New System.Drawing.Font("Traditional Arabic", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))

    End Sub

    ''' <summary>
    ''' Resets Label81 to regular while keeping 14 pt, matching Label76's reset of Label75.
    ''' </summary>
    Private Sub Label82_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label82.MouseMove
        Label81.Font = New System.Drawing.Font("Traditional Arabic", 14.0!, CType((System.Drawing.FontStyle.Regular), System.Drawing.FontStyle))

    End Sub

    ''' <summary>
    ''' Button20 is the control Label63_Click focuses when the notice opens, so pressing it hides
    ''' GroupBox11 again.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Label81_Click(sender, e)

    End Sub

    Private Sub Button20_Enter(sender As Object, e As EventArgs) Handles Button20.Enter
        Label81_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button20_Leave(sender As Object, e As EventArgs) Handles Button20.Leave
        Label82_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Buttons 21 and 22 forward to Label84 and Label85. Button21 uses Label86_MouseMove as its
    ''' group reset on both Enter and Leave.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Label84_Click(sender, e)

    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Label85_Click(sender, e)

    End Sub

    Private Sub Button21_Enter(sender As Object, e As EventArgs) Handles Button21.Enter
        Label86_MouseMove(sender, Nothing)
        Label84_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button21_Leave(sender As Object, e As EventArgs) Handles Button21.Leave
        Label86_MouseMove(sender, Nothing)

    End Sub

End Class
