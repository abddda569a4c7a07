' Drives part of a Windows Forms entry screen where pairs of labels act as links. A label switches
' to 14-point bold underline while the mouse is over it, and goes back to 13-point regular when
' the mouse reaches a surrounding label. Buttons reuse those label handlers, so focus and keyboard
' give the same look and action. The main work is Label63_Click: it checks every grid account with
' acount_exist, calls get_number, then branches on kin to write a new numbered entry or to delete
' and rewrite an old one. Shared fields such as acoex, kin, cardenal, car, new_number and
' old_number carry state between these calls.
Imports System.Data.OleDb
Imports System.Drawing.Imaging

Partial Public Class Form90
    Inherits System.Windows.Forms.Form

#Region "ADDDaily"
    ''' <summary>
    ''' Resets Label29 and Label30 to the 13-point regular look whenever the pointer crosses Label1.
    ''' </summary>
    Private Sub Label1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Label29.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label30.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Highlight half of the Label35/Label36 pair; Label46 undoes it.
    ''' </summary>
    Private Sub Label35_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label35.MouseMove
        Label35.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label36_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseMove
        Label36.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    ''' <summary>
    ''' Label46 surrounds the Label35/Label36 pair, so crossing it restores both to 13-point regular
    ''' whichever one was highlighted.
    ''' </summary>
    Private Sub Label46_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label46.MouseMove
        Label35.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label36.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Label41, Label42 and Label43 form one group that Label47 resets together.
    ''' </summary>
    Private Sub Label42_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label42.MouseMove
        Label42.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label43_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label43.MouseMove
        Label43.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label41_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label41.MouseMove
        Label41.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label47_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label47.MouseMove
        Label41.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label42.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label43.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Label23 is highlighted here and reset by Label40; Button11 uses the same pair through focus.
    ''' </summary>
    Private Sub Label23_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label23.MouseMove
        Label23.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label40_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label40.MouseMove
        Label23.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Label48 is highlighted here and reset by Label50; Button10 uses the same pair through focus.
    ''' </summary>
    Private Sub Label48_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label48.MouseMove
        Label48.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label50_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label50.MouseMove
        Label48.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Label51 and Label2 share Label53 as their reset area.
    ''' </summary>
    Private Sub Label51_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label51.MouseMove
        Label51.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label2_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        Label2.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label53_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label53.MouseMove
        Label51.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label2.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Label55, Label54 and Label58 form one group that Label57 resets together.
    ''' </summary>
    Private Sub Label55_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label55.MouseMove
        Label55.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label54_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label54.MouseMove
        Label54.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub
    Private Sub Label58_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label58.MouseMove
        Label58.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label57_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label57.MouseMove
        Label55.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label54.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label58.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)

    End Sub
    ''' <summary>
    ''' Clears the hover look on both labels of its group before hiding GroupBox8, so the links look
    ''' normal when the box is shown again.
    ''' </summary>
    Private Sub Label59_Click(sender As System.Object, e As System.EventArgs) Handles Label59.Click
        ' The MouseMove handlers in this form never read e, so passing this unassigned variable,
        ' which is Nothing, is enough to reuse them.
        Dim s As System.Windows.Forms.MouseEventArgs
        Label62_MouseMove(sender, s)
        GroupBox8.Visible = False
    End Sub
    Private Sub Label59_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label59.MouseMove
        Label59.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label60_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label60.MouseMove
        Label60.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub
    ''' <summary>
    ''' Resets both Label59 and Label60; used both as the surrounding label's handler and as a
    ''' direct call from Label59_Click and the Button3/Button4 focus events.
    ''' </summary>
    Private Sub Label62_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label62.MouseMove
        Label59.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label60.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)

    End Sub

#End Region
#Region "getdata"
    ''' <summary>
    ''' Left empty; TextBox2's text is read only when saving, where it goes into every ledger and
    ''' daily record.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
    End Sub
