' Handles clicks on a settings form built from repeated groups of buttons. Four handlers let the
' user pick a font through the shared FontDialog1. Each one rebuilds the current font from a name
' label, a size label and three bold/italic/underline buttons, where a gold background marks a
' style as on. It shows the dialog, and on OK writes the chosen name, size and styles back to the
' labels, the buttons and a 1/0 flag per style. Six further sets of three handlers each act as a
' single-choice group: a counter field holds 1, 2 or 3 for the selected button, which is painted
' gold while the other two go transparent. Button colour is the state the font handlers read when
' they open, so the gold/transparent painting must stay in step with the flag fields.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing.Text
Partial Public Class Form184
    Inherits Form

    ''' <summary>
    ''' Font picker for the group shown in Label35 (family name) and Label34 (point size), with
    ''' Button63, Button62 and Button61 standing for bold, italic and underline. Button43_Click,
    ''' Button50_Click and Button57_Click repeat the same steps for their own labels, buttons and
    ''' flags, so a change here usually has to be made in all four.
    ''' </summary>
    Private Sub Button64_Click(sender As Object, e As EventArgs) Handles Button64.Click
        ' Any exception while building the font or showing the dialog lands in the Catch below and
        ' is reported in a message box, and nothing is rethrown. One example is size text that
        ' can't be read as a number.
        Try
            ' Every gold button adds its style to the dialog's starting font. If Button63 and
            ' Button62 are both gold, the dialog opens bold italic.
            Dim gd As FontStyle
            ' The chain keeps only the first gold style it meets, and the two lines after it add
            ' italic and underline again. Or-ing a flag that is already set changes nothing, so
            ' with only Button62 gold the result is plain Italic, and with all three gold it is
            ' Bold, Italic and Underline.
            If Button63.BackColor = Color.Gold Then
                gd = FontStyle.Bold
            ElseIf Button62.BackColor = Color.Gold Then
                gd = FontStyle.Italic
            ElseIf Button61.BackColor = Color.Gold Then
                gd = FontStyle.Underline
            Else
                gd = FontStyle.Regular
            End If
            If Button62.BackColor = Color.Gold Then gd = gd Or FontStyle.Italic
            If Button61.BackColor = Color.Gold Then gd = gd Or FontStyle.Underline
            ' If either label is blank or only spaces, the dialog starts at Arial 12 regular and
            ' the style buttons are ignored, even when some of them are gold.
            If Label35.Text.Trim = "" Or Label34.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' Label34.Text is a string passed where the Font constructor expects a number, so
                ' it is converted implicitly. Text such as 10.5 gives a 10.5 point font, while
                ' text that isn't numeric throws and goes to the Catch.
                FontDialog1.Font = New Font(Label35.Text, Label34.Text, gd, GraphicsUnit.Point)
            End If
            ' These bounds limit the sizes the user can choose in the dialog to 8 through 18
            ' points. The starting font built above is passed in as it is.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' On Cancel the handler returns before touching the labels, buttons or flags, so the
            ' previous font settings stay exactly as they were.
            If FontDialog1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            ' Name and Size come from the font the dialog returns. The Single size is turned back
            ' into text for the label, so picking 14 leaves 14 in Label34, ready to be converted
            ' again by the constructor above on the next click.
            Label35.Text = FontDialog1.Font.Name
            Label34.Text = FontDialog1.Font.Size
            ' Each style is written twice: the flag gets 1 or 0 and the button gets gold or
            ' transparent. The next click of Button64 reads only the colour, so both must change
            ' together to stay consistent.
            If FontDialog1.Font.Bold Then
                cli63 = 1
                Button63.BackColor = Color.Gold
            Else
                cli63 = 0
                Button63.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli62 = 1
                Button62.BackColor = Color.Gold
            Else
                cli62 = 0
                Button62.BackColor = Color.Transparent
            End If
            ' Underline is compared with True explicitly while Bold and Italic are not. The effect
            ' is the same, since each property is a Boolean.
            If FontDialog1.Font.Underline = True Then
                cli61 = 1
                Button61.BackColor = Color.Gold
            Else
                cli61 = 0
                Button61.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            ' Each font handler uses a different caption code, A4352 to A4355 across the four, so
            ' the message shows which group raised it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4352")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button64_Click, working on Label26 for the name, Label25 for the size, and
    ''' Button42, Button41 and Button40 for bold, italic and underline, with flags cli42, cli41 and
    ''' cli40.
    ''' </summary>
    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click
        Try
            Dim gd As FontStyle
            ' With Button42 and Button40 gold and Button41 transparent, the chain gives Bold. The
            ' italic line then adds nothing and the underline line adds Underline, so the dialog
            ' opens bold underlined.
            If Button42.BackColor = Color.Gold Then
                gd = FontStyle.Bold
            ElseIf Button41.BackColor = Color.Gold Then
                gd = FontStyle.Italic
            ElseIf Button40.BackColor = Color.Gold Then
                gd = FontStyle.Underline
            Else
                gd = FontStyle.Regular
            End If
            If Button41.BackColor = Color.Gold Then gd = gd Or FontStyle.Italic
            If Button40.BackColor = Color.Gold Then gd = gd Or FontStyle.Underline
            ' A blank name or size label means there is no font to rebuild, so the dialog opens at
            ' Arial 12 regular whatever colour the three style buttons have.
            If Label26.Text.Trim = "" Or Label25.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label26.Text, Label25.Text, gd, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Cancelling leaves Label26, Label25, the three buttons and their flags unchanged.
            If FontDialog1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            Label26.Text = FontDialog1.Font.Name
            Label25.Text = FontDialog1.Font.Size
            ' Flags and colours are set from the returned font, not from the buttons' previous
            ' colours. A style the user turns off in the dialog is therefore cleared here as well.
            If FontDialog1.Font.Bold Then
                cli42 = 1
                Button42.BackColor = Color.Gold
            Else
                cli42 = 0
                Button42.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli41 = 1
                Button41.BackColor = Color.Gold
            Else
                cli41 = 0
                Button41.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Underline = True Then
                cli40 = 1
                Button40.BackColor = Color.Gold
            Else
                cli40 = 0
                Button40.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            ' Caption code A4353 marks errors from this group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4353")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button64_Click for Label29 (name) and Label28 (size), with Button49, Button48
    ''' and Button47 as bold, italic and underline, and flags cli49, cli48 and cli47.
    ''' </summary>
    Private Sub Button50_Click(sender As Object, e As EventArgs) Handles Button50.Click
        Try
            Dim gd As FontStyle
            ' With only Button47 gold, both earlier tests fail and the chain sets Underline. The
            ' two Or lines then add nothing more, so the dialog opens underlined only.
            If Button49.BackColor = Color.Gold Then
                gd = FontStyle.Bold
            ElseIf Button48.BackColor = Color.Gold Then
                gd = FontStyle.Italic
            ElseIf Button47.BackColor = Color.Gold Then
                gd = FontStyle.Underline
            Else
                gd = FontStyle.Regular
            End If
            If Button48.BackColor = Color.Gold Then gd = gd Or FontStyle.Italic
            If Button47.BackColor = Color.Gold Then gd = gd Or FontStyle.Underline
            ' Trim means a size label holding only spaces counts as blank, giving the Arial 12
            ' fallback instead of a failed conversion.
            If Label29.Text.Trim = "" Or Label28.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label29.Text, Label28.Text, gd, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Returning here on Cancel keeps the group's stored font exactly as before the click.
            If FontDialog1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            ' The returned name and size replace the label text, and that text is the input the
            ' next click converts back into a font.
            Label29.Text = FontDialog1.Font.Name
            Label28.Text = FontDialog1.Font.Size
            If FontDialog1.Font.Bold Then
                cli49 = 1
                Button49.BackColor = Color.Gold
            Else
                cli49 = 0
                Button49.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli48 = 1
                Button48.BackColor = Color.Gold
            Else
                cli48 = 0
                Button48.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Underline = True Then
                cli47 = 1
                Button47.BackColor = Color.Gold
            Else
                cli47 = 0
                Button47.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            ' Caption code A4354 marks errors from this group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4354")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button64_Click for Label32 (name) and Label31 (size), with Button56, Button55
    ''' and Button54 as bold, italic and underline, and flags cli56, cli55 and cli54.
    ''' </summary>
    Private Sub Button57_Click(sender As Object, e As EventArgs) Handles Button57.Click
        Try
            Dim gd As FontStyle
            ' With none of the three buttons gold, every test fails and the style is Regular, so
            ' the dialog opens with a plain version of the stored font.
            If Button56.BackColor = Color.Gold Then
                gd = FontStyle.Bold
            ElseIf Button55.BackColor = Color.Gold Then
                gd = FontStyle.Italic
            ElseIf Button54.BackColor = Color.Gold Then
                gd = FontStyle.Underline
            Else
                gd = FontStyle.Regular
            End If
            If Button55.BackColor = Color.Gold Then gd = gd Or FontStyle.Italic
            If Button54.BackColor = Color.Gold Then gd = gd Or FontStyle.Underline
            ' Both labels must hold text for the stored font to be rebuilt; otherwise Arial 12
            ' regular is used.
            If Label32.Text.Trim = "" Or Label31.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label32.Text, Label31.Text, gd, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Cancel exits before any of the label, button or flag updates below.
            If FontDialog1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            ' The name and size labels are overwritten only after OK, from the font the dialog
            ' returns.
            Label32.Text = FontDialog1.Font.Name
            Label31.Text = FontDialog1.Font.Size
            If FontDialog1.Font.Bold Then
                cli56 = 1
                Button56.BackColor = Color.Gold
            Else
                cli56 = 0
                Button56.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli55 = 1
                Button55.BackColor = Color.Gold
            Else
                cli55 = 0
                Button55.BackColor = Color.Transparent
            End If
            ' Underline updates cli54 and Button54 together, the last of the three style pairs
            ' written for this group.
            If FontDialog1.Font.Underline = True Then
                cli54 = 1
                Button54.BackColor = Color.Gold
            Else
                cli54 = 0
                Button54.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            ' Caption code A4355 marks errors from this group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4355")
        End Try
    End Sub

    ''' <summary>
    ''' Selects choice 1 in a single-choice group of Button102, Button101 and Button2, whose
    ''' selection cli102 holds as 1, 2 or 3. Button102 is painted gold and the other two are
    ''' cleared.
    ''' </summary>
    Private Sub Button102_Click(sender As Object, e As EventArgs) Handles Button102.Click
        ' All three branches do the same thing, so the result doesn't depend on the previous
        ' choice. When cli102 holds any value other than 1, 2 or 3, no branch matches and the
        ' click changes nothing.
        If cli102 = 1 Then
            cli102 = 1
            Button102.BackColor = Color.Gold
            Button101.BackColor = Color.Transparent
            Button2.BackColor = Color.Transparent
        ElseIf cli102 = 2 Then
            cli102 = 1
            Button102.BackColor = Color.Gold
            Button101.BackColor = Color.Transparent
            Button2.BackColor = Color.Transparent
        ElseIf cli102 = 3 Then
            cli102 = 1
            Button102.BackColor = Color.Gold
            Button101.BackColor = Color.Transparent
            Button2.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 2. For example, with cli102 at 3 and Button2 gold, a click sets cli102 to 2,
    ''' paints Button101 gold and clears Button102 and Button2.
    ''' </summary>
    Private Sub Button101_Click(sender As Object, e As EventArgs) Handles Button101.Click
        If cli102 = 1 Then
            cli102 = 2
            Button102.BackColor = Color.Transparent
            Button101.BackColor = Color.Gold
            Button2.BackColor = Color.Transparent
        ElseIf cli102 = 2 Then
            cli102 = 2
            Button102.BackColor = Color.Transparent
            Button101.BackColor = Color.Gold
            Button2.BackColor = Color.Transparent
        ElseIf cli102 = 3 Then
            cli102 = 2
            Button102.BackColor = Color.Transparent
            Button101.BackColor = Color.Gold
            Button2.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 3. Clearing both other buttons each time keeps exactly one button of the
    ''' group gold.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If cli102 = 1 Then
            cli102 = 3
            Button102.BackColor = Color.Transparent
            Button101.BackColor = Color.Transparent
            Button2.BackColor = Color.Gold
        ElseIf cli102 = 2 Then
            cli102 = 3
            Button102.BackColor = Color.Transparent
            Button101.BackColor = Color.Transparent
            Button2.BackColor = Color.Gold
        ElseIf cli102 = 3 Then
            cli102 = 3
            Button102.BackColor = Color.Transparent
            Button101.BackColor = Color.Transparent
            Button2.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 1 in the group of Button4, Button3 and Button1, with the selection kept in
    ''' cli4 as 1, 2 or 3. A cli4 value outside that range leaves the click without effect.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If cli4 = 1 Then
            cli4 = 1
            Button4.BackColor = Color.Gold
            Button3.BackColor = Color.Transparent
            Button1.BackColor = Color.Transparent
        ElseIf cli4 = 2 Then
            cli4 = 1
            Button4.BackColor = Color.Gold
            Button3.BackColor = Color.Transparent
            Button1.BackColor = Color.Transparent
        ElseIf cli4 = 3 Then
            cli4 = 1
            Button4.BackColor = Color.Gold
            Button3.BackColor = Color.Transparent
            Button1.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 2 in the cli4 group: cli4 becomes 2, Button3 turns gold, and Button4 and
    ''' Button1 are cleared, whichever of the three was selected before.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If cli4 = 1 Then
            cli4 = 2
            Button4.BackColor = Color.Transparent
            Button3.BackColor = Color.Gold
            Button1.BackColor = Color.Transparent
        ElseIf cli4 = 2 Then
            cli4 = 2
            Button4.BackColor = Color.Transparent
            Button3.BackColor = Color.Gold
            Button1.BackColor = Color.Transparent
        ElseIf cli4 = 3 Then
            cli4 = 2
            Button4.BackColor = Color.Transparent
            Button3.BackColor = Color.Gold
            Button1.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 3 in the cli4 group. For example, from cli4 equal to 1, the click sets it to
    ''' 3 and moves the gold from Button4 to Button1.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If cli4 = 1 Then
            cli4 = 3
            Button4.BackColor = Color.Transparent
            Button3.BackColor = Color.Transparent
            Button1.BackColor = Color.Gold
        ElseIf cli4 = 2 Then
            cli4 = 3
            Button4.BackColor = Color.Transparent
            Button3.BackColor = Color.Transparent
            Button1.BackColor = Color.Gold
        ElseIf cli4 = 3 Then
            cli4 = 3
            Button4.BackColor = Color.Transparent
            Button3.BackColor = Color.Transparent
            Button1.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 1 in the group of Button11, Button10 and Button9, whose selection is held in
    ''' cli11 as 1, 2 or 3. Button11 turns gold only when cli11 already holds one of those values.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If cli11 = 1 Then
            cli11 = 1
            Button11.BackColor = Color.Gold
            Button10.BackColor = Color.Transparent
            Button9.BackColor = Color.Transparent
        ElseIf cli11 = 2 Then
            cli11 = 1
            Button11.BackColor = Color.Gold
            Button10.BackColor = Color.Transparent
            Button9.BackColor = Color.Transparent
        ElseIf cli11 = 3 Then
            cli11 = 1
            Button11.BackColor = Color.Gold
            Button10.BackColor = Color.Transparent
            Button9.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 2 in the cli11 group, making Button10 the only gold button of the three.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If cli11 = 1 Then
            cli11 = 2
            Button11.BackColor = Color.Transparent
            Button10.BackColor = Color.Gold
            Button9.BackColor = Color.Transparent
        ElseIf cli11 = 2 Then
            cli11 = 2
            Button11.BackColor = Color.Transparent
            Button10.BackColor = Color.Gold
            Button9.BackColor = Color.Transparent
        ElseIf cli11 = 3 Then
            cli11 = 2
            Button11.BackColor = Color.Transparent
            Button10.BackColor = Color.Gold
            Button9.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 3 in the cli11 group. Clicking it again while already selected rewrites the
    ''' same value and colours, so repeated clicks are harmless.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If cli11 = 1 Then
            cli11 = 3
            Button11.BackColor = Color.Transparent
            Button10.BackColor = Color.Transparent
            Button9.BackColor = Color.Gold
        ElseIf cli11 = 2 Then
            cli11 = 3
            Button11.BackColor = Color.Transparent
            Button10.BackColor = Color.Transparent
            Button9.BackColor = Color.Gold
        ElseIf cli11 = 3 Then
            cli11 = 3
            Button11.BackColor = Color.Transparent
            Button10.BackColor = Color.Transparent
            Button9.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 1 in the group of Button18, Button17 and Button16, tracked by cli18 as 1, 2
    ''' or 3. Any other value in cli18 makes this click do nothing.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        If cli18 = 1 Then
            cli18 = 1
            Button18.BackColor = Color.Gold
            Button17.BackColor = Color.Transparent
            Button16.BackColor = Color.Transparent
        ElseIf cli18 = 2 Then
            cli18 = 1
            Button18.BackColor = Color.Gold
            Button17.BackColor = Color.Transparent
            Button16.BackColor = Color.Transparent
        ElseIf cli18 = 3 Then
            cli18 = 1
            Button18.BackColor = Color.Gold
            Button17.BackColor = Color.Transparent
            Button16.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 2 in the cli18 group: cli18 becomes 2 and only Button17 stays gold.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        If cli18 = 1 Then
            cli18 = 2
            Button18.BackColor = Color.Transparent
            Button17.BackColor = Color.Gold
            Button16.BackColor = Color.Transparent
        ElseIf cli18 = 2 Then
            cli18 = 2
            Button18.BackColor = Color.Transparent
            Button17.BackColor = Color.Gold
            Button16.BackColor = Color.Transparent
        ElseIf cli18 = 3 Then
            cli18 = 2
            Button18.BackColor = Color.Transparent
            Button17.BackColor = Color.Gold
            Button16.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 3 in the cli18 group. For example, from cli18 equal to 2, the gold moves from
    ''' Button17 to Button16 and cli18 becomes 3.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        If cli18 = 1 Then
            cli18 = 3
            Button18.BackColor = Color.Transparent
            Button17.BackColor = Color.Transparent
            Button16.BackColor = Color.Gold
        ElseIf cli18 = 2 Then
            cli18 = 3
            Button18.BackColor = Color.Transparent
            Button17.BackColor = Color.Transparent
            Button16.BackColor = Color.Gold
        ElseIf cli18 = 3 Then
            cli18 = 3
            Button18.BackColor = Color.Transparent
            Button17.BackColor = Color.Transparent
            Button16.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 1 in the group of Button25, Button24 and Button23, tracked by cli25 as 1, 2
    ''' or 3. Any other starting value leaves the buttons and cli25 unchanged.
    ''' </summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        If cli25 = 1 Then
            cli25 = 1
            Button25.BackColor = Color.Gold
            Button24.BackColor = Color.Transparent
            Button23.BackColor = Color.Transparent
        ElseIf cli25 = 2 Then
            cli25 = 1
            Button25.BackColor = Color.Gold
            Button24.BackColor = Color.Transparent
            Button23.BackColor = Color.Transparent
        ElseIf cli25 = 3 Then
            cli25 = 1
            Button25.BackColor = Color.Gold
            Button24.BackColor = Color.Transparent
            Button23.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 2 in the cli25 group, painting Button24 gold and clearing Button25 and
    ''' Button23.
    ''' </summary>
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        If cli25 = 1 Then
            cli25 = 2
            Button25.BackColor = Color.Transparent
            Button24.BackColor = Color.Gold
            Button23.BackColor = Color.Transparent
        ElseIf cli25 = 2 Then
            cli25 = 2
            Button25.BackColor = Color.Transparent
            Button24.BackColor = Color.Gold
            Button23.BackColor = Color.Transparent
        ElseIf cli25 = 3 Then
            cli25 = 2
            Button25.BackColor = Color.Transparent
            Button24.BackColor = Color.Gold
            Button23.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 3 in the cli25 group, so cli25 ends at 3 with Button23 as the only gold
    ''' button.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        If cli25 = 1 Then
            cli25 = 3
            Button25.BackColor = Color.Transparent
            Button24.BackColor = Color.Transparent
            Button23.BackColor = Color.Gold
        ElseIf cli25 = 2 Then
            cli25 = 3
            Button25.BackColor = Color.Transparent
            Button24.BackColor = Color.Transparent
            Button23.BackColor = Color.Gold
        ElseIf cli25 = 3 Then
            cli25 = 3
            Button25.BackColor = Color.Transparent
            Button24.BackColor = Color.Transparent
            Button23.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 1 in the group of Button32, Button31 and Button30, tracked by cli32 as 1, 2
    ''' or 3. Like the other groups, it acts only when cli32 is already in that range.
    ''' </summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        If cli32 = 1 Then
            cli32 = 1
            Button32.BackColor = Color.Gold
            Button31.BackColor = Color.Transparent
            Button30.BackColor = Color.Transparent
        ElseIf cli32 = 2 Then
            cli32 = 1
            Button32.BackColor = Color.Gold
            Button31.BackColor = Color.Transparent
            Button30.BackColor = Color.Transparent
        ElseIf cli32 = 3 Then
            cli32 = 1
            Button32.BackColor = Color.Gold
            Button31.BackColor = Color.Transparent
            Button30.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 2 in the cli32 group: Button31 turns gold and cli32 becomes 2 from any of the
    ''' three previous choices.
    ''' </summary>
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        If cli32 = 1 Then
            cli32 = 2
            Button32.BackColor = Color.Transparent
            Button31.BackColor = Color.Gold
            Button30.BackColor = Color.Transparent
        ElseIf cli32 = 2 Then
            cli32 = 2
            Button32.BackColor = Color.Transparent
            Button31.BackColor = Color.Gold
            Button30.BackColor = Color.Transparent
        ElseIf cli32 = 3 Then
            cli32 = 2
            Button32.BackColor = Color.Transparent
            Button31.BackColor = Color.Gold
            Button30.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects choice 3 in the cli32 group. For example, from cli32 equal to 1, the gold moves from
    ''' Button32 to Button30 and cli32 becomes 3.
    ''' </summary>
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        If cli32 = 1 Then
            cli32 = 3
            Button32.BackColor = Color.Transparent
            Button31.BackColor = Color.Transparent
            Button30.BackColor = Color.Gold
        ElseIf cli32 = 2 Then
            cli32 = 3
            Button32.BackColor = Color.Transparent
            Button31.BackColor = Color.Transparent
            Button30.BackColor = Color.Gold
        ElseIf cli32 = 3 Then
            cli32 = 3
            Button32.BackColor = Color.Transparent
            Button31.BackColor = Color.Transparent
            Button30.BackColor = Color.Gold
        End If
    End Sub

End Class
