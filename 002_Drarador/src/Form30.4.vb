' Handles the clicks on one form's style toggle buttons and font picker buttons. Each toggle flips
' its integer flag between 0 and 1 and paints itself Gold when on, Transparent when off. Each of
' the seven picker handlers builds a FontStyle from the Gold colour of its three toggles (bold,
' italic, underline), seeds FontDialog1 with a font family name and point size read from a pair of
' labels, and shows the dialog. On OK it writes the chosen name and size back into those labels
' and sets the three toggles, both flag and colour, from the chosen font. The pickers read only
' BackColor, never the flags, so the colour is the state that counts.
Imports System.Drawing.Printing
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button31 is also the underline toggle that Button34_Click reads and rewrites, so a click
    ''' here changes the style that the next Button34 dialog opens with.
    ''' </summary>
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        ' ElseIf rather than two separate If blocks: with separate tests, setting the flag to 1
        ' would meet the second test at once and reset it to 0. A flag holding any value other
        ' than 0 or 1 matches neither branch, and the click changes nothing.
        If cli31 = 0 Then
            cli31 = 1
            ' Gold is the on-marker that the picker handlers compare against, so only these two
            ' colours should be assigned here.
            Button31.BackColor = Color.Gold
        ElseIf cli31 = 1 Then
            cli31 = 0
            Button31.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' The same two-state flip as Button31: cli37 and Button37's colour change together, so the
    ''' flag and the colour stay in step.
    ''' </summary>
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        If cli37 = 0 Then
            cli37 = 1
            Button37.BackColor = Color.Gold
        ElseIf cli37 = 1 Then
            cli37 = 0
            Button37.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Each toggle handler touches only its own flag and its own button, so clicks on different
    ''' toggles never affect each other.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        If cli36 = 0 Then
            cli36 = 1
            Button36.BackColor = Color.Gold
        ElseIf cli36 = 1 Then
            cli36 = 0
            Button36.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        If cli35 = 0 Then
            cli35 = 1
            Button35.BackColor = Color.Gold
        ElseIf cli35 = 1 Then
            cli35 = 0
            Button35.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Flip for Button41: from 0 to 1 with Gold, and from 1 back to 0 with Transparent.
    ''' </summary>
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
    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        If cli39 = 0 Then
            cli39 = 1
            Button39.BackColor = Color.Gold
        ElseIf cli39 = 1 Then
            cli39 = 0
            Button39.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Button45 toggle. A second click restores the starting colour only if the flag started at 0
    ''' or 1.
    ''' </summary>
    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles Button45.Click
        If cli45 = 0 Then
            cli45 = 1
            Button45.BackColor = Color.Gold
        ElseIf cli45 = 1 Then
            cli45 = 0
            Button45.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        If cli44 = 0 Then
            cli44 = 1
            Button44.BackColor = Color.Gold
        ElseIf cli44 = 1 Then
            cli44 = 0
            Button44.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click
        If cli43 = 0 Then
            cli43 = 1
            Button43.BackColor = Color.Gold
        ElseIf cli43 = 1 Then
            cli43 = 0
            Button43.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Button49 toggle. It keeps the same flag/colour pairing as the others, so code that tests the
    ''' colour and code that tests cli49 agree.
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
    ''' Button53 toggle. Two-state flip like the others.
    ''' </summary>
    Private Sub Button53_Click(sender As Object, e As EventArgs) Handles Button53.Click
        If cli53 = 0 Then
            cli53 = 1
            Button53.BackColor = Color.Gold
        ElseIf cli53 = 1 Then
            cli53 = 0
            Button53.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        If cli52 = 0 Then
            cli52 = 1
            Button52.BackColor = Color.Gold
        ElseIf cli52 = 1 Then
            cli52 = 0
            Button52.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        If cli51 = 0 Then
            cli51 = 1
            Button51.BackColor = Color.Gold
        ElseIf cli51 = 1 Then
            cli51 = 0
            Button51.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Button57 toggle. Two-state flip like the others.
    ''' </summary>
    Private Sub Button57_Click(sender As Object, e As EventArgs) Handles Button57.Click
        If cli57 = 0 Then
            cli57 = 1
            Button57.BackColor = Color.Gold
        ElseIf cli57 = 1 Then
            cli57 = 0
            Button57.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub Button56_Click(sender As Object, e As EventArgs) Handles Button56.Click
        If cli56 = 0 Then
            cli56 = 1
            Button56.BackColor = Color.Gold
        ElseIf cli56 = 1 Then
            cli56 = 0
            Button56.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Button55 toggle. It is the last of the plain toggles before the font picker handlers.
    ''' </summary>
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
    ''' Picker for the first group: Button9, Button8 and Button7 supply bold, italic and underline.
    ''' Label20 holds the family name and Label13 the size. All three toggles are rewritten only
    ''' after the user accepts the dialog.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Try
            Dim sf As System.Drawing.FontStyle
            ' Every gold button adds its style to the one passed to the dialog. For example, if
            ' both Button9 and Button8 are gold, the dialog opens with Bold and Italic.
            If Button9.BackColor = Color.Gold Then
                sf = FontStyle.Bold
            ElseIf Button8.BackColor = Color.Gold Then
                sf = FontStyle.Italic
            ElseIf Button7.BackColor = Color.Gold Then
                sf = FontStyle.Underline
            Else
                sf = FontStyle.Regular
            End If
            If Button8.BackColor = Color.Gold Then sf = sf Or FontStyle.Italic
            If Button7.BackColor = Color.Gold Then sf = sf Or FontStyle.Underline
            ' Or evaluates both sides. If either label is blank after trimming, the dialog opens
            ' with Arial 12 Regular and the toggles' style is ignored.
            If Label20.Text.Trim = "" Or Label13.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular)
            Else
                ' CSng parses by the current culture. Size text that is not a number, such as
                ' "12pt", throws before the dialog opens, and the Catch reports it.
                FontDialog1.Font = New Font(Label20.Text, CSng(Label13.Text), sf)
            End If
            ' The dialog lets the user pick only sizes from 8 through 18 points, so a size written
            ' back to Label13 lies in that range.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Returning on Cancel leaves both labels and all three toggles exactly as they were
            ' before the click.
            If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Label20.Text = FontDialog1.Font.Name
            ' CStr formats with the current culture, the same culture CSng reads with on the next
            ' open, so a size such as 10.5 survives the round trip through the label.
            Label13.Text = CStr(FontDialog1.Font.Size)
            ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
            ' other style flags (italic, underline, strikeout) it also has.
            If FontDialog1.Font.Bold Then
                cli9 = 1
                Button9.BackColor = Color.Gold
            Else
                cli9 = 0
                Button9.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli8 = 1
                Button8.BackColor = Color.Gold
            Else
                cli8 = 0
                Button8.BackColor = Color.Transparent
            End If
            ' The Strikeout flag is never read. The toggles mirror only bold, italic and
            ' underline, so a strikeout chosen in the dialog does not reach them.
            If FontDialog1.Font.Underline = True Then
                cli7 = 1
                Button7.BackColor = Color.Gold
            Else
                cli7 = 0
                Button7.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            ' Each picker shows its own code in the message title (A2690 through A2696), so a
            ' reported message can be traced to the button that raised it.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2690")
        End Try
    End Sub
    ''' <summary>
    ''' Picker for the second group: Button13, Button12 and Button11 supply bold, italic and
    ''' underline. Label23 holds the family name and Label22 the size. It follows the same steps as
    ''' Button10_Click.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Try
            Dim sf As System.Drawing.FontStyle
            If Button13.BackColor = Color.Gold Then
                sf = FontStyle.Bold
            ElseIf Button12.BackColor = Color.Gold Then
                sf = FontStyle.Italic
            ElseIf Button11.BackColor = Color.Gold Then
                sf = FontStyle.Underline
            Else
                sf = FontStyle.Regular
            End If
            If Button12.BackColor = Color.Gold Then sf = sf Or FontStyle.Italic
            If Button11.BackColor = Color.Gold Then sf = sf Or FontStyle.Underline
            ' Either label blank gives the Arial 12 Regular start, the same fallback as the first
            ' group.
            If Label23.Text.Trim = "" Or Label22.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular)
            Else
                ' A family name or size the Font constructor rejects throws here and goes to the
                ' Catch below.
                FontDialog1.Font = New Font(Label23.Text, CSng(Label22.Text), sf)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Cancel leaves Label23, Label22 and all three toggles unchanged.
            If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Label23.Text = FontDialog1.Font.Name
            Label22.Text = CStr(FontDialog1.Font.Size)
            ' Each flag is set in the same branch as its colour, keeping the two consistent for
            ' the toggle handlers.
            If FontDialog1.Font.Bold Then
                cli13 = 1
                Button13.BackColor = Color.Gold
            Else
                cli13 = 0
                Button13.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli12 = 1
                Button12.BackColor = Color.Gold
            Else
                cli12 = 0
                Button12.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Underline = True Then
                cli11 = 1
                Button11.BackColor = Color.Gold
            Else
                cli11 = 0
                Button11.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2691")
        End Try
    End Sub
    ''' <summary>
    ''' Picker for the third group: Button17, Button16 and Button15 supply bold, italic and
    ''' underline. Label25 holds the family name and Label24 the size.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Try
            Dim sf As System.Drawing.FontStyle
            If Button17.BackColor = Color.Gold Then
                sf = FontStyle.Bold
            ElseIf Button16.BackColor = Color.Gold Then
                sf = FontStyle.Italic
            ElseIf Button15.BackColor = Color.Gold Then
                sf = FontStyle.Underline
            Else
                sf = FontStyle.Regular
            End If
            If Button16.BackColor = Color.Gold Then sf = sf Or FontStyle.Italic
            If Button15.BackColor = Color.Gold Then sf = sf Or FontStyle.Underline
            ' Either label blank gives the Arial 12 Regular start.
            If Label25.Text.Trim = "" Or Label24.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular)
            Else
                FontDialog1.Font = New Font(Label25.Text, CSng(Label24.Text), sf)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Label25.Text = FontDialog1.Font.Name
            ' The size is written back as current-culture text, ready for CSng on the next open.
            Label24.Text = CStr(FontDialog1.Font.Size)
            If FontDialog1.Font.Bold Then
                cli17 = 1
                Button17.BackColor = Color.Gold
            Else
                cli17 = 0
                Button17.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli16 = 1
                Button16.BackColor = Color.Gold
            Else
                cli16 = 0
                Button16.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Underline = True Then
                cli15 = 1
                Button15.BackColor = Color.Gold
            Else
                cli15 = 0
                Button15.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2692")
        End Try
    End Sub
    ''' <summary>
    ''' Picker for the fourth group: Button21, Button20 and Button19 supply bold, italic and
    ''' underline. Label27 holds the family name and Label26 the size.
    ''' </summary>
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Try
            Dim sf As System.Drawing.FontStyle
            If Button21.BackColor = Color.Gold Then
                sf = FontStyle.Bold
            ElseIf Button20.BackColor = Color.Gold Then
                sf = FontStyle.Italic
            ElseIf Button19.BackColor = Color.Gold Then
                sf = FontStyle.Underline
            Else
                sf = FontStyle.Regular
            End If
            If Button20.BackColor = Color.Gold Then sf = sf Or FontStyle.Italic
            If Button19.BackColor = Color.Gold Then sf = sf Or FontStyle.Underline
            If Label27.Text.Trim = "" Or Label26.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular)
            Else
                FontDialog1.Font = New Font(Label27.Text, CSng(Label26.Text), sf)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Label27.Text = FontDialog1.Font.Name
            Label26.Text = CStr(FontDialog1.Font.Size)
            ' Bold is read as a single flag, so a Bold Italic result turns on both Button21 and
            ' Button20.
            If FontDialog1.Font.Bold Then
                cli21 = 1
                Button21.BackColor = Color.Gold
            Else
                cli21 = 0
                Button21.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli20 = 1
                Button20.BackColor = Color.Gold
            Else
                cli20 = 0
                Button20.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Underline = True Then
                cli19 = 1
                Button19.BackColor = Color.Gold
            Else
                cli19 = 0
                Button19.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2693")
        End Try
    End Sub
    ''' <summary>
    ''' Picker for the fifth group: Button25, Button24 and Button23 supply bold, italic and
    ''' underline. Label29 holds the family name and Label28 the size.
    ''' </summary>
    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        Try
            Dim sf As System.Drawing.FontStyle
            If Button25.BackColor = Color.Gold Then
                sf = FontStyle.Bold
            ElseIf Button24.BackColor = Color.Gold Then
                sf = FontStyle.Italic
            ElseIf Button23.BackColor = Color.Gold Then
                sf = FontStyle.Underline
            Else
                sf = FontStyle.Regular
            End If
            If Button24.BackColor = Color.Gold Then sf = sf Or FontStyle.Italic
            If Button23.BackColor = Color.Gold Then sf = sf Or FontStyle.Underline
            ' Either label blank gives the Arial 12 Regular start.
            If Label29.Text.Trim = "" Or Label28.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular)
            Else
                FontDialog1.Font = New Font(Label29.Text, CSng(Label28.Text), sf)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Label29.Text = FontDialog1.Font.Name
            Label28.Text = CStr(FontDialog1.Font.Size)
            ' These three toggles are fully overwritten from the accepted font, so any toggle
            ' changes made before opening are replaced by the dialog's result.
            If FontDialog1.Font.Bold Then
                cli25 = 1
                Button25.BackColor = Color.Gold
            Else
                cli25 = 0
                Button25.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli24 = 1
                Button24.BackColor = Color.Gold
            Else
                cli24 = 0
                Button24.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Underline = True Then
                cli23 = 1
                Button23.BackColor = Color.Gold
            Else
                cli23 = 0
                Button23.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2694")
        End Try
    End Sub
    ''' <summary>
    ''' Picker for the sixth group: Button29, Button28 and Button27 supply bold, italic and
    ''' underline. Label31 holds the family name and Label30 the size.
    ''' </summary>
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Try
            Dim sf As System.Drawing.FontStyle
            If Button29.BackColor = Color.Gold Then
                sf = FontStyle.Bold
            ElseIf Button28.BackColor = Color.Gold Then
                sf = FontStyle.Italic
            ElseIf Button27.BackColor = Color.Gold Then
                sf = FontStyle.Underline
            Else
                sf = FontStyle.Regular
            End If
            If Button28.BackColor = Color.Gold Then sf = sf Or FontStyle.Italic
            If Button27.BackColor = Color.Gold Then sf = sf Or FontStyle.Underline
            ' Either label blank gives the Arial 12 Regular start.
            If Label31.Text.Trim = "" Or Label30.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular)
            Else
                FontDialog1.Font = New Font(Label31.Text, CSng(Label30.Text), sf)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Label31.Text = FontDialog1.Font.Name
            Label30.Text = CStr(FontDialog1.Font.Size)
            If FontDialog1.Font.Bold Then
                cli29 = 1
                Button29.BackColor = Color.Gold
            Else
                cli29 = 0
                Button29.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli28 = 1
                Button28.BackColor = Color.Gold
            Else
                cli28 = 0
                Button28.BackColor = Color.Transparent
            End If
            ' Underline is compared with True here, which tests the same Boolean as the bare Bold
            ' and Italic checks above.
            If FontDialog1.Font.Underline = True Then
                cli27 = 1
                Button27.BackColor = Color.Gold
            Else
                cli27 = 0
                Button27.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2695")
        End Try
    End Sub
    ''' <summary>
    ''' Picker for the seventh group: Button33, Button32 and Button31 supply bold, italic and
    ''' underline. Label33 holds the family name and Label32 the size. Button31 is the toggle whose
    ''' click handler opens this file.
    ''' </summary>
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Try
            Dim sf As System.Drawing.FontStyle
            If Button33.BackColor = Color.Gold Then
                sf = FontStyle.Bold
            ElseIf Button32.BackColor = Color.Gold Then
                sf = FontStyle.Italic
            ElseIf Button31.BackColor = Color.Gold Then
                sf = FontStyle.Underline
            Else
                sf = FontStyle.Regular
            End If
            If Button32.BackColor = Color.Gold Then sf = sf Or FontStyle.Italic
            ' Button31 is read by colour, so a click on Button31_Click that turned it Gold adds
            ' Underline here.
            If Button31.BackColor = Color.Gold Then sf = sf Or FontStyle.Underline
            ' Either label blank gives the Arial 12 Regular start.
            If Label33.Text.Trim = "" Or Label32.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular)
            Else
                FontDialog1.Font = New Font(Label33.Text, CSng(Label32.Text), sf)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Label33.Text = FontDialog1.Font.Name
            Label32.Text = CStr(FontDialog1.Font.Size)
            If FontDialog1.Font.Bold Then
                cli33 = 1
                Button33.BackColor = Color.Gold
            Else
                cli33 = 0
                Button33.BackColor = Color.Transparent
            End If
            If FontDialog1.Font.Italic Then
                cli32 = 1
                Button32.BackColor = Color.Gold
            Else
                cli32 = 0
                Button32.BackColor = Color.Transparent
            End If
            ' On OK this sets cli31 and Button31's colour to match the accepted font, overriding
            ' any earlier Button31 click.
            If FontDialog1.Font.Underline = True Then
                cli31 = 1
                Button31.BackColor = Color.Gold
            Else
                cli31 = 0
                Button31.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            ' The message title carries A2696, the code for this last picker.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2696")
        End Try
    End Sub
End Class
