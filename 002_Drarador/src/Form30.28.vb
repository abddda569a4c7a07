' Keeps the state of a panel of on/off buttons and one-of-three buttons. Each choice is shown by
' painting the button gold and is stored in a matching cli field, as 0/1 for toggles or 1/2/3 for
' the three-way groups. Two handlers open the shared FontDialog1. Each seeds it from a font-name
' label, a size label and the gold state of three style buttons, then writes the picked font back
' into those labels and re-colours the buttons. The dialog handlers read BackColor while the
' toggle handlers test the cli field, so every handler changes field and colour together to keep
' them in step.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a font for the Label211 (font name) and Label210 (size) pair. The labels and the gold
    ''' state of Buttons 593, 592 and 591 seed the dialog. On acceptance, the chosen font is copied
    ''' back into the labels, the three buttons and cli593, cli592 and cli591. Any exception raised
    ''' on the way is shown in a message box instead of leaving the handler.
    ''' </summary>
    Private Sub Button594_Click(sender As Object, e As EventArgs) Handles Button594.Click
        Try
            Dim xkkq As FontStyle
            ' Every gold button among 593, 592 and 591 adds its style, so a bold and italic
            ' setting opens the dialog as Bold Italic.
            If Button593.BackColor = Color.Gold Then
                xkkq = FontStyle.Bold
            ElseIf Button592.BackColor = Color.Gold Then
                xkkq = FontStyle.Italic
            ElseIf Button591.BackColor = Color.Gold Then
                xkkq = FontStyle.Underline
            Else
                xkkq = FontStyle.Regular
            End If
            ' Worked case: with only 592 and 591 gold, the chain above gives Italic. This line ORs
            ' Italic again, which changes nothing, and the next adds Underline, giving Italic Or
            ' Underline.
            If Button592.BackColor = Color.Gold Then xkkq = xkkq Or FontStyle.Italic
            If Button591.BackColor = Color.Gold Then xkkq = xkkq Or FontStyle.Underline
            ' When either label is blank, the dialog opens at Arial 12 regular and the gold
            ' buttons are ignored. Or evaluates both sides, so both labels are trimmed on every
            ' click.
            If Label211.Text.Trim = "" Or Label210.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' CSng reads the size label with the current culture's number format. Text it
                ' cannot parse throws, so the Catch shows a message and the dialog is never
                ' opened.
                FontDialog1.Font = New Font(Label211.Text, CSng(Label210.Text), xkkq, GraphicsUnit.Point)
            End If
            ' These limits restrict the sizes the dialog lets the user choose to 8 through 18
            ' points.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Any result other than Cancel counts as acceptance. On Cancel, the labels, cli fields
            ' and button colours are left exactly as they were.
            If FontDialog1.ShowDialog() <> DialogResult.Cancel Then
                Label211.Text = FontDialog1.Font.Name
                ' Font.Size is a Single, turned into text by implicit conversion; for example,
                ' 10.5 becomes "10.5" under a culture that uses a dot. That text is what CSng
                ' parses the next time this handler opens the dialog.
                Label210.Text = FontDialog1.Font.Size
                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    cli593 = 1
                    Button593.BackColor = Color.Gold
                Else
                    cli593 = 0
                    Button593.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli592 = 1
                    Button592.BackColor = Color.Gold
                Else
                    cli592 = 0
                    Button592.BackColor = Color.Transparent
                End If
                ' Only bold, italic and underline are mirrored back. A strikeout picked in the
                ' dialog stays in FontDialog1.Font but has no button or field in this handler.
                If FontDialog1.Font.Underline = True Then
                    cli591 = 1
                    Button591.BackColor = Color.Gold
                Else
                    cli591 = 0
                    Button591.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' Each dialog handler has its own fixed title, which tells this handler's errors apart
            ' from the Button415 one.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4920")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Button594 handler, but bound to Label141 (font name), Label140 (size) and
    ''' style Buttons 414, 413 and 412 with cli414, cli413 and cli412. Both handlers reuse
    ''' FontDialog1, so each sets its Font, MinSize and MaxSize afresh rather than relying on what
    ''' the other left there.
    ''' </summary>
    Private Sub Button415_Click(sender As Object, e As EventArgs) Handles Button415.Click
        Try
            Dim xkkq As FontStyle
            If Button414.BackColor = Color.Gold Then
                xkkq = FontStyle.Bold
            ElseIf Button413.BackColor = Color.Gold Then
                xkkq = FontStyle.Italic
            ElseIf Button412.BackColor = Color.Gold Then
                xkkq = FontStyle.Underline
            Else
                xkkq = FontStyle.Regular
            End If
            ' Adds Italic and Underline on top of whatever the chain chose. With 414 and 412 gold,
            ' for example, the result is Bold Or Underline.
            If Button413.BackColor = Color.Gold Then xkkq = xkkq Or FontStyle.Italic
            If Button412.BackColor = Color.Gold Then xkkq = xkkq Or FontStyle.Underline
            ' Blank name or size falls back to Arial 12 regular and ignores the gold buttons. A
            ' size that CSng cannot parse goes to the Catch below.
            If Label141.Text.Trim = "" Or Label140.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label141.Text, CSng(Label140.Text), xkkq, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Cancel leaves Label141, Label140, the three buttons and their cli fields unchanged.
            If FontDialog1.ShowDialog() <> DialogResult.Cancel Then
                Label141.Text = FontDialog1.Font.Name
                Label140.Text = FontDialog1.Font.Size
                ' Each style is tested on its own, so a bold italic pick paints both 414 and 413
                ' gold and sets both fields to 1.
                If FontDialog1.Font.Bold Then
                    cli414 = 1
                    Button414.BackColor = Color.Gold
                Else
                    cli414 = 0
                    Button414.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli413 = 1
                    Button413.BackColor = Color.Gold
                Else
                    cli413 = 0
                    Button413.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli412 = 1
                    Button412.BackColor = Color.Gold
                Else
                    cli412 = 0
                    Button412.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' The fixed title separates these errors from those of the Button594 handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4155")
        End Try
    End Sub
    ''' <summary>
    ''' Two-state toggle where cli453 = 0 means off (transparent) and 1 means on (gold). Each Exit
    ''' Sub matters: without it, a click at 0 would set 1 and then fall into the second If, which
    ''' would set it straight back to 0. A value other than 0 or 1 matches neither branch, so the
    ''' click changes nothing.
    ''' </summary>
    Private Sub Button453_Click(sender As Object, e As EventArgs) Handles Button453.Click
        If cli453 = 0 Then
            cli453 = 1
            Button453.BackColor = Color.Gold
            Exit Sub
        End If
        If cli453 = 1 Then
            cli453 = 0
            Button453.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same 0/1 toggle for cli452 and Button452. Nothing else in this file reads that field or
    ''' colour.
    ''' </summary>
    Private Sub Button452_Click(sender As Object, e As EventArgs) Handles Button452.Click
        If cli452 = 0 Then
            cli452 = 1
            Button452.BackColor = Color.Gold
            Exit Sub
        End If
        If cli452 = 1 Then
            cli452 = 0
            Button452.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same 0/1 toggle for cli451 and Button451. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button451_Click(sender As Object, e As EventArgs) Handles Button451.Click
        If cli451 = 0 Then
            cli451 = 1
            Button451.BackColor = Color.Gold
            Exit Sub
        End If
        If cli451 = 1 Then
            cli451 = 0
            Button451.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli460. As with the others, the Exit Sub in the first branch keeps a
    ''' single click from flipping twice.
    ''' </summary>
    Private Sub Button460_Click(sender As Object, e As EventArgs) Handles Button460.Click
        If cli460 = 0 Then
            cli460 = 1
            Button460.BackColor = Color.Gold
            Exit Sub
        End If
        If cli460 = 1 Then
            cli460 = 0
            Button460.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli459 and Button459. A value outside 0 and 1 leaves the button
    ''' unchanged.
    ''' </summary>
    Private Sub Button459_Click(sender As Object, e As EventArgs) Handles Button459.Click
        If cli459 = 0 Then
            cli459 = 1
            Button459.BackColor = Color.Gold
            Exit Sub
        End If
        If cli459 = 1 Then
            cli459 = 0
            Button459.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli458 and Button458. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button458_Click(sender As Object, e As EventArgs) Handles Button458.Click
        If cli458 = 0 Then
            cli458 = 1
            Button458.BackColor = Color.Gold
            Exit Sub
        End If
        If cli458 = 1 Then
            cli458 = 0
            Button458.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli467. Gold while the field is 1, transparent while it is 0.
    ''' </summary>
    Private Sub Button467_Click(sender As Object, e As EventArgs) Handles Button467.Click
        If cli467 = 0 Then
            cli467 = 1
            Button467.BackColor = Color.Gold
            Exit Sub
        End If
        If cli467 = 1 Then
            cli467 = 0
            Button467.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli466 and Button466. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button466_Click(sender As Object, e As EventArgs) Handles Button466.Click
        If cli466 = 0 Then
            cli466 = 1
            Button466.BackColor = Color.Gold
            Exit Sub
        End If
        If cli466 = 1 Then
            cli466 = 0
            Button466.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli465 and Button465. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button465_Click(sender As Object, e As EventArgs) Handles Button465.Click
        If cli465 = 0 Then
            cli465 = 1
            Button465.BackColor = Color.Gold
            Exit Sub
        End If
        If cli465 = 1 Then
            cli465 = 0
            Button465.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli474. The order of the two Ifs plus Exit Sub is what makes one click
    ''' equal one flip.
    ''' </summary>
    Private Sub Button474_Click(sender As Object, e As EventArgs) Handles Button474.Click
        If cli474 = 0 Then
            cli474 = 1
            Button474.BackColor = Color.Gold
            Exit Sub
        End If
        If cli474 = 1 Then
            cli474 = 0
            Button474.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli473 and Button473. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button473_Click(sender As Object, e As EventArgs) Handles Button473.Click
        If cli473 = 0 Then
            cli473 = 1
            Button473.BackColor = Color.Gold
            Exit Sub
        End If
        If cli473 = 1 Then
            cli473 = 0
            Button473.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli472 and Button472. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button472_Click(sender As Object, e As EventArgs) Handles Button472.Click
        If cli472 = 0 Then
            cli472 = 1
            Button472.BackColor = Color.Gold
            Exit Sub
        End If
        If cli472 = 1 Then
            cli472 = 0
            Button472.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli481 and Button481. A value outside 0 and 1 leaves the button
    ''' unchanged.
    ''' </summary>
    Private Sub Button481_Click(sender As Object, e As EventArgs) Handles Button481.Click
        If cli481 = 0 Then
            cli481 = 1
            Button481.BackColor = Color.Gold
            Exit Sub
        End If
        If cli481 = 1 Then
            cli481 = 0
            Button481.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli480 and Button480. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button480_Click(sender As Object, e As EventArgs) Handles Button480.Click
        If cli480 = 0 Then
            cli480 = 1
            Button480.BackColor = Color.Gold
            Exit Sub
        End If
        If cli480 = 1 Then
            cli480 = 0
            Button480.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli479 and Button479. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button479_Click(sender As Object, e As EventArgs) Handles Button479.Click
        If cli479 = 0 Then
            cli479 = 1
            Button479.BackColor = Color.Gold
            Exit Sub
        End If
        If cli479 = 1 Then
            cli479 = 0
            Button479.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli509. Field and colour are always set together, so they stay in step.
    ''' </summary>
    Private Sub Button509_Click(sender As Object, e As EventArgs) Handles Button509.Click
        If cli509 = 0 Then
            cli509 = 1
            Button509.BackColor = Color.Gold
            Exit Sub
        End If
        If cli509 = 1 Then
            cli509 = 0
            Button509.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli508 and Button508. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button508_Click(sender As Object, e As EventArgs) Handles Button508.Click
        If cli508 = 0 Then
            cli508 = 1
            Button508.BackColor = Color.Gold
            Exit Sub
        End If
        If cli508 = 1 Then
            cli508 = 0
            Button508.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli507 and Button507. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button507_Click(sender As Object, e As EventArgs) Handles Button507.Click
        If cli507 = 0 Then
            cli507 = 1
            Button507.BackColor = Color.Gold
            Exit Sub
        End If
        If cli507 = 1 Then
            cli507 = 0
            Button507.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli502 and Button502. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button502_Click(sender As Object, e As EventArgs) Handles Button502.Click
        If cli502 = 0 Then
            cli502 = 1
            Button502.BackColor = Color.Gold
            Exit Sub
        End If
        If cli502 = 1 Then
            cli502 = 0
            Button502.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Toggle for underline in the Button594 font group. Its gold colour adds Underline when that
    ''' handler seeds the dialog, and that handler also rewrites cli591 and this colour after each
    ''' accepted pick.
    ''' </summary>
    Private Sub Button591_Click(sender As Object, e As EventArgs) Handles Button591.Click
        If cli591 = 0 Then
            cli591 = 1
            Button591.BackColor = Color.Gold
            Exit Sub
        End If
        If cli591 = 1 Then
            cli591 = 0
            Button591.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli500 and Button500. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button500_Click(sender As Object, e As EventArgs) Handles Button500.Click
        If cli500 = 0 Then
            cli500 = 1
            Button500.BackColor = Color.Gold
            Exit Sub
        End If
        If cli500 = 1 Then
            cli500 = 0
            Button500.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli495. A value outside 0 and 1 leaves the button unchanged.
    ''' </summary>
    Private Sub Button495_Click(sender As Object, e As EventArgs) Handles Button495.Click
        If cli495 = 0 Then
            cli495 = 1
            Button495.BackColor = Color.Gold
            Exit Sub
        End If
        If cli495 = 1 Then
            cli495 = 0
            Button495.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli494 and Button494. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button494_Click(sender As Object, e As EventArgs) Handles Button494.Click
        If cli494 = 0 Then
            cli494 = 1
            Button494.BackColor = Color.Gold
            Exit Sub
        End If
        If cli494 = 1 Then
            cli494 = 0
            Button494.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli493 and Button493. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button493_Click(sender As Object, e As EventArgs) Handles Button493.Click
        If cli493 = 0 Then
            cli493 = 1
            Button493.BackColor = Color.Gold
            Exit Sub
        End If
        If cli493 = 1 Then
            cli493 = 0
            Button493.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli488 and Button488. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button488_Click(sender As Object, e As EventArgs) Handles Button488.Click
        If cli488 = 0 Then
            cli488 = 1
            Button488.BackColor = Color.Gold
            Exit Sub
        End If
        If cli488 = 1 Then
            cli488 = 0
            Button488.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli487 and Button487. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button487_Click(sender As Object, e As EventArgs) Handles Button487.Click
        If cli487 = 0 Then
            cli487 = 1
            Button487.BackColor = Color.Gold
            Exit Sub
        End If
        If cli487 = 1 Then
            cli487 = 0
            Button487.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli486 and Button486. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button486_Click(sender As Object, e As EventArgs) Handles Button486.Click
        If cli486 = 0 Then
            cli486 = 1
            Button486.BackColor = Color.Gold
            Exit Sub
        End If
        If cli486 = 1 Then
            cli486 = 0
            Button486.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli544. Gold while 1, transparent while 0.
    ''' </summary>
    Private Sub Button544_Click(sender As Object, e As EventArgs) Handles Button544.Click
        If cli544 = 0 Then
            cli544 = 1
            Button544.BackColor = Color.Gold
            Exit Sub
        End If
        If cli544 = 1 Then
            cli544 = 0
            Button544.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli543 and Button543. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button543_Click(sender As Object, e As EventArgs) Handles Button543.Click
        If cli543 = 0 Then
            cli543 = 1
            Button543.BackColor = Color.Gold
            Exit Sub
        End If
        If cli543 = 1 Then
            cli543 = 0
            Button543.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli542 and Button542. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button542_Click(sender As Object, e As EventArgs) Handles Button542.Click
        If cli542 = 0 Then
            cli542 = 1
            Button542.BackColor = Color.Gold
            Exit Sub
        End If
        If cli542 = 1 Then
            cli542 = 0
            Button542.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli537 and Button537. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button537_Click(sender As Object, e As EventArgs) Handles Button537.Click
        If cli537 = 0 Then
            cli537 = 1
            Button537.BackColor = Color.Gold
            Exit Sub
        End If
        If cli537 = 1 Then
            cli537 = 0
            Button537.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli536 and Button536. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button536_Click(sender As Object, e As EventArgs) Handles Button536.Click
        If cli536 = 0 Then
            cli536 = 1
            Button536.BackColor = Color.Gold
            Exit Sub
        End If
        If cli536 = 1 Then
            cli536 = 0
            Button536.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli535 and Button535. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button535_Click(sender As Object, e As EventArgs) Handles Button535.Click
        If cli535 = 0 Then
            cli535 = 1
            Button535.BackColor = Color.Gold
            Exit Sub
        End If
        If cli535 = 1 Then
            cli535 = 0
            Button535.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli530 and Button530. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button530_Click(sender As Object, e As EventArgs) Handles Button530.Click
        If cli530 = 0 Then
            cli530 = 1
            Button530.BackColor = Color.Gold
            Exit Sub
        End If
        If cli530 = 1 Then
            cli530 = 0
            Button530.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli529 and Button529. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button529_Click(sender As Object, e As EventArgs) Handles Button529.Click
        If cli529 = 0 Then
            cli529 = 1
            Button529.BackColor = Color.Gold
            Exit Sub
        End If
        If cli529 = 1 Then
            cli529 = 0
            Button529.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli528 and Button528. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button528_Click(sender As Object, e As EventArgs) Handles Button528.Click
        If cli528 = 0 Then
            cli528 = 1
            Button528.BackColor = Color.Gold
            Exit Sub
        End If
        If cli528 = 1 Then
            cli528 = 0
            Button528.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli523 and Button523. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button523_Click(sender As Object, e As EventArgs) Handles Button523.Click
        If cli523 = 0 Then
            cli523 = 1
            Button523.BackColor = Color.Gold
            Exit Sub
        End If
        If cli523 = 1 Then
            cli523 = 0
            Button523.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli522 and Button522. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button522_Click(sender As Object, e As EventArgs) Handles Button522.Click
        If cli522 = 0 Then
            cli522 = 1
            Button522.BackColor = Color.Gold
            Exit Sub
        End If
        If cli522 = 1 Then
            cli522 = 0
            Button522.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli521 and Button521. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button521_Click(sender As Object, e As EventArgs) Handles Button521.Click
        If cli521 = 0 Then
            cli521 = 1
            Button521.BackColor = Color.Gold
            Exit Sub
        End If
        If cli521 = 1 Then
            cli521 = 0
            Button521.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli516 and Button516. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button516_Click(sender As Object, e As EventArgs) Handles Button516.Click
        If cli516 = 0 Then
            cli516 = 1
            Button516.BackColor = Color.Gold
            Exit Sub
        End If
        If cli516 = 1 Then
            cli516 = 0
            Button516.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli515 and Button515. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button515_Click(sender As Object, e As EventArgs) Handles Button515.Click
        If cli515 = 0 Then
            cli515 = 1
            Button515.BackColor = Color.Gold
            Exit Sub
        End If
        If cli515 = 1 Then
            cli515 = 0
            Button515.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli514 and Button514. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button514_Click(sender As Object, e As EventArgs) Handles Button514.Click
        If cli514 = 0 Then
            cli514 = 1
            Button514.BackColor = Color.Gold
            Exit Sub
        End If
        If cli514 = 1 Then
            cli514 = 0
            Button514.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli551 and Button551. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button551_Click(sender As Object, e As EventArgs) Handles Button551.Click
        If cli551 = 0 Then
            cli551 = 1
            Button551.BackColor = Color.Gold
            Exit Sub
        End If
        If cli551 = 1 Then
            cli551 = 0
            Button551.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli550 and Button550. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button550_Click(sender As Object, e As EventArgs) Handles Button550.Click
        If cli550 = 0 Then
            cli550 = 1
            Button550.BackColor = Color.Gold
            Exit Sub
        End If
        If cli550 = 1 Then
            cli550 = 0
            Button550.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli549 and Button549. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button549_Click(sender As Object, e As EventArgs) Handles Button549.Click
        If cli549 = 0 Then
            cli549 = 1
            Button549.BackColor = Color.Gold
            Exit Sub
        End If
        If cli549 = 1 Then
            cli549 = 0
            Button549.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Toggle for bold in the Button594 font group. When gold, the seeding chain starts from Bold;
    ''' after an accepted pick, that handler overwrites cli593 and this colour from the font's Bold
    ''' flag.
    ''' </summary>
    Private Sub Button593_Click(sender As Object, e As EventArgs) Handles Button593.Click
        If cli593 = 0 Then
            cli593 = 1
            Button593.BackColor = Color.Gold
            Exit Sub
        End If
        If cli593 = 1 Then
            cli593 = 0
            Button593.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Toggle for bold in the Button415 font group. Its gold colour makes that handler start from
    ''' Bold, and that handler resets cli414 and the colour after a pick.
    ''' </summary>
    Private Sub Button414_Click(sender As Object, e As EventArgs) Handles Button414.Click
        If cli414 = 0 Then
            cli414 = 1
            Button414.BackColor = Color.Gold
            Exit Sub
        End If
        If cli414 = 1 Then
            cli414 = 0
            Button414.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Toggle for italic in the Button594 font group. Read there as Italic, and rewritten there
    ''' from the chosen font's Italic flag.
    ''' </summary>
    Private Sub Button592_Click(sender As Object, e As EventArgs) Handles Button592.Click
        If cli592 = 0 Then
            cli592 = 1
            Button592.BackColor = Color.Gold
            Exit Sub
        End If
        If cli592 = 1 Then
            cli592 = 0
            Button592.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Toggle for italic in the Button415 font group. Read there as Italic, and rewritten there
    ''' from the chosen font's Italic flag.
    ''' </summary>
    Private Sub Button413_Click(sender As Object, e As EventArgs) Handles Button413.Click
        If cli413 = 0 Then
            cli413 = 1
            Button413.BackColor = Color.Gold
            Exit Sub
        End If
        If cli413 = 1 Then
            cli413 = 0
            Button413.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0/1 toggle for cli501 and Button501. Nothing else in this file reads them.
    ''' </summary>
    Private Sub Button501_Click(sender As Object, e As EventArgs) Handles Button501.Click
        If cli501 = 0 Then
            cli501 = 1
            Button501.BackColor = Color.Gold
            Exit Sub
        End If
        If cli501 = 1 Then
            cli501 = 0
            Button501.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Toggle for underline in the Button415 font group. Read there as Underline, and rewritten
    ''' there from the chosen font's Underline flag.
    ''' </summary>
    Private Sub Button412_Click(sender As Object, e As EventArgs) Handles Button412.Click
        If cli412 = 0 Then
            cli412 = 1
            Button412.BackColor = Color.Gold
            Exit Sub
        End If
        If cli412 = 1 Then
            cli412 = 0
            Button412.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' cli596 holds a one-of-three choice for Buttons 596, 597 and 595, with 1, 2 and 3 meaning
    ''' that button is gold. Every branch sets 1 and the same colours, so this click selects 596
    ''' from any valid state. If cli596 holds anything outside 1 to 3, such as 0, no branch runs and
    ''' the click is ignored. The field must therefore hold one of those three values before the
    ''' group responds.
    ''' </summary>
    Private Sub Button596_Click(sender As Object, e As EventArgs) Handles Button596.Click
        If cli596 = 1 Then
            cli596 = 1
            Button596.BackColor = Color.Gold
            Button597.BackColor = Color.Transparent
            Button595.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli596 = 2 Then
            cli596 = 1
            Button596.BackColor = Color.Gold
            Button597.BackColor = Color.Transparent
            Button595.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli596 = 3 Then
            cli596 = 1
            Button596.BackColor = Color.Gold
            Button597.BackColor = Color.Transparent
            Button595.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' cli411 is a separate one-of-three choice for Buttons 411, 410 and 409, meaning 1, 2 and 3.
    ''' This click sets 1 and paints 411 gold from any of those values. A field outside 1 to 3
    ''' matches no branch, so the click is ignored.
    ''' </summary>
    Private Sub Button411_Click(sender As Object, e As EventArgs) Handles Button411.Click
        If cli411 = 1 Then
            cli411 = 1
            Button411.BackColor = Color.Gold
            Button410.BackColor = Color.Transparent
            Button409.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli411 = 2 Then
            cli411 = 1
            Button411.BackColor = Color.Gold
            Button410.BackColor = Color.Transparent
            Button409.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli411 = 3 Then
            cli411 = 1
            Button411.BackColor = Color.Gold
            Button410.BackColor = Color.Transparent
            Button409.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 in the cli596 group. For example, from cli596 = 3 (595 gold) it sets 2,
    ''' paints 597 gold and clears 596 and 595. A value outside 1 to 3 leaves everything unchanged.
    ''' </summary>
    Private Sub Button597_Click(sender As Object, e As EventArgs) Handles Button597.Click
        If cli596 = 1 Then
            cli596 = 2
            Button596.BackColor = Color.Transparent
            Button597.BackColor = Color.Gold
            Button595.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli596 = 2 Then
            cli596 = 2
            Button596.BackColor = Color.Transparent
            Button597.BackColor = Color.Gold
            Button595.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli596 = 3 Then
            cli596 = 2
            Button596.BackColor = Color.Transparent
            Button597.BackColor = Color.Gold
            Button595.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 in the cli411 group. From cli411 = 1, for example, it sets 2, paints 410
    ''' gold and clears 411 and 409.
    ''' </summary>
    Private Sub Button410_Click(sender As Object, e As EventArgs) Handles Button410.Click
        If cli411 = 1 Then
            cli411 = 2
            Button411.BackColor = Color.Transparent
            Button410.BackColor = Color.Gold
            Button409.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli411 = 2 Then
            cli411 = 2
            Button411.BackColor = Color.Transparent
            Button410.BackColor = Color.Gold
            Button409.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli411 = 3 Then
            cli411 = 2
            Button411.BackColor = Color.Transparent
            Button410.BackColor = Color.Gold
            Button409.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 in the cli596 group, painting 595 gold and clearing 596 and 597. As with its
    ''' two partners, it does nothing unless cli596 is already 1, 2 or 3.
    ''' </summary>
    Private Sub Button595_Click(sender As Object, e As EventArgs) Handles Button595.Click
        If cli596 = 1 Then
            cli596 = 3
            Button596.BackColor = Color.Transparent
            Button597.BackColor = Color.Transparent
            Button595.BackColor = Color.Gold
            Exit Sub
        End If
        If cli596 = 2 Then
            cli596 = 3
            Button596.BackColor = Color.Transparent
            Button597.BackColor = Color.Transparent
            Button595.BackColor = Color.Gold
            Exit Sub
        End If
        If cli596 = 3 Then
            cli596 = 3
            Button596.BackColor = Color.Transparent
            Button597.BackColor = Color.Transparent
            Button595.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 in the cli411 group, making 409 the only gold button. It has no effect while
    ''' cli411 is outside 1 to 3.
    ''' </summary>
    Private Sub Button409_Click(sender As Object, e As EventArgs) Handles Button409.Click
        If cli411 = 1 Then
            cli411 = 3
            Button411.BackColor = Color.Transparent
            Button410.BackColor = Color.Transparent
            Button409.BackColor = Color.Gold
            Exit Sub
        End If
        If cli411 = 2 Then
            cli411 = 3
            Button411.BackColor = Color.Transparent
            Button410.BackColor = Color.Transparent
            Button409.BackColor = Color.Gold
            Exit Sub
        End If
        If cli411 = 3 Then
            cli411 = 3
            Button411.BackColor = Color.Transparent
            Button410.BackColor = Color.Transparent
            Button409.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' cli456 is a third one-of-three choice, for Buttons 456, 457 and 455 as 1, 2 and 3. This
    ''' click sets 1 and paints 456 gold. A value outside 1 to 3 matches no branch and the click is
    ''' ignored.
    ''' </summary>
    Private Sub Button456_Click(sender As Object, e As EventArgs) Handles Button456.Click
        If cli456 = 1 Then
            cli456 = 1
            Button456.BackColor = Color.Gold
            Button457.BackColor = Color.Transparent
            Button455.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli456 = 2 Then
            cli456 = 1
            Button456.BackColor = Color.Gold
            Button457.BackColor = Color.Transparent
            Button455.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli456 = 3 Then
            cli456 = 1
            Button456.BackColor = Color.Gold
            Button457.BackColor = Color.Transparent
            Button455.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 in the cli456 group. From cli456 = 3, for example, it sets 2, paints 457
    ''' gold and clears 456 and 455.
    ''' </summary>
    Private Sub Button457_Click(sender As Object, e As EventArgs) Handles Button457.Click
        If cli456 = 1 Then
            cli456 = 2
            Button456.BackColor = Color.Transparent
            Button457.BackColor = Color.Gold
            Button455.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli456 = 2 Then
            cli456 = 2
            Button456.BackColor = Color.Transparent
            Button457.BackColor = Color.Gold
            Button455.BackColor = Color.Transparent
            Exit Sub
        End If
        If cli456 = 3 Then
            cli456 = 2
            Button456.BackColor = Color.Transparent
            Button457.BackColor = Color.Gold
            Button455.BackColor = Color.Transparent
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 in the cli456 group, making 455 the only gold button. Like its partners, it
    ''' acts only when cli456 already holds 1, 2 or 3.
    ''' </summary>
    Private Sub Button455_Click(sender As Object, e As EventArgs) Handles Button455.Click
        If cli456 = 1 Then
            cli456 = 3
            Button456.BackColor = Color.Transparent
            Button457.BackColor = Color.Transparent
            Button455.BackColor = Color.Gold
            Exit Sub
        End If
        If cli456 = 2 Then
            cli456 = 3
            Button456.BackColor = Color.Transparent
            Button457.BackColor = Color.Transparent
            Button455.BackColor = Color.Gold
            Exit Sub
        End If
        If cli456 = 3 Then
            cli456 = 3
            Button456.BackColor = Color.Transparent
            Button457.BackColor = Color.Transparent
            Button455.BackColor = Color.Gold
            Exit Sub
        End If
    End Sub

End Class
