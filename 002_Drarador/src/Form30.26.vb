' Handles clicks on a form that edits a set of display choices. Each choice is kept both in a cli
' flag field and in its button's back colour, gold or transparent. Single buttons toggle a flag
' between 0 and 1. Groups of three buttons act as one selector that stores 1, 2 or 3 in the flag
' named after the group's first button. A printer button shows the chosen printer's name, and six
' font buttons seed the shared FontDialog1 from a name label, a size label and three style
' buttons, then write the chosen font back into those same controls.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Media
Imports DevComponents.DotNetBar
Imports DevComponents.Editors.DateTimeAdv
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.CompilerServices
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two-state toggle. cli370 at 0 becomes 1 and the button turns gold; at 1 it goes back to 0
    ''' and transparent. A value other than 0 or 1 matches neither branch, so the click then changes
    ''' nothing.
    ''' </summary>
    Private Sub Button370_Click(sender As Object, e As EventArgs) Handles Button370.Click
        If cli370 = 0 Then
            cli370 = 1
            Button370.BackColor = Color.Gold
        ElseIf cli370 = 1 Then
            cli370 = 0
            Button370.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button369 toggles cli369 the same way. The flag and the colour change in the same branch, so
    ''' after a click that changes anything the colour matches the flag.
    ''' </summary>
    Private Sub Button369_Click(sender As Object, e As EventArgs) Handles Button369.Click
        If cli369 = 0 Then
            cli369 = 1
            Button369.BackColor = Color.Gold
        ElseIf cli369 = 1 Then
            cli369 = 0
            Button369.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Starting from 0, two clicks on Button378 give cli378 = 1 (gold) and then 0 (transparent)
    ''' again.
    ''' </summary>
    Private Sub Button378_Click(sender As Object, e As EventArgs) Handles Button378.Click
        If cli378 = 0 Then
            cli378 = 1
            Button378.BackColor = Color.Gold
        ElseIf cli378 = 1 Then
            cli378 = 0
            Button378.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button377 on cli377; this handler only ever writes 0 or 1.
    ''' </summary>
    Private Sub Button377_Click(sender As Object, e As EventArgs) Handles Button377.Click
        If cli377 = 0 Then
            cli377 = 1
            Button377.BackColor = Color.Gold
        ElseIf cli377 = 1 Then
            cli377 = 0
            Button377.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button376 flips cli376 between 0 and 1 and shows gold while it is 1.
    ''' </summary>
    Private Sub Button376_Click(sender As Object, e As EventArgs) Handles Button376.Click
        If cli376 = 0 Then
            cli376 = 1
            Button376.BackColor = Color.Gold
        ElseIf cli376 = 1 Then
            cli376 = 0
            Button376.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button385. The state lives in cli385, and the gold colour is its on-screen copy.
    ''' </summary>
    Private Sub Button385_Click(sender As Object, e As EventArgs) Handles Button385.Click
        If cli385 = 0 Then
            cli385 = 1
            Button385.BackColor = Color.Gold
        ElseIf cli385 = 1 Then
            cli385 = 0
            Button385.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for Button384 and cli384.
    ''' </summary>
    Private Sub Button384_Click(sender As Object, e As EventArgs) Handles Button384.Click
        If cli384 = 0 Then
            cli384 = 1
            Button384.BackColor = Color.Gold
        ElseIf cli384 = 1 Then
            cli384 = 0
            Button384.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button383 flips cli383. A starting value outside 0 and 1 would leave this button
    ''' unresponsive.
    ''' </summary>
    Private Sub Button383_Click(sender As Object, e As EventArgs) Handles Button383.Click
        If cli383 = 0 Then
            cli383 = 1
            Button383.BackColor = Color.Gold
        ElseIf cli383 = 1 Then
            cli383 = 0
            Button383.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle pairing Button392 with cli392: gold for 1, transparent for 0.
    ''' </summary>
    Private Sub Button392_Click(sender As Object, e As EventArgs) Handles Button392.Click
        If cli392 = 0 Then
            cli392 = 1
            Button392.BackColor = Color.Gold
        ElseIf cli392 = 1 Then
            cli392 = 0
            Button392.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button391 flips cli391 between 0 and 1.
    ''' </summary>
    Private Sub Button391_Click(sender As Object, e As EventArgs) Handles Button391.Click
        If cli391 = 0 Then
            cli391 = 1
            Button391.BackColor = Color.Gold
        ElseIf cli391 = 1 Then
            cli391 = 0
            Button391.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button390, whose state is held in cli390.
    ''' </summary>
    Private Sub Button390_Click(sender As Object, e As EventArgs) Handles Button390.Click
        If cli390 = 0 Then
            cli390 = 1
            Button390.BackColor = Color.Gold
        ElseIf cli390 = 1 Then
            cli390 = 0
            Button390.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button399 flips cli399, with gold meaning 1.
    ''' </summary>
    Private Sub Button399_Click(sender As Object, e As EventArgs) Handles Button399.Click
        If cli399 = 0 Then
            cli399 = 1
            Button399.BackColor = Color.Gold
        ElseIf cli399 = 1 Then
            cli399 = 0
            Button399.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for Button398 and cli398.
    ''' </summary>
    Private Sub Button398_Click(sender As Object, e As EventArgs) Handles Button398.Click
        If cli398 = 0 Then
            cli398 = 1
            Button398.BackColor = Color.Gold
        ElseIf cli398 = 1 Then
            cli398 = 0
            Button398.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button397 flips cli397 between 0 and 1.
    ''' </summary>
    Private Sub Button397_Click(sender As Object, e As EventArgs) Handles Button397.Click
        If cli397 = 0 Then
            cli397 = 1
            Button397.BackColor = Color.Gold
        ElseIf cli397 = 1 Then
            cli397 = 0
            Button397.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' First button of the group 361, 360, 359. It stores 1 in cli361, turns itself gold and clears
    ''' the other two, so after the click one button of the group is gold. Clicking it again repeats
    ''' the same assignment, and no click clears the whole group.
    ''' </summary>
    Private Sub Button361_Click(sender As Object, e As EventArgs) Handles Button361.Click
        cli361 = 1
        Button361.BackColor = Color.Gold
        Button360.BackColor = Color.Transparent
        Button359.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Selects choice 1 of the group 368, 367, 366 and records it in cli368.
    ''' </summary>
    Private Sub Button368_Click(sender As Object, e As EventArgs) Handles Button368.Click
        cli368 = 1
        Button368.BackColor = Color.Gold
        Button367.BackColor = Color.Transparent
        Button366.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 1 of the group 375, 374, 373 goes into cli375.
    ''' </summary>
    Private Sub Button375_Click(sender As Object, e As EventArgs) Handles Button375.Click
        cli375 = 1
        Button375.BackColor = Color.Gold
        Button374.BackColor = Color.Transparent
        Button373.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 1 of the group 382, 381, 380 is stored in cli382.
    ''' </summary>
    Private Sub Button382_Click(sender As Object, e As EventArgs) Handles Button382.Click
        cli382 = 1
        Button382.BackColor = Color.Gold
        Button381.BackColor = Color.Transparent
        Button380.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 1 of the group 389, 388, 387 is stored in cli389.
    ''' </summary>
    Private Sub Button389_Click(sender As Object, e As EventArgs) Handles Button389.Click
        cli389 = 1
        Button389.BackColor = Color.Gold
        Button388.BackColor = Color.Transparent
        Button387.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 1 of the group 396, 395, 394 is stored in cli396.
    ''' </summary>
    Private Sub Button396_Click(sender As Object, e As EventArgs) Handles Button396.Click
        cli396 = 1
        Button396.BackColor = Color.Gold
        Button395.BackColor = Color.Transparent
        Button394.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' The second button of its group writes 2 into cli361, the flag named after the group's first
    ''' button, not into a flag of its own.
    ''' </summary>
    Private Sub Button360_Click(sender As Object, e As EventArgs) Handles Button360.Click
        cli361 = 2
        Button361.BackColor = Color.Transparent
        Button360.BackColor = Color.Gold
        Button359.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 2 of the 368 group: cli368 becomes 2, this button turns gold and the other two are
    ''' cleared.
    ''' </summary>
    Private Sub Button367_Click(sender As Object, e As EventArgs) Handles Button367.Click
        cli368 = 2
        Button368.BackColor = Color.Transparent
        Button367.BackColor = Color.Gold
        Button366.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 2 is written into cli375.
    ''' </summary>
    Private Sub Button374_Click(sender As Object, e As EventArgs) Handles Button374.Click
        cli375 = 2
        Button375.BackColor = Color.Transparent
        Button374.BackColor = Color.Gold
        Button373.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 2 is written into cli382.
    ''' </summary>
    Private Sub Button381_Click(sender As Object, e As EventArgs) Handles Button381.Click
        cli382 = 2
        Button382.BackColor = Color.Transparent
        Button381.BackColor = Color.Gold
        Button380.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 2 is written into cli389.
    ''' </summary>
    Private Sub Button388_Click(sender As Object, e As EventArgs) Handles Button388.Click
        cli389 = 2
        Button389.BackColor = Color.Transparent
        Button388.BackColor = Color.Gold
        Button387.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choice 2 is written into cli396.
    ''' </summary>
    Private Sub Button395_Click(sender As Object, e As EventArgs) Handles Button395.Click
        cli396 = 2
        Button396.BackColor = Color.Transparent
        Button395.BackColor = Color.Gold
        Button394.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' The third button of the 361 group stores 3. For example, clicking 360 and then 359 leaves
    ''' cli361 = 3 with only Button359 gold.
    ''' </summary>
    Private Sub Button359_Click(sender As Object, e As EventArgs) Handles Button359.Click
        cli361 = 3
        Button361.BackColor = Color.Transparent
        Button360.BackColor = Color.Transparent
        Button359.BackColor = Color.Gold
    End Sub

    ''' <summary>
    ''' Choice 3 is written into cli368.
    ''' </summary>
    Private Sub Button366_Click(sender As Object, e As EventArgs) Handles Button366.Click
        cli368 = 3
        Button368.BackColor = Color.Transparent
        Button367.BackColor = Color.Transparent
        Button366.BackColor = Color.Gold
    End Sub

    ''' <summary>
    ''' Choice 3 is written into cli375.
    ''' </summary>
    Private Sub Button373_Click(sender As Object, e As EventArgs) Handles Button373.Click
        cli375 = 3
        Button375.BackColor = Color.Transparent
        Button374.BackColor = Color.Transparent
        Button373.BackColor = Color.Gold
    End Sub

    ''' <summary>
    ''' Choice 3 is written into cli382.
    ''' </summary>
    Private Sub Button380_Click(sender As Object, e As EventArgs) Handles Button380.Click
        cli382 = 3
        Button382.BackColor = Color.Transparent
        Button381.BackColor = Color.Transparent
        Button380.BackColor = Color.Gold
    End Sub

    ''' <summary>
    ''' Choice 3 is written into cli389.
    ''' </summary>
    Private Sub Button387_Click(sender As Object, e As EventArgs) Handles Button387.Click
        cli389 = 3
        Button389.BackColor = Color.Transparent
        Button388.BackColor = Color.Transparent
        Button387.BackColor = Color.Gold
    End Sub

    ''' <summary>
    ''' Choice 3 is written into cli396, leaving Button394 the only gold button of its group.
    ''' </summary>
    Private Sub Button394_Click(sender As Object, e As EventArgs) Handles Button394.Click
        cli396 = 3
        Button396.BackColor = Color.Transparent
        Button395.BackColor = Color.Transparent
        Button394.BackColor = Color.Gold
    End Sub

    ''' <summary>
    ''' Shows the print dialog and, only on OK, puts the selected printer's name in Label138. Cancel
    ''' keeps the name already shown.
    ''' </summary>
    Private Sub Button408_Click(sender As Object, e As EventArgs) Handles Button408.Click
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            Label138.Text = PrintDialog1.PrinterSettings.PrinterName
        End If
    End Sub

    ''' <summary>
    ''' Font picker for one element. Its font name is kept in Label170, its size in Label169, and
    ''' its styles in Button453 (bold), Button452 (italic) and Button451 (underline).
    ''' </summary>
    Private Sub Button454_Click(sender As Object, e As EventArgs) Handles Button454.Click
        Try
            Dim ud As FontStyle

            ' The starting style is read from the button colours, not from the cli flags, so the
            ' two must be kept in step. Every gold button adds its style, so a bold italic element
            ' reopens the dialog as bold italic.
            If Button453.BackColor = Color.Gold = True Then
                ud = FontStyle.Bold
            ElseIf Button452.BackColor = Color.Gold = True Then
                ud = FontStyle.Italic
            ElseIf Button451.BackColor = Color.Gold = True Then
                ud = FontStyle.Underline
            Else
                ud = FontStyle.Regular
            End If
            ' The If chain picks only one style, so italic and underline are ORed in again. With
            ' bold and underline gold, the chain gives Bold and these two lines turn it into Bold
            ' Or Underline. ORing a flag that is already set changes nothing.
            If Button452.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Italic
            If Button451.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Underline

            ' If either label is blank, the dialog opens on Arial 12 regular and the style buttons
            ' are ignored. Or evaluates both Trim calls.
            If Label170.Text.Trim = "" Or Label169.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' The size text is converted to Single implicitly using the current culture, so
                ' "10.5" gives 10.5 points. Text that is not a number throws; the Catch reports it
                ' and the dialog does not open.
                FontDialog1.Font = New Font(Label170.Text, Label169.Text, ud, GraphicsUnit.Point)
            End If

            ' Restricts the sizes the dialog accepts to 8 through 18 points.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Any result other than Cancel is taken as acceptance.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label170.Text = FontDialog1.Font.Name

                ' The Single size becomes text by implicit conversion, so 11.25 becomes "11.25".
                ' The next opening converts it back at the Font constructor above.
                Label169.Text() = FontDialog1.Font.Size


                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    ' The flag and the colour are set together because the next opening rebuilds
                    ' the style from the colour alone.
                    cli453 = 1
                    Button453.BackColor = Color.Gold
                Else
                    cli453 = 0
                    Button453.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli452 = 1
                    Button452.BackColor = Color.Gold
                Else
                    cli452 = 0
                    Button452.BackColor = Color.Transparent
                End If

                ' Each style button is rewritten both ways, so a style switched off in the dialog
                ' also clears its flag and colour. Strikeout has no button, and a chosen strikeout
                ' is not recorded.
                If FontDialog1.Font.Underline = True Then
                    cli451 = 1
                    Button451.BackColor = Color.Gold
                Else
                    cli451 = 0
                    Button451.BackColor = Color.Transparent
                End If

            End If

        Catch ex As Exception
            ' Any exception in the handler ends here, such as a size label that cannot be
            ' converted. The code in the title tells this handler's message apart from those of
            ' the other font pickers.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4084")
        End Try
    End Sub

    ''' <summary>
    ''' The same font picker for the element held in Label172 (name) and Label171 (size), with
    ''' Button460, Button459 and Button458 for bold, italic and underline.
    ''' </summary>
    Private Sub Button461_Click(sender As Object, e As EventArgs) Handles Button461.Click
        Try
            Dim ud As FontStyle

            If Button460.BackColor = Color.Gold = True Then
                ud = FontStyle.Bold
            ElseIf Button459.BackColor = Color.Gold = True Then
                ud = FontStyle.Italic
            ElseIf Button458.BackColor = Color.Gold = True Then
                ud = FontStyle.Underline
            Else
                ud = FontStyle.Regular
            End If
            ' If only Button459 is gold, the chain gives Italic, and ORing Italic again leaves it
            ' Italic.
            If Button459.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Italic
            If Button458.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Underline

            ' A blank name or size opens the dialog on Arial 12 regular rather than attempting a
            ' conversion.
            If Label172.Text.Trim = "" Or Label171.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label172.Text, Label171.Text, ud, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label172.Text = FontDialog1.Font.Name

                ' The size is stored back as text and read as a number on the next opening.
                Label171.Text() = FontDialog1.Font.Size


                ' The dialog's Bold drives cli460 and Button460 together.
                If FontDialog1.Font.Bold Then
                    cli460 = 1
                    Button460.BackColor = Color.Gold
                Else
                    cli460 = 0
                    Button460.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli459 = 1
                    Button459.BackColor = Color.Gold
                Else
                    cli459 = 0
                    Button459.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli458 = 1
                    Button458.BackColor = Color.Gold
                Else
                    cli458 = 0
                    Button458.BackColor = Color.Transparent
                End If

            End If

        Catch ex As Exception
            ' An exception from this picker is shown with a title of its own.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4085")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label174 (name) and Label173 (size), with style buttons Button467, Button466
    ''' and Button465.
    ''' </summary>
    Private Sub Button468_Click(sender As Object, e As EventArgs) Handles Button468.Click
        Try
            Dim ud As FontStyle

            If Button467.BackColor = Color.Gold = True Then
                ud = FontStyle.Bold
            ElseIf Button466.BackColor = Color.Gold = True Then
                ud = FontStyle.Italic
            ElseIf Button465.BackColor = Color.Gold = True Then
                ud = FontStyle.Underline
            Else
                ud = FontStyle.Regular
            End If
            ' With all three buttons gold, the result is Bold Or Italic Or Underline.
            If Button466.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Italic
            If Button465.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Underline

            If Label174.Text.Trim = "" Or Label173.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label174.Text, Label173.Text, ud, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label174.Text = FontDialog1.Font.Name

                ' The size is written back as text so the next opening can rebuild the font from
                ' it.
                Label173.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli467 = 1
                    Button467.BackColor = Color.Gold
                Else
                    cli467 = 0
                    Button467.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli466 = 1
                    Button466.BackColor = Color.Gold
                Else
                    cli466 = 0
                    Button466.BackColor = Color.Transparent
                End If

                ' The underline state goes to both cli465 and Button465.
                If FontDialog1.Font.Underline = True Then
                    cli465 = 1
                    Button465.BackColor = Color.Gold
                Else
                    cli465 = 0
                    Button465.BackColor = Color.Transparent
                End If

            End If

        Catch ex As Exception
            ' Any failure in this picker, including a non-numeric Label173, is reported under its
            ' own title.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4086")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label176 (name) and Label175 (size), with style buttons Button474, Button473
    ''' and Button472.
    ''' </summary>
    Private Sub Button475_Click(sender As Object, e As EventArgs) Handles Button475.Click
        Try
            Dim ud As FontStyle

            If Button474.BackColor = Color.Gold = True Then
                ud = FontStyle.Bold
            ElseIf Button473.BackColor = Color.Gold = True Then
                ud = FontStyle.Italic
            ElseIf Button472.BackColor = Color.Gold = True Then
                ud = FontStyle.Underline
            Else
                ud = FontStyle.Regular
            End If
            ' If no style button is gold, ud stays Regular through these two lines.
            If Button473.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Italic
            If Button472.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Underline

            If Label176.Text.Trim = "" Or Label175.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label176.Text, Label175.Text, ud, GraphicsUnit.Point)
            End If

            ' Uses the same 8 to 18 point limit as the other pickers.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label176.Text = FontDialog1.Font.Name

                Label175.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli474 = 1
                    Button474.BackColor = Color.Gold
                Else
                    cli474 = 0
                    Button474.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli473 = 1
                    Button473.BackColor = Color.Gold
                Else
                    cli473 = 0
                    Button473.BackColor = Color.Transparent
                End If

                ' The underline flag and colour are updated together, just like bold and italic
                ' above.
                If FontDialog1.Font.Underline = True Then
                    cli472 = 1
                    Button472.BackColor = Color.Gold
                Else
                    cli472 = 0
                    Button472.BackColor = Color.Transparent
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4087")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label178 (name) and Label177 (size), with style buttons Button481, Button480
    ''' and Button479.
    ''' </summary>
    Private Sub Button482_Click(sender As Object, e As EventArgs) Handles Button482.Click
        Try
            Dim ud As FontStyle

            If Button481.BackColor = Color.Gold = True Then
                ud = FontStyle.Bold
            ElseIf Button480.BackColor = Color.Gold = True Then
                ud = FontStyle.Italic
            ElseIf Button479.BackColor = Color.Gold = True Then
                ud = FontStyle.Underline
            Else
                ud = FontStyle.Regular
            End If
            If Button480.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Italic
            If Button479.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Underline

            ' If Label177 is blank, the default font is used even when the name label is filled.
            If Label178.Text.Trim = "" Or Label177.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label178.Text, Label177.Text, ud, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label178.Text = FontDialog1.Font.Name

                Label177.Text = FontDialog1.Font.Size


                ' Bold is read on its own flag, so a bold italic font gilds both Button481 and
                ' Button480.
                If FontDialog1.Font.Bold Then
                    cli481 = 1
                    Button481.BackColor = Color.Gold
                Else
                    cli481 = 0
                    Button481.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli480 = 1
                    Button480.BackColor = Color.Gold
                Else
                    cli480 = 0
                    Button480.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli479 = 1
                    Button479.BackColor = Color.Gold
                Else
                    cli479 = 0
                    Button479.BackColor = Color.Transparent
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4088")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label186 (name) and Label185 (size), with style buttons Button509, Button508
    ''' and Button507.
    ''' </summary>
    Private Sub Button510_Click(sender As Object, e As EventArgs) Handles Button510.Click
        Try
            Dim ud As FontStyle

            If Button509.BackColor = Color.Gold = True Then
                ud = FontStyle.Bold
            ElseIf Button508.BackColor = Color.Gold = True Then
                ud = FontStyle.Italic
            ElseIf Button507.BackColor = Color.Gold = True Then
                ud = FontStyle.Underline
            Else
                ud = FontStyle.Regular
            End If
            ' For example, with Button508 and Button507 gold, the chain gives Italic and these
            ' lines give Italic Or Underline.
            If Button508.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Italic
            If Button507.BackColor = Color.Gold = True Then ud = ud Or FontStyle.Underline

            If Label186.Text.Trim = "" Or Label185.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label186.Text, Label185.Text, ud, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Cancel leaves the labels, flags and colours exactly as they were before the dialog
            ' opened.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label186.Text = FontDialog1.Font.Name

                Label185.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli509 = 1
                    Button509.BackColor = Color.Gold
                Else
                    cli509 = 0
                    Button509.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli508 = 1
                    Button508.BackColor = Color.Gold
                Else
                    cli508 = 0
                    Button508.BackColor = Color.Transparent
                End If

                ' Clears cli507 and Button507 when the chosen font has no underline.
                If FontDialog1.Font.Underline = True Then
                    cli507 = 1
                    Button507.BackColor = Color.Gold
                Else
                    cli507 = 0
                    Button507.BackColor = Color.Transparent
                End If

            End If

        Catch ex As Exception
            ' Errors from this last picker are reported under their own title.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4089")
        End Try
    End Sub
End Class
