' Saves a new template or updates an existing one from this form's controls, after the user
' confirms. The click handler requires two combo box entries, rewrites blank or out-of-range
' numeric fields to defaults of 30 or 10, and copies check box states into 1/0 form fields. It
' then picks between saave and updatee according to the mode field boi. Any exception raised along
' the way is caught and shown in a message box instead of being passed on.
Imports System.Data.OleDb

Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        Try
            ' The dialog offers OK and Cancel and right-aligns its text. Any result other than OK,
            ' including closing the dialog, leaves the form unchanged.
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' The template name is checked before any text box is rewritten. Aborting here or at
            ' the next check leaves every numeric field exactly as the user typed it.
            If ComboBox3.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم القالب", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                ComboBox3.Focus()
                Exit Sub
            End If
            ' The document type is the second required entry. Focus moves to the empty combo box,
            ' so the user lands on the field that blocked the save.
            If ComboBox4.Text.Trim = "" Then
                MsgBox("يرجى ادخال نوع السند", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                ComboBox4.Focus()
                Exit Sub
            End If
            ' Val reads only a leading numeric prefix and returns 0 when there is none. So "abc"
            ' becomes 30, "0.5" becomes 30 because it is below 1, and "12px" stays as typed
            ' because Val gives 12. The original text is kept, not the parsed number. Or evaluates
            ' both operands, but both are side-effect free, so the result matches a short-circuit
            ' test.
            If (TextBox15.Text.Trim = "" Or Val(TextBox15.Text.Trim) < 1) Then TextBox15.Text = "30"
            If (TextBox17.Text.Trim = "" Or Val(TextBox17.Text.Trim) < 1) Then TextBox17.Text = "30"
            If (TextBox22.Text.Trim = "" Or Val(TextBox22.Text.Trim) < 1) Then TextBox22.Text = "30"
            If (TextBox27.Text.Trim = "" Or Val(TextBox27.Text.Trim) < 1) Then TextBox27.Text = "30"
            If (TextBox32.Text.Trim = "" Or Val(TextBox32.Text.Trim) < 1) Then TextBox32.Text = "30"
            If (TextBox37.Text.Trim = "" Or Val(TextBox37.Text.Trim) < 1) Then TextBox37.Text = "30"
            If (TextBox42.Text.Trim = "" Or Val(TextBox42.Text.Trim) < 1) Then TextBox42.Text = "30"
            If (TextBox47.Text.Trim = "" Or Val(TextBox47.Text.Trim) < 1) Then TextBox47.Text = "30"
            If (TextBox52.Text.Trim = "" Or Val(TextBox52.Text.Trim) < 1) Then TextBox52.Text = "30"
            If (TextBox57.Text.Trim = "" Or Val(TextBox57.Text.Trim) < 1) Then TextBox57.Text = "30"
            If (TextBox62.Text.Trim = "" Or Val(TextBox62.Text.Trim) < 1) Then TextBox62.Text = "30"
            If (TextBox67.Text.Trim = "" Or Val(TextBox67.Text.Trim) < 1) Then TextBox67.Text = "30"
            If (TextBox72.Text.Trim = "" Or Val(TextBox72.Text.Trim) < 1) Then TextBox72.Text = "30"
            If (TextBox77.Text.Trim = "" Or Val(TextBox77.Text.Trim) < 1) Then TextBox77.Text = "30"

            ' These three fields follow the same rule and default as the group above, with 30
            ' substituted for blank or sub-1 values.
            If (TextBox190.Text.Trim = "" Or Val(TextBox190.Text.Trim) < 1) Then TextBox190.Text = "30"
            If (TextBox186.Text.Trim = "" Or Val(TextBox186.Text.Trim) < 1) Then TextBox186.Text = "30"
            If (TextBox182.Text.Trim = "" Or Val(TextBox182.Text.Trim) < 1) Then TextBox182.Text = "30"


            ' This group and the three groups below use a default of 10 instead of 30, under the
            ' same Val test. For example, an entry of "-4" gives Val -4, which is below 1, so the
            ' field becomes "10".
            If (TextBox16.Text.Trim = "" Or Val(TextBox16.Text.Trim) < 1) Then TextBox16.Text = "10"
            If (TextBox18.Text.Trim = "" Or Val(TextBox18.Text.Trim) < 1) Then TextBox18.Text = "10"
            If (TextBox23.Text.Trim = "" Or Val(TextBox23.Text.Trim) < 1) Then TextBox23.Text = "10"
            If (TextBox28.Text.Trim = "" Or Val(TextBox28.Text.Trim) < 1) Then TextBox28.Text = "10"
            If (TextBox33.Text.Trim = "" Or Val(TextBox33.Text.Trim) < 1) Then TextBox33.Text = "10"
            If (TextBox38.Text.Trim = "" Or Val(TextBox38.Text.Trim) < 1) Then TextBox38.Text = "10"
            If (TextBox43.Text.Trim = "" Or Val(TextBox43.Text.Trim) < 1) Then TextBox43.Text = "10"
            If (TextBox48.Text.Trim = "" Or Val(TextBox48.Text.Trim) < 1) Then TextBox48.Text = "10"
            If (TextBox53.Text.Trim = "" Or Val(TextBox53.Text.Trim) < 1) Then TextBox53.Text = "10"
            If (TextBox58.Text.Trim = "" Or Val(TextBox58.Text.Trim) < 1) Then TextBox58.Text = "10"
            If (TextBox63.Text.Trim = "" Or Val(TextBox63.Text.Trim) < 1) Then TextBox63.Text = "10"
            If (TextBox68.Text.Trim = "" Or Val(TextBox68.Text.Trim) < 1) Then TextBox68.Text = "10"
            If (TextBox73.Text.Trim = "" Or Val(TextBox73.Text.Trim) < 1) Then TextBox73.Text = "10"
            If (TextBox78.Text.Trim = "" Or Val(TextBox78.Text.Trim) < 1) Then TextBox78.Text = "10"

            If (TextBox191.Text.Trim = "" Or Val(TextBox191.Text.Trim) < 1) Then TextBox191.Text = "10"
            If (TextBox187.Text.Trim = "" Or Val(TextBox187.Text.Trim) < 1) Then TextBox187.Text = "10"
            If (TextBox183.Text.Trim = "" Or Val(TextBox183.Text.Trim) < 1) Then TextBox183.Text = "10"

            ' This group also defaults to 10. Like every field here, it is normalised in place, so
            ' the corrected text stays visible in the form even if the later save fails.
            If (TextBox13.Text.Trim = "" Or Val(TextBox13.Text.Trim) < 1) Then TextBox13.Text = "10"
            If (TextBox10.Text.Trim = "" Or Val(TextBox10.Text.Trim) < 1) Then TextBox10.Text = "10"
            If (TextBox20.Text.Trim = "" Or Val(TextBox20.Text.Trim) < 1) Then TextBox20.Text = "10"
            If (TextBox25.Text.Trim = "" Or Val(TextBox25.Text.Trim) < 1) Then TextBox25.Text = "10"
            If (TextBox30.Text.Trim = "" Or Val(TextBox30.Text.Trim) < 1) Then TextBox30.Text = "10"
            If (TextBox35.Text.Trim = "" Or Val(TextBox35.Text.Trim) < 1) Then TextBox35.Text = "10"
            If (TextBox40.Text.Trim = "" Or Val(TextBox40.Text.Trim) < 1) Then TextBox40.Text = "10"
            If (TextBox45.Text.Trim = "" Or Val(TextBox45.Text.Trim) < 1) Then TextBox45.Text = "10"
            If (TextBox50.Text.Trim = "" Or Val(TextBox50.Text.Trim) < 1) Then TextBox50.Text = "10"
            If (TextBox55.Text.Trim = "" Or Val(TextBox55.Text.Trim) < 1) Then TextBox55.Text = "10"
            If (TextBox60.Text.Trim = "" Or Val(TextBox60.Text.Trim) < 1) Then TextBox60.Text = "10"
            If (TextBox65.Text.Trim = "" Or Val(TextBox65.Text.Trim) < 1) Then TextBox65.Text = "10"
            If (TextBox70.Text.Trim = "" Or Val(TextBox70.Text.Trim) < 1) Then TextBox70.Text = "10"
            If (TextBox75.Text.Trim = "" Or Val(TextBox75.Text.Trim) < 1) Then TextBox75.Text = "10"

            If (TextBox189.Text.Trim = "" Or Val(TextBox189.Text.Trim) < 1) Then TextBox189.Text = "10"
            If (TextBox185.Text.Trim = "" Or Val(TextBox185.Text.Trim) < 1) Then TextBox185.Text = "10"
            If (TextBox181.Text.Trim = "" Or Val(TextBox181.Text.Trim) < 1) Then TextBox181.Text = "10"

            ' This is the last group defaulting to 10. The fields come in sets of fourteen plus
            ' three, matching the size of the earlier groups.
            If (TextBox12.Text.Trim = "" Or Val(TextBox12.Text.Trim) < 1) Then TextBox12.Text = "10"
            If (TextBox9.Text.Trim = "" Or Val(TextBox9.Text.Trim) < 1) Then TextBox9.Text = "10"
            If (TextBox19.Text.Trim = "" Or Val(TextBox19.Text.Trim) < 1) Then TextBox19.Text = "10"
            If (TextBox24.Text.Trim = "" Or Val(TextBox24.Text.Trim) < 1) Then TextBox24.Text = "10"
            If (TextBox29.Text.Trim = "" Or Val(TextBox29.Text.Trim) < 1) Then TextBox29.Text = "10"
            If (TextBox34.Text.Trim = "" Or Val(TextBox34.Text.Trim) < 1) Then TextBox34.Text = "10"
            If (TextBox39.Text.Trim = "" Or Val(TextBox39.Text.Trim) < 1) Then TextBox39.Text = "10"
            If (TextBox44.Text.Trim = "" Or Val(TextBox44.Text.Trim) < 1) Then TextBox44.Text = "10"
            If (TextBox49.Text.Trim = "" Or Val(TextBox49.Text.Trim) < 1) Then TextBox49.Text = "10"
            If (TextBox54.Text.Trim = "" Or Val(TextBox54.Text.Trim) < 1) Then TextBox54.Text = "10"
            If (TextBox59.Text.Trim = "" Or Val(TextBox59.Text.Trim) < 1) Then TextBox59.Text = "10"
            If (TextBox64.Text.Trim = "" Or Val(TextBox64.Text.Trim) < 1) Then TextBox64.Text = "10"
            If (TextBox69.Text.Trim = "" Or Val(TextBox69.Text.Trim) < 1) Then TextBox69.Text = "10"
            If (TextBox74.Text.Trim = "" Or Val(TextBox74.Text.Trim) < 1) Then TextBox74.Text = "10"

            If (TextBox188.Text.Trim = "" Or Val(TextBox188.Text.Trim) < 1) Then TextBox188.Text = "10"
            If (TextBox184.Text.Trim = "" Or Val(TextBox184.Text.Trim) < 1) Then TextBox184.Text = "10"
            If (TextBox180.Text.Trim = "" Or Val(TextBox180.Text.Trim) < 1) Then TextBox180.Text = "10"

            ' Each check box becomes a numeric 1 or 0 in a form field. The flags are assigned
            ' before the save or update branch, so anything those calls read from them reflects
            ' the current check box state.
            If CheckBox1.Checked = True Then
                chh1 = 1
            Else
                chh1 = 0
            End If

            If CheckBox2.Checked = True Then
                chh2 = 1
            Else
                chh2 = 0
            End If

            If CheckBox3.Checked = True Then
                chh3 = 1
            Else
                chh3 = 0
            End If

            If CheckBox4.Checked = True Then
                chh4 = 1
            Else
                chh4 = 0
            End If

            If CheckBox5.Checked = True Then
                chh5 = 1
            Else
                chh5 = 0
            End If

            If CheckBox6.Checked = True Then
                chh6 = 1
            Else
                chh6 = 0
            End If
            ' chh48 is driven by CheckBox6, the same box as chh6, so the two flags always hold
            ' equal values after this handler runs.
            If CheckBox6.Checked = True Then
                chh48 = 1
            Else
                chh48 = 0
            End If

            If CheckBox7.Checked = True Then
                chh7 = 1
            Else
                chh7 = 0
            End If

            If CheckBox8.Checked = True Then
                chh8 = 1
            Else
                chh8 = 0
            End If

            If CheckBox9.Checked = True Then
                chh9 = 1
            Else
                chh9 = 0
            End If

            If CheckBox10.Checked = True Then
                chh10 = 1
            Else
                chh10 = 0
            End If

            If CheckBox11.Checked = True Then
                chh11 = 1
            Else
                chh11 = 0
            End If

            If CheckBox12.Checked = True Then
                chh12 = 1
            Else
                chh12 = 0
            End If

            If CheckBox13.Checked = True Then
                chh13 = 1
            Else
                chh13 = 0
            End If

            If CheckBox14.Checked = True Then
                chh14 = 1
            Else
                chh14 = 0
            End If

            ' CheckBox53, 52 and 51 map to chh53, chh52 and chh51 in the same 1/0 way as the boxes
            ' above.
            If CheckBox53.Checked = True Then
                chh53 = 1
            Else
                chh53 = 0
            End If

            If CheckBox52.Checked = True Then
                chh52 = 1
            Else
                chh52 = 0
            End If

            If CheckBox51.Checked = True Then
                chh51 = 1
            Else
                chh51 = 0
            End If

            ' boi selects the mode: "n" inserts and "o" updates. Any other value, including an
            ' empty one, falls through both branches with no save and no message.
            If boi = "n" Then
                saave()
                ' After saave returns, ToolStripButton13's click handler runs with the same sender
                ' and event arguments. The success message appears only if both calls finish
                ' without throwing.
                ToolStripButton13_Click(sender, e)
                MsgBox("لقد تمت عملية حفظ القالب بنجاح", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
            ElseIf boi = "o" Then
                ' An update needs a positive bba, which is passed to updatee as the record to
                ' change. When bba is zero or negative, nothing is saved and no message is shown.
                If bba > 0 Then
                    updatee(bba)
                    MsgBox("لقد تم تعديل القالب بنجاح", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                End If
            End If

        Catch ex As Exception
            ' An exception from validation, saave, ToolStripButton13's handler or updatee ends up
            ' here. Text box corrections and flag assignments already made are not rolled back.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2692")
        End Try
    End Sub


End Class
