' Implements a voucher form's grid posting, its account search and new-account panels, the yes/no
' panels that guard them, and the hover styling of its link labels. Label63_Click reads the filled
' grid rows up to the current cell. It checks their accounts, then either writes a new voucher
' (kin = 1) or deletes and rewrites an existing one (kin = 2). Each posting writes to bond3, to
' each account's own table and to daily, and all three are keyed by the voucher number. Each
' button's Click calls the matching label's Click, and its Enter and Leave copy that label's hover
' styling, so keyboard and mouse run the same code. State passes between handlers through shared
' fields such as kin, new_number, old_number, acoex, action, updat and the DataGrid1 contents.
Imports Drarador.ReportDocument
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Printing

Imports System.Data.Odbc
Imports Microsoft.VisualBasic.DateAndTime
Imports DevComponents.DotNetBar2

Imports System.Management


Imports System.Threading.Thread

Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hover style for the Yes link of GroupBox8; Label62_MouseMove puts it back.
    ''' </summary>
    Private Sub Label60_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label60.MouseMove
        Label60.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Frame label of GroupBox8. It resets both of its links to 13 pt regular, a size one point
    ''' larger than the 12 pt hover style.
    ''' </summary>
    Private Sub Label62_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label62.MouseMove
        Label48.Font = New Font("Arial", 13, FontStyle.Regular)
        Label60.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Posts the voucher in the grid. When kin is 1 it writes a new voucher under new_number, which
    ''' get_number gives as the highest number plus one, the number Label26_Click shows and Label53
    ''' saves under. When kin is 2 it deletes the voucher stored under old_number and writes it again
    ''' under the same number. Both Button1 and this label run this same path.
    ''' </summary>
    Private Sub Label63_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label63.Click
        ' im is never assigned, so Nothing is passed as the mouse arguments. Label74_MouseMove
        ' does not read them and only resets the two GroupBox10 links.
        Dim im As MouseEventArgs
        Dim asass As String
        Label74_MouseMove(sender, im)

        ' date1 is a shared field. Every insert below receives this same yyyy/MM/dd text, so all
        ' entries of one voucher carry one date.
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

        ' lin becomes the last row to post. If the current row's account column is blank, for
        ' example the empty new row under three filled rows, lin steps from 3 to 2 and the loops
        ' cover rows 0 to 2. Rows below the current cell are not visited.
        lin = DataGrid1.CurrentCell.RowNumber
        If DataGrid1.Item(lin, 1).ToString = "" Then
            lin = lin - 1
        End If

        ' GroupBox10 is hidden before any check, so it is gone whether the voucher is posted or
        ' stopped by the account check.
        GroupBox10.Visible = False

        ' acount_exist runs once per row. Only the shared flag acoex is read afterwards, so a
        ' single row that sets it stops the whole voucher before anything is written.
        For i = 0 To lin
            acount_exist(DataGrid1.Item(i, 1).ToString)
        Next


        ' acoex is cleared before leaving, so the next attempt starts from 0. No table has been
        ' touched yet. Button20 gets focus, and its click hides GroupBox11 through Label81_Click.
        If acoex = 1 Then
            acoex = 0
            GroupBox11.Visible = True
            GroupBox11.BringToFront()
            Button20.Select()
            Exit Sub
        End If
        ' get_number runs for both kinds, before the branch on kin.
        get_number("bond3")

        ' cardenal goes up once per voucher, not per row. Every entry of this voucher then carries
        ' the same value.
        If kin = 1 Then
            cardenal = cardenal + 1

            For i = 0 To lin
                ' Blank-account rows inside the range are skipped and write nothing.
                If DataGrid1.Item(i, 1).ToString.Trim <> "" Then
                ' The account text goes through Modify_table three times to give the table name.
                ' The delete path, the TextBox3 counter entry and the new-account table name in
                ' Label60_Click use the same triple pass. A different count in one place would
                ' make writes and deletes reach different tables.
                asass = Modify_table(DataGrid1.Item(i, 1).ToString)
                asass = Modify_table(asass)
                asass = Modify_table(asass)
                ' Each filled row makes three writes. bond3 is keyed by Modify_num(new_number),
                ' the account's own table by new_number unchanged, and daily by the kind text
                ' joined with the number.
                insert_record1("bond3", DataGrid1.Item(i, 0), d, DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1, Modify_num(new_number), "دفع", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, cardenal, orderz, ComboBox19.Text.Trim, 0, 0, bas42, "1", DataGrid1.Item(i, 0), "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "")

                insert_record(asass, DataGrid1.Item(i, 0), d, DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1, new_number, "دفع", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "")


                    ' This daily key text is what delet_record1 matches in the kin = 2 path when
                    ' the voucher is rewritten.
                    insert_record5("daily", DataGrid1.Item(i, 0), d, DataGrid1.Item(i, 1), TextBox2.Text, date1, "دفع " & new_number, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "", "")
                End If

            Next


            ' Counter entry for the account named in TextBox3. It is written once per voucher
            ' after all grid rows, to the table found by the same triple Modify_table pass.
            name2 = Modify_table(TextBox3.Text.Trim)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)


            insert_record(name2, 0, c, TextBox3.Text, TextBox2.Text, date1, new_number, "دفع", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "")
            ' This gives the same key text as the row entries, for example "دفع 15" when new_number
            ' is 15.
            insert_record5("daily", 0, c.ToString, TextBox3.Text, TextBox2.Text, date1, "دفع " & new_number, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "", "")

            ' updat is cleared once the voucher is written; Label56_Click clears it in the same
            ' way when changes are dropped.
            h = h + 1
            updat = 0

            ' TextBox1 is set after Label26_Click, so the number just written is what it holds
            ' when the handler ends.
            Label26_Click(sender, e)
            TextBox1.Text = new_number
            ' Exit Sub keeps the kin = 2 block from being checked after a new voucher, whatever
            ' kin holds after Label26_Click.
            Exit Sub
        End If


        ' Rewrite: every old entry is deleted first and the grid is then written again under
        ' old_number. ProgressBar1 steps through 40, 60 and 80, then reaches its maximum.
        If kin = 2 Then
            ProgressBar1.Value = 40

            ' ListBox5 supplies the accounts to delete from. If it is empty, no bond3 or
            ' account-table delete runs, and only the old_name and daily deletes below take
            ' effect.
            For i = 0 To (ListBox5.Items.Count - 1)

                Dim vali = ListBox5.Items(i)

                asass = Modify_table(vali)
                asass = Modify_table(asass)
                asass = Modify_table(asass)

                ' bond3 is deleted by Modify_num(old_number), as it is written, while the account
                ' tables take old_number unchanged. This call does not depend on the current item.
                delet_record("bond3", "bnumber", Modify_num(old_number), "دفع")

                delet_record(asass, "bnumber", old_number, "دفع")

            Next


            ' The old counter entry is found under old_name, not TextBox3. If the cash account was
            ' changed, the entry is deleted from the old table and written to the new one below.
            name2 = Modify_table(old_name)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)

            delet_record(name2, "bnumber", old_number, "دفع")
            ' daily is cleared by its bkind text, built the same way as in the inserts, so each
            ' daily row of the old voucher matches.
            delet_record1("daily", "bkind", "دفع " & old_number)

            ProgressBar1.Value = 60

            ' The rewrite covers the same rows as a new voucher. It passes car where the new path
            ' passes cardenal, and cardenal is not incremented, so a rewrite does not use up a
            ' counter value.
            For i = 0 To lin
                If DataGrid1.Item(i, 1).ToString.Trim <> "" Then
                    asass = Modify_table(DataGrid1.Item(i, 1).ToString)
                    asass = Modify_table(asass)
                    asass = Modify_table(asass)
                    ' The third argument is 0 here, where the new-voucher path passes d.
                    insert_record1("bond3", DataGrid1.Item(i, 0), 0, DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1, Modify_num(old_number), "دفع", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, car, orderz, ComboBox19.Text.Trim, 0, 0, bas42, "1", DataGrid1.Item(i, 0), "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "")

                    insert_record(asass, DataGrid1.Item(i, 0), 0, DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1, old_number, "دفع", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "")


                    insert_record5("daily", DataGrid1.Item(i, 0), 0, DataGrid1.Item(i, 1), TextBox2.Text, date1, "دفع " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "", "")

                End If

            Next


            ProgressBar1.Value = 80

            ' The counter entry is written under the account now in TextBox3, using the same
            ' triple pass.
            name2 = Modify_table(TextBox3.Text.Trim)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            insert_record(name2, 0, c, TextBox3.Text, TextBox2.Text, date1, old_number, "دفع", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "")
            insert_record5("daily", 0, c.ToString, TextBox3.Text, TextBox2.Text, date1, "دفع " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "", "")
            ProgressBar1.Value = ProgressBar1.Maximum

            ' get_newlists(old_number) runs instead of Label26_Click, so the form keeps the
            ' rewritten voucher and TextBox1 is not changed.
            get_newlists(old_number)


        End If

    End Sub
    ''' <summary>
    ''' Hover style for the post link of GroupBox10.
    ''' </summary>
    Private Sub Label63_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label63.MouseMove
        Label63.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub


    ''' <summary>
    ''' Frame label of GroupBox10. It resets both links, and the click handlers and button focus
    ''' events also call it.
    ''' </summary>
    Private Sub Label74_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label74.MouseMove
        Label63.Font = New Font("Arial", 13, FontStyle.Regular)
        Label72.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Cancel of GroupBox10: the panel is hidden and nothing is written.
    ''' </summary>
    Private Sub Label72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label72.Click
        Dim im As MouseEventArgs

        Label74_MouseMove(sender, im)

        GroupBox10.Visible = False
    End Sub

    Private Sub Label72_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label72.MouseMove
        Label72.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub


    ''' <summary>
    ''' Button1 is the keyboard route to posting and runs the same code as clicking Label63.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Label63_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call Label72_Click(sender, e)
    End Sub

    Private Sub Label82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label82.Click

    End Sub

    ''' <summary>
    ''' The panel's links are reset first and Label63 is styled after, so only the focused choice
    ''' stays highlighted.
    ''' </summary>
    Private Sub Button1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Dim im As MouseEventArgs
        Call Label74_MouseMove(sender, im)
        Call Label63_MouseMove(sender, im)


    End Sub

    ''' <summary>
    ''' Leaving the button resets both links of the panel.
    ''' </summary>
    Private Sub Button1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Dim im As MouseEventArgs
        Call Label74_MouseMove(sender, im)
    End Sub

    Private Sub Button2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Dim im As MouseEventArgs
        Call Label74_MouseMove(sender, im)
        Call Label72_MouseMove(sender, im)
    End Sub

    Private Sub Button2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Dim im As MouseEventArgs
        Call Label74_MouseMove(sender, im)
    End Sub

    ''' <summary>
    ''' From here on, each button pair follows the GroupBox10 pattern. Click calls the label's
    ''' Click, Enter resets the panel and styles the matching link, and Leave resets the panel.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call Label60_Click(sender, e)


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call Label48_Click(sender, e)
    End Sub

    Private Sub Button3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Enter
        Dim im As MouseEventArgs
        Call Label62_MouseMove(sender, im)
        Call Label60_MouseMove(sender, im)


    End Sub

    Private Sub Button3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Leave
        Dim im As MouseEventArgs
        Call Label62_MouseMove(sender, im)
    End Sub

    Private Sub Button4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Enter
        Dim im As MouseEventArgs
        Call Label62_MouseMove(sender, im)
        Call Label48_MouseMove(sender, im)


    End Sub

    Private Sub Button4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Leave
        Dim im As MouseEventArgs
        Call Label62_MouseMove(sender, im)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call Label57_Click(sender, e)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call Label44_Click(sender, e)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Call Label56_Click(sender, e)
    End Sub

    Private Sub Button5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Enter
        Dim im As MouseEventArgs
        Call Label59_MouseMove(sender, im)
        Call Label57_MouseMove(sender, im)

    End Sub

    Private Sub Button5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Leave
        Dim im As MouseEventArgs
        Call Label59_MouseMove(sender, im)

    End Sub

    Private Sub Button6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Enter
        Dim im As MouseEventArgs
        Call Label59_MouseMove(sender, im)
        Call Label44_MouseMove(sender, im)

    End Sub

    Private Sub Button6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Leave
        Dim im As MouseEventArgs
        Call Label59_MouseMove(sender, im)

    End Sub

    Private Sub Button7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Enter
        Dim im As MouseEventArgs
        Call Label59_MouseMove(sender, im)
        Call Label56_MouseMove(sender, im)

    End Sub

    Private Sub Button7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Leave
        Dim im As MouseEventArgs
        Call Label59_MouseMove(sender, im)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Call Label53_Click(sender, e)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Call Label52_Click(sender, e)
    End Sub

    Private Sub Button8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Enter
        Dim im As MouseEventArgs
        Call Label55_MouseMove(sender, im)
        Call Label53_MouseMove(sender, im)

    End Sub

    Private Sub Button8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Leave
        Dim im As MouseEventArgs
        Call Label55_MouseMove(sender, im)

    End Sub

    Private Sub Button9_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Enter
        Dim im As MouseEventArgs
        Call Label55_MouseMove(sender, im)
        Call Label52_MouseMove(sender, im)

    End Sub

    Private Sub Button9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Leave
        Dim im As MouseEventArgs
        Call Label55_MouseMove(sender, im)

    End Sub


    ''' <summary>
    ''' Button10 sits alone in GroupBox5. Its Enter styles Label49, and its Leave resets through
    ''' Label51.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Call Label49_Click(sender, e)
    End Sub

    Private Sub Button10_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Enter
        Dim im As MouseEventArgs


        Call Label49_MouseMove(sender, im)

    End Sub

    ''' <summary>
    ''' Label51_MouseMove resets Label49 only.
    ''' </summary>
    Private Sub Button10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Leave
        Dim im As MouseEventArgs


        Call Label51_MouseMove(sender, im)

    End Sub


    ''' <summary>
    ''' Button11 sits alone in GroupBox4. Its Leave resets through Label47, which resets only
    ''' Label45.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Call Label45_Click(sender, e)
    End Sub

    Private Sub Button11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Enter
        Dim im As MouseEventArgs

        Call Label45_MouseMove(sender, im)

    End Sub

    Private Sub Button11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Leave
        Dim im As MouseEventArgs

        Call Label47_MouseMove(sender, im)

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Call Label42_Click(sender, e)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Call Label43_Click(sender, e)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Call Label41_Click(sender, e)
    End Sub

    Private Sub Button12_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Enter
        Dim im As MouseEventArgs
        Call Label39_MouseMove(sender, im)
        Call Label42_MouseMove(sender, im)

    End Sub

    Private Sub Button12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Leave
        Dim im As MouseEventArgs
        Call Label39_MouseMove(sender, im)

    End Sub

    Private Sub Button13_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Enter
        Dim im As MouseEventArgs
        Call Label39_MouseMove(sender, im)
        Call Label43_MouseMove(sender, im)

    End Sub

    Private Sub Button13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Leave
        Dim im As MouseEventArgs
        Call Label39_MouseMove(sender, im)

    End Sub

    Private Sub Button14_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Enter
        Dim im As MouseEventArgs
        Call Label39_MouseMove(sender, im)
        Call Label41_MouseMove(sender, im)

    End Sub

    Private Sub Button14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Leave
        Dim im As MouseEventArgs
        Call Label39_MouseMove(sender, im)

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Call Label35_Click(sender, e)
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Call Label36_Click(sender, e)
    End Sub

    Private Sub Button15_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Enter
        Dim im As MouseEventArgs
        Call Label38_MouseMove(sender, im)
        Call Label35_MouseMove(sender, im)

    End Sub

    Private Sub Button15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Leave
        Dim im As MouseEventArgs
        Call Label38_MouseMove(sender, im)

    End Sub

    Private Sub Button16_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Enter
        Dim im As MouseEventArgs
        Call Label38_MouseMove(sender, im)
        Call Label36_MouseMove(sender, im)

    End Sub

    Private Sub Button16_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Leave
        Dim im As MouseEventArgs
        Call Label38_MouseMove(sender, im)

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Call Label30_Click(sender, e)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Call Label29_Click(sender, e)
    End Sub

    Private Sub Button17_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Enter
        Dim im As MouseEventArgs
        Call Label40_MouseMove(sender, im)
        Call Label30_MouseMove(sender, im)

    End Sub

    Private Sub Button17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Leave
        Dim im As MouseEventArgs
        Call Label40_MouseMove(sender, im)

    End Sub

    Private Sub Button18_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Enter
        Dim im As MouseEventArgs
        Call Label40_MouseMove(sender, im)
        Call Label29_MouseMove(sender, im)

    End Sub

    Private Sub Button18_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Leave
        Dim im As MouseEventArgs
        Call Label40_MouseMove(sender, im)

    End Sub

    ''' <summary>
    ''' Button19 mirrors Label75. Its Leave resets through Label76, which sets Label75 to 14 pt
    ''' rather than 13.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Call Label75_Click(sender, e)
    End Sub

    Private Sub Button19_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Enter
        Dim im As MouseEventArgs
        Call Label75_MouseMove(sender, im)

    End Sub

    Private Sub Button19_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Leave
        Dim im As MouseEventArgs
        Call Label76_MouseMove(sender, im)

    End Sub

    ''' <summary>
    ''' Form72 is a new instance. It is shown before this form closes, and nothing entered here is
    ''' passed to it.
    ''' </summary>
    Private Sub Label75_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label75.Click

        Dim af As New Form72

        af.Show()
        ' Form72 is shown first and this form is closed right after.
        Me.Close()
    End Sub

    Private Sub Label75_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label75.MouseMove
        Label75.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Resets Label75 to 14 pt regular, larger than the 13 pt used by the other frame labels.
    ''' </summary>
    Private Sub Label76_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label76.MouseMove
        Label75.Font = New Font("Arial", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Closes the account warning panel GroupBox11 opened by Label63_Click; Button20 leads here.
    ''' </summary>
    Private Sub Label81_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label81.Click

        GroupBox11.Visible = False

    End Sub

    Private Sub Label81_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label81.MouseMove
        Label81.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Resets Label81 to 14 pt regular, like Label76 does for Label75.
    ''' </summary>
    Private Sub Label82_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label82.MouseMove
        Label81.Font = New Font("Arial", 14, FontStyle.Regular)
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Call Label81_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Button20 only styles Label81 on Enter.
    ''' </summary>
    Private Sub Button20_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Enter
        Dim im As MouseEventArgs

        Call Label81_MouseMove(sender, im)

    End Sub


    ''' <summary>
    ''' Lists every account (cchek &lt;&gt; 2) under the cash-account box TextBox3, as Form14's Label44.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim dct As New DataSet
        ' The list is cleared before filling, so repeated clicks do not pile up duplicates.
        ListBox2.Items.Clear()
        Try
            ' The adapter is given the connection string CSUD. Fill opens and closes its own
            ' connection.
            Dim ds1 As New SqlDataAdapter("select * from treetable where cchek <> 2 order by aname asc", CSUD)
            ds1.TableMappings.Add("Table", "treetable")
            ds1.Fill(dct)
            For i = 0 To dct.Tables("treetable").Rows.Count - 1
                data_row = dct.Tables("treetable").Rows(i)
                ' Only the acom column is listed, in aname order.
                ListBox2.Items.Add(data_row.Item("acom"))
            Next i
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Focus()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Label21 adds the voucher like Label20 (Label36 enables it again with ToolStripMenuItem01).
    ''' </summary>
    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        Label20_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Prints the voucher: the same preview as ToolStripMenuItem2 (ToolStripMenuItem05 calls this).
    ''' </summary>
    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label37.Click
        ToolStripMenuItem2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Search panel GroupBox3 (frame Label39): Label42 takes the chosen account, Label43 closes the
    ''' panel and clears the line, Label41 opens the new-account panel GroupBox2.
    ''' </summary>
    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click
        ' Resets the three links of GroupBox3. The chosen account is then taken by
        ' ListBox1_DoubleClick, the same path as a double click on the list.
        Label39_MouseMove(sender, Nothing)
        ListBox1_DoubleClick(sender, e)
    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click
        Label39_MouseMove(sender, Nothing)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        ' The grid row that opened the search is cleared, with amount 0 and a blank account. The
        ' cursor goes back to its first column, and a blank account keeps the row out of posting.
        Dim row As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(row, 0) = 0
        DataGrid1.Item(row, 1) = ""
        DataGrid1.CurrentCell = New DataGridCell(row, 0)
    End Sub

    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label41.Click
        Label39_MouseMove(sender, Nothing)
        ' Label21 and ToolStripMenuItem01 stay disabled while the new-account panel is open.
        Label21.Enabled = False
        ToolStripMenuItem01.Enabled = False
        GroupBox3.Visible = False
        GroupBox2.Visible = True
        TextBox6.Focus()
    End Sub

    ''' <summary>
    ''' OK of the new-account panel GroupBox2: asks in GroupBox8, whose Label60 adds the account.
    ''' </summary>
    Private Sub Label35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label35.Click
        ' Nothing is written here; GroupBox8 asks first, and Button3 gets focus so Enter answers
        ' yes.
        Label38_MouseMove(sender, Nothing)
        GroupBox8.Visible = True
        GroupBox8.BringToFront()
        Button3.Select()
    End Sub

    ''' <summary>
    ''' Adds the account of the new-account panel GroupBox2 (number TextBox6, name TextBox4, parent
    ''' TextBox5) to treetable with its own ledger table. namenum stops on a used number or name
    ''' (GroupBox5); sfraction gives the code and level under the parent and the fields the account
    ''' takes from it.
    ''' </summary>
    Private Sub Label60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label60.Click
        Label62_MouseMove(sender, Nothing)
        GroupBox8.Visible = False
        Try
            ' nu and na are set to 0 before namenum and read right after it. Either one equal to 1
            ' ends the handler before any write.
            nu = 0
            na = 0
            namenum(TextBox6.Text.Trim, TextBox4.Text.Trim)
            If nu = 1 Or na = 1 Then
                Exit Sub
            End If
            ' sfraction runs before the inserts because the fields it sets are passed to
            ' insert_record8.
            sfraction(TextBox5.Text.Trim, TextBox6.Text.Trim)
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The display name joins the name, two spaces, a dash and the number. Name "Cash" with
            ' number "1101" gives "Cash  -1101", which is stored as acom and, after the triple
            ' pass, names the new table.
            Dim new_acom As String = TextBox4.Text.Trim & "  -" & TextBox6.Text.Trim
            name1 = Modify_table(new_acom)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' The table is created before the treetable row. If insert_record8 then fails, the
            ' table stays and only the message is shown.
            insert_table(name1)
            insert_record8("treetable", TextBox6.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, en, new_acom, des, level1, date1, 0, fi, em1, em2, em2, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, depo, fkin, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' Label36_Click runs only after both writes succeed.
            Label36_Click(sender, e)
        Catch ex As Exception
            ' Errors from the checks or either write all end here, and GroupBox8 is already
            ' hidden.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1724")
        End Try
    End Sub

    ''' <summary>
    ''' No to adding: GroupBox8 closes and the new-account panel stays as it was.
    ''' </summary>
    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click
        Label62_MouseMove(sender, Nothing)
        GroupBox8.Visible = False
    End Sub

    ''' <summary>
    ''' GroupBox7 (frame Label59): Label44 closes it; Label56 drops the changes and goes on with a
    ''' pending new voucher or close, as Form14's Label58.
    ''' </summary>
    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click
        Label59_MouseMove(sender, Nothing)
        ' Closes GroupBox7 only, keeping the changes and every flag.
        GroupBox7.Visible = False
    End Sub

    Private Sub Label56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label56.Click
        Label59_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
        updat = 0
        ' new1 and exi are each cleared before their handler runs. If both are set, Label26_Click
        ' runs first and then Label27_Click.
        If new1 = 1 Then new1 = 0 : Label26_Click(sender, e)
        If exi = 1 Then exi = 0 : Label27_Click(sender, e)
    End Sub

    ''' <summary>
    ''' GroupBox6 (frame Label55): Label52 answers no to adding and carries on with the move that
    ''' asked (action), as Form14's Label39.
    ''' </summary>
    Private Sub Label52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label52.Click
        Label55_MouseMove(sender, Nothing)
        GroupBox6.Visible = False
        ' xxxl is cleared on every answer of no.
        xxxl = 0
        ' action 1 runs Label13_Click, 2 runs Label15_Click and 3 runs Label27_Click. Any other
        ' value runs nothing, and action is cleared afterwards in every case.
        If action = 1 Then
            Label13_Click(sender, e)
        ElseIf action = 2 Then
            Label15_Click(sender, e)
        ElseIf action = 3 Then
            Label27_Click(sender, e)
        End If
        action = 0
    End Sub

    ''' <summary>
    ''' Closes GroupBox5, the panel namenum shows for a number or name already in use.
    ''' </summary>
    Private Sub Label49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label49.Click
        GroupBox5.Visible = False
        Label51_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Closes GroupBox4 and resets its one link.
    ''' </summary>
    Private Sub Label45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label45.Click
        Label47_MouseMove(sender, Nothing)
        GroupBox4.Visible = False
    End Sub

    ''' <summary>
    ''' Seeds the first grid row with a zero amount when the grid gets focus, as in Form8.
    ''' </summary>
    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        Dim row As Integer = DataGrid1.CurrentCell.RowNumber
        ' Mono's DataGrid adds the new row only when typing starts; on Windows it stands there when the grid is entered.
        If row = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count Then BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).AddNew()
        ' Only row 0 is seeded, and only when its amount is blank. Entering the grid on a later
        ' row, or with an amount already typed, changes nothing.
        If row = 0 And DataGrid1.Item(row, 0).ToString = "" Then
            DataGrid1.Item(row, 0) = 0
        End If
    End Sub

    ''' <summary>
    ''' Searches the parent account of the new-account panel into ListBox3, as in Form14.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Leave
        Dim dc As New DataSet, zzz As String, str0, str As String
        zzz = TextBox5.Text
        ListBox3.Items.Clear()
        ' The pattern wraps the typed text in %, so any acom containing it matches. This list
        ' excludes cchek = 1, while Label1_Click and TextBox10 exclude cchek = 2.
        str = "select * from treetable where acom like @acom AND cchek <> 1 order by aname asc"
        Try
            Dim ds1 As New SqlDataAdapter(str, CSUD)
            ds1.SelectCommand.Parameters.AddWithValue("@acom", "%" & zzz & "%")
            ds1.TableMappings.Add("Table", "treetable")
            ds1.Fill(dc)
            Dim ddd As DataTable = dc.Tables("treetable")
            Dim dw As New DataView(ddd)
            ListBox3.Visible = True
            Dim dr As Integer = dc.Tables("treetable").Rows.Count - 1
            ' With no match, the full cchek <> 1 list is shown instead. Either way ListBox3 is
            ' left visible and focused.
            If dr < 0 Then
                ListBox3.Items.Clear()
                str0 = "select * from treetable where cchek <> 1  order by aname asc"
                Dim ds As New SqlDataAdapter(str0, CSUD)
                ds.TableMappings.Add("Table", "treetable")
                dc = New DataSet
                ds.Fill(dc)
                Dim dar As DataTable = dc.Tables("treetable")
                Dim dar1 As New DataView(dar)
                ListBox3.Visible = True
                dr = dc.Tables("treetable").Rows.Count - 1
                For i = 0 To dr

                    data_row = dc.Tables("treetable").Rows(i)
                    ListBox3.Items.Add(data_row.Item("acom"))

                Next i
                ListBox3.Focus()
                Exit Sub
            Else
                For i = 0 To dr
                    data_row = dc.Tables("treetable").Rows(i)
                    ListBox3.Items.Add(data_row.Item("acom"))
                Next i
                ListBox3.Focus()
            End If
        Catch exc As Exception
            ' On failure the message is shown and ListBox3 stays cleared.
            MessageBox.Show(exc.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Searches accounts for the search panel GroupBox3 as the name is typed, as in Form14.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Dim dc As New DataSet, zzz, str As String
        zzz = TextBox10.Text
        ListBox1.Items.Clear()
        ' Runs on every keystroke with the same contains-match, excluding cchek = 2.
        str = "select * from treetable where acom like @acom AND cchek <> 2 order by aname asc"
        Try
            Dim ds1 As New SqlDataAdapter(str, CSUD)
            ds1.SelectCommand.Parameters.AddWithValue("@acom", "%" & zzz & "%")
            ds1.TableMappings.Add("Table", "treetable")
            ds1.Fill(dc)
            Dim ddd As DataTable = dc.Tables("treetable")
            Dim dw As New DataView(ddd)
            Dim dr As Integer = dc.Tables("treetable").Rows.Count - 1
            ' No match leaves ListBox1 empty and the caret at the end of the typed text.
            If dr < 0 Then TextBox10.Focus() : TextBox10.SelectionStart = TextBox10.Text.Length : TextBox10.SelectionLength = 0 : Exit Sub
            ' A single match replaces the typed text with the full acom. When the text differs,
            ' this raises TextChanged once more and repeats the search with the full name.
            If dr = 0 Then
                data_row = dc.Tables("treetable").Rows(dr)
                TextBox10.Text = data_row.Item("acom")
                ListBox1.Items.Add(data_row.Item("acom"))
                Exit Sub
            End If
            ' Several matches fill ListBox1, and the caret goes back to the end so typing can go
            ' on.
            If dr > 0 Then
                For i = 0 To dr
                    data_row = dc.Tables("treetable").Rows(i)
                    ListBox1.Items.Add(data_row.Item("acom"))
                Next i
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch exc As Exception
            MessageBox.Show(exc.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' cr_h ends as the index of the last row before the first blank amount, and -1 if row 0 is
    ''' blank. With rows 0 to 2 filled it ends at 2, whether row 3 is blank or reading row 3 throws
    ''' and the empty Catch stops the count.
    ''' </summary>
    Sub lap_datagrid_h()
        Try
            cr_h = -1
            For i2 As Integer = 0 To 10000000
                If DataGrid1.Item(i2, 0).ToString = "" Then
                    Exit For
                Else
                    cr_h = cr_h + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the named table. table_name goes into the command text as is, and the
    ''' shared oCmd only carries the connection.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New System.Data.SqlClient.SqlCommand()
        Dim scn As New SqlConnection(CSUD)
        oCmd.Connection = scn
        oCmd.Connection.Open()
        Dim str As String
        str = "delete from " & table_name
        Dim cmd As SqlCommand = New SqlCommand(str, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            ' The connection is closed in Finally, so it closes on failure too.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds hamzaphp as a single stored image. hamzaphp is emptied first, hamzaph is searched
    ''' by txt, and the picture found is shown in PictureBox1 and inserted as the only row.
    ''' </summary>
    Public Sub r_print_photo(r_photo As String)
        Try
            Call delet_hamzaphp("hamzaphp")
            data_adapter4 = New SqlDataAdapter("select * from hamzaph where txt = @txt ", CSUD)
            ' A Nothing r_photo is searched as an empty string.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            Dim i As Integer = data_set4.Tables(0).Rows.Count - 1
            ' Exactly one match uses its photo bytes. No match or several, for example two rows
            ' giving i = 1, load wph.jpg from the pp1 folder instead.
            If i = 0 Then
                Dim imageBytes2 As Byte() = CType(data_set4.Tables(0).Rows(i)("photo"), Byte())
                Dim imageStream2 As New IO.MemoryStream(imageBytes2)
                PictureBox1.Image = System.Drawing.Image.FromStream(imageStream2)
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            Dim ms As New IO.MemoryStream
            ' The shown image is saved back in its own RawFormat, so the stored bytes match
            ' PictureBox1 whichever source it came from.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim data() As Byte = ms.ToArray()
            ms.Close()
            Dim con As New SqlConnection(CSUD)
            Dim cmd2 As New SqlCommand
            Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim scm As New SqlCommand(sql, con)
            scm.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = data
            con.Open()
            scm.ExecuteNonQuery()
            con.Close()
        Catch ex As Exception
            ' Any failure after the delete can leave hamzaphp empty. Two boxes follow: the
            ' exception text, then a fixed notice.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2807")
            MsgBox("يوجد خطأ في الشعار", MsgBoxStyle.Exclamation, "DorroRio - A2807")
        End Try
    End Sub

    ' Link labels grow bold and underlined under the mouse; each panel's frame label puts its
    ' links back to regular.

    Private Sub Label29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label29.MouseMove
        Label29.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label30_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label30.MouseMove
        Label30.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label35_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label35.MouseMove
        Label35.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label36_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseMove
        Label36.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label41_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label41.MouseMove
        Label41.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label42_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label42.MouseMove
        Label42.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label43_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label43.MouseMove
        Label43.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label44_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label44.MouseMove
        Label44.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label56_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label56.MouseMove
        Label56.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label57_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label57.MouseMove
        Label57.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label52_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label52.MouseMove
        Label52.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label53_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label53.MouseMove
        Label53.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label48_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label48.MouseMove
        Label48.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label49_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label49.MouseMove
        Label49.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label45_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label45.MouseMove
        Label45.Font = New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Frame label for the Button17 and Button18 pair; it resets Label29 and Label30.
    ''' </summary>
    Private Sub Label40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label40.MouseMove
        Label29.Font = New Font("Arial", 13, FontStyle.Regular)
        Label30.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Frame label of the new-account panel GroupBox2; it resets its OK and Label36 links.
    ''' </summary>
    Private Sub Label38_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label38.MouseMove
        Label35.Font = New Font("Arial", 13, FontStyle.Regular)
        Label36.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub

    Private Sub Label39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label39.MouseMove
        Label41.Font = New Font("Arial", 13, FontStyle.Regular)
        Label42.Font = New Font("Arial", 13, FontStyle.Regular)
        Label43.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Frame label of GroupBox7; it resets all three of its links.
    ''' </summary>
    Private Sub Label59_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label59.MouseMove
        Label57.Font = New Font("Arial", 13, FontStyle.Regular)
        Label44.Font = New Font("Arial", 13, FontStyle.Regular)
        Label56.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub

    Private Sub Label55_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label55.MouseMove
        Label53.Font = New Font("Arial", 13, FontStyle.Regular)
        Label52.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub

    Private Sub Label51_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label51.MouseMove
        Label49.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub

    Private Sub Label47_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label47.MouseMove
        Label45.Font = New Font("Arial", 13, FontStyle.Regular)
    End Sub
End Class
