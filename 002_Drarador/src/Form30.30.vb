' Keeps groups of buttons on the form in step with integer state fields, using a Gold back color
' for the button that is on or chosen and Transparent for the others. Three-button groups share
' one field that holds 1, 2 or 3 for the chosen button. Single toggles flip their own field
' between 0 and 1. Three font buttons build a starting font from a name label, a size label and
' the colors of their bold, italic and underline toggles, then show the shared FontDialog1. When
' the user accepts, they write the chosen name and size back to the labels and reset the toggles
' from the chosen font. The font buttons read only the toggles' colors, so every handler that
' changes a toggle must set both its field and its color for the two to agree.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks Button518 in the group tracked by cli519, storing 3 and clearing Button519 and
    ''' Button520. All three branches do the same thing, so the previous choice does not change the
    ''' result. If cli519 holds anything other than 1, 2 or 3 (for example 0), no branch matches and
    ''' neither the field nor any color changes.
    ''' </summary>
    Private Sub Button518_Click(sender As Object, e As EventArgs) Handles Button518.Click
        If cli519 = 1 Then
            cli519 = 3
            Button519.BackColor = Color.Transparent
            Button520.BackColor = Color.Transparent
            Button518.BackColor = Color.Gold
        ElseIf cli519 = 2 Then
            cli519 = 3
            Button519.BackColor = Color.Transparent
            Button520.BackColor = Color.Transparent
            Button518.BackColor = Color.Gold
        ElseIf cli519 = 3 Then
            cli519 = 3
            Button519.BackColor = Color.Transparent
            Button520.BackColor = Color.Transparent
            Button518.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects Button554 as value 1 of the cli554 group. The same colors are written whether the
    ''' previous value was 1, 2 or 3. Any other value leaves the group untouched, so cli554 must
    ''' already hold a value from 1 to 3 before these clicks have any effect.
    ''' </summary>
    Private Sub Button554_Click(sender As Object, e As EventArgs) Handles Button554.Click
        If cli554 = 1 Then
            cli554 = 1
            Button554.BackColor = Color.Gold
            Button555.BackColor = Color.Transparent
            Button553.BackColor = Color.Transparent
        ElseIf cli554 = 2 Then
            cli554 = 1
            Button554.BackColor = Color.Gold
            Button555.BackColor = Color.Transparent
            Button553.BackColor = Color.Transparent
        ElseIf cli554 = 3 Then
            cli554 = 1
            Button554.BackColor = Color.Gold
            Button555.BackColor = Color.Transparent
            Button553.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects Button555 as value 2 of the cli554 group and clears the other two buttons, so only
    ''' one of the three is Gold at a time.
    ''' </summary>
    Private Sub Button555_Click(sender As Object, e As EventArgs) Handles Button555.Click
        If cli554 = 1 Then
            cli554 = 2
            Button554.BackColor = Color.Transparent
            Button555.BackColor = Color.Gold
            Button553.BackColor = Color.Transparent
        ElseIf cli554 = 2 Then
            cli554 = 2
            Button554.BackColor = Color.Transparent
            Button555.BackColor = Color.Gold
            Button553.BackColor = Color.Transparent
        ElseIf cli554 = 3 Then
            cli554 = 2
            Button554.BackColor = Color.Transparent
            Button555.BackColor = Color.Gold
            Button553.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects Button553 as value 3 of the cli554 group, under the same rule that a value outside 1
    ''' to 3 makes the click do nothing.
    ''' </summary>
    Private Sub Button553_Click(sender As Object, e As EventArgs) Handles Button553.Click
        If cli554 = 1 Then
            cli554 = 3
            Button554.BackColor = Color.Transparent
            Button555.BackColor = Color.Transparent
            Button553.BackColor = Color.Gold
        ElseIf cli554 = 2 Then
            cli554 = 3
            Button554.BackColor = Color.Transparent
            Button555.BackColor = Color.Transparent
            Button553.BackColor = Color.Gold
        ElseIf cli554 = 3 Then
            cli554 = 3
            Button554.BackColor = Color.Transparent
            Button555.BackColor = Color.Transparent
            Button553.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Opens the font dialog on the font held in Label143 (name) and Label142 (size), with styles
    ''' taken from the Button421, Button420 and Button419 toggles. When the user accepts, it stores
    ''' the choice back into those labels and toggles. Any exception, such as a size label that CSng
    ''' cannot parse, is shown in a message box and the handler returns.
    ''' </summary>
    Private Sub Button422_Click(sender As Object, e As EventArgs) Handles Button422.Click
        Try
            Dim Fontst_P As FontStyle
            ' Every gold toggle adds its style flag to the prefilled font.
            If Button421.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Bold
            ElseIf Button420.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Italic
            ElseIf Button419.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Underline
            Else
                Fontst_P = FontStyle.Regular
            End If
            ' Worked example: with Button421 and Button419 Gold and Button420 Transparent, the
            ' chain above gives Bold and this line is skipped. The next line adds Underline, so
            ' Fontst_P becomes Bold Or Underline (1 Or 4 = 5). When only Button420 is Gold, Or-ing
            ' Italic again leaves Italic unchanged.
            If Button420.BackColor = Color.Gold Then Fontst_P = Fontst_P Or FontStyle.Italic
            If Button419.BackColor = Color.Gold Then Fontst_P = Fontst_P Or FontStyle.Underline
            ' Falls back to Arial 12 Regular when either label is blank or the size reads "0",
            ' since a Font cannot be built with a zero size. The toggle styles are not applied in
            ' this fallback. Or does not short-circuit here, so all three tests run every time.
            If Label143.Text.Trim() = "" Or Label142.Text.Trim() = "" Or Label142.Text.Trim() = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' CSng parses the size with the current culture, the same culture CStr uses when
                ' the size is written back below, so a size such as 10.5 round-trips. Text that is
                ' not a number, or a negative size, raises an exception that lands in the Catch
                ' block.
                FontDialog1.Font = New Font(Label143.Text, CSng(Label142.Text), Fontst_P, GraphicsUnit.Point)
            End If
            ' The limits are set on every open, just before ShowDialog, so the user can only pick
            ' sizes from 8 to 18 points.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Any result other than Cancel counts as acceptance. On Cancel the labels and toggles
            ' keep their current values.
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label143.Text = FontDialog1.Font.Name
                ' Stores the size as text so the next open can parse it back with CSng.
                Label142.Text = CStr(FontDialog1.Font.Size)
                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    cli421 = 1
                    Button421.BackColor = Color.Gold
                Else
                    cli421 = 0
                    Button421.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli420 = 1
                    Button420.BackColor = Color.Gold
                Else
                    cli420 = 0
                    Button420.BackColor = Color.Transparent
                End If
                ' Underline is handled like bold and italic, writing both the field and the color.
                ' A strikeout chosen in the dialog has no toggle in this group, so it is neither
                ' stored nor restored on the next open.
                If FontDialog1.Font.Underline = True Then
                    cli419 = 1
                    Button419.BackColor = Color.Gold
                Else
                    cli419 = 0
                    Button419.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' Each font handler uses its own fixed title, so the message shows which of the three
            ' handlers failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4156")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Flips the bold toggle between 0 (Transparent) and 1 (Gold). Any other value in cli421 makes
    ''' the click do nothing. Button422 builds its starting font from this button's color, not from
    ''' the field.
    ''' </summary>
    Private Sub Button421_Click(sender As Object, e As EventArgs) Handles Button421.Click
        If cli421 = 0 Then
            cli421 = 1
            Button421.BackColor = Color.Gold
        ElseIf cli421 = 1 Then
            cli421 = 0
            Button421.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Italic toggle for the Button422 font, with the same 0/1 flip. Button422 also sets this field
    ''' and color from the dialog's italic flag.
    ''' </summary>
    Private Sub Button420_Click(sender As Object, e As EventArgs) Handles Button420.Click
        If cli420 = 0 Then
            cli420 = 1
            Button420.BackColor = Color.Gold
        ElseIf cli420 = 1 Then
            cli420 = 0
            Button420.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Underline toggle for the Button422 font, flipping between 0 and 1 like the bold and italic
    ''' toggles.
    ''' </summary>
    Private Sub Button419_Click(sender As Object, e As EventArgs) Handles Button419.Click
        If cli419 = 0 Then
            cli419 = 1
            Button419.BackColor = Color.Gold
        ElseIf cli419 = 1 Then
            cli419 = 0
            Button419.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other three-button groups, these handlers set cli418 without checking its
    ''' previous value, so they work from any state, including values outside 1 to 3. Button418
    ''' stores 1, Button417 stores 2 and Button416 stores 3.
    ''' </summary>
    Private Sub Button418_Click(sender As Object, e As EventArgs) Handles Button418.Click
        cli418 = 1
        Button418.BackColor = Color.Gold
        Button417.BackColor = Color.Transparent
        Button416.BackColor = Color.Transparent
    End Sub

    Private Sub Button417_Click(sender As Object, e As EventArgs) Handles Button417.Click
        cli418 = 2
        Button418.BackColor = Color.Transparent
        Button417.BackColor = Color.Gold
        Button416.BackColor = Color.Transparent
    End Sub

    Private Sub Button416_Click(sender As Object, e As EventArgs) Handles Button416.Click
        cli418 = 3
        Button418.BackColor = Color.Transparent
        Button417.BackColor = Color.Transparent
        Button416.BackColor = Color.Gold
    End Sub

    ''' <summary>
    ''' Clicking this label empties Label138's text and resets nothing else.
    ''' </summary>
    Private Sub Label144_Click(sender As Object, e As EventArgs) Handles Label144.Click
        Label138.Text = ""
    End Sub

    ''' <summary>
    ''' Same flow as Button422, for the font named in Label152 with its size in Label151. It uses
    ''' the Button449 (bold), Button448 (italic) and Button447 (underline) toggles.
    ''' </summary>
    Private Sub Button450_Click(sender As Object, e As EventArgs) Handles Button450.Click
        Try
            Dim Fontst_P As FontStyle
            If Button449.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Bold
            ElseIf Button448.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Italic
            ElseIf Button447.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Underline
            Else
                Fontst_P = FontStyle.Regular
            End If
            If Button448.BackColor = Color.Gold Then Fontst_P = Fontst_P Or FontStyle.Italic
            If Button447.BackColor = Color.Gold Then Fontst_P = Fontst_P Or FontStyle.Underline
            ' Unlike Button422, this test does not catch a size of "0". That value reaches New
            ' Font, whose exception goes to the Catch block, and the dialog is not shown.
            If Label151.Text.Trim() = "" Or Label152.Text.Trim() = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label152.Text, CSng(Label151.Text), Fontst_P, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                ' Name and size go back to the same two labels the starting font was built from,
                ' so the next open starts from this choice.
                Label152.Text = FontDialog1.Font.Name
                Label151.Text = CStr(FontDialog1.Font.Size)
                If FontDialog1.Font.Bold Then
                    cli449 = 1
                    Button449.BackColor = Color.Gold
                Else
                    cli449 = 0
                    Button449.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli448 = 1
                    Button448.BackColor = Color.Gold
                Else
                    cli448 = 0
                    Button448.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli447 = 1
                    Button447.BackColor = Color.Gold
                Else
                    cli447 = 0
                    Button447.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4447")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A third copy of the font flow, for Label146 (name) and Label145 (size) with the Button428,
    ''' Button427 and Button426 toggles. As in Button450, a size of "0" goes to the Catch block
    ''' instead of the Arial fallback.
    ''' </summary>
    Private Sub Button429_Click(sender As Object, e As EventArgs) Handles Button429.Click
        Try
            Dim Fontst_P As FontStyle
            If Button428.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Bold
            ElseIf Button427.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Italic
            ElseIf Button426.BackColor = Color.Gold Then
                Fontst_P = FontStyle.Underline
            Else
                Fontst_P = FontStyle.Regular
            End If
            ' If only Button426 is Gold, the chain gives Underline and the next two lines add
            ' nothing new. If Button428 and Button427 are both Gold, the result is Bold Or Italic.
            If Button427.BackColor = Color.Gold Then Fontst_P = Fontst_P Or FontStyle.Italic
            If Button426.BackColor = Color.Gold Then Fontst_P = Fontst_P Or FontStyle.Underline
            If Label145.Text.Trim() = "" Or Label146.Text.Trim() = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label146.Text, CSng(Label145.Text), Fontst_P, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Only the OK path touches the labels and toggles, so a cancelled dialog leaves the
            ' starting font exactly as it was built.
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label146.Text = FontDialog1.Font.Name
                Label145.Text = CStr(FontDialog1.Font.Size)
                If FontDialog1.Font.Bold Then
                    cli428 = 1
                    Button428.BackColor = Color.Gold
                Else
                    cli428 = 0
                    Button428.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli427 = 1
                    Button427.BackColor = Color.Gold
                Else
                    cli427 = 0
                    Button427.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli426 = 1
                    Button426.BackColor = Color.Gold
                Else
                    cli426 = 0
                    Button426.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4306")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Button602, Button603 and Button604 are independent on/off toggles, each with its own field.
    ''' Each flips between 0 and 1 with a matching Gold or Transparent color, and any other field
    ''' value makes the click do nothing.
    ''' </summary>
    Private Sub Button602_Click(sender As Object, e As EventArgs) Handles Button602.Click
        If cli602 = 0 Then
            cli602 = 1
            Button602.BackColor = Color.Gold
        ElseIf cli602 = 1 Then
            cli602 = 0
            Button602.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button603_Click(sender As Object, e As EventArgs) Handles Button603.Click
        If cli603 = 0 Then
            cli603 = 1
            Button603.BackColor = Color.Gold
        ElseIf cli603 = 1 Then
            cli603 = 0
            Button603.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button604_Click(sender As Object, e As EventArgs) Handles Button604.Click
        If cli604 = 0 Then
            cli604 = 1
            Button604.BackColor = Color.Gold
        ElseIf cli604 = 1 Then
            cli604 = 0
            Button604.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Bold toggle for the Button450 font. Button450 reads this button's color when building its
    ''' starting font and rewrites both the field and the color after the dialog.
    ''' </summary>
    Private Sub Button449_Click(sender As Object, e As EventArgs) Handles Button449.Click
        If cli449 = 0 Then
            cli449 = 1
            Button449.BackColor = Color.Gold
        ElseIf cli449 = 1 Then
            cli449 = 0
            Button449.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Italic toggle for the Button450 font. It follows the same 0/1 flip and the same rewrite by
    ''' Button450.
    ''' </summary>
    Private Sub Button448_Click(sender As Object, e As EventArgs) Handles Button448.Click
        If cli448 = 0 Then
            cli448 = 1
            Button448.BackColor = Color.Gold
        ElseIf cli448 = 1 Then
            cli448 = 0
            Button448.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Underline toggle for the Button450 font, paired with cli447.
    ''' </summary>
    Private Sub Button447_Click(sender As Object, e As EventArgs) Handles Button447.Click
        If cli447 = 0 Then
            cli447 = 1
            Button447.BackColor = Color.Gold
        ElseIf cli447 = 1 Then
            cli447 = 0
            Button447.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Bold toggle for the Button429 font. Button429 reads its color and rewrites it from the
    ''' chosen font.
    ''' </summary>
    Private Sub Button428_Click(sender As Object, e As EventArgs) Handles Button428.Click
        If cli428 = 0 Then
            cli428 = 1
            Button428.BackColor = Color.Gold
        ElseIf cli428 = 1 Then
            cli428 = 0
            Button428.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Italic toggle for the Button429 font, paired with cli427.
    ''' </summary>
    Private Sub Button427_Click(sender As Object, e As EventArgs) Handles Button427.Click
        If cli427 = 0 Then
            cli427 = 1
            Button427.BackColor = Color.Gold
        ElseIf cli427 = 1 Then
            cli427 = 0
            Button427.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Underline toggle for the Button429 font, paired with cli426.
    ''' </summary>
    Private Sub Button426_Click(sender As Object, e As EventArgs) Handles Button426.Click
        If cli426 = 0 Then
            cli426 = 1
            Button426.BackColor = Color.Gold
        ElseIf cli426 = 1 Then
            cli426 = 0
            Button426.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Chooses value 1 in the group that Button425, Button424 and Button423 share through cli425.
    ''' As with the cli554 group, the click only takes effect when the current value is 1, 2 or 3.
    ''' </summary>
    Private Sub Button425_Click(sender As Object, e As EventArgs) Handles Button425.Click
        If cli425 = 1 Then
            cli425 = 1
            Button425.BackColor = Color.Gold
            Button424.BackColor = Color.Transparent
            Button423.BackColor = Color.Transparent
        ElseIf cli425 = 2 Then
            cli425 = 1
            Button425.BackColor = Color.Gold
            Button424.BackColor = Color.Transparent
            Button423.BackColor = Color.Transparent
        ElseIf cli425 = 3 Then
            cli425 = 1
            Button425.BackColor = Color.Gold
            Button424.BackColor = Color.Transparent
            Button423.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Chooses value 2 of the cli425 group, leaving Button424 as the only Gold button of the three.
    ''' </summary>
    Private Sub Button424_Click(sender As Object, e As EventArgs) Handles Button424.Click
        If cli425 = 1 Then
            cli425 = 2
            Button425.BackColor = Color.Transparent
            Button424.BackColor = Color.Gold
            Button423.BackColor = Color.Transparent
        ElseIf cli425 = 2 Then
            cli425 = 2
            Button425.BackColor = Color.Transparent
            Button424.BackColor = Color.Gold
            Button423.BackColor = Color.Transparent
        ElseIf cli425 = 3 Then
            cli425 = 2
            Button425.BackColor = Color.Transparent
            Button424.BackColor = Color.Gold
            Button423.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Chooses value 3 of the cli425 group. Every branch writes the same result, so clicking twice
    ''' changes nothing.
    ''' </summary>
    Private Sub Button423_Click(sender As Object, e As EventArgs) Handles Button423.Click
        If cli425 = 1 Then
            cli425 = 3
            Button425.BackColor = Color.Transparent
            Button424.BackColor = Color.Transparent
            Button423.BackColor = Color.Gold
        ElseIf cli425 = 2 Then
            cli425 = 3
            Button425.BackColor = Color.Transparent
            Button424.BackColor = Color.Transparent
            Button423.BackColor = Color.Gold
        ElseIf cli425 = 3 Then
            cli425 = 3
            Button425.BackColor = Color.Transparent
            Button424.BackColor = Color.Transparent
            Button423.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Chooses value 1 of the cli446 group, where Button446, Button445 and Button444 stand for 1, 2
    ''' and 3. A value outside 1 to 3 leaves everything unchanged.
    ''' </summary>
    Private Sub Button446_Click(sender As Object, e As EventArgs) Handles Button446.Click
        If cli446 = 1 Then
            cli446 = 1
            Button446.BackColor = Color.Gold
            Button445.BackColor = Color.Transparent
            Button444.BackColor = Color.Transparent
        ElseIf cli446 = 2 Then
            cli446 = 1
            Button446.BackColor = Color.Gold
            Button445.BackColor = Color.Transparent
            Button444.BackColor = Color.Transparent
        ElseIf cli446 = 3 Then
            cli446 = 1
            Button446.BackColor = Color.Gold
            Button445.BackColor = Color.Transparent
            Button444.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Chooses value 2 of the cli446 group and clears Button446 and Button444.
    ''' </summary>
    Private Sub Button445_Click(sender As Object, e As EventArgs) Handles Button445.Click
        If cli446 = 1 Then
            cli446 = 2
            Button446.BackColor = Color.Transparent
            Button445.BackColor = Color.Gold
            Button444.BackColor = Color.Transparent
        ElseIf cli446 = 2 Then
            cli446 = 2
            Button446.BackColor = Color.Transparent
            Button445.BackColor = Color.Gold
            Button444.BackColor = Color.Transparent
        ElseIf cli446 = 3 Then
            cli446 = 2
            Button446.BackColor = Color.Transparent
            Button445.BackColor = Color.Gold
            Button444.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Chooses value 3 of the cli446 group. Like its two partners, it only acts when cli446 already
    ''' holds 1, 2 or 3.
    ''' </summary>
    Private Sub Button444_Click(sender As Object, e As EventArgs) Handles Button444.Click
        If cli446 = 1 Then
            cli446 = 3
            Button446.BackColor = Color.Transparent
            Button445.BackColor = Color.Transparent
            Button444.BackColor = Color.Gold
        ElseIf cli446 = 2 Then
            cli446 = 3
            Button446.BackColor = Color.Transparent
            Button445.BackColor = Color.Transparent
            Button444.BackColor = Color.Gold
        ElseIf cli446 = 3 Then
            cli446 = 3
            Button446.BackColor = Color.Transparent
            Button445.BackColor = Color.Transparent
            Button444.BackColor = Color.Gold
        End If
    End Sub
End Class
