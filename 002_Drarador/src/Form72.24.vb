' Keeps a set of variables in step with this form's option controls. Each change event of a radio
' button, check box, combo box or text box writes that control's current state into a variable as
' a code, a "1"/"0" flag or a trimmed string. Radio groups are re-read as a whole on every event,
' so the first checked button in a fixed order decides the code, and some choices also enable or
' disable a group box. Two sets of check boxes are interlocked: their handlers set each other's
' Checked state and so trigger each other in chains. Variables change only when an event fires, so
' each keeps its previous value until its control is touched, and while lod_doo is 2 the
' RadioButton38 and RadioButton39 handlers do nothing.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

Partial Public Class Form72
    Inherits Form

    ''' <summary>
    ''' This handler fires both when RadioButton37 becomes checked and when it is cleared, so it
    ''' re-reads the whole group instead of relying on its own state. The first checked button in
    ''' the chain wins: 33 gives bas26 = 1, 34 gives 2, 37 gives 4, 38 gives 0, 39 gives 5, 53 gives
    ''' 6 and 114 gives 7. For example, moving the choice from 37 to 34 yields bas26 = 2 with
    ''' GroupBox8 enabled.
    ''' </summary>
    Private Sub RadioButton37_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton37.CheckedChanged
        ' There is no Else branch, so with none of these buttons checked, bas26 and GroupBox8 keep
        ' their previous state.
        If RadioButton33.Checked = True Then
            bas26 = 1
            ' GroupBox8 is enabled only for codes 1 and 2, and every other branch disables it.
            GroupBox8.Enabled = True
        ElseIf RadioButton34.Checked = True Then
            bas26 = 2
            GroupBox8.Enabled = True

        ElseIf RadioButton37.Checked = True Then
            bas26 = 4
            GroupBox8.Enabled = False

        ElseIf RadioButton38.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 0
        ElseIf RadioButton39.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 5
        ElseIf RadioButton53.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 6
        ElseIf RadioButton114.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 7


        End If
    End Sub

    ''' <summary>
    ''' The handlers for RadioButton92, 97, 93 and 98 share one mapping, so whichever of them fires,
    ''' bas549 ends as the same string code: 98 gives "3", 97 gives "0", 93 gives "1" and 92 gives
    ''' "2".
    ''' </summary>
    Private Sub RadioButton92_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton92.CheckedChanged
        If RadioButton98.Checked = True Then
            bas549 = "3"
        ElseIf RadioButton97.Checked = True Then
            bas549 = "0"

        ElseIf RadioButton93.Checked = True Then
            bas549 = "1"

        ElseIf RadioButton92.Checked = True Then
            bas549 = "2"
        End If
    End Sub

    ''' <summary>
    ''' This is the same four-way chain as the RadioButton92 handler. Keep all four copies identical
    ''' when changing the group, since any one of them may be the last to run.
    ''' </summary>
    Private Sub RadioButton97_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton97.CheckedChanged
        If RadioButton98.Checked = True Then
            bas549 = "3"
        ElseIf RadioButton97.Checked = True Then
            bas549 = "0"

        ElseIf RadioButton93.Checked = True Then
            bas549 = "1"

        ElseIf RadioButton92.Checked = True Then
            bas549 = "2"
        End If
    End Sub

    Private Sub RadioButton93_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton93.CheckedChanged
        If RadioButton98.Checked = True Then
            bas549 = "3"
        ElseIf RadioButton97.Checked = True Then
            bas549 = "0"

        ElseIf RadioButton93.Checked = True Then
            bas549 = "1"

        ElseIf RadioButton92.Checked = True Then
            bas549 = "2"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton98 is tested first in every copy, so if it is checked it takes precedence over
    ''' the other three.
    ''' </summary>
    Private Sub RadioButton98_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton98.CheckedChanged
        If RadioButton98.Checked = True Then
            bas549 = "3"
        ElseIf RadioButton97.Checked = True Then
            bas549 = "0"

        ElseIf RadioButton93.Checked = True Then
            bas549 = "1"

        ElseIf RadioButton92.Checked = True Then
            bas549 = "2"
        End If
    End Sub

    ''' <summary>
    ''' This uses the same bas26 mapping as the RadioButton37 handler, but behind a guard on
    ''' lod_doo.
    ''' </summary>
    Private Sub RadioButton38_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton38.CheckedChanged
        ' When lod_doo is 2 the handler does nothing, so checking RadioButton38 from code while
        ' lod_doo holds 2 changes neither bas26 nor GroupBox8.
        If lod_doo = 2 Then

        Else
            If RadioButton33.Checked = True Then
                bas26 = 1
                GroupBox8.Enabled = True
            ElseIf RadioButton34.Checked = True Then
                bas26 = 2
                GroupBox8.Enabled = True

            ElseIf RadioButton37.Checked = True Then
                bas26 = 4
                GroupBox8.Enabled = False

            ElseIf RadioButton38.Checked = True Then
                GroupBox8.Enabled = False
                bas26 = 0

            ElseIf RadioButton39.Checked = True Then
                GroupBox8.Enabled = False
                bas26 = 5
            ElseIf RadioButton53.Checked = True Then
                GroupBox8.Enabled = False
                bas26 = 6
            ElseIf RadioButton114.Checked = True Then
                GroupBox8.Enabled = False
                bas26 = 7


            End If
        End If

    End Sub

    ''' <summary>
    ''' Whenever RadioButton72 toggles, this re-reads the six buttons of the bas431 group: 75 gives
    ''' "1", 74 gives "2", 73 gives 4, 72 gives "0", 71 gives 5 and 70 gives 6. With none checked,
    ''' bas431 and GroupBox2 are left as they were.
    ''' </summary>
    Private Sub RadioButton72_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton72.CheckedChanged
        If RadioButton75.Checked = True Then
            bas431 = "1"
            ' As with GroupBox8 above, GroupBox2 is enabled only for the first two codes.
            GroupBox2.Enabled = True
        ElseIf RadioButton74.Checked = True Then
            bas431 = "2"
            GroupBox2.Enabled = True

        ElseIf RadioButton73.Checked = True Then
            bas431 = 4
            GroupBox2.Enabled = False

        ElseIf RadioButton72.Checked = True Then
            GroupBox2.Enabled = False
            bas431 = "0"

        ElseIf RadioButton71.Checked = True Then
            GroupBox2.Enabled = False
            bas431 = 5
        ElseIf RadioButton70.Checked = True Then
            GroupBox2.Enabled = False
            bas431 = 6

        End If
    End Sub

    ''' <summary>
    ''' This is a three-button group for bas348: 62 gives "0", 61 gives 5 and 54 gives 6. The same
    ''' chain is repeated in the handlers for RadioButton61 and RadioButton54, so the result does
    ''' not depend on which event arrives last.
    ''' </summary>
    Private Sub RadioButton62_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton62.CheckedChanged
        If RadioButton62.Checked = True Then
                bas348 = "0"
            ElseIf RadioButton61.Checked = True Then
                bas348 = 5

            ElseIf RadioButton54.Checked = True Then
                bas348 = 6

            End If
    End Sub

    Private Sub RadioButton61_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton61.CheckedChanged
        If RadioButton62.Checked = True Then
            bas348 = "0"
        ElseIf RadioButton61.Checked = True Then
            bas348 = 5

        ElseIf RadioButton54.Checked = True Then
            bas348 = 6

        End If
    End Sub

    ''' <summary>
    ''' If none of the three buttons is checked, bas348 keeps its previous value.
    ''' </summary>
    Private Sub RadioButton54_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton54.CheckedChanged
        If RadioButton62.Checked = True Then
            bas348 = "0"
        ElseIf RadioButton61.Checked = True Then
            bas348 = 5

        ElseIf RadioButton54.Checked = True Then
            bas348 = 6

        End If
    End Sub

    ''' <summary>
    ''' This copies the RadioButton38 handler for RadioButton39, with the same lod_doo = 2 guard.
    ''' When the choice moves from 38 to 39, both handlers run and both land on bas26 = 5.
    ''' </summary>
    Private Sub RadioButton39_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton39.CheckedChanged
        If lod_doo = 2 Then

        Else
            If RadioButton33.Checked = True Then
                bas26 = 1
                GroupBox8.Enabled = True
            ElseIf RadioButton34.Checked = True Then
                bas26 = 2
                GroupBox8.Enabled = True

            ElseIf RadioButton37.Checked = True Then
                bas26 = 4
                GroupBox8.Enabled = False

            ElseIf RadioButton38.Checked = True Then
                GroupBox8.Enabled = False
                bas26 = 0

            ElseIf RadioButton39.Checked = True Then
                GroupBox8.Enabled = False
                bas26 = 5
            ElseIf RadioButton53.Checked = True Then
                GroupBox8.Enabled = False
                bas26 = 6
            ElseIf RadioButton114.Checked = True Then
                GroupBox8.Enabled = False
                bas26 = 7


            End If
        End If

    End Sub

    ''' <summary>
    ''' This uses the same bas431 mapping as the RadioButton72 handler. Because both handlers
    ''' re-read the whole group, the order in which the two events arrive does not change the
    ''' result.
    ''' </summary>
    Private Sub RadioButton71_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton71.CheckedChanged
        If RadioButton75.Checked = True Then
            bas431 = "1"
            GroupBox2.Enabled = True
        ElseIf RadioButton74.Checked = True Then
            bas431 = "2"
            GroupBox2.Enabled = True

        ElseIf RadioButton73.Checked = True Then
            bas431 = 4
            GroupBox2.Enabled = False

        ElseIf RadioButton72.Checked = True Then
            GroupBox2.Enabled = False
            bas431 = "0"

        ElseIf RadioButton71.Checked = True Then
            GroupBox2.Enabled = False
            bas431 = 5
        ElseIf RadioButton70.Checked = True Then
            GroupBox2.Enabled = False
            bas431 = 6


        End If
    End Sub

    ''' <summary>
    ''' The displayed text is copied only when the selected index changes. Text that is edited
    ''' without changing the selection index leaves bas44 as it was.
    ''' </summary>
    Private Sub ComboBox26_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox26.SelectedIndexChanged
        bas44 = ComboBox26.Text
    End Sub

    ''' <summary>
    ''' This follows the same pattern as ComboBox26: s_not takes the text of the newly selected
    ''' item.
    ''' </summary>
    Private Sub ComboBox69_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox69.SelectedIndexChanged
        s_not = ComboBox69.Text
    End Sub

    Private Sub ComboBox31_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox31.SelectedIndexChanged
        bas102 = ComboBox31.Text
    End Sub

    ''' <summary>
    ''' The check box handlers map Checked to the string flags "1" and "0". The ElseIf covers the
    ''' only other state, so each toggle writes exactly one of the two.
    ''' </summary>
    Private Sub CheckBox130_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox130.CheckedChanged
        If CheckBox130.Checked = True Then
            bdnshow = "1"
        ElseIf CheckBox130.Checked = False Then
            bdnshow = "0"

        End If
    End Sub

    Private Sub CheckBox125_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox125.CheckedChanged
        If CheckBox125.Checked = True Then
            bpshow = "1"
        ElseIf CheckBox125.Checked = False Then
            bpshow = "0"

        End If
    End Sub


    Private Sub CheckBox135_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox135.CheckedChanged
        If CheckBox135.Checked = True Then
            bas106 = "1"
        ElseIf CheckBox135.Checked = False Then
            bas106 = "0"

        End If
    End Sub


    ''' <summary>
    ''' The text is stored trimmed, so leading or trailing spaces typed in TextBox62 never reach
    ''' bbname.
    ''' </summary>
    Private Sub TextBox62_TextChanged(sender As Object, e As EventArgs) Handles TextBox62.TextChanged
        bbname = TextBox62.Text.Trim
    End Sub

    Private Sub TextBox76_TextChanged(sender As Object, e As EventArgs) Handles TextBox76.TextChanged
        bas99 = TextBox76.Text.Trim
    End Sub

    ''' <summary>
    ''' Val reads the leading number of the text. For example, "150" becomes 150 and is capped,
    ''' "12kg" gives 12, and text with no leading digits gives 0. There is no lower bound, so a
    ''' negative entry passes through unchanged.
    ''' </summary>
    Private Sub TextBox61_TextChanged(sender As Object, e As EventArgs) Handles TextBox61.TextChanged
        If Val(TextBox61.Text.Trim) > 100 Then
            ' Writing Text raises TextChanged again. The nested run sees "100", passes the check
            ' and sets bnshow to 100, after which this outer run also sets bnshow to 100.
            TextBox61.Text = 100
        End If
        bnshow = Val(TextBox61.Text.Trim)
    End Sub

    ''' <summary>
    ''' This is a two-button group for bas9: RadioButton46 gives "0" and RadioButton45 gives "1".
    ''' Both handlers share the chain, so the result is the same whichever event runs last.
    ''' </summary>
    Private Sub RadioButton45_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton45.CheckedChanged
        If RadioButton46.Checked = True Then
            bas9 = "0"
        ElseIf RadioButton45.Checked = True Then
            bas9 = "1"

        End If
    End Sub

    ''' <summary>
    ''' The bas98 group uses the same arrangement, with RadioButton47 giving "0" and RadioButton48
    ''' giving "1". Here the button named in Handles is tested second.
    ''' </summary>
    Private Sub RadioButton48_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton48.CheckedChanged
        If RadioButton47.Checked = True Then
            bas98 = "0"
        ElseIf RadioButton48.Checked = True Then
            bas98 = "1"

        End If
    End Sub

    Private Sub RadioButton46_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton46.CheckedChanged
        If RadioButton46.Checked = True Then
            bas9 = "0"
        ElseIf RadioButton45.Checked = True Then
            bas9 = "1"

        End If
    End Sub

    Private Sub RadioButton47_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton47.CheckedChanged
        If RadioButton47.Checked = True Then
            bas98 = "0"
        ElseIf RadioButton48.Checked = True Then
            bas98 = "1"

        End If
    End Sub

    ''' <summary>
    ''' This is a plain flag: bnumber_show is "1" while CheckBox6 is ticked and "0" otherwise.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox6.Checked = True Then
            bnumber_show = "1"
        ElseIf CheckBox6.Checked = False Then
            bnumber_show = "0"

        End If
    End Sub


    Private Sub CheckBox228_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox228.CheckedChanged
        If CheckBox228.Checked = True Then
            bas573 = "1"
        ElseIf CheckBox228.Checked = False Then
            bas573 = "0"

        End If
    End Sub


    ''' <summary>
    ''' CheckBox111, CheckBox73 and CheckBox71 are interlocked so that these handlers do not leave
    ''' CheckBox111 and CheckBox71 both clear. Ticking CheckBox111 sets bas82 = "1". Clearing it
    ''' sticks only when bas134 is "0" and CheckBox73 is clear; in that case CheckBox71 is ticked
    ''' instead and bas82 becomes "0".
    ''' </summary>
    Private Sub CheckBox111_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox111.CheckedChanged
        If CheckBox111.Checked = True Then
            bas82 = "1"

        Else
            If bas134 = "0" Then
                If CheckBox111.Checked = False And CheckBox73.Checked = False Then
                    ' Ticking CheckBox71 runs its handler, which sets bas4 = "1", clears
                    ' CheckBox136 and sets bas134 = "0" before control returns here. If CheckBox71
                    ' is already ticked, no event fires and only bas82 changes.
                    CheckBox71.Checked = True
                    bas82 = "0"
                ElseIf CheckBox111.Checked = False And CheckBox73.Checked = True Then
                    bas82 = "1"
                    ' Re-ticking raises this handler again, which takes the first branch and sets
                    ' bas82 = "1" once more. As a result, CheckBox111 cannot be cleared while
                    ' CheckBox73 is ticked.
                    CheckBox111.Checked = True
                End If
            Else
                ' When bas134 is not "0", the clear is undone and this handler reruns through its
                ' first branch. If CheckBox136 is not already ticked, ticking it runs its handler,
                ' which clears CheckBox71. CheckBox71's handler then sets bas4 = "0" and sets
                ' CheckBox111, which is already ticked, so no further event follows.
                CheckBox111.Checked = True
                bas82 = "1"
                CheckBox136.Checked = True
                bas134 = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the CheckBox111 logic for a second set: CheckBox119 pairs with bas111,
    ''' CheckBox128 plays the role of CheckBox73, CheckBox24 the role of CheckBox71, and CheckBox33
    ''' with bas132 the role of CheckBox136.
    ''' </summary>
    Private Sub CheckBox119_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox119.CheckedChanged
        If CheckBox119.Checked = True Then
            bas111 = "1"
        Else
            If bas132 = "0" Then
                If CheckBox119.Checked = False And CheckBox128.Checked = False Then
                    ' Ticking CheckBox24 runs its handler, which sets bas112 = "1", clears
                    ' CheckBox33 and sets bas132 = "0".
                    CheckBox24.Checked = True
                    bas111 = "0"
                ElseIf CheckBox119.Checked = False And CheckBox128.Checked = True Then
                    bas111 = "1"
                    CheckBox119.Checked = True
                End If
            Else
                ' While bas132 is not "0", the clear is reverted and CheckBox33 is forced on.
                ' CheckBox33's handler then clears CheckBox24, which in turn sets bas112 = "0".
                CheckBox119.Checked = True
                bas111 = "1"
                CheckBox33.Checked = True
                bas132 = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckBox71 and CheckBox136 exclude each other. Ticking CheckBox71 sets bas4 = "1" and clears
    ''' CheckBox136, whose own handler also sets bas134 to "0".
    ''' </summary>
    Private Sub CheckBox71_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox71.CheckedChanged
        If CheckBox71.Checked = True Then
            bas4 = "1"
            CheckBox136.Checked = False
            bas134 = "0"
        ElseIf CheckBox71.Checked = False Then
            bas4 = "0"
            ' Clearing CheckBox71 forces CheckBox111 on, and if it was clear, CheckBox111's
            ' handler sets bas82 = "1". For example, with CheckBox111 clear and CheckBox71 ticked,
            ' clearing CheckBox71 leaves bas4 = "0", CheckBox111 ticked and bas82 = "1".
            CheckBox111.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' CheckBox24 is the counterpart of CheckBox71 in the CheckBox119 set. Ticking it clears
    ''' CheckBox33 and sets bas132 to "0"; clearing it forces CheckBox119 on.
    ''' </summary>
    Private Sub CheckBox24_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox24.CheckedChanged
        If CheckBox24.Checked = True Then
            bas112 = "1"
            CheckBox33.Checked = False
            bas132 = "0"
        ElseIf CheckBox24.Checked = False Then
            bas112 = "0"
            CheckBox119.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' From here most check boxes are independent flags with no links to other controls.
    ''' </summary>
    Private Sub CheckBox118_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox118.CheckedChanged
        If CheckBox118.Checked = True Then
            fipshow = "1"
        ElseIf CheckBox118.Checked = False Then
            fipshow = "0"

        End If
    End Sub

    Private Sub CheckBox127_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox127.CheckedChanged
        If CheckBox127.Checked = True Then
            bas96 = "1"
        ElseIf CheckBox127.Checked = False Then
            bas96 = "0"

        End If
    End Sub

    Private Sub CheckBox117_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox117.CheckedChanged
        If CheckBox117.Checked = True Then
            sbshow = "1"
        ElseIf CheckBox117.Checked = False Then
            sbshow = "0"

        End If
    End Sub

    Private Sub CheckBox170_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox170.CheckedChanged
        If CheckBox170.Checked = True Then
            bas664 = "1"
        ElseIf CheckBox170.Checked = False Then
            bas664 = "0"

        End If
    End Sub

    Private Sub CheckBox213_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox213.CheckedChanged
        If CheckBox213.Checked = True Then
            bas166 = "1"
        ElseIf CheckBox213.Checked = False Then
            bas166 = "0"

        End If
    End Sub

    Private Sub CheckBox126_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox126.CheckedChanged
        If CheckBox126.Checked = True Then
            bas113 = "1"
        ElseIf CheckBox126.Checked = False Then
            bas113 = "0"

        End If
    End Sub

    ''' <summary>
    ''' bond_note gets the same "1"/"0" encoding as the other flags.
    ''' </summary>
    Private Sub CheckBox116_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox116.CheckedChanged
        If CheckBox116.Checked = True Then
            bond_note = "1"
        ElseIf CheckBox116.Checked = False Then
            bond_note = "0"

        End If
    End Sub

    Private Sub CheckBox124_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox124.CheckedChanged
        If CheckBox124.Checked = True Then
            bas114 = "1"
        ElseIf CheckBox124.Checked = False Then
            bas114 = "0"

        End If
    End Sub

    Private Sub CheckBox114_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox114.CheckedChanged
        If CheckBox114.Checked = True Then
            bas87 = "1"
        ElseIf CheckBox114.Checked = False Then
            bas87 = "0"

        End If
    End Sub

    Private Sub CheckBox122_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox122.CheckedChanged
        If CheckBox122.Checked = True Then
            bas115 = "1"
        ElseIf CheckBox122.Checked = False Then
            bas115 = "0"

        End If
    End Sub

    ''' <summary>
    ''' Ticking CheckBox33 clears CheckBox24, whose handler sets bas112 = "0" and ticks CheckBox119.
    ''' So ticking CheckBox33 always ends with CheckBox119 ticked.
    ''' </summary>
    Private Sub CheckBox33_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox33.CheckedChanged
        If CheckBox33.Checked = True Then
            bas132 = "1"
            CheckBox24.Checked = False
            bas112 = "0"
        ElseIf CheckBox33.Checked = False Then
            bas132 = "0"

        End If
    End Sub

    ''' <summary>
    ''' CheckBox136 works the same way against CheckBox71: the chain ends with CheckBox111 ticked,
    ''' bas4 = "0" and bas134 = "1". Clearing CheckBox136 only resets bas134, so CheckBox71 is not
    ''' re-ticked here.
    ''' </summary>
    Private Sub CheckBox136_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox136.CheckedChanged
        If CheckBox136.Checked = True Then
            bas134 = "1"
            CheckBox71.Checked = False
            bas4 = "0"
        ElseIf CheckBox136.Checked = False Then
            bas134 = "0"

        End If
    End Sub

    ''' <summary>
    ''' This is a plain "1"/"0" flag, as are the check box handlers that follow down to CheckBox30.
    ''' </summary>
    Private Sub CheckBox204_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox204.CheckedChanged
        If CheckBox204.Checked = True Then
            bas425 = "1"
        ElseIf CheckBox204.Checked = False Then
            bas425 = "0"

        End If
    End Sub

    Private Sub CheckBox175_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox175.CheckedChanged
        If CheckBox175.Checked = True Then
            bas342 = "1"
        ElseIf CheckBox175.Checked = False Then
            bas342 = "0"

        End If
    End Sub

    Private Sub CheckBox113_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox113.CheckedChanged
        If CheckBox113.Checked = True Then
            bas88 = "1"
        ElseIf CheckBox113.Checked = False Then
            bas88 = "0"

        End If
    End Sub

    Private Sub CheckBox121_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox121.CheckedChanged
        If CheckBox121.Checked = True Then
            bas116 = "1"
        ElseIf CheckBox121.Checked = False Then
            bas116 = "0"

        End If
    End Sub

    Private Sub CheckBox115_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox115.CheckedChanged
        If CheckBox115.Checked = True Then
            bas66 = "1"
        ElseIf CheckBox115.Checked = False Then
            bas66 = "0"

        End If
    End Sub

    Private Sub CheckBox123_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox123.CheckedChanged
        If CheckBox123.Checked = True Then
            bas117 = "1"
        ElseIf CheckBox123.Checked = False Then
            bas117 = "0"

        End If
    End Sub

    Private Sub CheckBox112_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox112.CheckedChanged
        If CheckBox112.Checked = True Then
            bas67 = "1"
        ElseIf CheckBox112.Checked = False Then
            bas67 = "0"

        End If
    End Sub

    Private Sub CheckBox120_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox120.CheckedChanged
        If CheckBox120.Checked = True Then
            bas118 = "1"
        ElseIf CheckBox120.Checked = False Then
            bas118 = "0"

        End If
    End Sub

    Private Sub CheckBox44_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox44.CheckedChanged
        If CheckBox44.Checked = True Then
            bas68 = "1"
        ElseIf CheckBox44.Checked = False Then
            bas68 = "0"

        End If
    End Sub

    Private Sub CheckBox10_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox10.CheckedChanged
        If CheckBox10.Checked = True Then
            bas119 = "1"
        ElseIf CheckBox10.Checked = False Then
            bas119 = "0"

        End If
    End Sub

    Private Sub CheckBox110_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox110.CheckedChanged
        If CheckBox110.Checked = True Then
            bas69 = "1"
        ElseIf CheckBox110.Checked = False Then
            bas69 = "0"

        End If
    End Sub

    Private Sub CheckBox30_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox30.CheckedChanged
        If CheckBox30.Checked = True Then
            bas120 = "1"
        ElseIf CheckBox30.Checked = False Then
            bas120 = "0"

        End If
    End Sub


    ''' <summary>
    ''' An empty box falls back to "10", and " 25 " stores "25". A box holding only spaces fails
    ''' both tests, because its trimmed text is empty but its Text is not, so bas71 keeps its
    ''' previous value.
    ''' </summary>
    Private Sub TextBox60_TextChanged(sender As Object, e As EventArgs) Handles TextBox60.TextChanged
        If TextBox60.Text.Trim <> "" Then
            bas71 = TextBox60.Text.Trim
        ElseIf TextBox60.Text = "" Then
            bas71 = "10"

        End If
    End Sub

    ''' <summary>
    ''' The same rule as TextBox60 applies: trimmed text is stored, "10" when empty, and the value
    ''' is unchanged when the box holds only spaces.
    ''' </summary>
    Private Sub TextBox74_TextChanged(sender As Object, e As EventArgs) Handles TextBox74.TextChanged
        If TextBox74.Text.Trim <> "" Then
            bas121 = TextBox74.Text.Trim
        ElseIf TextBox74.Text = "" Then
            bas121 = "10"

        End If
    End Sub

    Private Sub TextBox52_TextChanged(sender As Object, e As EventArgs) Handles TextBox52.TextChanged
        If TextBox52.Text.Trim <> "" Then
            bas72 = TextBox52.Text.Trim
        ElseIf TextBox52.Text = "" Then
            bas72 = "10"

        End If
    End Sub

    Private Sub TextBox66_TextChanged(sender As Object, e As EventArgs) Handles TextBox66.TextChanged
        If TextBox66.Text.Trim <> "" Then
            bas122 = TextBox66.Text.Trim
        ElseIf TextBox66.Text = "" Then
            bas122 = "10"

        End If
    End Sub

    ''' <summary>
    ''' This group of four boxes falls back to "0" rather than "10" when emptied.
    ''' </summary>
    Private Sub TextBox59_TextChanged(sender As Object, e As EventArgs) Handles TextBox59.TextChanged
        If TextBox59.Text.Trim <> "" Then
            bas73 = TextBox59.Text.Trim
        ElseIf TextBox59.Text = "" Then
            bas73 = "0"

        End If
    End Sub

    Private Sub TextBox73_TextChanged(sender As Object, e As EventArgs) Handles TextBox73.TextChanged
        If TextBox73.Text.Trim <> "" Then
            bas123 = TextBox73.Text.Trim
        ElseIf TextBox73.Text = "" Then
            bas123 = "0"

        End If
    End Sub

    Private Sub TextBox58_TextChanged(sender As Object, e As EventArgs) Handles TextBox58.TextChanged
        If TextBox58.Text.Trim <> "" Then
            bas74 = TextBox58.Text.Trim
        ElseIf TextBox58.Text = "" Then
            bas74 = "0"

        End If
    End Sub

    Private Sub TextBox72_TextChanged(sender As Object, e As EventArgs) Handles TextBox72.TextChanged
        If TextBox72.Text.Trim <> "" Then
            bas124 = TextBox72.Text.Trim
        ElseIf TextBox72.Text = "" Then
            bas124 = "0"

        End If
    End Sub

    ''' <summary>
    ''' This box falls back to an empty string. As above, a box holding only spaces leaves bas75
    ''' unchanged.
    ''' </summary>
    Private Sub TextBox57_TextChanged(sender As Object, e As EventArgs) Handles TextBox57.TextChanged
        If TextBox57.Text.Trim <> "" Then
            bas75 = TextBox57.Text.Trim
        ElseIf TextBox57.Text = "" Then
            bas75 = ""

        End If
    End Sub

    ''' <summary>
    ''' Unlike its neighbours, this handler tests the untrimmed text. A box of only spaces therefore
    ''' passes the first test and, once trimmed, stores "", so every input updates bas135.
    ''' </summary>
    Private Sub TextBox78_TextChanged(sender As Object, e As EventArgs) Handles TextBox78.TextChanged
        If TextBox78.Text <> "" Then
            bas135 = TextBox78.Text.Trim
        ElseIf TextBox78.Text = "" Then
            bas135 = ""

        End If
    End Sub

    Private Sub TextBox71_TextChanged(sender As Object, e As EventArgs) Handles TextBox71.TextChanged
        If TextBox71.Text.Trim <> "" Then
            bas125 = TextBox71.Text.Trim
        ElseIf TextBox71.Text = "" Then
            bas125 = ""

        End If
    End Sub

    Private Sub TextBox56_TextChanged(sender As Object, e As EventArgs) Handles TextBox56.TextChanged
        If TextBox56.Text.Trim <> "" Then
            bas76 = TextBox56.Text.Trim
        ElseIf TextBox56.Text = "" Then
            bas76 = ""

        End If
    End Sub

    Private Sub TextBox70_TextChanged(sender As Object, e As EventArgs) Handles TextBox70.TextChanged
        If TextBox70.Text.Trim <> "" Then
            bas126 = TextBox70.Text.Trim
        ElseIf TextBox70.Text = "" Then
            bas126 = ""

        End If
    End Sub

    ''' <summary>
    ''' The same empty-string fallback applies to bas133, and whitespace-only text leaves it
    ''' unchanged.
    ''' </summary>
    Private Sub TextBox75_TextChanged(sender As Object, e As EventArgs) Handles TextBox75.TextChanged
        If TextBox75.Text.Trim <> "" Then
            bas133 = TextBox75.Text.Trim
        ElseIf TextBox75.Text = "" Then
            bas133 = ""

        End If
    End Sub

    Private Sub TextBox55_TextChanged(sender As Object, e As EventArgs) Handles TextBox55.TextChanged
        If TextBox55.Text.Trim <> "" Then
            bas77 = TextBox55.Text.Trim
        ElseIf TextBox55.Text = "" Then
            bas77 = ""

        End If
    End Sub

    Private Sub TextBox69_TextChanged(sender As Object, e As EventArgs) Handles TextBox69.TextChanged
        If TextBox69.Text.Trim <> "" Then
            bas127 = TextBox69.Text.Trim
        ElseIf TextBox69.Text = "" Then
            bas127 = ""

        End If
    End Sub

    ''' <summary>
    ''' The next four boxes return to the "10" fallback.
    ''' </summary>
    Private Sub TextBox54_TextChanged(sender As Object, e As EventArgs) Handles TextBox54.TextChanged
        If TextBox54.Text.Trim <> "" Then
            bas78 = TextBox54.Text.Trim
        ElseIf TextBox54.Text = "" Then
            bas78 = "10"

        End If
    End Sub

    Private Sub TextBox68_TextChanged(sender As Object, e As EventArgs) Handles TextBox68.TextChanged
        If TextBox68.Text.Trim <> "" Then
            bas128 = TextBox68.Text.Trim
        ElseIf TextBox68.Text = "" Then
            bas128 = "10"

        End If
    End Sub

    Private Sub TextBox53_TextChanged(sender As Object, e As EventArgs) Handles TextBox53.TextChanged
        If TextBox53.Text.Trim <> "" Then
            bas79 = TextBox53.Text.Trim
        ElseIf TextBox53.Text = "" Then
            bas79 = "10"

        End If
    End Sub

    Private Sub TextBox67_TextChanged(sender As Object, e As EventArgs) Handles TextBox67.TextChanged
        If TextBox67.Text.Trim <> "" Then
            bas129 = TextBox67.Text.Trim
        ElseIf TextBox67.Text = "" Then
            bas129 = "10"

        End If
    End Sub

    ''' <summary>
    ''' TextBox49 and TextBox63 use the empty-string fallback again.
    ''' </summary>
    Private Sub TextBox49_TextChanged(sender As Object, e As EventArgs) Handles TextBox49.TextChanged
        If TextBox49.Text.Trim <> "" Then
            bas80 = TextBox49.Text.Trim
        ElseIf TextBox49.Text = "" Then
            bas80 = ""

        End If
    End Sub

    Private Sub TextBox63_TextChanged(sender As Object, e As EventArgs) Handles TextBox63.TextChanged
        If TextBox63.Text.Trim <> "" Then
            bas130 = TextBox63.Text.Trim
        ElseIf TextBox63.Text = "" Then
            bas130 = ""

        End If
    End Sub

    ''' <summary>
    ''' When the box is emptied, bas83 falls back to a fixed Arabic caption rather than a number or
    ''' an empty string. Only an exactly empty box triggers this, and a box of spaces leaves bas83
    ''' unchanged.
    ''' </summary>
    Private Sub TextBox51_TextChanged(sender As Object, e As EventArgs) Handles TextBox51.TextChanged
        If TextBox51.Text.Trim <> "" Then
            bas83 = TextBox51.Text.Trim
        ElseIf TextBox51.Text = "" Then
            bas83 = "البيان"

        End If
    End Sub


End Class