#End Region
#Region "savedaily"
    ''' <summary>
    ''' Saves the grid as one numbered entry. First it checks every account, then it either inserts
    ''' a new number or replaces all records of old_number. Only rows 0 through lin are written, so
    ''' rows below the current cell are skipped.
    ''' </summary>
    Private Sub Label63_Click(sender As System.Object, e As System.EventArgs) Handles Label63.Click
        Dim k As System.Windows.Forms.MouseEventArgs
        Label74_MouseMove(sender, k)
        ' The date is stored as text with the year first, so every record of this save carries the
        ' same string and text ordering follows date ordering.
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        ' The current cell's row sets the last row to save. For example, if the cursor is on row 3
        ' and that row's account column is empty, lin becomes 2 and rows 0 to 2 are saved.
        lin = DataGrid1.CurrentCell.RowNumber
        ' An empty account column on the current row is treated as the blank new row of the grid
        ' and dropped from the range.
        If DataGrid1.Item(lin, 1).ToString = "" Then
            lin = lin - 1
        End If
        GroupBox10.Visible = False

        ' Every account in the range goes through acount_exist before anything is written, so one
        ' failing row stops the whole save and not just that row.
        For i = 0 To lin
            acount_exist(DataGrid1.Item(i, 1).ToString)

        Next

        ' acoex is read only after all rows are checked. It is cleared here so the next save
        ' starts from 0. GroupBox11 is brought to the front with Button20 focused, and nothing is
        ' written to the database.
        If acoex = 1 Then
            acoex = 0
            GroupBox11.Visible = True
            GroupBox11.BringToFront()
            Button20.Select()
            Exit Sub
        Else


            ' Branches on kin after this call. A value of 1 takes the new-entry path, 2 takes the
            ' rewrite path, and any other value writes nothing.
            get_number("drarador005")

            If kin = 1 Then
                ' A new entry takes the next value of cardenal. The rewrite path passes car
                ' instead and leaves cardenal unchanged.
                cardenal = cardenal + 1
                For i = 0 To lin
                    Dim name1 As String
                    ' The account name goes through Modify_table three times in a row to form the
                    ' table name. Every place in this routine that builds a table name does the
                    ' same, so inserts and deletes address the same table.
                    name1 = Modify_table(DataGrid1.Item(i, 1).ToString)
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)


                    ' drarador005 and drarador003 take the number through Modify_num, while the ledger
                    ' and daily entries take it raw. The deletes under kin = 2 match each table by
                    ' the same form, so a change on one side must be made on the other.
                    insert_record1("drarador005", 0, DataGrid1.Item(i, 0),
                                 DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1,
                                 Modify_num(new_number + 1), "قبض قسط", TextBox2.Text, TextBox3.Text, Label18.Text.Trim, Label17.Text.Trim, Label78.Text, DomainUpDown1.Text,
                                 cardenal, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    insert_record003("drarador003", "", date1, 0, DataGrid1.Item(i, 0),
 DataGrid1.Item(i, 1), "", "", DataGrid1.Item(i, 2).ToString, Modify_num(new_number + 1), DataGrid1.Item(i, 3).ToString, "", "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' The row's own table gets the raw number new_number + 1, matching the plain
                    ' number used by delet_record on the rewrite path.
                    insert_record(name1, 0, DataGrid1.Item(i, 0),
                                  DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1, new_number + 1, "قبض قسط", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' In daily the number is part of the kind text, followed by a space and the
                    ' number. For example, with new_number = 41 the text ends in " 42", which is
                    ' exactly what delet_record1 later looks up on bkind.
                    insert_record5("daily", 0, DataGrid1.Item(i, 0),
                                  DataGrid1.Item(i, 1), TextBox2.Text, date1,
                                  "قبض قسط " & new_number + 1, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


                Next
                ' The opposite side of the entry goes to the TextBox3 account once, not once per
                ' row.
                name2 = Modify_table(TextBox3.Text.Trim)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' The argument order is mirrored against the row entries: c goes in the second
                ' position and 0 in the third, where the rows pass 0 and then their column-0
                ' value.
                insert_record(name2, c, 0, TextBox3.Text,
                               TextBox2.Text, date1, new_number + 1, "قبض قسط", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                insert_record5("daily", c.ToString, " ", TextBox3.Text,
                             TextBox2.Text, date1,
                             "قبض قسط " & new_number + 1, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' h and updat are changed before Label26_Click runs, so that handler sees the
                ' updated values.
                h = h + 1
                updat = 0
                Label26_Click(sender, e)
                ' Shows the number just used. With new_number = 41, every table got 42 and
                ' TextBox1 shows 42.
                TextBox1.Text = new_number + 1
            ElseIf kin = 2 Then

                ' Removes the previous entry account by account using the names held in ListBox5.
                ' If ListBox5 is empty, this loop and the shared-table deletes inside it do not
                ' run.
                For i = 0 To ListBox5.Items.Count - 1


                    Dim name1 As String
                    name1 = Modify_table(ListBox5.Items.Item(i))
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)
                    delet_record(name1, "bnumber", old_number, "قبض قسط")


                    ' These two deletes run once per ListBox5 item. They match by
                    ' Modify_num(old_number), the same form the inserts use for these tables.
                    delet_record("drarador005", "bnumber", Modify_num(old_number), "قبض قسط")
                    delet_record4("drarador003", "taa09", Modify_num(old_number))

                Next
                ' The progress bar marks the stages: 60 after the row tables, 80 after the
                ' opposite account and daily, and full when rewriting ends.
                ProgressBar1.Value = 60

                ' old_name is the opposite account of the saved entry, not the current TextBox3
                ' text, so the old counter row is found even if the account was changed on screen.
                name2 = Modify_table(old_name)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                delet_record(name2, "bnumber", old_number, "قبض قسط")

                ' Daily rows are matched on the whole kind text plus old_number, the same string
                ' built when they were inserted.
                delet_record1("daily", "bkind", "قبض قسط " & old_number)
                ProgressBar1.Value = 80
                ' Rewrites the grid rows with old_number so the entry keeps its number. It uses
                ' the same lin range computed at the start.
                For i = 0 To lin
                    Dim name1 As String
                    name1 = Modify_table(DataGrid1.Item(i, 1).ToString)
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)
                    ' Writes the same fields as the new-entry path, but with old_number and the
                    ' sequence value car.
                    insert_record1("drarador005", 0, DataGrid1.Item(i, 0),
                                 DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1,
                                 Modify_num(old_number), "قبض قسط", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text,
                                 car, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    insert_record003("drarador003", "", date1, 0, DataGrid1.Item(i, 0),
 DataGrid1.Item(i, 1), "", "", DataGrid1.Item(i, 2).ToString, Modify_num(old_number), DataGrid1.Item(i, 3).ToString, "", "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    insert_record(name1, 0, DataGrid1.Item(i, 0),
                                  DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1, old_number, "قبض قسط", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    insert_record5("daily", 0, DataGrid1.Item(i, 0),
                                  DataGrid1.Item(i, 1), TextBox2.Text, date1,
                                  "قبض قسط " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


                Next
                name2 = Modify_table(TextBox3.Text.Trim)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' Re-adds the opposite entry for the TextBox3 account under old_number, mirroring
                ' the new-entry path.
                insert_record(name2, c, 0, TextBox3.Text,
                               TextBox2.Text, date1, old_number, "قبض قسط", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                insert_record5("daily", c.ToString, " ", TextBox3.Text,
                            TextBox2.Text, date1,
                            "قبض قسط " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                ' get_newlists receives the number just rewritten. It is called only after every
                ' delete and insert of this branch has run.
                ProgressBar1.Value = ProgressBar1.Maximum
                get_newlists(old_number)
            End If


        End If


    End Sub
    Private Sub Label63_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label63.MouseMove
        Label63.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub
    ''' <summary>
    ''' Surrounding label for the save and cancel links; resets both Label63 and Label72.
    ''' </summary>
    Private Sub Label74_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label74.MouseMove
        Label63.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label72.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)

    End Sub
    ''' <summary>
    ''' Cancels the save panel: clears the link highlights and hides GroupBox10 without writing
    ''' anything.
    ''' </summary>
    Private Sub Label72_Click(sender As System.Object, e As System.EventArgs) Handles Label72.Click
        Dim k As System.Windows.Forms.MouseEventArgs
        Label74_MouseMove(sender, k)
        GroupBox10.Visible = False

    End Sub
    Private Sub Label72_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label72.MouseMove
        Label72.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

