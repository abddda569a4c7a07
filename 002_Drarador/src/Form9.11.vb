' Runs one Form9 screen where a journal voucher is entered in DataGrid1 and saved, along with side
' panels for picking, adding and confirming accounts and for printing. Link labels act as buttons:
' a MouseMove on a link enlarges it, and a MouseMove on the panel's frame label shrinks the whole
' group back. Button controls forward Click, Enter and Leave to those same label handlers, so
' keyboard use matches the mouse. Saving first checks every grid account, then writes each line to
' bond4, to two ledger tables and twice to daily, with kin choosing between a new number and a
' delete-and-rewrite of old_number. The handlers share fields such as lin, date1, name2 and name3,
' the pending-action flags that Label58_Click replays and the action value that Label30_Click
' replays.
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Data.OleDb


Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode
Imports ZXing.QrCode.Internal
Imports System.Runtime.InteropServices.WindowsRuntime

Partial Public Class Form9
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Hover pattern: each group has one handler that resets its labels to 13pt regular, and each
    ''' label's own MouseMove sets it to 14pt bold underlined. This handler is the reset for
    ''' Label45, Label46 and Label47.
    ''' </summary>
    Private Sub Label29_MouseMove(sender As Object, e As MouseEventArgs) Handles Label29.MouseMove
        Label45.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
        Label46.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
        Label47.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Label31 is the only link in its group, so there is no group reset: Label32's MouseMove
    ''' shrinks it back, and Button11's Enter and Leave reuse these two handlers.
    ''' </summary>
    Private Sub Label31_MouseMove(sender As Object, e As MouseEventArgs) Handles Label31.MouseMove
        Label31.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Only Label31 is reset here, because it is the sole link this frame label owns.
    ''' </summary>
    Private Sub Label32_MouseMove(sender As Object, e As MouseEventArgs) Handles Label32.MouseMove
        Label31.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Label34 closes GroupBox5, the panel Label60_Click relies on namenum to show for a used
    ''' number or name. Label49 below is its reset.
    ''' </summary>
    Private Sub Label34_MouseMove(sender As Object, e As MouseEventArgs) Handles Label34.MouseMove
        Label34.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' This resets only Label34; Button10_Leave calls it for the same purpose.
    ''' </summary>
    Private Sub Label49_MouseMove(sender As Object, e As MouseEventArgs) Handles Label49.MouseMove
        Label34.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Label51 and Label30 form one group whose reset is Label52_MouseMove; Button8 and Button9
    ''' drive the same pair from the keyboard.
    ''' </summary>
    Private Sub Label51_MouseMove(sender As Object, e As MouseEventArgs) Handles Label51.MouseMove
        Label51.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub
    ''' <summary>
    ''' Label30 is the link that replays the stored action value, see Label30_Click.
    ''' </summary>
    Private Sub Label30_MouseMove(sender As Object, e As MouseEventArgs) Handles Label30.MouseMove
        Label30.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)


    End Sub

    ''' <summary>
    ''' Both links of the GroupBox6 group are reset together, so moving from one link to the other
    ''' always passes through regular size.
    ''' </summary>
    Private Sub Label52_MouseMove(sender As Object, e As MouseEventArgs) Handles Label52.MouseMove
        Label51.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
        Label30.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)


    End Sub

    ''' <summary>
    ''' Label55, Label54 and Label58 belong to GroupBox7; Label56 below resets all three.
    ''' </summary>
    Private Sub Label55_MouseMove(sender As Object, e As MouseEventArgs) Handles Label55.MouseMove
        Label55.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label54_MouseMove(sender As Object, e As MouseEventArgs) Handles Label54.MouseMove
        Label54.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label58_MouseMove(sender As Object, e As MouseEventArgs) Handles Label58.MouseMove
        Label58.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Button5, Button6 and Button7 call this before and after their own highlight, so at most one
    ''' of the three stays enlarged.
    ''' </summary>
    Private Sub Label56_MouseMove(sender As Object, e As MouseEventArgs) Handles Label56.MouseMove
        Label55.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
        Label54.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
        Label58.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)

    End Sub
    Private Sub Label59_Click(sender As Object, e As EventArgs) Handles Label59.Click

        ' The MouseMove handlers never read e, so passing Nothing is allowed.
        Label62_MouseMove(sender, Nothing)
        ' Only the question panel closes; GroupBox2 and its text boxes are left as they were, so
        ' the account can be edited and confirmed again.
        GroupBox8.Visible = False
    End Sub

    Private Sub Label59_MouseMove(sender As Object, e As MouseEventArgs) Handles Label59.MouseMove
        Label59.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label60_MouseMove(sender As Object, e As MouseEventArgs) Handles Label60.MouseMove
        Label60.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Reset for the GroupBox8 pair. Label59_Click calls it with Nothing before hiding the panel,
    ''' so the links are small when the panel next opens.
    ''' </summary>
    Private Sub Label62_MouseMove(sender As Object, e As MouseEventArgs) Handles Label62.MouseMove
        Label59.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)
        Label60.Font = New System.Drawing.Font("Traditional Arabic", 13, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Saves the grid as one journal entry. When kin = 1 it writes a new entry under new_number +
    ''' 1; when kin = 2 it replaces entry old_number in place; any other kin writes nothing. Each
    ''' grid row goes to bond4, to both ledgers, and to two daily rows.
    ''' </summary>
    Private Sub Label63_Click(sender As Object, e As EventArgs) Handles Label63.Click
        Try
            ' Shrinks the save and cancel links first, so they are never left highlighted once the
            ' panel closes in Finally.
            Label74_MouseMove(sender, Nothing)

            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' A blank account in the last row drops that row from the loops below. Only one
            ' trailing row is dropped. lin is not local, so the decrement outlasts this call.
            If DataGrid1.Item(lin, 2).ToString = "" Then
                lin = lin - 1
            End If
            Dim name3 As String
            ' Every row up to lin is checked before anything is written, so an unknown account in
            ' any row blocks the whole entry, not just that line.
            For i = 0 To lin
                acount_exist(DataGrid1.Item(i, 2).ToString())
            Next
            ' One flag covers every row, so a single failing row stops the save before anything is
            ' written. It is cleared here so the next attempt starts from 0.
            If acoex = 1 Then
                acoex = 0
                ' The panel is raised above the grid and Button20 takes focus, so the keyboard
                ' acts on the message rather than on DataGrid1.
                GroupBox11.Visible = True
                GroupBox11.BringToFront()
                Button20.Select()
                ' Exit Sub inside Try still runs Finally, so GroupBox10 is hidden on this path
                ' too.
                Exit Sub
            End If
            ' This is called for both kin values. The edit branch writes under old_number and car,
            ' while the new branch uses new_number and cardenal.
            get_number("bond4")
            If kin = 1 Then
                ' One cardenal value is shared by every line of this entry.
                cardenal = cardenal + 1
                For i = 0 To lin

                    ' Ledger tables are named by passing the account text through Modify_table
                    ' three times. Label60_Click names a new account's table the same way from its
                    ' "name  -number" text, so column 2 must hold the account in that exact form
                    ' for rows to reach the right table.
                    name3 = Modify_table(DataGrid1.Item(i, 2).ToString)
                    name3 = Modify_table(name3)
                    name3 = Modify_table(name3)

                    ' This depends only on TextBox3, so it is the same for every row.
                    name2 = Modify_table(TextBox3.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    ' In bond4 the voucher number goes through Modify_num, but the ledgers below
                    ' get the plain new_number + 1. The deletes in the edit branch follow the same
                    ' split, and Label48_Click also looks bond4 up through Modify_num. This
                    ' description is column 3 followed directly by the account text, with no
                    ' separator.
                    insert_record1("bond4", DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 2).ToString, DataGrid1.Item(i, 3).ToString & DataGrid1.Item(i, 2).ToString, date1, Modify_num(new_number + 1), "يومية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, cardenal, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' Columns 0 and 1 are swapped between this ledger (the row's account) and the
                    ' counter account ledger on the next line, so each amount sits on opposite
                    ' sides of the two accounts.
                    insert_record(name3, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 2).ToString, DataGrid1.Item(i, 3).ToString, date1, new_number + 1, "يومية", TextBox2.Text.Trim, cardenal, orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    ' The counter ledger row carries TextBox3's account as its account field, and
                    ' its description joins column 3 and the row's account with two spaces.
                    insert_record(name2, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim(), DataGrid1.Item(i, 3) & "  " & DataGrid1.Item(i, 2), date1, new_number + 1, "يومية", TextBox2.Text, cardenal, orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    Dim tablename4 As String = "daily"
                    ' Because & binds more loosely than + in VB, new_number + 1 is added before
                    ' joining. With new_number 41, the reference becomes "يومية 42", the same text
                    ' the next call builds with explicit parentheses.
                    insert_record5(tablename4, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 2).ToString, TextBox2.Text, date1, "يومية " & new_number + 1, "يومية", Label78.Text, DomainUpDown1.Text, cardenal, orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "Daily", "k5", (new_number + 1).ToString, "", "", "", "", "", "", "", "", "", "", "", "")

                    ' Each grid line gives two daily rows. This one has columns 0 and 1 in grid
                    ' order and TextBox3's account, mirroring the row above.
                    insert_record5(tablename4, DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 1).ToString, TextBox3.Text.Trim(), TextBox2.Text, date1, "يومية " & (new_number + 1), "يومية", Label78.Text, DomainUpDown1.Text, cardenal, orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "Daily", "k5", (new_number + 1).ToString, "", "", "", "", "", "", "", "", "", "", "", "")

                Next
                ' h is incremented only by a new entry; the edit branch leaves it unchanged.
                h += 1
                ' updat is cleared here after a successful write, the same value Label58_Click
                ' sets before replaying a pending action.
                updat = 0
                ' Label26_Click is the handler Label58_Click runs for a pending new1 action, so a
                ' save ends the same way as choosing to start a new voucher.
                Label26_Click(sender, e)
                ' The entry just saved took new_number + 1, so this shows the number after it:
                ' with new_number 41 the entry is saved as 42 and the box shows 43. It is set
                ' after Label26_Click so nothing that call writes to TextBox1 replaces it.
                TextBox1.Text = new_number + 2

            ElseIf kin = 2 Then
                ' The bar is set to 40 before the deletes, 80 before the inserts and 50 after
                ' them.
                ProgressBar1.Value = 40

                ' ListBox5 supplies the accounts of the entry as it was loaded. If it is empty, no
                ' ledger or bond4 rows are deleted before the rewrite below, although the daily
                ' delete after the loop still runs.
                For i = 0 To ListBox5.Items.Count - 1
                    name3 = Modify_table(ListBox5.Items.Item(i))

                    name3 = Modify_table(name3)
                    name3 = Modify_table(name3)
                    ' name2 depends only on old_name, so each pass computes the same counter table
                    ' name.
                    name2 = Modify_table(old_name)

                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' Old rows are deleted before the loop at 171 re-inserts them under the same
                    ' old_number. Reversing the order would delete the freshly written lines too.
                    ' The counter ledger is found from old_name, not TextBox3, so if the counter
                    ' account was changed, its old lines are removed here.
                    delet_record(name2, "bnumber", old_number, "يومية")
                    delet_record(name3, "bnumber", old_number, "يومية")
                    ' The same bond4 delete is issued on every pass, with the same number key in
                    ' the Modify_num form used when the entry was inserted.
                    delet_record("bond4", "bnumber", Modify_num(old_number), "يومية")
                Next
                ' This reference must stay in the form written at 185 and 187, "يومية " followed
                ' by the number, or the old journal rows survive an edit.
                delet_record1("daily", "bkind", "يومية " & old_number)
                ProgressBar1.Value = 80
                ' lin has already been reduced for a blank last row, so the rewrite covers the
                ' same lines the account check covered.
                For i = 0 To lin
                    name3 = Modify_table(DataGrid1.Item(i, 2).ToString)
                    name3 = Modify_table(name3)
                    name3 = Modify_table(name3)

                    name2 = Modify_table(TextBox3.Text.Trim)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    ' The edited entry keeps old_number, and passes car where a new entry passes
                    ' cardenal.
                    insert_record1("bond4", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, date1, Modify_num(old_number), "يومية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, car, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' As in the bond4 insert just above, descriptions here are column 3 alone,
                    ' while the new-entry branch appends the account text.
                    insert_record(name3, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, date1, old_number, "يومية", TextBox2.Text, car, orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    insert_record(name2, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim(), DataGrid1.Item(i, 3).ToString, date1, old_number, "يومية", TextBox2.Text, car, orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' old_number is passed unchanged as the last reference field, so the rewritten
                    ' daily rows keep the number the daily delete above matched.
                    insert_record5("daily", DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), TextBox2.Text, date1, "يومية " & old_number, "يومية", Label78.Text, DomainUpDown1.Text, car, orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "Daily", "k5", old_number, "", "", "", "", "", "", "", "", "", "", "", "")

                    insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim(), TextBox2.Text, date1, "يومية " & old_number, "يومية", Label78.Text, DomainUpDown1.Text, car, orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "Daily", "k5", old_number, "", "", "", "", "", "", "", "", "", "", "", "")

                Next
                ProgressBar1.Value = 50
                ' get_newlists receives the number the entry was rewritten under, after every
                ' insert has finished.
                get_newlists(old_number)
                ' Closes GroupBox7 and resets its links, so an edit ends without the extra steps
                ' the new-entry branch takes.
                Label54_Click(sender, e)

            End If
        Catch ex As Exception
            ' Only the message is shown. Deletes and inserts made before the failure are not
            ' undone here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5453")
        Finally
            GroupBox10.Visible = False
        End Try
    End Sub
    Private Sub Label63_MouseMove(sender As Object, e As MouseEventArgs) Handles Label63.MouseMove
        ' Label63 and Label72 use Arial, unlike the Traditional Arabic links elsewhere. Their
        ' reset in Label74_MouseMove must use Arial as well, or a hover would change the typeface.
        Label63.Font = New System.Drawing.Font("Arial", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub
    ''' <summary>
    ''' Resets both links of the save panel together; Button1 and Button2 call this on Enter and
    ''' Leave.
    ''' </summary>
    Private Sub Label74_MouseMove(sender As Object, e As MouseEventArgs) Handles Label74.MouseMove
        Label63.Font = New System.Drawing.Font("Arial", 13, FontStyle.Regular)

        Label72.Font = New System.Drawing.Font("Arial", 13, FontStyle.Regular)

    End Sub
    ''' <summary>
    ''' Cancelling writes nothing and leaves lin, kin and the grid as they were.
    ''' </summary>
    Private Sub Label72_Click(sender As Object, e As EventArgs) Handles Label72.Click
        Label74_MouseMove(sender, Nothing)
        ' Hides GroupBox10 without saving, the same panel Label63_Click hides when it finishes.
        GroupBox10.Visible = False
    End Sub

    ''' <summary>
    ''' TextBox1 changes trigger nothing here, including the next number set at the end of a new
    ''' save.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Label72_MouseMove(sender As Object, e As MouseEventArgs) Handles Label72.MouseMove
        Label72.Font = New System.Drawing.Font("Arial", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' The buttons forward to the label handlers, so a click and keyboard activation run the same
    ''' code.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Label63_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Label72_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Resetting the group first leaves only this button's label highlighted. Leave resets the
    ''' group again.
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
    ''' Button3 forwards to Label60_Click, so pressing it adds the account exactly as clicking the
    ''' link does.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Label60_Click(sender, e)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Label59_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter resets the pair first, then highlights Label60, so focus and mouse hover never leave
    ''' both links enlarged.
    ''' </summary>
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
        Label56_MouseMove(sender, Nothing)
        Label55_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button5_Leave(sender As Object, e As EventArgs) Handles Button5.Leave
        Label56_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Enter(sender As Object, e As EventArgs) Handles Button6.Enter
        Label56_MouseMove(sender, Nothing)
        Label54_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Leave(sender As Object, e As EventArgs) Handles Button6.Leave
        Label56_MouseMove(sender, Nothing)
    End Sub


    Private Sub Button7_Enter(sender As Object, e As EventArgs) Handles Button7.Enter
        Label56_MouseMove(sender, Nothing)
        Label58_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button7_Leave(sender As Object, e As EventArgs) Handles Button7.Leave
        Label56_MouseMove(sender, Nothing)
    End Sub



    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Label51_Click(sender, e)
    End Sub


    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Label30_Click(sender, e)
    End Sub

    Private Sub Button8_Enter(sender As Object, e As EventArgs) Handles Button8.Enter
        Label52_MouseMove(sender, Nothing)
        Label51_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button8_Leave(sender As Object, e As EventArgs) Handles Button8.Leave
        Label52_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button9_Enter(sender As Object, e As EventArgs) Handles Button9.Enter
        Label52_MouseMove(sender, Nothing)
        Label30_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button9_Leave(sender As Object, e As EventArgs) Handles Button9.Leave
        Label52_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Label34_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Its group has one link, so Enter only highlights Label34 and Leave shrinks it through
    ''' Label49_MouseMove.
    ''' </summary>
    Private Sub Button10_Enter(sender As Object, e As EventArgs) Handles Button10.Enter
        Label34_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button10_Leave(sender As Object, e As EventArgs) Handles Button10.Leave
        Label49_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Label31_Click(sender, e)
    End Sub

    Private Sub Button11_Enter(sender As Object, e As EventArgs) Handles Button11.Enter
        Label31_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button11_Leave(sender As Object, e As EventArgs) Handles Button11.Leave
        Label32_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click

        ' Button12 takes the selected account, Button13 closes the search and Button14 opens the
        ' new-account panel, through the GroupBox3 links.
        Label47_Click(sender, e)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Label45_Click(sender, e)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Label46_Click(sender, e)
    End Sub

    Private Sub Button12_Enter(sender As Object, e As EventArgs) Handles Button12.Enter
        Label29_MouseMove(sender, Nothing)
        Label47_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button12_Leave(sender As Object, e As EventArgs) Handles Button12.Leave
        Label29_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button13_Enter(sender As Object, e As EventArgs) Handles Button13.Enter
        Label29_MouseMove(sender, Nothing)
        Label45_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button13_Leave(sender As Object, e As EventArgs) Handles Button13.Leave
        Label29_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Enter(sender As Object, e As EventArgs) Handles Button14.Enter
        Label29_MouseMove(sender, Nothing)
        Label46_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Leave(sender As Object, e As EventArgs) Handles Button14.Leave
        Label29_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Label38_Click(sender, e)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Label39_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button15 and Button16 drive the GroupBox2 links Label38 and Label39, whose group reset is
    ''' Label28_MouseMove.
    ''' </summary>
    Private Sub Button15_Enter(sender As Object, e As EventArgs) Handles Button15.Enter
        Label28_MouseMove(sender, Nothing)
        Label38_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button15_Leave(sender As Object, e As EventArgs) Handles Button15.Leave
        Label28_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button16_Enter(sender As Object, e As EventArgs) Handles Button16.Enter
        Label28_MouseMove(sender, Nothing)
        Label39_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button16_Leave(sender As Object, e As EventArgs) Handles Button16.Leave
        Label28_MouseMove(sender, Nothing)
    End Sub



    ''' <summary>
    ''' Search panel GroupBox3 (frame Label29): Label47 takes the chosen account, Label45 closes the
    ''' panel and clears the line, Label46 opens the new-account panel GroupBox2 (as in Form101).
    ''' </summary>
    Private Sub Label47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label47.Click
        Label29_MouseMove(sender, Nothing)
        ' Taking the account reuses the list's double-click handler and passes the click's
        ' EventArgs on.
        ListBox1_DoubleClick(sender, e)
    End Sub

    Private Sub Label45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label45.Click
        Label29_MouseMove(sender, Nothing)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        ' Focus returns to the grid before CurrentCell is read, so k is the row that opened the
        ' search.
        Dim k As Integer = DataGrid1.CurrentCell.RowNumber
        ' The row is blanked to 0, 0 and an empty account. If it is the last row, Label63_Click
        ' drops it from the save through its blank-account check.
        DataGrid1.Item(k, 0) = 0
        DataGrid1.Item(k, 1) = 0
        DataGrid1.Item(k, 2) = ""
        DataGrid1.CurrentCell = New DataGridCell(k, 0)
    End Sub

    Private Sub Label46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label46.Click
        Label29_MouseMove(sender, Nothing)
        ' These enabled states switch while the new-account panel is open; this handler does not
        ' restore them.
        Label20.Enabled = False
        MenuItem3.Enabled = True
        MenuItem7.Enabled = False
        GroupBox3.Visible = False
        GroupBox2.Visible = True
        TextBox6.Focus()
    End Sub

    ''' <summary>
    ''' OK of the new-account panel GroupBox2: asks in GroupBox8, whose Label60 adds the account.
    ''' </summary>
    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click
        Label28_MouseMove(sender, Nothing)
        ' GroupBox8 opens above GroupBox2, which stays visible behind it.
        GroupBox8.Visible = True
        GroupBox8.BringToFront()
        ' Button3 forwards to Label60_Click, so focus on it lets the keyboard confirm the add
        ' directly.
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
            ' nu and na are cleared before namenum sets them, so a flag left by an earlier attempt
            ' cannot block this one.
            nu = 0
            na = 0
            namenum(TextBox6.Text.Trim, TextBox4.Text.Trim)
            ' Exit Sub comes before any write, so a used number or name leaves treetable and the
            ' ledger tables untouched.
            If nu = 1 Or na = 1 Then
                Exit Sub
            End If
            ' sfraction must run before insert_record8, which reads the fields it fills (en, des,
            ' level1 and the others).
            sfraction(TextBox5.Text.Trim, TextBox6.Text.Trim)
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The account's full text joins name and number with two spaces and a dash. Name
            ' "Cash" and number "1101" give "Cash  -1101", and that text, passed three times
            ' through Modify_table, becomes the ledger table name.
            Dim new_acom As String = TextBox4.Text.Trim & "  -" & TextBox6.Text.Trim
            name1 = Modify_table(new_acom)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' The ledger table is created before the treetable row. If creating it throws, the
            ' Catch shows the message and no treetable row is written.
            insert_table(name1)
            insert_record8("treetable", TextBox6.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, en, new_acom, des, level1, date1, 0, fi, em1, em2, em2, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, depo, fkin, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' Label39_Click runs only when both writes succeeded.
            Label39_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1724")
        End Try
    End Sub

    Private Sub Label54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label54.Click
        Label56_MouseMove(sender, Nothing)
        ' Declining leaves bond, fir, prev and the other pending flags as they are, so a later
        ' Label58_Click still replays whatever they hold.
        GroupBox7.Visible = False
    End Sub

    ''' <summary>
    ''' Confirms the pending action recorded in the flags and replays it, as in Form101.
    ''' </summary>
    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click
        ' Flags are checked in a fixed order: bond, fir, prev, nex, last, new1 and exi. If more
        ' than one is set, each handler runs in turn.
        Label56_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
        ' updat is cleared before any replay, so a replayed action that reads updat sees 0 and
        ' does not ask again.
        updat = 0
        ' Each flag is cleared before its handler runs, so a replay that reaches this confirmation
        ' again does not repeat itself.
        If bond = 1 Then
            bond = 0
            TextBox1_Enter(sender, e)
        End If
        If fir = 1 Then
            fir = 0
            Label15_Click(sender, e)
        End If
        If prev = 1 Then
            prev = 0
            Label13_Click(sender, e)
        End If
        If nex = 1 Then
            nex = 0
            Label14_Click(sender, e)
        End If
        If last = 1 Then
            last = 0
            Label16_Click(sender, e)
        End If
        If new1 = 1 Then
            new1 = 0
            Label26_Click(sender, e)
        End If
        If exi = 1 Then
            exi = 0
            Label27_Click(sender, e)
        End If
    End Sub

    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        Label52_MouseMove(sender, Nothing)
        GroupBox6.Visible = False
        ' xxxl is cleared whether or not an action is stored.
        xxxl = 0
        ' action 1 replays Label13, 2 replays Label15 and 3 replays Label27, the same handlers
        ' Label58_Click uses for prev, fir and exi.
        If action = 1 Then
            Label13_Click(sender, e)
        ElseIf action = 2 Then
            Label15_Click(sender, e)
        ElseIf action = 3 Then
            Label27_Click(sender, e)
        End If
        ' action is reset after the dispatch, so any other value runs nothing and still ends as 0.
        action = 0
    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click
        Label32_MouseMove(sender, Nothing)
        GroupBox4.Visible = False
    End Sub

    Private Sub Label34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label34.Click
        GroupBox5.Visible = False
        Label49_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Copies the voucher named in TextBox1 into tbill (one row per line) and tbill1 (header) and
    ''' opens the preview form, as Form101 does; the header follows the daily-voucher settings.
    ''' </summary>
    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click
        Try
            Dim rscoll As New DataSet
            Dim string2 As String = "select * from bond4 where bnumber = @bnumber"
            Dim g As Integer
            ' The number is passed as a parameter in the same Modify_num form the save uses for
            ' bond4, so the typed number matches stored rows.
            Dim dater2 As New SqlClient.SqlDataAdapter(string2, CSUD)
            dater2.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(TextBox1.Text))
            dater2.Fill(rscoll)
            ' g is the last row index; a voucher with no rows gives -1.
            g = rscoll.Tables(0).Rows.Count - 1
            ListBox7.Items.Clear()
            ListBox8.Items.Clear()
            ' Both list boxes are cleared before this exit, so an unknown number leaves them empty
            ' and writes nothing to tbill or tbill1.
            If g < 0 Then Exit Sub
            Dim f2, s2 As String
            For k = 0 To g
                data_row = rscoll.Tables(0).Rows(k)
                f2 = data_row.Item("debt").ToString
                s2 = data_row.Item("credit").ToString
                ' Comparing the text with 0 converts it to a number, so a zero amount prints as a
                ' blank. Text that is not a number raises an error that the Catch shows.
                If f2 = 0 Then f2 = " "
                If s2 = 0 Then s2 = " "
                ListBox7.Items.Add(f2)
                ListBox7.Items.Add(s2)
                ListBox7.Items.Add(data_row.Item("acount").ToString.Trim)
                ListBox7.Items.Add(data_row.Item("declaration"))
                ListBox7.Items.Add(data_row.Item("dedate"))
            Next
            ' data_row still holds the last row read by the loop, so the header fields come from
            ' the voucher's last line.
            ListBox8.Items.Add(data_row.Item("bnote"))
            ListBox8.Items.Add(data_row.Item("dedate"))
            ' The dai_num, dai_exbal and dai_nobal settings blank their fields rather than
            ' dropping them, so tbill1 always gets the same number of values.
            If dai_num = 1 Then
                ListBox8.Items.Add(data_row.Item("bnumber").ToString.Trim)
            Else
                ListBox8.Items.Add("")
            End If
            ListBox8.Items.Add(data_row.Item("bkind"))
            ListBox8.Items.Add(data_row.Item("gacount"))
            For k = 0 To g
                insert_record3("tbill", ListBox7.Items(5 * k), ListBox7.Items(5 * k + 1), ListBox7.Items(5 * k + 2), ListBox7.Items(5 * k + 3), ListBox7.Items(5 * k + 4))
            Next
            Dim bb, cc, dd, kk As String
            If dai_exbal = 1 Then
                bb = Label11.Text
                cc = Label12.Text
            Else
                bb = ""
                cc = ""
            End If
            If dai_nobal = 1 Then
                dd = Label9.Text
                kk = Label10.Text
            Else
                dd = ""
                kk = ""
            End If
            ' Label9 and Label10 are passed again at the end whether or not dai_nobal is 1.
            insert_record4("tbill1", ListBox8.Items(0), ListBox8.Items(1), ListBox8.Items(2), ListBox8.Items(3), ListBox8.Items(4), dai_nam, dai_note, bb, cc, dd, kk, Label9.Text, Label10.Text)
            Dim ff As New Form18
            ' bond_kind is assigned before Show, so it already reads bond4 while Form18 loads.
            bond_kind = "bond4"
            ff.Text = "معاينة سند يومية"
            ff.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1954")
        End Try
    End Sub

    ''' <summary>
    ''' Link labels grow to 14 point bold underlined under the mouse; the frame label of each
    ''' panel puts its links back to 13 point regular (as in Form101).
    ''' </summary>
    Private Sub Label35_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label35.MouseMove
        Label35.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label36_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseMove
        Label36.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        ' Label1 is the frame reset for the Label35 and Label36 pair.
        Label35.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label36.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label38_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label38.MouseMove
        Label38.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label39.MouseMove
        Label39.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Label28 resets the GroupBox2 links Label38 and Label39, which Button15 and Button16 also
    ''' call on Enter and Leave.
    ''' </summary>
    Private Sub Label28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label28.MouseMove
        Label38.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label39.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The three GroupBox3 links enlarge individually and share Label29_MouseMove as their reset.
    ''' </summary>
    Private Sub Label47_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label47.MouseMove
        Label47.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label45_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label45.MouseMove
        Label45.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label46_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label46.MouseMove
        Label46.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
End Class
