' Keeps a large set of shared string settings in step with this form's controls. Each handler runs
' on a control's change event and writes that control's state straight into a setting, so the
' settings track the screen without a save step. Checkboxes write "1" or "0", a group of four
' radio buttons writes "0" to "3", text boxes write their trimmed text or a fixed default when
' empty, and labels write their text with "Arial" or "12" as fallbacks. Most handlers touch only
' their own setting, but CheckBox56, CheckBox58, CheckBox187 and CheckBox192 also tick other
' checkboxes, so one click can raise a chain of further change events. Nothing here reads the
' settings back into the controls.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each handler copies one control into a shared setting as soon as it changes, so the settings
    ''' follow the form without a separate save step. This handler tests the trimmed text first but
    ''' checks the raw text for emptiness. Text made only of spaces matches neither branch, so
    ''' bas621 keeps its previous value.
    ''' </summary>
    Private Sub TextBox200_TextChanged(sender As Object, e As EventArgs) Handles TextBox200.TextChanged

        If TextBox200.Text.Trim <> "" Then
            ' Trim drops leading and trailing whitespace, so " 5 " is stored as "5".
            bas621 = TextBox200.Text.Trim
        ElseIf TextBox200.Text = "" Then
            ' The default is the text "0", not a number.
            bas621 = "0"
        End If

    End Sub
    ''' <summary>
    ''' This handler tests the untrimmed text. A box holding only spaces passes the check, and
    ''' trimming then stores an empty string instead of the default caption.
    ''' </summary>
    Private Sub TextBox207_TextChanged(sender As Object, e As EventArgs) Handles TextBox207.TextChanged
        If TextBox207.Text <> "" Then
            bas603 = TextBox207.Text.Trim
        ElseIf TextBox207.Text = "" Then
            ' This default caption is written only when the text is exactly empty, for example
            ' after the user deletes every character.
            bas603 = "البيان"
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as TextBox207: the raw text is tested, so spaces-only text trims to "" and is
    ''' stored as "" instead of the default caption, while " cm " is stored as "cm".
    ''' </summary>
    Private Sub TextBox206_TextChanged(sender As Object, e As EventArgs) Handles TextBox206.TextChanged
        If TextBox206.Text <> "" Then
            bas605 = TextBox206.Text.Trim
        ElseIf TextBox206.Text = "" Then
            bas605 = "القياس"
        End If
    End Sub

    ''' <summary>
    ''' As with TextBox200, the trimmed text is tested first but the raw text is checked for
    ''' emptiness. Text made only of spaces leaves bas608 unchanged.
    ''' </summary>
    Private Sub TextBox203_TextChanged(sender As Object, e As EventArgs) Handles TextBox203.TextChanged
        If TextBox203.Text.Trim <> "" Then
            ' " 7 " is stored as "7". Text with inner spaces such as "a b" keeps them, because
            ' Trim only touches the ends.
            bas608 = TextBox203.Text.Trim
        ElseIf TextBox203.Text = "" Then
            bas608 = "اللون"
        End If

    End Sub

    ''' <summary>
    ''' Checkbox options are stored as the strings "1" and "0", not as Boolean values.
    ''' </summary>
    Private Sub CheckBox258_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox258.CheckedChanged
        ' The ElseIf test is the negation of the If test, so every change writes exactly one of
        ' the two values.
        If CheckBox258.Checked = True Then
            bas629 = "1"
        ElseIf CheckBox258.Checked = False Then
            bas629 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Same "1"/"0" mapping as CheckBox258, written to bas630.
    ''' </summary>
    Private Sub CheckBox256_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox256.CheckedChanged
        If CheckBox256.Checked = True Then
            bas630 = "1"
        ElseIf CheckBox256.Checked = False Then
            bas630 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Each button in this group checks the whole group, not just its own state. CheckedChanged
    ''' fires both for the button being cleared and for the button being set, so whichever handler
    ''' runs last leaves bas633 matching the current choice. The values are: 109 gives "0", 108
    ''' gives "1", 107 gives "2", 110 gives "3".
    ''' </summary>
    Private Sub RadioButton107_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton107.CheckedChanged
        ' If more than one button reads as checked when this runs, the first test that passes
        ' wins, in the order 110, 109, 108, 107.
        If RadioButton110.Checked = True Then
            bas633 = "3"
        ElseIf RadioButton109.Checked = True Then
            bas633 = "0"
        ElseIf RadioButton108.Checked = True Then
            bas633 = "1"
        ElseIf RadioButton107.Checked = True Then
            bas633 = "2"

        End If
    End Sub
    ''' <summary>
    ''' This body is identical to the other three handlers in the group. A change to the mapping has
    ''' to be made in all four, or bas633 would depend on which handler fired last.
    ''' </summary>
    Private Sub RadioButton109_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton109.CheckedChanged
        If RadioButton110.Checked = True Then
            bas633 = "3"
        ElseIf RadioButton109.Checked = True Then
            bas633 = "0"
        ElseIf RadioButton108.Checked = True Then
            bas633 = "1"
        ElseIf RadioButton107.Checked = True Then
            bas633 = "2"

        End If
    End Sub
    ''' <summary>
    ''' Same body as RadioButton107_CheckedChanged; see the note on RadioButton109_CheckedChanged
    ''' about keeping all four in step.
    ''' </summary>
    Private Sub RadioButton108_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton108.CheckedChanged
        If RadioButton110.Checked = True Then
            bas633 = "3"
        ElseIf RadioButton109.Checked = True Then
            bas633 = "0"
        ElseIf RadioButton108.Checked = True Then
            bas633 = "1"
        ElseIf RadioButton107.Checked = True Then
            bas633 = "2"

        End If
    End Sub
    ''' <summary>
    ''' Same body again. Because this handler tests RadioButton110 first, it sets "3" as soon as
    ''' RadioButton110 is checked, whatever the others read.
    ''' </summary>
    Private Sub RadioButton110_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton110.CheckedChanged
        If RadioButton110.Checked = True Then
            bas633 = "3"
        ElseIf RadioButton109.Checked = True Then
            bas633 = "0"
        ElseIf RadioButton108.Checked = True Then
            bas633 = "1"
        ElseIf RadioButton107.Checked = True Then
            bas633 = "2"

        End If
    End Sub

    ''' <summary>
    ''' There is no default here: clearing the box stores an empty string.
    ''' </summary>
    Private Sub TextBox215_TextChanged(sender As Object, e As EventArgs) Handles TextBox215.TextChanged
        ' "  ab " is stored as "ab", and spaces-only text is stored as "".
        bas628 = TextBox215.Text.Trim
    End Sub

    Private Sub ComboBox61_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox61.SelectedIndexChanged
        ' The combo text is stored untrimmed here, unlike ComboBox62 below. Because this runs on
        ' SelectedIndexChanged, bas634 changes only when the selected item changes, not while text
        ' is typed into the box.
        bas634 = ComboBox61.Text
    End Sub

    Private Sub ComboBox62_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox62.SelectedIndexChanged
        ' Stored trimmed and without a default, so a combo with no text gives "".
        bas635 = ComboBox62.Text.Trim
    End Sub

    ''' <summary>
    ''' CheckBox192 can only be cleared when bas425 is "0" and CheckBox187 is off. In that case
    ''' CheckBox189 is ticked in its place.
    ''' </summary>
    Private Sub CheckBox192_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox192.CheckedChanged


        ' Worked case: bas425 is "0", CheckBox187 is on, and the user clears CheckBox192. The code
        ' reaches the ElseIf below, sets bas378 to "1" and ticks CheckBox192 again, so the box
        ' refuses to clear.
        If CheckBox192.Checked = True Then
            bas378 = "1"
        Else
            ' bas425 is compared with the string "0". Any other value, including an empty string,
            ' takes the Else branch.
            If bas425 = "0" Then
                ' In this branch CheckBox192.Checked is already False, so the first half of each
                ' And always holds and the choice rests on CheckBox187 alone. VB's And evaluates
                ' both sides.
                If CheckBox192.Checked = False And CheckBox187.Checked = False Then
                    ' Ticking CheckBox189 raises its own CheckedChanged before bas378 is set on
                    ' the next line.
                    CheckBox189.Checked = True
                    bas378 = "0"
                ElseIf CheckBox192.Checked = False And CheckBox187.Checked = True Then
                    bas378 = "1"
                    ' Setting Checked back to True re-enters this handler, which takes the first
                    ' branch and writes bas378 = "1" again before control returns here.
                    CheckBox192.Checked = True
                End If
            Else
                ' When bas425 is not "0", clearing is refused, and CheckBox204 and bas425 are both
                ' forced on as well.
                CheckBox192.Checked = True
                ' The re-entry from the line above has already set bas378 to "1"; this line writes
                ' the same value again.
                bas378 = "1"
                ' Ticking CheckBox204 raises its own CheckedChanged. That runs while bas425 still
                ' holds its old value, because bas425 is set only on the next line.
                CheckBox204.Checked = True
                ' From now on, each attempt to clear CheckBox192 lands in this branch until bas425
                ' is "0" again.
                bas425 = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turning this option on also ticks CheckBox62. Turning it off leaves CheckBox62 unchanged.
    ''' </summary>
    Private Sub CheckBox56_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox56.CheckedChanged
        If CheckBox56.Checked = True Then
            sbar = "1"
            ' The setting is written before CheckBox62 is ticked, so anything reacting to
            ' CheckBox62's change already sees sbar as "1".
            CheckBox62.Checked = True
        ElseIf CheckBox56.Checked = False Then
            sbar = "0"
        End If

    End Sub

    ''' <summary>
    ''' As with CheckBox56, turning this on also ticks CheckBox62, and turning it off leaves
    ''' CheckBox62 unchanged.
    ''' </summary>
    Private Sub CheckBox58_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox58.CheckedChanged
        If CheckBox58.Checked = True Then
            bas538 = "1"
            ' As with CheckBox56, bas538 is written first and CheckBox62 is ticked second, so the
            ' order of effects is the same.
            CheckBox62.Checked = True
        ElseIf CheckBox58.Checked = False Then
            bas538 = "0"
        End If
    End Sub


    ''' <summary>
    ''' Ticking this box also ticks CheckBox192, and the CheckBox192 handler keeps that box on until
    ''' this one is cleared.
    ''' </summary>
    Private Sub CheckBox187_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox187.CheckedChanged
        If CheckBox187.Checked = True Then
            bas399 = "1"
            ' Ticking CheckBox192 runs its handler, which takes its first branch and sets bas378
            ' to "1". So turning this box on leaves bas399 and bas378 both at "1".
            CheckBox192.Checked = True
        ElseIf CheckBox187.Checked = False Then
            ' CheckBox192 stays ticked. If the user clears it later while bas425 is "0", the
            ' CheckBox192 handler ticks CheckBox189 and stores "0" in bas378.
            bas399 = "0"
        End If
    End Sub

    ''' <summary>
    ''' From here to CheckBox191, each handler writes "1" or "0" into its own setting and changes no
    ''' other control, so these options are independent of each other.
    ''' </summary>
    Private Sub CheckBox216_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox216.CheckedChanged
        If CheckBox216.Checked = True Then
            bas517 = "1"
        ElseIf CheckBox216.Checked = False Then
            bas517 = "0"
        End If
    End Sub

    ''' <summary>
    ''' fidshow follows CheckBox99 directly, with the same "1"/"0" mapping.
    ''' </summary>
    Private Sub CheckBox99_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox99.CheckedChanged
        If CheckBox99.Checked = True Then
            fidshow = "1"
        ElseIf CheckBox99.Checked = False Then
            fidshow = "0"
        End If
    End Sub

    Private Sub CheckBox199_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox199.CheckedChanged
        If CheckBox199.Checked = True Then
            bas382 = "1"
        ElseIf CheckBox199.Checked = False Then
            bas382 = "0"
        End If
    End Sub

    Private Sub CheckBox198_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox198.CheckedChanged
        If CheckBox198.Checked = True Then
            bas383 = "1"
        ElseIf CheckBox198.Checked = False Then
            bas383 = "0"
        End If
    End Sub

    Private Sub CheckBox215_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox215.CheckedChanged
        If CheckBox215.Checked = True Then
            bas520 = "1"
        ElseIf CheckBox215.Checked = False Then
            bas520 = "0"
        End If
    End Sub

    ''' <summary>
    ''' sdis follows CheckBox100 directly, with the same "1"/"0" mapping.
    ''' </summary>
    Private Sub CheckBox100_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox100.CheckedChanged
        If CheckBox100.Checked = True Then
            sdis = "1"
        ElseIf CheckBox100.Checked = False Then
            sdis = "0"
        End If
    End Sub

    Private Sub CheckBox101_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox101.CheckedChanged
        If CheckBox101.Checked = True Then
            bas1 = "1"
        ElseIf CheckBox101.Checked = False Then
            bas1 = "0"
        End If
    End Sub

    Private Sub CheckBox197_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox197.CheckedChanged
        If CheckBox197.Checked = True Then
            bas386 = "1"
        ElseIf CheckBox197.Checked = False Then
            bas386 = "0"
        End If
    End Sub

    Private Sub CheckBox103_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox103.CheckedChanged
        If CheckBox103.Checked = True Then
            bas14 = "1"
        ElseIf CheckBox103.Checked = False Then
            bas14 = "0"
        End If
    End Sub

    Private Sub CheckBox106_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox106.CheckedChanged
        If CheckBox106.Checked = True Then
            bas528 = "1"
        ElseIf CheckBox106.Checked = False Then
            bas528 = "0"
        End If
    End Sub

    Private Sub CheckBox195_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox195.CheckedChanged
        If CheckBox195.Checked = True Then
            bas387 = "1"
        ElseIf CheckBox195.Checked = False Then
            bas387 = "0"
        End If
    End Sub

    Private Sub CheckBox104_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox104.CheckedChanged
        If CheckBox104.Checked = True Then
            bas17 = "1"
        ElseIf CheckBox104.Checked = False Then
            bas17 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bas534, bas532 and bas530 come from CheckBox65, CheckBox64 and CheckBox59 with the same
    ''' "1"/"0" mapping, and none of them ticks another box.
    ''' </summary>
    Private Sub CheckBox65_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox65.CheckedChanged
        If CheckBox65.Checked = True Then
            bas534 = "1"
        ElseIf CheckBox65.Checked = False Then
            bas534 = "0"
        End If
    End Sub

    Private Sub CheckBox194_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox194.CheckedChanged
        If CheckBox194.Checked = True Then
            bas391 = "1"
        ElseIf CheckBox194.Checked = False Then
            bas391 = "0"
        End If
    End Sub

    Private Sub CheckBox102_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox102.CheckedChanged
        If CheckBox102.Checked = True Then
            bas18 = "1"
        ElseIf CheckBox102.Checked = False Then
            bas18 = "0"
        End If
    End Sub

    Private Sub CheckBox196_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox196.CheckedChanged
        If CheckBox196.Checked = True Then
            bas388 = "1"
        ElseIf CheckBox196.Checked = False Then
            bas388 = "0"
        End If
    End Sub

    Private Sub CheckBox108_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox108.CheckedChanged
        If CheckBox108.Checked = True Then
            bas19 = "1"
        ElseIf CheckBox108.Checked = False Then
            bas19 = "0"
        End If
    End Sub

    Private Sub CheckBox64_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox64.CheckedChanged
        If CheckBox64.Checked = True Then
            bas532 = "1"
        ElseIf CheckBox64.Checked = False Then
            bas532 = "0"
        End If
    End Sub

    Private Sub CheckBox193_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox193.CheckedChanged
        If CheckBox193.Checked = True Then
            bas390 = "1"
        ElseIf CheckBox193.Checked = False Then
            bas390 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bas20 is written only from this box, so its value is whatever CheckBox55 last changed to.
    ''' </summary>
    Private Sub CheckBox55_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox55.CheckedChanged
        If CheckBox55.Checked = True Then
            bas20 = "1"
        ElseIf CheckBox55.Checked = False Then
            bas20 = "0"
        End If
    End Sub

    Private Sub CheckBox59_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox59.CheckedChanged
        If CheckBox59.Checked = True Then
            bas530 = "1"
        ElseIf CheckBox59.Checked = False Then
            bas530 = "0"
        End If
    End Sub

    Private Sub CheckBox188_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox188.CheckedChanged
        If CheckBox188.Checked = True Then
            bas389 = "1"
        ElseIf CheckBox188.Checked = False Then
            bas389 = "0"
        End If
    End Sub

    Private Sub CheckBox191_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox191.CheckedChanged
        If CheckBox191.Checked = True Then
            bas397 = "1"
        ElseIf CheckBox191.Checked = False Then
            bas397 = "0"
        End If
    End Sub


    ''' <summary>
    ''' Numeric boxes store the typed text without parsing it, so a value such as "abc" is kept as
    ''' it is. Only an empty box gets the default, here "80".
    ''' </summary>
    Private Sub TextBox190_TextChanged(sender As Object, e As EventArgs) Handles TextBox190.TextChanged
        If TextBox190.Text <> "" Then
            ' " 95 " is stored as "95". Spaces-only text passes the raw check above and trims to
            ' "", so "" is stored instead of "80".
            bas512 = TextBox190.Text.Trim
        ElseIf TextBox190.Text = "" Then
            bas512 = "80"
        End If

    End Sub

    ''' <summary>
    ''' TextBox37, TextBox164, TextBox4, TextBox126, TextBox147, TextBox45 and TextBox156 all fall
    ''' back to "10" when emptied. TextBox180 falls back to "300".
    ''' </summary>
    Private Sub TextBox37_TextChanged(sender As Object, e As EventArgs) Handles TextBox37.TextChanged
        If TextBox37.Text <> "" Then
            bas50 = TextBox37.Text.Trim
        ElseIf TextBox37.Text = "" Then
            bas50 = "10"
        End If
    End Sub

    Private Sub TextBox164_TextChanged(sender As Object, e As EventArgs) Handles TextBox164.TextChanged

        If TextBox164.Text <> "" Then
            bas434 = TextBox164.Text.Trim
        ElseIf TextBox164.Text = "" Then
            bas434 = "10"
        End If
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

        If TextBox4.Text <> "" Then
            bas516 = TextBox4.Text.Trim
        ElseIf TextBox4.Text = "" Then
            bas516 = "10"
        End If
    End Sub

    Private Sub TextBox126_TextChanged(sender As Object, e As EventArgs) Handles TextBox126.TextChanged

        If TextBox126.Text <> "" Then
            bas252 = TextBox126.Text.Trim
        ElseIf TextBox126.Text = "" Then
            bas252 = "10"
        End If
    End Sub

    Private Sub TextBox147_TextChanged(sender As Object, e As EventArgs) Handles TextBox147.TextChanged
        If TextBox147.Text <> "" Then
            bas436 = TextBox147.Text.Trim
        ElseIf TextBox147.Text = "" Then
            bas436 = "10"
        End If
    End Sub

    Private Sub TextBox45_TextChanged(sender As Object, e As EventArgs) Handles TextBox45.TextChanged

        If TextBox45.Text <> "" Then
            bas43 = TextBox45.Text.Trim
        ElseIf TextBox45.Text = "" Then
            bas43 = "10"
        End If
    End Sub

    Private Sub TextBox180_TextChanged(sender As Object, e As EventArgs) Handles TextBox180.TextChanged
        ' The default here is "300", not the "10" used by the neighbouring boxes.
        If TextBox180.Text <> "" Then
            bas514 = TextBox180.Text.Trim
        ElseIf TextBox180.Text = "" Then
            bas514 = "300"
        End If
    End Sub

    Private Sub TextBox156_TextChanged(sender As Object, e As EventArgs) Handles TextBox156.TextChanged

        If TextBox156.Text <> "" Then
            bas435 = TextBox156.Text.Trim
        ElseIf TextBox156.Text = "" Then
            bas435 = "10"
        End If
    End Sub

    Private Sub TextBox189_TextChanged(sender As Object, e As EventArgs) Handles TextBox189.TextChanged
        ' TextBox189, TextBox38, TextBox163, TextBox187, TextBox39 and TextBox162 all fall back to
        ' "0" when emptied.
        If TextBox189.Text <> "" Then
            bas518 = TextBox189.Text.Trim
        ElseIf TextBox189.Text = "" Then
            bas518 = "0"
        End If

    End Sub

    Private Sub TextBox38_TextChanged(sender As Object, e As EventArgs) Handles TextBox38.TextChanged

        If TextBox38.Text <> "" Then
            bas51 = TextBox38.Text.Trim
        ElseIf TextBox38.Text = "" Then
            bas51 = "0"
        End If
    End Sub
    Private Sub TextBox163_TextChanged(sender As Object, e As EventArgs) Handles TextBox163.TextChanged

        If TextBox163.Text <> "" Then
            bas437 = TextBox163.Text.Trim
        ElseIf TextBox163.Text = "" Then
            bas437 = "0"
        End If

    End Sub

    ''' <summary>
    ''' bas147, bas148 and bas149 take "40", "40" and "5" as defaults, and bas150 and bas151 below
    ''' hold a font name and size. bas152 to bas156 repeat the same pattern with the same defaults.
    ''' </summary>
    Private Sub TextBox98_TextChanged(sender As Object, e As EventArgs) Handles TextBox98.TextChanged
        If TextBox98.Text <> "" Then
            bas147 = TextBox98.Text.Trim
        ElseIf TextBox98.Text = "" Then
            bas147 = "40"
        End If
    End Sub

    Private Sub TextBox90_TextChanged(sender As Object, e As EventArgs) Handles TextBox90.TextChanged
        If TextBox90.Text <> "" Then
            bas148 = TextBox90.Text.Trim
        ElseIf TextBox90.Text = "" Then
            bas148 = "40"
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

        If TextBox2.Text <> "" Then
            bas149 = TextBox2.Text.Trim
        ElseIf TextBox2.Text = "" Then
            bas149 = "5"
        End If

    End Sub

    ''' <summary>
    ''' Label text is stored untrimmed. The default font name is used only when the label is
    ''' completely empty.
    ''' </summary>
    Private Sub Label6_TextChanged(sender As Object, e As EventArgs) Handles Label6.TextChanged

        ' Labels are not typed into, so this runs only when code assigns Label6.Text. Surrounding
        ' spaces are kept because the text is not trimmed.
        If Label6.Text <> "" Then
            bas150 = Label6.Text
        ElseIf Label6.Text = "" Then
            bas150 = "Arial"
        End If

    End Sub

    ''' <summary>
    ''' The default font size is stored as the text "12", in the same string form as the other
    ''' settings.
    ''' </summary>
    Private Sub Label5_TextChanged(sender As Object, e As EventArgs) Handles Label5.TextChanged

        ' Any non-empty label text is stored as it is, so a size label showing "10.5" stores
        ' "10.5".
        If Label5.Text <> "" Then
            bas151 = Label5.Text
        ElseIf Label5.Text = "" Then
            bas151 = "12"
        End If
    End Sub

    ''' <summary>
    ''' Label142 and Label135 form a font name and size pair for bas226 and bas227, with the same
    ''' "Arial" and "12" fallbacks.
    ''' </summary>
    Private Sub Label142_TextChanged(sender As Object, e As EventArgs) Handles Label142.TextChanged

        If Label142.Text <> "" Then
            bas226 = Label142.Text
        ElseIf Label142.Text = "" Then
            bas226 = "Arial"
        End If
    End Sub

    Private Sub Label135_TextChanged(sender As Object, e As EventArgs) Handles Label135.TextChanged

        If Label135.Text <> "" Then
            bas227 = Label135.Text
        ElseIf Label135.Text = "" Then
            bas227 = "12"
        End If
    End Sub

    ''' <summary>
    ''' Label155 supplies a font name for bas229. Its matching size setting, bas230, comes from
    ''' Label150 below.
    ''' </summary>
    Private Sub Label155_TextChanged(sender As Object, e As EventArgs) Handles Label155.TextChanged

        If Label155.Text <> "" Then
            bas229 = Label155.Text
        ElseIf Label155.Text = "" Then
            bas229 = "Arial"
        End If
    End Sub

    ''' <summary>
    ''' Label276 and Label282 feed bas766 and bas767, another name and size pair with the same
    ''' fallbacks.
    ''' </summary>
    Private Sub Label276_TextChanged(sender As Object, e As EventArgs) Handles Label276.TextChanged

        If Label276.Text <> "" Then
            bas766 = Label276.Text
        ElseIf Label276.Text = "" Then
            bas766 = "Arial"
        End If
    End Sub

    Private Sub Label150_TextChanged(sender As Object, e As EventArgs) Handles Label150.TextChanged

        If Label150.Text <> "" Then
            bas230 = Label150.Text
        ElseIf Label150.Text = "" Then
            bas230 = "12"
        End If
    End Sub

    Private Sub Label282_TextChanged(sender As Object, e As EventArgs) Handles Label282.TextChanged
        If Label282.Text <> "" Then
            bas767 = Label282.Text
        ElseIf Label282.Text = "" Then
            bas767 = "12"
        End If
    End Sub

    ''' <summary>
    ''' Label164 and Label163 feed bas232 and bas233 as a name and size pair.
    ''' </summary>
    Private Sub Label164_TextChanged(sender As Object, e As EventArgs) Handles Label164.TextChanged

        If Label164.Text <> "" Then
            bas232 = Label164.Text
        ElseIf Label164.Text = "" Then
            bas232 = "Arial"
        End If
    End Sub

    Private Sub Label163_TextChanged(sender As Object, e As EventArgs) Handles Label163.TextChanged
        If Label163.Text <> "" Then
            bas233 = Label163.Text
        ElseIf Label163.Text = "" Then
            bas233 = "12"
        End If
    End Sub

    ''' <summary>
    ''' Label166 and Label165 feed bas235 and bas236 as a name and size pair.
    ''' </summary>
    Private Sub Label166_TextChanged(sender As Object, e As EventArgs) Handles Label166.TextChanged

        If Label166.Text <> "" Then
            bas235 = Label166.Text
        ElseIf Label166.Text = "" Then
            bas235 = "Arial"
        End If

    End Sub


    Private Sub Label165_TextChanged(sender As Object, e As EventArgs) Handles Label165.TextChanged

        If Label165.Text <> "" Then
            bas236 = Label165.Text
        ElseIf Label165.Text = "" Then
            bas236 = "12"
        End If
    End Sub

    ''' <summary>
    ''' Second group with the same shape as TextBox98, TextBox90 and TextBox2: two values defaulting
    ''' to "40" and one to "5".
    ''' </summary>
    Private Sub TextBox24_TextChanged(sender As Object, e As EventArgs) Handles TextBox24.TextChanged
        If TextBox24.Text <> "" Then
            bas152 = TextBox24.Text.Trim
        ElseIf TextBox24.Text = "" Then
            bas152 = "40"
        End If
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        If TextBox6.Text <> "" Then
            bas153 = TextBox6.Text.Trim
        ElseIf TextBox6.Text = "" Then
            bas153 = "40"
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text <> "" Then
            bas154 = TextBox3.Text.Trim
        ElseIf TextBox3.Text = "" Then
            bas154 = "5"
        End If
    End Sub

    ''' <summary>
    ''' Font name for the second group, falling back to "Arial" when the label is cleared.
    ''' </summary>
    Private Sub Label13_TextChanged(sender As Object, e As EventArgs) Handles Label13.TextChanged
        If Label13.Text <> "" Then
            bas155 = Label13.Text
        ElseIf Label13.Text = "" Then
            bas155 = "Arial"
        End If

    End Sub

    ''' <summary>
    ''' Font size for the second group, falling back to "12".
    ''' </summary>
    Private Sub Label11_TextChanged(sender As Object, e As EventArgs) Handles Label11.TextChanged
        If Label11.Text <> "" Then
            bas156 = Label11.Text
        ElseIf Label11.Text = "" Then
            bas156 = "12"
        End If
    End Sub

    ''' <summary>
    ''' bas522, bas52 and bas438 share the "0" default used by TextBox189, TextBox38 and TextBox163.
    ''' </summary>
    Private Sub TextBox187_TextChanged(sender As Object, e As EventArgs) Handles TextBox187.TextChanged
        If TextBox187.Text <> "" Then
            bas522 = TextBox187.Text.Trim
        ElseIf TextBox187.Text = "" Then
            bas522 = "0"
        End If
    End Sub

    Private Sub TextBox39_TextChanged(sender As Object, e As EventArgs) Handles TextBox39.TextChanged
        If TextBox39.Text <> "" Then
            bas52 = TextBox39.Text.Trim
        ElseIf TextBox39.Text = "" Then
            bas52 = "0"
        End If

    End Sub

    Private Sub TextBox162_TextChanged(sender As Object, e As EventArgs) Handles TextBox162.TextChanged
        If TextBox162.Text <> "" Then
            bas438 = TextBox162.Text.Trim
        ElseIf TextBox162.Text = "" Then
            bas438 = "0"
        End If
    End Sub

    ''' <summary>
    ''' An empty box stores an empty string here rather than a fixed default.
    ''' </summary>
    Private Sub TextBox40_TextChanged(sender As Object, e As EventArgs) Handles TextBox40.TextChanged

        If TextBox40.Text <> "" Then
            bas53 = TextBox40.Text.Trim
        ElseIf TextBox40.Text = "" Then
            bas53 = ""
        End If
    End Sub

    ''' <summary>
    ''' Like TextBox40, an empty box stores "" in bas441.
    ''' </summary>
    Private Sub TextBox161_TextChanged(sender As Object, e As EventArgs) Handles TextBox161.TextChanged
        If TextBox161.Text <> "" Then
            bas441 = TextBox161.Text.Trim
        ElseIf TextBox161.Text = "" Then
            bas441 = ""
        End If
    End Sub

    ''' <summary>
    ''' Like TextBox40, an empty box stores "" in bas442.
    ''' </summary>
    Private Sub TextBox160_TextChanged(sender As Object, e As EventArgs) Handles TextBox160.TextChanged
        If TextBox160.Text <> "" Then
            bas442 = TextBox160.Text.Trim
        ElseIf TextBox160.Text = "" Then
            bas442 = ""
        End If
    End Sub

    ''' <summary>
    ''' Like TextBox40, an empty box stores "" in bas54.
    ''' </summary>
    Private Sub TextBox41_TextChanged(sender As Object, e As EventArgs) Handles TextBox41.TextChanged
        If TextBox41.Text <> "" Then
            bas54 = TextBox41.Text.Trim
        ElseIf TextBox41.Text = "" Then
            bas54 = ""
        End If
    End Sub

    Private Sub TextBox185_TextChanged(sender As Object, e As EventArgs) Handles TextBox185.TextChanged
        ' " 85 " is stored as "85". Only an exactly empty box gives "70".
        If TextBox185.Text <> "" Then
            bas529 = TextBox185.Text.Trim
        ElseIf TextBox185.Text = "" Then
            bas529 = "70"
        End If
    End Sub

    ''' <summary>
    ''' Val reads only the leading number: "12.5cm" gives 12.5 and "abc" gives 0. Spaces-only text
    ''' passes the check, trims to empty and also gives 0. Only a truly empty box stores the default
    ''' "90", and that value is text, not a number.
    ''' </summary>
    Private Sub TextBox250_TextChanged(sender As Object, e As EventArgs) Handles TextBox250.TextChanged
        If TextBox250.Text <> "" Then
            ' Val skips blanks inside the number, so "1 5" gives 15. It always reads "." as the
            ' decimal separator, so "12,5" gives 12 whatever the culture.
            bas771 = Val(TextBox250.Text.Trim)
        ElseIf TextBox250.Text = "" Then
            bas771 = "90"
        End If
    End Sub
End Class
