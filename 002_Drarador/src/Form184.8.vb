' Keeps the user's choices on this form as integer values paired with button highlight colours, so
' each button's colour always matches the value its handler sets. Four groups of three buttons act
' as single-choice selectors: a click stores 1, 2 or 3 in the group's value, paints the chosen
' button gold and paints its two partners transparent. The remaining numbered buttons are
' independent on/off switches, each flipping its own value between 0 and 1 and its colour between
' gold and transparent. A print dialog copies the chosen printer name into Label138, and clicking
' Label144 clears it.
Partial Public Class Form184
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects choice 1 of the group tracked by cli60. All three branches do the same thing, so the
    ''' result does not depend on which choice was active before. If cli60 holds anything other than
    ''' 1, 2 or 3, no branch matches and the click changes neither the value nor the colours.
    ''' </summary>
    Private Sub Button60_Click(sender As Object, e As EventArgs) Handles Button60.Click
        If cli60 = 1 Then
            cli60 = 1
            ' All three buttons are painted, not just the new one, because the earlier selection
            ' could be either of the other two. Clearing both keeps exactly one gold button in the
            ' group.
            Button60.BackColor = Color.Gold
            Button59.BackColor = Color.Transparent
            Button58.BackColor = Color.Transparent
        ElseIf cli60 = 2 Then
            cli60 = 1
            Button60.BackColor = Color.Gold
            Button59.BackColor = Color.Transparent
            Button58.BackColor = Color.Transparent
        ElseIf cli60 = 3 Then
            ' Example: with cli60 at 3 and Button58 gold, this branch sets cli60 to 1, turns
            ' Button60 gold and Button58 transparent, and leaves Button59 transparent.
            cli60 = 1
            Button60.BackColor = Color.Gold
            Button59.BackColor = Color.Transparent
            Button58.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 2 of the cli60 group, mirroring Button60. Any starting value from 1 to 3 ends
    ''' at 2, with Button59 the only gold button.
    ''' </summary>
    Private Sub Button59_Click(sender As Object, e As EventArgs) Handles Button59.Click
        If cli60 = 1 Then
            cli60 = 2
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Gold
            Button58.BackColor = Color.Transparent
        ElseIf cli60 = 2 Then
            ' Clicking the button that is already selected re-applies the same state. Repeated
            ' clicks therefore change nothing and never leave the group with no selection.
            cli60 = 2
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Gold
            Button58.BackColor = Color.Transparent
        ElseIf cli60 = 3 Then
            cli60 = 2
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Gold
            Button58.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 3 of the cli60 group, so the group maps Button60 to 1, Button59 to 2 and
    ''' Button58 to 3.
    ''' </summary>
    Private Sub Button58_Click(sender As Object, e As EventArgs) Handles Button58.Click
        If cli60 = 1 Then
            ' Example: from cli60 = 1, with Button60 gold, the value becomes 3 and the highlight
            ' moves from Button60 to Button58.
            cli60 = 3
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Transparent
            Button58.BackColor = Color.Gold
        ElseIf cli60 = 2 Then
            cli60 = 3
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Transparent
            Button58.BackColor = Color.Gold
        ElseIf cli60 = 3 Then
            cli60 = 3
            Button60.BackColor = Color.Transparent
            Button59.BackColor = Color.Transparent
            Button58.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Second three-way group, kept in cli39 with the same mapping: Button39 gives 1, Button38
    ''' gives 2 and Button37 gives 3. It is separate from the cli60 group, so a choice here never
    ''' changes the highlights there.
    ''' </summary>
    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        If cli39 = 1 Then
            cli39 = 1
            Button39.BackColor = Color.Gold
            Button38.BackColor = Color.Transparent
            Button37.BackColor = Color.Transparent
        ElseIf cli39 = 2 Then
            cli39 = 1
            Button39.BackColor = Color.Gold
            Button38.BackColor = Color.Transparent
            Button37.BackColor = Color.Transparent
        ElseIf cli39 = 3 Then
            cli39 = 1
            Button39.BackColor = Color.Gold
            Button38.BackColor = Color.Transparent
            Button37.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Sets cli39 to 2 from any value from 1 to 3. Button38 ends up gold and the two other buttons
    ''' in its group end up transparent.
    ''' </summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        If cli39 = 1 Then
            cli39 = 2
            Button39.BackColor = Color.Transparent
            Button38.BackColor = Color.Gold
            Button37.BackColor = Color.Transparent
        ElseIf cli39 = 2 Then
            cli39 = 2
            Button39.BackColor = Color.Transparent
            Button38.BackColor = Color.Gold
            Button37.BackColor = Color.Transparent
        ElseIf cli39 = 3 Then
            cli39 = 2
            Button39.BackColor = Color.Transparent
            Button38.BackColor = Color.Gold
            Button37.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Sets cli39 to 3. As in the other groups, a starting value outside 1 to 3 makes the click do
    ''' nothing.
    ''' </summary>
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        If cli39 = 1 Then
            cli39 = 3
            Button39.BackColor = Color.Transparent
            Button38.BackColor = Color.Transparent
            Button37.BackColor = Color.Gold
        ElseIf cli39 = 2 Then
            ' Example: cli39 at 2 (Button38 gold) becomes 3, so Button38 is cleared and Button37
            ' turns gold.
            cli39 = 3
            Button39.BackColor = Color.Transparent
            Button38.BackColor = Color.Transparent
            Button37.BackColor = Color.Gold
        ElseIf cli39 = 3 Then
            cli39 = 3
            Button39.BackColor = Color.Transparent
            Button38.BackColor = Color.Transparent
            Button37.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Third three-way group, held in cli46: Button46 gives 1, Button45 gives 2 and Button44 gives
    ''' 3.
    ''' </summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click
        If cli46 = 1 Then
            cli46 = 1
            Button46.BackColor = Color.Gold
            Button45.BackColor = Color.Transparent
            Button44.BackColor = Color.Transparent
        ElseIf cli46 = 2 Then
            cli46 = 1
            Button46.BackColor = Color.Gold
            Button45.BackColor = Color.Transparent
            Button44.BackColor = Color.Transparent
        ElseIf cli46 = 3 Then
            cli46 = 1
            Button46.BackColor = Color.Gold
            Button45.BackColor = Color.Transparent
            Button44.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Sets cli46 to 2. The colour writes go to all three buttons in the group, so the previous
    ''' highlight is removed whichever button held it.
    ''' </summary>
    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles Button45.Click
        If cli46 = 1 Then
            cli46 = 2
            Button46.BackColor = Color.Transparent
            Button45.BackColor = Color.Gold
            Button44.BackColor = Color.Transparent
        ElseIf cli46 = 2 Then
            cli46 = 2
            Button46.BackColor = Color.Transparent
            Button45.BackColor = Color.Gold
            Button44.BackColor = Color.Transparent
        ElseIf cli46 = 3 Then
            cli46 = 2
            Button46.BackColor = Color.Transparent
            Button45.BackColor = Color.Gold
            Button44.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Sets cli46 to 3, with Button44 left as the only gold button in its group.
    ''' </summary>
    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        If cli46 = 1 Then
            cli46 = 3
            Button46.BackColor = Color.Transparent
            Button45.BackColor = Color.Transparent
            Button44.BackColor = Color.Gold
        ElseIf cli46 = 2 Then
            cli46 = 3
            Button46.BackColor = Color.Transparent
            Button45.BackColor = Color.Transparent
            Button44.BackColor = Color.Gold
        ElseIf cli46 = 3 Then
            cli46 = 3
            Button46.BackColor = Color.Transparent
            Button45.BackColor = Color.Transparent
            Button44.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Fourth three-way group, held in cli53: Button53 gives 1, Button52 gives 2 and Button51 gives
    ''' 3. Its branch layout matches the other three groups line for line.
    ''' </summary>
    Private Sub Button53_Click(sender As Object, e As EventArgs) Handles Button53.Click
        If cli53 = 1 Then
            cli53 = 1
            Button53.BackColor = Color.Gold
            Button52.BackColor = Color.Transparent
            Button51.BackColor = Color.Transparent
        ElseIf cli53 = 2 Then
            cli53 = 1
            Button53.BackColor = Color.Gold
            Button52.BackColor = Color.Transparent
            Button51.BackColor = Color.Transparent
        ElseIf cli53 = 3 Then
            cli53 = 1
            Button53.BackColor = Color.Gold
            Button52.BackColor = Color.Transparent
            Button51.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Sets cli53 to 2 from any value from 1 to 3, so Button52 is the only highlighted button in
    ''' its group.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        If cli53 = 1 Then
            cli53 = 2
            Button53.BackColor = Color.Transparent
            Button52.BackColor = Color.Gold
            Button51.BackColor = Color.Transparent
        ElseIf cli53 = 2 Then
            cli53 = 2
            Button53.BackColor = Color.Transparent
            Button52.BackColor = Color.Gold
            Button51.BackColor = Color.Transparent
        ElseIf cli53 = 3 Then
            cli53 = 2
            Button53.BackColor = Color.Transparent
            Button52.BackColor = Color.Gold
            Button51.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Sets cli53 to 3, the last choice in the group.
    ''' </summary>
    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        If cli53 = 1 Then
            cli53 = 3
            Button53.BackColor = Color.Transparent
            Button52.BackColor = Color.Transparent
            Button51.BackColor = Color.Gold
        ElseIf cli53 = 2 Then
            ' Example: cli53 at 2 becomes 3. Button52 goes transparent, Button51 goes gold, and
            ' Button53 stays transparent.
            cli53 = 3
            Button53.BackColor = Color.Transparent
            Button52.BackColor = Color.Transparent
            Button51.BackColor = Color.Gold
        ElseIf cli53 = 3 Then
            cli53 = 3
            Button53.BackColor = Color.Transparent
            Button52.BackColor = Color.Transparent
            Button51.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Opens PrintDialog1 as a modal dialog. Only an OK result copies the selected printer into
    ''' Label138, so cancelling keeps whatever text the label already showed.
    ''' </summary>
    Private Sub Button408_Click(sender As Object, e As EventArgs) Handles Button408.Click
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            ' The name is read from the dialog's PrinterSettings after it closes, so the label
            ' shows the printer the user just confirmed.
            Label138.Text = PrintDialog1.PrinterSettings.PrinterName
        End If
    End Sub

    ''' <summary>
    ''' Empties Label138, undoing the text set by Button408's handler. It does not change
    ''' PrintDialog1's settings, so reopening the dialog still starts from the last confirmed
    ''' printer.
    ''' </summary>
    Private Sub Label144_Click(sender As Object, e As EventArgs) Handles Label144.Click
        Label138.Text = ""
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' On/off switch: cli105 flips from 0 to 1 as the button turns gold, and from 1 to 0 as it
    ''' turns transparent. Any other value matches neither branch and the click has no effect.
    ''' </summary>
    Private Sub Button105_Click(sender As Object, e As EventArgs) Handles Button105.Click
        If cli105 = 0 Then
            ' The value and the colour are set together, so later reads of cli105 agree with what
            ' the user sees on Button105.
            cli105 = 1
            Button105.BackColor = Color.Gold
        ElseIf cli105 = 1 Then
            cli105 = 0
            Button105.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button104 follows the same toggle pattern with its own cli104 value. Each switch in this run
    ''' is independent of the others, unlike the three-way groups above.
    ''' </summary>
    Private Sub Button104_Click(sender As Object, e As EventArgs) Handles Button104.Click
        If cli104 = 0 Then
            cli104 = 1
            Button104.BackColor = Color.Gold
        ElseIf cli104 = 1 Then
            cli104 = 0
            Button104.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Example: two clicks on Button103 starting from cli103 = 0 give 1 and gold, then 0 and
    ''' transparent again.
    ''' </summary>
    Private Sub Button103_Click(sender As Object, e As EventArgs) Handles Button103.Click
        If cli103 = 0 Then
            cli103 = 1
            Button103.BackColor = Color.Gold
        ElseIf cli103 = 1 Then
            cli103 = 0
            Button103.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle as above, driven by cli7. Turning it on does not turn off Button6 or
    ''' Button5.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If cli7 = 0 Then
            cli7 = 1
            Button7.BackColor = Color.Gold
        ElseIf cli7 = 1 Then
            cli7 = 0
            Button7.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If cli6 = 0 Then
            cli6 = 1
            Button6.BackColor = Color.Gold
        ElseIf cli6 = 1 Then
            cli6 = 0
            Button6.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If cli5 = 0 Then
            cli5 = 1
            Button5.BackColor = Color.Gold
        ElseIf cli5 = 1 Then
            cli5 = 0
            Button5.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button14 using cli14. Its state persists between clicks, so an odd number of
    ''' clicks from 0 leaves it on.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        If cli14 = 0 Then
            cli14 = 1
            Button14.BackColor = Color.Gold
        ElseIf cli14 = 1 Then
            cli14 = 0
            Button14.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If cli13 = 0 Then
            cli13 = 1
            Button13.BackColor = Color.Gold
        ElseIf cli13 = 1 Then
            cli13 = 0
            Button13.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If cli12 = 0 Then
            cli12 = 1
            Button12.BackColor = Color.Gold
        ElseIf cli12 = 1 Then
            cli12 = 0
            Button12.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button21 using cli21. Like every switch here, it needs its value to start at 0 or
    ''' 1 to react at all.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        If cli21 = 0 Then
            cli21 = 1
            Button21.BackColor = Color.Gold
        ElseIf cli21 = 1 Then
            cli21 = 0
            Button21.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        If cli20 = 0 Then
            cli20 = 1
            Button20.BackColor = Color.Gold
        ElseIf cli20 = 1 Then
            cli20 = 0
            Button20.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        If cli19 = 0 Then
            cli19 = 1
            Button19.BackColor = Color.Gold
        ElseIf cli19 = 1 Then
            cli19 = 0
            Button19.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button28 using cli28. Gold means 1 and transparent means 0.
    ''' </summary>
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        If cli28 = 0 Then
            cli28 = 1
            Button28.BackColor = Color.Gold
        ElseIf cli28 = 1 Then
            cli28 = 0
            Button28.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        If cli27 = 0 Then
            cli27 = 1
            Button27.BackColor = Color.Gold
        ElseIf cli27 = 1 Then
            cli27 = 0
            Button27.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        If cli26 = 0 Then
            cli26 = 1
            Button26.BackColor = Color.Gold
        ElseIf cli26 = 1 Then
            cli26 = 0
            Button26.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button35 using cli35. It shares no value with the Button34 and Button33 switches.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        If cli35 = 0 Then
            cli35 = 1
            Button35.BackColor = Color.Gold
        ElseIf cli35 = 1 Then
            cli35 = 0
            Button35.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        If cli34 = 0 Then
            cli34 = 1
            Button34.BackColor = Color.Gold
        ElseIf cli34 = 1 Then
            cli34 = 0
            Button34.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        If cli33 = 0 Then
            cli33 = 1
            Button33.BackColor = Color.Gold
        ElseIf cli33 = 1 Then
            cli33 = 0
            Button33.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button63 using cli63. This value is separate from cli60, so it does not interact
    ''' with the Button60 group.
    ''' </summary>
    Private Sub Button63_Click(sender As Object, e As EventArgs) Handles Button63.Click
        If cli63 = 0 Then
            cli63 = 1
            Button63.BackColor = Color.Gold
        ElseIf cli63 = 1 Then
            cli63 = 0
            Button63.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button62_Click(sender As Object, e As EventArgs) Handles Button62.Click
        If cli62 = 0 Then
            cli62 = 1
            Button62.BackColor = Color.Gold
        ElseIf cli62 = 1 Then
            cli62 = 0
            Button62.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button61_Click(sender As Object, e As EventArgs) Handles Button61.Click
        If cli61 = 0 Then
            cli61 = 1
            Button61.BackColor = Color.Gold
        ElseIf cli61 = 1 Then
            cli61 = 0
            Button61.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button42 using cli42. It is independent of cli39, which drives the Button39
    ''' group.
    ''' </summary>
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        If cli42 = 0 Then
            cli42 = 1
            Button42.BackColor = Color.Gold
        ElseIf cli42 = 1 Then
            cli42 = 0
            Button42.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        If cli41 = 0 Then
            cli41 = 1
            Button41.BackColor = Color.Gold
        ElseIf cli41 = 1 Then
            cli41 = 0
            Button41.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        If cli40 = 0 Then
            cli40 = 1
            Button40.BackColor = Color.Gold
        ElseIf cli40 = 1 Then
            cli40 = 0
            Button40.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button49 using cli49. It is independent of cli46, which drives the Button46
    ''' group.
    ''' </summary>
    Private Sub Button49_Click(sender As Object, e As EventArgs) Handles Button49.Click
        If cli49 = 0 Then
            cli49 = 1
            Button49.BackColor = Color.Gold
        ElseIf cli49 = 1 Then
            cli49 = 0
            Button49.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click
        If cli48 = 0 Then
            cli48 = 1
            Button48.BackColor = Color.Gold
        ElseIf cli48 = 1 Then
            cli48 = 0
            Button48.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click
        If cli47 = 0 Then
            cli47 = 1
            Button47.BackColor = Color.Gold
        ElseIf cli47 = 1 Then
            cli47 = 0
            Button47.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button56 using cli56. It is independent of cli53, which drives the Button53
    ''' group.
    ''' </summary>
    Private Sub Button56_Click(sender As Object, e As EventArgs) Handles Button56.Click
        If cli56 = 0 Then
            cli56 = 1
            Button56.BackColor = Color.Gold
        ElseIf cli56 = 1 Then
            cli56 = 0
            Button56.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button55_Click(sender As Object, e As EventArgs) Handles Button55.Click
        If cli55 = 0 Then
            cli55 = 1
            Button55.BackColor = Color.Gold
        ElseIf cli55 = 1 Then
            cli55 = 0
            Button55.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button54 using cli54. Example: with cli54 at 1 the click takes the second branch,
    ''' setting 0 and clearing the gold background.
    ''' </summary>
    Private Sub Button54_Click(sender As Object, e As EventArgs) Handles Button54.Click
        If cli54 = 0 Then
            cli54 = 1
            Button54.BackColor = Color.Gold
        ElseIf cli54 = 1 Then
            cli54 = 0
            Button54.BackColor = Color.Transparent
        End If
    End Sub
End Class
