' Lets the user choose a font name, size and bold, italic and underline style for several separate
' text settings, each made of a name label, a size label and three toggle buttons. A toggle's Gold
' background marks its style as on. A matching cli field holds 1 for on and 0 for off, and the
' toggle click handlers flip the field and the colour together. Each font button builds a preset
' from its two labels and its toggle colours, then opens the shared FontDialog1 with sizes limited
' to 8 to 18 points. On any result but Cancel, it writes the chosen name and size back to the
' labels and resets all three toggles from the chosen font.
Imports DevComponents.DotNetBar
Imports System.IO.Ports
Imports System.Drawing.Imaging
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Drawing2D

Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the font dialog for the setting held in Label113 (font name) and Label112 (size in
    ''' points), with Button322, Button321 and Button320 as its bold, italic and underline toggles.
    ''' </summary>
    Private Sub Button323_Click(sender As Object, e As EventArgs) Handles Button323.Click
        Try

            ' Built fresh on each click from the toggle colours, and used only when both labels
            ' are filled.
            Dim FSfont As FontStyle

            ' The preset style comes from the toggle colours, not from the cli fields, so Gold is
            ' the state that counts here. Every gold toggle adds its style to the preset.
            If Button322.BackColor = Color.Gold Then
                FSfont = FontStyle.Bold
            ElseIf Button321.BackColor = Color.Gold Then
                FSfont = FontStyle.Italic
            ElseIf Button320.BackColor = Color.Gold Then
                FSfont = FontStyle.Underline
            Else
                FSfont = FontStyle.Regular
            End If
            ' The If chain only seeds the value, and these two lines OR italic and underline in,
            ' so any mix works. Example: Button322 and Button320 are gold and Button321 is not.
            ' The chain gives Bold, the italic test is skipped, and the underline test ORs in
            ' Underline, giving Bold Or Underline. Strikeout is never set.
            If Button321.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Italic
            If Button320.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Underline


            ' VB's Or evaluates both tests. If either label is blank, the preset falls back to
            ' Arial 12 regular, and the toggle style is ignored. Unlike the later font buttons, a
            ' size of "0" is not screened here.
            If Label113.Text.Trim = "" Or Label112.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' A bad preset is swallowed here, such as a size CSng cannot parse or a size of 0
                ' that the Font constructor rejects. The dialog then still opens, showing whatever
                ' Font FontDialog1 last held from this or another font button.
                Try
                    FontDialog1.Font = New Font(Label113.Text, CSng(Label112.Text), FSfont, GraphicsUnit.Point)
                Catch ex As Exception

                End Try

            End If

            ' Set on every call because FontDialog1 is shared by all the font buttons in this
            ' class.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Anything other than Cancel counts as acceptance. On Cancel, the labels, cli fields
            ' and toggle colours stay exactly as they were.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label113.Text = FontDialog1.Font.Name
                ' The Single size is converted to text implicitly, so 10.5 becomes "10.5" in the
                ' current culture, and CSng reads it back the same way on the next click.
                Label112.Text = FontDialog1.Font.Size

                ' The three toggles are rewritten from the chosen font, each setting both its cli
                ' field and its colour. This keeps the field that the toggle handlers test in step
                ' with the colour that the preset reads.
                If FontDialog1.Font.Bold Then
                    cli322 = 1
                    Button322.BackColor = Color.Gold
                Else
                    cli322 = 0
                    Button322.BackColor = Color.Transparent

                End If

                If FontDialog1.Font.Italic Then
                    cli321 = 1
                    Button321.BackColor = Color.Gold
                Else
                    cli321 = 0
                    Button321.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli320 = 1
                    Button320.BackColor = Color.Gold
                Else
                    cli320 = 0
                    Button320.BackColor = Color.Transparent
                End If

            End If


        Catch ex As Exception
            ' Any exception outside the inner Try ends here, such as one raised while showing the
            ' dialog. Each font button uses its own title code, so the message shows which one
            ' failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2719")
        End Try
    End Sub


    ''' <summary>
    ''' Flips the bold toggle for the Label113 setting. The cli322 field and the Gold colour change
    ''' together, and a cli322 value other than 0 or 1 makes the click do nothing.
    ''' </summary>
    Private Sub Button322_Click(sender As Object, e As EventArgs) Handles Button322.Click
        If cli322 = 0 Then
            cli322 = 1
            Button322.BackColor = Color.Gold
        ElseIf cli322 = 1 Then
            cli322 = 0
            Button322.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Italic toggle for the same setting, kept in step the same way. The font button reads only
    ''' its colour when building the preset.
    ''' </summary>
    Private Sub Button321_Click(sender As Object, e As EventArgs) Handles Button321.Click
        If cli321 = 0 Then
            cli321 = 1
            Button321.BackColor = Color.Gold
        ElseIf cli321 = 1 Then
            cli321 = 0
            Button321.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Underline toggle for the same setting. On the font button side, only an accepted dialog
    ''' overwrites it.
    ''' </summary>
    Private Sub Button320_Click(sender As Object, e As EventArgs) Handles Button320.Click
        If cli320 = 0 Then
            cli320 = 1
            Button320.BackColor = Color.Gold
        ElseIf cli320 = 1 Then
            cli320 = 0
            Button320.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub CheckBox42_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox42.CheckedChanged

    End Sub

    ''' <summary>
    ''' Same flow as the Label113 font button, for the setting in Label117 (name) and Label116
    ''' (size), with Button336, Button335 and Button334 as bold, italic and underline.
    ''' </summary>
    Private Sub Button337_Click(sender As Object, e As EventArgs) Handles Button337.Click
        Try

            Dim FSfont As FontStyle

            ' The preset style is rebuilt from the colours of Button336, Button335 and Button334,
            ' exactly as in the first font button.
            If Button336.BackColor = Color.Gold Then
                FSfont = FontStyle.Bold
            ElseIf Button335.BackColor = Color.Gold Then
                FSfont = FontStyle.Italic
            ElseIf Button334.BackColor = Color.Gold Then
                FSfont = FontStyle.Underline
            Else
                FSfont = FontStyle.Regular
            End If
            If Button335.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Italic
            If Button334.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Underline


            ' There is no inner Try here. A size CSng cannot parse, or a size of 0 that the Font
            ' constructor rejects, jumps to the outer Catch, so the message box appears and the
            ' dialog is not opened.
            If Label117.Text.Trim = "" Or Label116.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label117.Text, CSng(Label116.Text), FSfont, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label117.Text = FontDialog1.Font.Name
                Label116.Text = FontDialog1.Font.Size

                If FontDialog1.Font.Bold Then
                    cli336 = 1
                    Button336.BackColor = Color.Gold
                Else
                    cli336 = 0
                    Button336.BackColor = Color.Transparent

                End If

                If FontDialog1.Font.Italic Then
                    cli335 = 1
                    Button335.BackColor = Color.Gold
                Else
                    cli335 = 0
                    Button335.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli334 = 1
                    Button334.BackColor = Color.Gold
                Else
                    cli334 = 0
                    Button334.BackColor = Color.Transparent
                End If

            End If


        Catch ex As Exception
            ' Reports with this handler's own title code, and leaves the labels and toggles
            ' untouched.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2707")
        End Try
    End Sub

    ''' <summary>
    ''' Font button for Label125 (name) and Label124 (size), with toggles Button364, Button363 and
    ''' Button362.
    ''' </summary>
    Private Sub Button365_Click(sender As Object, e As EventArgs) Handles Button365.Click
        Try

            Dim FSfont As FontStyle

            If Button364.BackColor = Color.Gold Then
                FSfont = FontStyle.Bold
            ElseIf Button363.BackColor = Color.Gold Then
                FSfont = FontStyle.Italic
            ElseIf Button362.BackColor = Color.Gold Then
                FSfont = FontStyle.Underline
            Else
                FSfont = FontStyle.Regular
            End If
            If Button363.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Italic
            If Button362.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Underline


            ' A size of exactly "0" is also treated as unset, so a zeroed size label opens the
            ' dialog at Arial 12 instead of failing in the Font constructor. Text such as "0.0" or
            ' a non-numeric size still reaches CSng and ends in the outer Catch.
            If Label125.Text.Trim = "" Or Label124.Text.Trim = "" Or Label124.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label125.Text, CSng(Label124.Text), FSfont, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' On acceptance, cli364, cli363 and cli362 are resynced. These are the same fields
            ' that Button364_Click, Button363_Click and Button362_Click toggle.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label125.Text = FontDialog1.Font.Name
                Label124.Text = FontDialog1.Font.Size

                If FontDialog1.Font.Bold Then
                    cli364 = 1
                    Button364.BackColor = Color.Gold
                Else
                    cli364 = 0
                    Button364.BackColor = Color.Transparent

                End If

                If FontDialog1.Font.Italic Then
                    cli363 = 1
                    Button363.BackColor = Color.Gold
                Else
                    cli363 = 0
                    Button363.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli362 = 1
                    Button362.BackColor = Color.Gold
                Else
                    cli362 = 0
                    Button362.BackColor = Color.Transparent
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3038")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for Label127 and Label126, with Button371, Button370 and Button369 as the style
    ''' toggles.
    ''' </summary>
    Private Sub Button372_Click(sender As Object, e As EventArgs) Handles Button372.Click
        Try

            Dim FSfont As FontStyle

            If Button371.BackColor = Color.Gold Then
                FSfont = FontStyle.Bold
            ElseIf Button370.BackColor = Color.Gold Then
                FSfont = FontStyle.Italic
            ElseIf Button369.BackColor = Color.Gold Then
                FSfont = FontStyle.Underline
            Else
                FSfont = FontStyle.Regular
            End If
            If Button370.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Italic
            If Button369.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Underline


            If Label127.Text.Trim = "" Or Label126.Text.Trim = "" Or Label126.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label127.Text, CSng(Label126.Text), FSfont, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label127.Text = FontDialog1.Font.Name
                Label126.Text = FontDialog1.Font.Size

                ' cli371 is the field that Button371_Click flips. If the dialog chose a bold font,
                ' the next click on Button371 therefore turns bold off.
                If FontDialog1.Font.Bold Then
                    cli371 = 1
                    Button371.BackColor = Color.Gold
                Else
                    cli371 = 0
                    Button371.BackColor = Color.Transparent

                End If

                If FontDialog1.Font.Italic Then
                    cli370 = 1
                    Button370.BackColor = Color.Gold
                Else
                    cli370 = 0
                    Button370.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli369 = 1
                    Button369.BackColor = Color.Gold
                Else
                    cli369 = 0
                    Button369.BackColor = Color.Transparent
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3039")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for Label129 and Label128, with toggles Button378, Button377 and Button376.
    ''' </summary>
    Private Sub Button379_Click(sender As Object, e As EventArgs) Handles Button379.Click
        Try

            Dim FSfont As FontStyle

            If Button378.BackColor = Color.Gold Then
                FSfont = FontStyle.Bold
            ElseIf Button377.BackColor = Color.Gold Then
                FSfont = FontStyle.Italic
            ElseIf Button376.BackColor = Color.Gold Then
                FSfont = FontStyle.Underline
            Else
                FSfont = FontStyle.Regular
            End If
            If Button377.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Italic
            If Button376.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Underline


            If Label129.Text.Trim = "" Or Label128.Text.Trim = "" Or Label128.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label129.Text, CSng(Label128.Text), FSfont, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label129.Text = FontDialog1.Font.Name
                Label128.Text = FontDialog1.Font.Size

                If FontDialog1.Font.Bold Then
                    cli378 = 1
                    Button378.BackColor = Color.Gold
                Else
                    cli378 = 0
                    Button378.BackColor = Color.Transparent

                End If

                If FontDialog1.Font.Italic Then
                    cli377 = 1
                    Button377.BackColor = Color.Gold
                Else
                    cli377 = 0
                    Button377.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli376 = 1
                    Button376.BackColor = Color.Gold
                Else
                    cli376 = 0
                    Button376.BackColor = Color.Transparent
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3040")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for Label131 and Label130, with toggles Button385, Button384 and Button383.
    ''' </summary>
    Private Sub Button386_Click(sender As Object, e As EventArgs) Handles Button386.Click
        Try

            Dim FSfont As FontStyle

            If Button385.BackColor = Color.Gold Then
                FSfont = FontStyle.Bold
            ElseIf Button384.BackColor = Color.Gold Then
                FSfont = FontStyle.Italic
            ElseIf Button383.BackColor = Color.Gold Then
                FSfont = FontStyle.Underline
            Else
                FSfont = FontStyle.Regular
            End If
            If Button384.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Italic
            If Button383.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Underline

            If Label131.Text.Trim = "" Or Label130.Text.Trim = "" Or Label130.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label131.Text, CSng(Label130.Text), FSfont, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label131.Text = FontDialog1.Font.Name
                Label130.Text = FontDialog1.Font.Size

                If FontDialog1.Font.Bold Then
                    cli385 = 1
                    Button385.BackColor = Color.Gold
                Else
                    cli385 = 0
                    Button385.BackColor = Color.Transparent

                End If

                If FontDialog1.Font.Italic Then
                    cli384 = 1
                    Button384.BackColor = Color.Gold
                Else
                    cli384 = 0
                    Button384.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli383 = 1
                    Button383.BackColor = Color.Gold
                Else
                    cli383 = 0
                    Button383.BackColor = Color.Transparent
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3041")
        End Try
    End Sub


    ''' <summary>
    ''' Same pattern for Label133 and Label132, with toggles Button392, Button391 and Button390.
    ''' </summary>
    Private Sub Button393_Click(sender As Object, e As EventArgs) Handles Button393.Click
        Try

            Dim FSfont As FontStyle

            If Button392.BackColor = Color.Gold Then
                FSfont = FontStyle.Bold
            ElseIf Button391.BackColor = Color.Gold Then
                FSfont = FontStyle.Italic
            ElseIf Button390.BackColor = Color.Gold Then
                FSfont = FontStyle.Underline
            Else
                FSfont = FontStyle.Regular
            End If
            If Button391.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Italic
            If Button390.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Underline

            If Label133.Text.Trim = "" Or Label132.Text.Trim = "" Or Label132.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label133.Text, CSng(Label132.Text), FSfont, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label133.Text = FontDialog1.Font.Name
                Label132.Text = FontDialog1.Font.Size

                If FontDialog1.Font.Bold Then
                    cli392 = 1
                    Button392.BackColor = Color.Gold
                Else
                    cli392 = 0
                    Button392.BackColor = Color.Transparent

                End If

                If FontDialog1.Font.Italic Then
                    cli391 = 1
                    Button391.BackColor = Color.Gold
                Else
                    cli391 = 0
                    Button391.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli390 = 1
                    Button390.BackColor = Color.Gold
                Else
                    cli390 = 0
                    Button390.BackColor = Color.Transparent
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3042")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for Label135 and Label134, with toggles Button399, Button398 and Button397.
    ''' </summary>
    Private Sub Button400_Click(sender As Object, e As EventArgs) Handles Button400.Click
        Try

            Dim FSfont As FontStyle

            If Button399.BackColor = Color.Gold Then
                FSfont = FontStyle.Bold
            ElseIf Button398.BackColor = Color.Gold Then
                FSfont = FontStyle.Italic
            ElseIf Button397.BackColor = Color.Gold Then
                FSfont = FontStyle.Underline
            Else
                FSfont = FontStyle.Regular
            End If
            If Button398.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Italic
            If Button397.BackColor = Color.Gold Then FSfont = FSfont Or FontStyle.Underline

            ' Example: Label135 holds "Tahoma" and Label134 holds "0". This takes the Arial 12
            ' branch even if toggles are gold, so the dialog opens at Arial regular rather than
            ' Tahoma.
            If Label135.Text.Trim = "" Or Label134.Text.Trim = "" Or Label134.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label135.Text, CSng(Label134.Text), FSfont, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Only this branch changes cli399, cli398 and cli397, so a cancelled dialog leaves
            ' them as they were.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label135.Text = FontDialog1.Font.Name
                Label134.Text = FontDialog1.Font.Size

                If FontDialog1.Font.Bold Then
                    cli399 = 1
                    Button399.BackColor = Color.Gold
                Else
                    cli399 = 0
                    Button399.BackColor = Color.Transparent

                End If

                If FontDialog1.Font.Italic Then
                    cli398 = 1
                    Button398.BackColor = Color.Gold
                Else
                    cli398 = 0
                    Button398.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli397 = 1
                    Button397.BackColor = Color.Gold
                Else
                    cli397 = 0
                    Button397.BackColor = Color.Transparent
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3043")
        End Try
    End Sub

    ''' <summary>
    ''' Bold toggle for the Label125 setting. cli364 and the colour move together, so
    ''' Button365_Click, which reads the colour, sees the same state as cli364.
    ''' </summary>
    Private Sub Button364_Click(sender As Object, e As EventArgs) Handles Button364.Click
        If cli364 = 0 Then
            cli364 = 1
            Button364.BackColor = Color.Gold
        ElseIf cli364 = 1 Then
            cli364 = 0
            Button364.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Italic toggle for the Label125 setting, following the same 0 and 1 rule.
    ''' </summary>
    Private Sub Button363_Click(sender As Object, e As EventArgs) Handles Button363.Click
        If cli363 = 0 Then
            cli363 = 1
            Button363.BackColor = Color.Gold
        ElseIf cli363 = 1 Then
            cli363 = 0
            Button363.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Underline toggle for the Label125 setting. Values other than 0 or 1 leave it unchanged.
    ''' </summary>
    Private Sub Button362_Click(sender As Object, e As EventArgs) Handles Button362.Click
        If cli362 = 0 Then
            cli362 = 1
            Button362.BackColor = Color.Gold
        ElseIf cli362 = 1 Then
            cli362 = 0
            Button362.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Bold toggle for the Label127 setting, read back by Button372_Click through its Gold colour.
    ''' </summary>
    Private Sub Button371_Click(sender As Object, e As EventArgs) Handles Button371.Click
        If cli371 = 0 Then
            cli371 = 1
            Button371.BackColor = Color.Gold
        ElseIf cli371 = 1 Then
            cli371 = 0
            Button371.BackColor = Color.Transparent
        End If
    End Sub

End Class