#End Region

    ''' <summary>
    ''' Button1 and Button2 forward to the save and cancel label handlers, so a keyboard click runs
    ''' the same code as a mouse click.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Label63_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Label72_Click(sender, e)
    End Sub

    ''' <summary>
    ''' On focus, the group is reset first and then Button1's own label is highlighted, so only one
    ''' link in the pair looks active.
    ''' </summary>
    Private Sub Button1_Enter(sender As Object, e As EventArgs) Handles Button1.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label74_MouseMove(sender, q)
        Label63_MouseMove(sender, q)
    End Sub

    ''' <summary>
    ''' Losing focus only resets the group; Leave never highlights.
    ''' </summary>
    Private Sub Button1_Leave(sender As Object, e As EventArgs) Handles Button1.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label74_MouseMove(sender, q)
    End Sub

    ''' <summary>
    ''' Same order as Button1_Enter, applied to the cancel link Label72.
    ''' </summary>
    Private Sub Button2_Enter(sender As Object, e As EventArgs) Handles Button2.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label74_MouseMove(sender, q)
        Label72_MouseMove(sender, q)
    End Sub

    Private Sub Button2_Leave(sender As Object, e As EventArgs) Handles Button2.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label74_MouseMove(sender, q)
    End Sub

    ''' <summary>
    ''' Button3 and Button4 forward to the Label60 and Label59 click handlers in the GroupBox8
    ''' group.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Label60_Click(sender, e)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Label59_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus handling for the Label59/Label60 group uses Label62 as the reset, then highlights the
    ''' matching label.
    ''' </summary>
    Private Sub Button3_Enter(sender As Object, e As EventArgs) Handles Button3.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label62_MouseMove(sender, q)
        Label60_MouseMove(sender, q)
    End Sub

    ''' <summary>
    ''' Left empty; DomainUpDown1's text is read only at save time and written into drarador005 and
    ''' daily.
    ''' </summary>
    Private Sub DomainUpDown1_SelectedItemChanged(sender As Object, e As EventArgs) Handles DomainUpDown1.SelectedItemChanged

    End Sub

    Private Sub Button3_Leave(sender As Object, e As EventArgs) Handles Button3.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label62_MouseMove(sender, q)
    End Sub

    Private Sub Button4_Enter(sender As Object, e As EventArgs) Handles Button4.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label62_MouseMove(sender, q)
        Label59_MouseMove(sender, q)
    End Sub

    Private Sub Button4_Leave(sender As Object, e As EventArgs) Handles Button4.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label62_MouseMove(sender, q)
    End Sub

    ''' <summary>
    ''' Button5, Button6 and Button7 forward to the click handlers of Label55, Label54 and Label58.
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

    ''' <summary>
    ''' Each button in the Label55/54/58 group resets through Label57 before highlighting its own
    ''' label, and Leave calls only the reset.
    ''' </summary>
    Private Sub Button5_Enter(sender As Object, e As EventArgs) Handles Button5.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label57_MouseMove(sender, q)
        Label55_MouseMove(sender, q)
    End Sub

    Private Sub Button5_Leave(sender As Object, e As EventArgs) Handles Button5.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label57_MouseMove(sender, q)
    End Sub

    Private Sub Button6_Enter(sender As Object, e As EventArgs) Handles Button6.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label57_MouseMove(sender, q)
        Label54_MouseMove(sender, q)
    End Sub

    Private Sub Button6_Leave(sender As Object, e As EventArgs) Handles Button6.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label57_MouseMove(sender, q)
    End Sub

    Private Sub Button7_Enter(sender As Object, e As EventArgs) Handles Button7.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label57_MouseMove(sender, q)
        Label58_MouseMove(sender, q)
    End Sub

    Private Sub Button7_Leave(sender As Object, e As EventArgs) Handles Button7.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label57_MouseMove(sender, q)

    End Sub

    ''' <summary>
    ''' Button8 and Button9 forward to the click handlers of Label51 and Label2.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Label51_Click(sender, e)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Label2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus on Button8 or Button9 resets through Label53, then highlights the button's label.
    ''' </summary>
    Private Sub Button8_Enter(sender As Object, e As EventArgs) Handles Button8.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label53_MouseMove(sender, q)
        Label51_MouseMove(sender, q)
    End Sub

    Private Sub Button8_Leave(sender As Object, e As EventArgs) Handles Button8.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label53_MouseMove(sender, q)

    End Sub

    Private Sub Button9_Enter(sender As Object, e As EventArgs) Handles Button9.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label53_MouseMove(sender, q)
        Label2_MouseMove(sender, q)
    End Sub

    Private Sub Button9_Leave(sender As Object, e As EventArgs) Handles Button9.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label53_MouseMove(sender, q)

    End Sub

    ''' <summary>
    ''' Button10 forwards to Label48's click handler.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Label48_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Single-label group: Enter only highlights Label48, because there is no partner label to
    ''' reset first.
    ''' </summary>
    Private Sub Button10_Enter(sender As Object, e As EventArgs) Handles Button10.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label48_MouseMove(sender, q)

    End Sub

    ''' <summary>
    ''' Leave goes through Label50, the reset area for Label48.
    ''' </summary>
    Private Sub Button10_Leave(sender As Object, e As EventArgs) Handles Button10.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label50_MouseMove(sender, q)

    End Sub

    ''' <summary>
    ''' Button11 pairs with Label23 the same way Button10 pairs with Label48, using Label40 as the
    ''' reset.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Label23_Click(sender, e)
    End Sub

    Private Sub Button11_Enter(sender As Object, e As EventArgs) Handles Button11.Enter
        Dim q As System.Windows.Forms.MouseEventArgs
        Label23_MouseMove(sender, q)

    End Sub

    Private Sub Button11_Leave(sender As Object, e As EventArgs) Handles Button11.Leave
        Dim q As System.Windows.Forms.MouseEventArgs
        Label40_MouseMove(sender, q)

    End Sub

    ''' <summary>
    ''' Button12, Button13 and Button14 forward to the click handlers of Label42, Label43 and
    ''' Label41. They have no Enter or Leave handlers here, so focus does not change those labels'
    ''' look.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Label42_Click(sender, e)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Label43_Click(sender, e)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Label41_Click(sender, e)
    End Sub
End Class
