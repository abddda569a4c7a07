' Form72's event handlers copy each control's current value into the bas-numbered variables and
' the *show flags as soon as the user changes it, and nothing is read back into the controls. Text
' boxes store their trimmed text, with a fixed fallback when empty, check boxes store "1" or "0",
' and radio-button groups store a code for the selected option. Two option groups also enable or
' disable a group box. Three numeric boxes are capped at 100 before their value is stored. Each
' handler writes only its own targets, so a value stays as last written until its control changes
' again.
Partial Public Class Form72
    Inherits Form

    ''' <summary>
    ''' Whitespace-only text passes the non-empty test but trims to "", so bas55 ends up "" for both
    ''' empty and blank input.
    ''' </summary>
    Private Sub TextBox42_TextChanged(sender As Object, e As EventArgs) Handles TextBox42.TextChanged
        If TextBox42.Text <> "" Then
            bas55 = TextBox42.Text.Trim
        ElseIf TextBox42.Text = "" Then
            bas55 = ""
        End If
    End Sub

    ''' <summary>
    ''' Same as TextBox42, for bas535: trimmed text, or "" when the box is emptied.
    ''' </summary>
    Private Sub TextBox183_TextChanged(sender As Object, e As EventArgs) Handles TextBox183.TextChanged
        If TextBox183.Text <> "" Then
            bas535 = TextBox183.Text.Trim
        ElseIf TextBox183.Text = "" Then
            bas535 = ""
        End If
    End Sub

    ''' <summary>
    ''' Feeds bas447 with the trimmed text, and "" when the box is emptied.
    ''' </summary>
    Private Sub TextBox159_TextChanged(sender As Object, e As EventArgs) Handles TextBox159.TextChanged
        If TextBox159.Text <> "" Then
            bas447 = TextBox159.Text.Trim
        ElseIf TextBox159.Text = "" Then
            bas447 = ""
        End If
    End Sub

    ''' <summary>
    ''' An emptied box falls back to "10" rather than "". Text of only spaces still stores "" after
    ''' Trim, because it is not equal to "".
    ''' </summary>
    Private Sub TextBox43_TextChanged(sender As Object, e As EventArgs) Handles TextBox43.TextChanged
        If TextBox43.Text <> "" Then
            bas56 = TextBox43.Text.Trim
        ElseIf TextBox43.Text = "" Then
            bas56 = "10"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextBox43 for bas443, using the same "10" fallback when the box is cleared.
    ''' </summary>
    Private Sub TextBox158_TextChanged(sender As Object, e As EventArgs) Handles TextBox158.TextChanged
        If TextBox158.Text <> "" Then
            bas443 = TextBox158.Text.Trim
        ElseIf TextBox158.Text = "" Then
            bas443 = "10"
        End If
    End Sub

    ''' <summary>
    ''' bas57 gets the trimmed text, or "10" when the box is empty.
    ''' </summary>
    Private Sub TextBox44_TextChanged(sender As Object, e As EventArgs) Handles TextBox44.TextChanged
        If TextBox44.Text <> "" Then
            bas57 = TextBox44.Text.Trim
        ElseIf TextBox44.Text = "" Then
            bas57 = "10"
        End If
    End Sub

    ''' <summary>
    ''' bas533 follows the same rule: trimmed text, or "10" when empty.
    ''' </summary>
    Private Sub TextBox181_TextChanged(sender As Object, e As EventArgs) Handles TextBox181.TextChanged
        If TextBox181.Text <> "" Then
            bas533 = TextBox181.Text.Trim
        ElseIf TextBox181.Text = "" Then
            bas533 = "10"
        End If
    End Sub

    ''' <summary>
    ''' bas446 falls back to "10" on an empty box, like the other boxes in this set.
    ''' </summary>
    Private Sub TextBox157_TextChanged(sender As Object, e As EventArgs) Handles TextBox157.TextChanged
        If TextBox157.Text <> "" Then
            bas446 = TextBox157.Text.Trim
        ElseIf TextBox157.Text = "" Then
            bas446 = "10"
        End If
    End Sub

    ''' <summary>
    ''' No fallback here: clearing the box stores "", unlike the boxes that default to "10".
    ''' </summary>
    Private Sub TextBox177_TextChanged(sender As Object, e As EventArgs) Handles TextBox177.TextChanged
        If TextBox177.Text <> "" Then
            bas531 = TextBox177.Text.Trim
        ElseIf TextBox177.Text = "" Then
            bas531 = ""
        End If
    End Sub

    ''' <summary>
    ''' bas58 keeps the trimmed text, or "" when cleared.
    ''' </summary>
    Private Sub TextBox48_TextChanged(sender As Object, e As EventArgs) Handles TextBox48.TextChanged
        If TextBox48.Text <> "" Then
            bas58 = TextBox48.Text.Trim
        ElseIf TextBox48.Text = "" Then
            bas58 = ""
        End If
    End Sub

    ''' <summary>
    ''' bas445 keeps the trimmed text, or "" when cleared.
    ''' </summary>
    Private Sub TextBox153_TextChanged(sender As Object, e As EventArgs) Handles TextBox153.TextChanged
        If TextBox153.Text <> "" Then
            bas445 = TextBox153.Text.Trim
        ElseIf TextBox153.Text = "" Then
            bas445 = ""
        End If
    End Sub

    ''' <summary>
    ''' An empty box restores a fixed Arabic caption instead of "", so bas59 is never left blank by
    ''' clearing. Blank input with spaces still trims to "".
    ''' </summary>
    Private Sub TextBox46_TextChanged(sender As Object, e As EventArgs) Handles TextBox46.TextChanged
        If TextBox46.Text <> "" Then
            bas59 = TextBox46.Text.Trim
        ElseIf TextBox46.Text = "" Then
            bas59 = "البيان"
        End If
    End Sub

    ''' <summary>
    ''' bas519 uses the same Arabic caption fallback as TextBox46.
    ''' </summary>
    Private Sub TextBox179_TextChanged(sender As Object, e As EventArgs) Handles TextBox179.TextChanged
        If TextBox179.Text <> "" Then
            bas519 = TextBox179.Text.Trim
        ElseIf TextBox179.Text = "" Then
            bas519 = "البيان"
        End If
    End Sub

    ''' <summary>
    ''' bas394 uses the same Arabic caption fallback as TextBox46 and TextBox179.
    ''' </summary>
    Private Sub TextBox155_TextChanged(sender As Object, e As EventArgs) Handles TextBox155.TextChanged
        If TextBox155.Text <> "" Then
            bas394 = TextBox155.Text.Trim
        ElseIf TextBox155.Text = "" Then
            bas394 = "البيان"
        End If
    End Sub

    ''' <summary>
    ''' A second fixed Arabic caption is the fallback for bas60 when the box is emptied.
    ''' </summary>
    Private Sub TextBox47_TextChanged(sender As Object, e As EventArgs) Handles TextBox47.TextChanged
        If TextBox47.Text <> "" Then
            bas60 = TextBox47.Text.Trim
        ElseIf TextBox47.Text = "" Then
            bas60 = "القياس"
        End If
    End Sub

    ''' <summary>
    ''' bas521 shares the TextBox47 caption fallback.
    ''' </summary>
    Private Sub TextBox178_TextChanged(sender As Object, e As EventArgs) Handles TextBox178.TextChanged
        If TextBox178.Text <> "" Then
            bas521 = TextBox178.Text.Trim
        ElseIf TextBox178.Text = "" Then
            bas521 = "القياس"
        End If
    End Sub

    ''' <summary>
    ''' bas395 shares the TextBox47 caption fallback.
    ''' </summary>
    Private Sub TextBox154_TextChanged(sender As Object, e As EventArgs) Handles TextBox154.TextChanged
        If TextBox154.Text <> "" Then
            bas395 = TextBox154.Text.Trim
        ElseIf TextBox154.Text = "" Then
            bas395 = "القياس"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton15, 14 and 13 together drive bas30 with "0", "1" and "2". Each handler writes
    ''' only while its own button is checked, so the handler for the deselected button leaves the
    ''' value alone.
    ''' </summary>
    Private Sub RadioButton15_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton15.CheckedChanged
        If RadioButton15.Checked Then
            bas30 = "0"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton51, 52 and 50 map to bas256 values "1", "2" and "3". The write happens only on
    ''' the checked side of the change.
    ''' </summary>
    Private Sub RadioButton51_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton51.CheckedChanged
        If RadioButton51.Checked Then
            bas256 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Second option of the bas256 group.
    ''' </summary>
    Private Sub RadioButton52_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton52.CheckedChanged
        If RadioButton52.Checked Then
            bas256 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Third option of the bas256 group, giving "3".
    ''' </summary>
    Private Sub RadioButton50_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton50.CheckedChanged
        If RadioButton50.Checked Then
            bas256 = "3"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton63, 64 and 55 set bas404 to "1", "2" and "3" respectively, and only when checked.
    ''' </summary>
    Private Sub RadioButton63_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton63.CheckedChanged
        If RadioButton63.Checked Then
            bas404 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Second option of the bas404 group.
    ''' </summary>
    Private Sub RadioButton64_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton64.CheckedChanged
        If RadioButton64.Checked Then
            bas404 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Third option of the bas404 group.
    ''' </summary>
    Private Sub RadioButton55_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton55.CheckedChanged
        If RadioButton55.Checked Then
            bas404 = "3"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton27, 49 and 26 set bas255 to "1", "2" and "3".
    ''' </summary>
    Private Sub RadioButton27_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton27.CheckedChanged
        If RadioButton27.Checked Then
            bas255 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Second option of the bas255 group.
    ''' </summary>
    Private Sub RadioButton49_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton49.CheckedChanged
        If RadioButton49.Checked Then
            bas255 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Third option of the bas255 group.
    ''' </summary>
    Private Sub RadioButton26_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton26.CheckedChanged
        If RadioButton26.Checked Then
            bas255 = "3"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton68, 69 and 67 give bas403 the values "0", "1" and "2". This group starts at "0",
    ''' unlike the 1-to-3 groups above.
    ''' </summary>
    Private Sub RadioButton68_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton68.CheckedChanged
        If RadioButton68.Checked Then
            bas403 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Second option of the bas403 group, giving "1".
    ''' </summary>
    Private Sub RadioButton69_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton69.CheckedChanged
        If RadioButton69.Checked Then
            bas403 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Third option of the bas403 group, giving "2".
    ''' </summary>
    Private Sub RadioButton67_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton67.CheckedChanged
        If RadioButton67.Checked Then
            bas403 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Second option of the bas30 group that starts with RadioButton15.
    ''' </summary>
    Private Sub RadioButton14_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton14.CheckedChanged
        If RadioButton14.Checked Then
            bas30 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Third option of the bas30 group, giving "2".
    ''' </summary>
    Private Sub RadioButton13_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton13.CheckedChanged
        If RadioButton13.Checked Then
            bas30 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Check boxes store their state as the strings "1" and "0", not as Boolean values. Both
    ''' branches write, so unchecking clears a previously stored "1".
    ''' </summary>
    Private Sub CheckBox176_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox176.CheckedChanged
        If CheckBox176.Checked = True Then
            bas340 = "1"
        ElseIf CheckBox176.Checked = False Then
            bas340 = "0"
        End If
    End Sub

    Private Sub CheckBox205_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox205.CheckedChanged
        If CheckBox205.Checked = True Then
            bas422 = "1"
        ElseIf CheckBox205.Checked = False Then
            bas422 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Same "1"/"0" encoding, written to agent_s.
    ''' </summary>
    Private Sub CheckBox46_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox46.CheckedChanged
        If CheckBox46.Checked = True Then
            agent_s = "1"
        ElseIf CheckBox46.Checked = False Then
            agent_s = "0"
        End If
    End Sub

    Private Sub CheckBox180_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox180.CheckedChanged
        If CheckBox180.Checked = True Then
            bas345 = "1"
        ElseIf CheckBox180.Checked = False Then
            bas345 = "0"
        End If
    End Sub

    Private Sub CheckBox209_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox209.CheckedChanged
        If CheckBox209.Checked = True Then
            bas428 = "1"
        ElseIf CheckBox209.Checked = False Then
            bas428 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Drives ssshow with "1" or "0".
    ''' </summary>
    Private Sub CheckBox47_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox47.CheckedChanged
        If CheckBox47.Checked = True Then
            ssshow = "1"
        ElseIf CheckBox47.Checked = False Then
            ssshow = "0"
        End If
    End Sub

    Private Sub CheckBox182_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox182.CheckedChanged
        If CheckBox182.Checked = True Then
            bas344 = "1"
        ElseIf CheckBox182.Checked = False Then
            bas344 = "0"
        End If
    End Sub

    Private Sub CheckBox211_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox211.CheckedChanged
        If CheckBox211.Checked = True Then
            bas427 = "1"
        ElseIf CheckBox211.Checked = False Then
            bas427 = "0"
        End If
    End Sub

    Private Sub CheckBox183_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox183.CheckedChanged
        If CheckBox183.Checked = True Then
            bas346 = "1"
        ElseIf CheckBox183.Checked = False Then
            bas346 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Besides setting snshow, this refreshes fiushow and sdnshow from TextBox244 and TextBox33.
    ''' Toggling this box therefore also picks up any edit to TextBox244, which has no handler of
    ''' its own here.
    ''' </summary>
    Private Sub CheckBox49_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox49.CheckedChanged
        If CheckBox49.Checked = True Then
            snshow = "1"
        ElseIf CheckBox49.Checked = False Then
            snshow = "0"
        End If
        ' TextBox244 is copied trimmed and unvalidated.
        fiushow = TextBox244.Text.Trim
        ' Val reads only the leading numeric part and returns 0 for text with no digits. For
        ' example, "45%" gives 45 and "" gives 0.
        sdnshow = Val(TextBox33.Text.Trim)
    End Sub

    Private Sub CheckBox212_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox212.CheckedChanged
        If CheckBox212.Checked = True Then
            bas429 = "1"
        ElseIf CheckBox212.Checked = False Then
            bas429 = "0"
        End If
    End Sub

    Private Sub CheckBox210_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox210.CheckedChanged
        If CheckBox210.Checked = True Then
            bas421 = "1"
        ElseIf CheckBox210.Checked = False Then
            bas421 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Drives sunshow with "1" or "0".
    ''' </summary>
    Private Sub CheckBox50_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox50.CheckedChanged
        If CheckBox50.Checked = True Then
            sunshow = "1"
        ElseIf CheckBox50.Checked = False Then
            sunshow = "0"
        End If
    End Sub

    Private Sub CheckBox230_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox230.CheckedChanged
        If CheckBox230.Checked = True Then
            bas545 = "1"
        ElseIf CheckBox230.Checked = False Then
            bas545 = "0"
        End If
    End Sub

    Private Sub CheckBox179_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox179.CheckedChanged
        If CheckBox179.Checked = True Then
            bas343 = "1"
        ElseIf CheckBox179.Checked = False Then
            bas343 = "0"
        End If
    End Sub

    Private Sub CheckBox208_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox208.CheckedChanged
        If CheckBox208.Checked = True Then
            bas426 = "1"
        ElseIf CheckBox208.Checked = False Then
            bas426 = "0"
        End If
    End Sub

    Private Sub CheckBox178_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox178.CheckedChanged
        If CheckBox178.Checked = True Then
            bas341 = "1"
        ElseIf CheckBox178.Checked = False Then
            bas341 = "0"
        End If
    End Sub

    Private Sub CheckBox227_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox227.CheckedChanged
        If CheckBox227.Checked = True Then
            bas546 = "1"
        ElseIf CheckBox227.Checked = False Then
            bas546 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Drives spshow with "1" or "0".
    ''' </summary>
    Private Sub CheckBox52_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox52.CheckedChanged
        If CheckBox52.Checked = True Then
            spshow = "1"
        ElseIf CheckBox52.Checked = False Then
            spshow = "0"
        End If
    End Sub

    Private Sub CheckBox207_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox207.CheckedChanged
        If CheckBox207.Checked = True Then
            bas424 = "1"
        ElseIf CheckBox207.Checked = False Then
            bas424 = "0"
        End If
    End Sub

    Private Sub CheckBox206_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox206.CheckedChanged
        If CheckBox206.Checked = True Then
            bas423 = "1"
        ElseIf CheckBox206.Checked = False Then
            bas423 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Drives sbashow with "1" or "0".
    ''' </summary>
    Private Sub CheckBox53_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox53.CheckedChanged
        If CheckBox53.Checked = True Then
            sbashow = "1"
        ElseIf CheckBox53.Checked = False Then
            sbashow = "0"
        End If
    End Sub

    Private Sub CheckBox217_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox217.CheckedChanged
        If CheckBox217.Checked = True Then
            bas541 = "1"
        ElseIf CheckBox217.Checked = False Then
            bas541 = "0"
        End If
    End Sub

    Private Sub CheckBox41_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox41.CheckedChanged
        If CheckBox41.Checked = True Then
            bas29 = "1"
        ElseIf CheckBox41.Checked = False Then
            bas29 = "0"
        End If
    End Sub

    Private Sub CheckBox218_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox218.CheckedChanged
        If CheckBox218.Checked = True Then
            bas542 = "1"
        ElseIf CheckBox218.Checked = False Then
            bas542 = "0"
        End If
    End Sub

    Private Sub CheckBox96_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox96.CheckedChanged
        If CheckBox96.Checked = True Then
            bas31 = "1"
        ElseIf CheckBox96.Checked = False Then
            bas31 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Drives rsunshow with "1" or "0".
    ''' </summary>
    Private Sub CheckBox21_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox21.CheckedChanged
        If CheckBox21.Checked = True Then
            rsunshow = "1"
        ElseIf CheckBox21.Checked = False Then
            rsunshow = "0"
        End If
    End Sub

    Private Sub CheckBox143_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox143.CheckedChanged
        If CheckBox143.Checked = True Then
            bas663 = "1"
        ElseIf CheckBox143.Checked = False Then
            bas663 = "0"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton142 and 143 choose bas790 as "1" or "2". Only the checked button writes.
    ''' </summary>
    Private Sub RadioButton142_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton142.CheckedChanged
        If RadioButton142.Checked Then
            bas790 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Second option of the bas790 group.
    ''' </summary>
    Private Sub RadioButton143_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton143.CheckedChanged
        If RadioButton143.Checked Then
            bas790 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Rather than acting on its own state alone, this handler scans the whole option set in a
    ''' fixed order and uses the first checked button. It runs only when RadioButton33 changes,
    ''' including when it is unchecked because another option was chosen. The scan then finds the
    ''' button now selected. bas26 is assigned numbers, not strings.
    ''' </summary>
    Private Sub RadioButton33_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton33.CheckedChanged
        If RadioButton33.Checked Then
            ' Only the first two options, 33 and 34, keep GroupBox8 usable. Every other option
            ' disables it.
            bas26 = 1
            GroupBox8.Enabled = True
        ElseIf RadioButton34.Checked Then
            bas26 = 2
            GroupBox8.Enabled = True
        ElseIf RadioButton37.Checked Then
            ' Code 3 is never produced by this set: the values jump from 2 to 4.
            bas26 = 4
            GroupBox8.Enabled = False
        ElseIf RadioButton38.Checked Then
            ' Selecting RadioButton38 gives code 0.
            GroupBox8.Enabled = False
            bas26 = 0
        ElseIf RadioButton39.Checked Then
            GroupBox8.Enabled = False
            bas26 = 5
        ElseIf RadioButton53.Checked Then
            GroupBox8.Enabled = False
            bas26 = 6
        ElseIf RadioButton114.Checked Then
            ' If no button in the list is checked, neither bas26 nor GroupBox8 is touched.
            GroupBox8.Enabled = False
            bas26 = 7
        End If
    End Sub

    ''' <summary>
    ''' Same scan pattern for bas431 and GroupBox2, over RadioButton75 to 70. It is wired to
    ''' RadioButton75, 74 and 73. Codes "1", "2" and "0" are assigned as strings, while 4, 5 and 6
    ''' are assigned as numbers.
    ''' </summary>
    Private Sub RadioButton75_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton75.CheckedChanged
        If RadioButton75.Checked Then
            bas431 = "1"
            ' GroupBox2 stays enabled only for the first two options, 75 and 74.
            GroupBox2.Enabled = True
        ElseIf RadioButton74.Checked Then
            bas431 = "2"
            GroupBox2.Enabled = True
        ElseIf RadioButton73.Checked Then
            bas431 = 4
            GroupBox2.Enabled = False
        ElseIf RadioButton72.Checked Then
            GroupBox2.Enabled = False
            bas431 = "0"
        ElseIf RadioButton71.Checked Then
            GroupBox2.Enabled = False
            ' Option 71 yields 5 and option 70 yields 6.
            bas431 = 5
        ElseIf RadioButton70.Checked Then
            GroupBox2.Enabled = False
            bas431 = 6
        End If
    End Sub

    ''' <summary>
    ''' Identical body to the RadioButton33 handler, so a change in RadioButton34 runs the same
    ''' scan. Whichever of the two fires, bas26 and GroupBox8 end up matching the selected option.
    ''' </summary>
    Private Sub RadioButton34_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton34.CheckedChanged
        If RadioButton33.Checked Then
            bas26 = 1
            GroupBox8.Enabled = True
        ElseIf RadioButton34.Checked Then
            bas26 = 2
            GroupBox8.Enabled = True
        ElseIf RadioButton37.Checked Then
            bas26 = 4
            GroupBox8.Enabled = False
        ElseIf RadioButton38.Checked Then
            GroupBox8.Enabled = False
            ' RadioButton38 maps to 0, and 37 maps to 4.
            bas26 = 0
        ElseIf RadioButton39.Checked Then
            GroupBox8.Enabled = False
            bas26 = 5
        ElseIf RadioButton53.Checked Then
            GroupBox8.Enabled = False
            bas26 = 6
        ElseIf RadioButton114.Checked Then
            GroupBox8.Enabled = False
            bas26 = 7
        End If
    End Sub


    ''' <summary>
    ''' Identical body to the RadioButton75 handler, so a change in RadioButton74 also recomputes
    ''' bas431 and the GroupBox2 state from the full set.
    ''' </summary>
    Private Sub RadioButton74_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton74.CheckedChanged
        If RadioButton75.Checked Then
            bas431 = "1"
            GroupBox2.Enabled = True
        ElseIf RadioButton74.Checked Then
            bas431 = "2"
            GroupBox2.Enabled = True
        ElseIf RadioButton73.Checked Then
            bas431 = 4
            GroupBox2.Enabled = False
        ElseIf RadioButton72.Checked Then
            GroupBox2.Enabled = False
            bas431 = "0"
        ElseIf RadioButton71.Checked Then
            GroupBox2.Enabled = False
            bas431 = 5
        ElseIf RadioButton70.Checked Then
            GroupBox2.Enabled = False
            bas431 = 6
        End If
    End Sub

    ''' <summary>
    ''' Unlike the single-branch groups, both the checked and the unchecked branch write bas32. With
    ''' RadioButton35 and 36 as a pair, checked 35 and unchecked 36 both give "0". The final value
    ''' is therefore the same whichever event fires last.
    ''' </summary>
    Private Sub RadioButton35_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton35.CheckedChanged
        If RadioButton35.Checked Then
            bas32 = "0"
        Else
            bas32 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Complements RadioButton35: checked gives "1" and unchecked gives "0", matching 35's opposite
    ''' state.
    ''' </summary>
    Private Sub RadioButton36_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton36.CheckedChanged
        If RadioButton36.Checked Then
            bas32 = "1"
        Else
            bas32 = "0"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton76 and 77 encode bas432 the same way as the bas32 pair: 76 selected gives "0".
    ''' </summary>
    Private Sub RadioButton76_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton76.CheckedChanged
        If RadioButton76.Checked Then
            bas432 = "0"
        Else
            bas432 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Checked gives "1" and unchecked gives "0", consistent with RadioButton76 being the other
    ''' choice.
    ''' </summary>
    Private Sub RadioButton77_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton77.CheckedChanged
        If RadioButton77.Checked Then
            bas432 = "1"
        Else
            bas432 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Caps the value at 100 and then refreshes the same fiushow and sdnshow pair that CheckBox49
    ''' sets. Either control changing keeps both values current.
    ''' </summary>
    Private Sub TextBox33_TextChanged(sender As Object, e As EventArgs) Handles TextBox33.TextChanged
        Try
            ' Negative or non-numeric input is not capped. For example, "-5" gives -5 and "abc"
            ' gives 0.
            If Val(TextBox33.Text.Trim) > 100 Then
                ' The integer 100 is converted to the text "100". Assigning Text raises
                ' TextChanged again, and that nested pass finds 100, which is not above 100, so
                ' the recursion stops after one level. For example, typing "250" stores sdnshow as
                ' 100.
                TextBox33.Text = 100
            End If
            fiushow = TextBox244.Text.Trim
            sdnshow = Val(TextBox33.Text.Trim)
        Catch ex As Exception
            ' Any exception from the assignments is shown to the user with the caption "DorroRio -
            ' A5111" instead of propagating.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5111")
        End Try
    End Sub

    ''' <summary>
    ''' Same cap at 100 as TextBox33, without the exception guard. The stored bas430 is the numeric
    ''' value from Val, for example "70.5" gives 70.5.
    ''' </summary>
    Private Sub TextBox165_TextChanged(sender As Object, e As EventArgs) Handles TextBox165.TextChanged
        If Val(TextBox165.Text.Trim) > 100 Then
            TextBox165.Text = 100
        End If
        bas430 = Val(TextBox165.Text.Trim)
    End Sub

    ''' <summary>
    ''' Caps at 100 and stores Val of the text into bas347. Typing "300" rewrites the box to "100",
    ''' and the nested event stores 100.
    ''' </summary>
    Private Sub TextBox145_TextChanged(sender As Object, e As EventArgs) Handles TextBox145.TextChanged
        If Val(TextBox145.Text.Trim) > 100 Then
            TextBox145.Text = 100
        End If
        bas347 = Val(TextBox145.Text.Trim)
    End Sub

    ''' <summary>
    ''' Plain trimmed copy with no fallback and no cap, so an empty box stores "".
    ''' </summary>
    Private Sub TextBox166_TextChanged(sender As Object, e As EventArgs) Handles TextBox166.TextChanged
        bas420 = TextBox166.Text.Trim
    End Sub

    ''' <summary>
    ''' sbname takes the trimmed text directly, with no fallback or cap.
    ''' </summary>
    Private Sub TextBox32_TextChanged(sender As Object, e As EventArgs) Handles TextBox32.TextChanged
        sbname = TextBox32.Text.Trim
    End Sub

    Private Sub TextBox193_TextChanged(sender As Object, e As EventArgs) Handles TextBox193.TextChanged
        bas544 = TextBox193.Text.Trim
    End Sub

    Private Sub TextBox146_TextChanged(sender As Object, e As EventArgs) Handles TextBox146.TextChanged
        bas349 = TextBox146.Text.Trim
    End Sub

    ''' <summary>
    ''' Only a change of selected index triggers this handler, so text typed into an editable combo
    ''' box without changing the selection is not copied. Text is read after the selection has
    ''' changed, so it holds the newly selected entry.
    ''' </summary>
    Private Sub ComboBox46_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox46.SelectedIndexChanged
        bas407 = ComboBox46.Text
    End Sub

    Private Sub ComboBox23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox23.SelectedIndexChanged
        ' Same selection-driven copy, into bas61.
        bas61 = ComboBox23.Text
    End Sub

    Private Sub ComboBox40_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox40.SelectedIndexChanged
        bas354 = ComboBox40.Text
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Same selection-driven copy, into bas253.
        bas253 = ComboBox3.Text
    End Sub

    Private Sub ComboBox27_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox27.SelectedIndexChanged
        bas254 = ComboBox27.Text
    End Sub

    Private Sub ComboBox38_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox38.SelectedIndexChanged
        bas350 = ComboBox38.Text
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Same selection-driven copy, into bas245.
        bas245 = ComboBox1.Text
    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox19.SelectedIndexChanged
        bas550 = ComboBox19.Text
    End Sub

    Private Sub ComboBox44_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox44.SelectedIndexChanged
        bas452 = ComboBox44.Text
    End Sub

    Private Sub ComboBox37_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox37.SelectedIndexChanged
        bas352 = ComboBox37.Text
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        bas246 = ComboBox2.Text
    End Sub

    Private Sub ComboBox39_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox39.SelectedIndexChanged
        bas405 = ComboBox39.Text
    End Sub

    Private Sub ComboBox32_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox32.SelectedIndexChanged
        ' Same selection-driven copy, into bas189.
        bas189 = ComboBox32.Text
    End Sub

    ''' <summary>
    ''' Third entry point for the bas431 scan, handling changes in RadioButton73. Together with the
    ''' 75 and 74 handlers, moving the selection to or from any of these three recomputes bas431 and
    ''' GroupBox2 from whichever button is checked.
    ''' </summary>
    Private Sub RadioButton73_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton73.CheckedChanged
        If RadioButton75.Checked Then
            bas431 = "1"
            GroupBox2.Enabled = True
        ElseIf RadioButton74.Checked Then
            bas431 = "2"
            GroupBox2.Enabled = True
        ElseIf RadioButton73.Checked Then
            bas431 = 4
            ' Choosing RadioButton73 stores 4 and disables GroupBox2.
            GroupBox2.Enabled = False
        ElseIf RadioButton72.Checked Then
            GroupBox2.Enabled = False
            bas431 = "0"
        ElseIf RadioButton71.Checked Then
            GroupBox2.Enabled = False
            ' RadioButton71 stores 5, and 70 stores 6.
            bas431 = 5
        ElseIf RadioButton70.Checked Then
            GroupBox2.Enabled = False
            bas431 = 6
        End If
    End Sub
End Class
