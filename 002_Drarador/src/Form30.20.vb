' Lets the user set two fonts through a FontDialog and makes many groups of buttons act as
' one-of-three choices. The two font handlers seed FontDialog1 from a pair of labels and three
' style buttons, then write the chosen font back into those labels, the buttons' colors and
' matching cli fields. Gold BackColor is the state the font handlers read, so the colors must stay
' in step with the cli fields set beside them. Each choice group keeps its selection in one cli
' field holding 1, 2 or 3, and every button in the group sets that value and repaints all three
' buttons so exactly one is gold.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the font picker seeded from Label106 (family), Label105 (size in points) and the style
    ''' buttons 301, 300 and 299. If the user accepts, the pick is written back to those labels,
    ''' buttons and cli301, cli300 and cli299. Any exception goes to the Catch; one thrown before
    ''' ShowDialog means the dialog never opens.
    ''' </summary>
    Private Sub Button302_Click(sender As Object, e As EventArgs) Handles Button302.Click
        Try
            ' Every gold button adds its style to the seed, so Bold and Italic both gold seeds a
            ' Bold Italic font.
            Dim font_style As Drawing.FontStyle
            ' The first gold button in the order 301, 300, 299 sets the base style, and the two
            ' lines after the If add the others. Worked case: Button301 and Button299 gold gives
            ' Bold (1), then Underline (4) is ORed in for 5, Bold Underline.
            If Button301.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button300.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button299.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                ' With no button gold the style is Regular (0), and neither OR line changes it.
                font_style = FontStyle.Regular
            End If
            ' When Button300 already chose Italic in the ElseIf, ORing Italic again leaves the
            ' value unchanged.
            If Button300.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button299.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            ' An empty family or size label makes the seed a fixed 12-point regular Arial, and the
            ' gold buttons are then ignored.
            If Label106.Text.Trim = "" Or Label105.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' CSng reads the size text with the current culture, the same culture used when
                ' the size is turned into text below, so a size such as 10.5 reads back as
                ' written. Size text that is not a number throws and is reported by the Catch.
                FontDialog1.Font = New Font(Label106.Text, CSng(Label105.Text), font_style, GraphicsUnit.Point)
            End If

            ' The limits are set before ShowDialog so they apply to this showing; the dialog
            ' offers sizes from 8 to 18 points.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Any result except Cancel updates the labels and buttons, while a cancelled dialog
            ' leaves them exactly as they were.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label106.Text = FontDialog1.Font.Name
                ' The Single size becomes text by implicit conversion, so 10.5 shows as "10.5" or
                ' "10,5" depending on the culture.
                Label105.Text = FontDialog1.Font.Size

                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    ' The cli field and the button color are set as a pair, 1 with gold and 0 with
                    ' transparent. The next run of this handler reads only the colors, so the two
                    ' must not drift apart.
                    cli301 = 1
                    Button301.BackColor = Color.Gold
                Else
                    cli301 = 0
                    Button301.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli300 = 1
                    Button300.BackColor = Color.Gold
                Else
                    cli300 = 0
                    Button300.BackColor = Color.Transparent
                End If

                ' No button mirrors Strikeout, so a struck-out pick loses strikeout when it is
                ' next used as a seed.
                If FontDialog1.Font.Underline = True Then
                    cli299 = 1
                    Button299.BackColor = Color.Gold
                Else
                    cli299 = 0
                    Button299.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' Each font handler shows its own caption, so the two can be told apart when a message
            ' appears.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2709")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as Button302_Click, using Label150 for the family, Label109 for the
    ''' size and the style buttons 442, 441 and 440 with cli442, cli441 and cli440. Both handlers
    ''' share FontDialog1, so its font and size limits are set again on every call before it is
    ''' shown.
    ''' </summary>
    Private Sub Button443_Click(sender As Object, e As EventArgs) Handles Button443.Click
        Try
            Dim font_style As Drawing.FontStyle
            ' Worked case: Button441 and Button440 gold while Button442 is not gives Italic (2)
            ' from the ElseIf, then Underline (4) ORed in for 6, Italic Underline.
            If Button442.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button441.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button440.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            If Button441.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button440.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            ' If either label is blank, the seed falls back to 12-point regular Arial regardless
            ' of which buttons are gold.
            If Label150.Text.Trim = "" Or Label109.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' A size label the user never set through the dialog can hold text CSng rejects,
                ' and that throws into the Catch before the dialog appears.
                FontDialog1.Font = New Font(Label150.Text, CSng(Label109.Text), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' On Cancel, Label150, Label109 and the three buttons keep their previous values.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label150.Text = FontDialog1.Font.Name
                Label109.Text = FontDialog1.Font.Size

                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    ' Bold, Italic and Underline are each tested separately, so any mix of the
                    ' three turns the matching buttons gold.
                    cli442 = 1
                    Button442.BackColor = Color.Gold
                Else
                    cli442 = 0
                    Button442.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli441 = 1
                    Button441.BackColor = Color.Gold
                Else
                    cli441 = 0
                    Button441.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli440 = 1
                    Button440.BackColor = Color.Gold
                Else
                    cli440 = 0
                    Button440.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A4418")
        End Try
    End Sub

    ''' <summary>
    ''' Selects Button102 in the group Button102, Button101 and Button2, whose choice lives in
    ''' cli102 as 1, 2 or 3 in that order. All three branches end in the same state, so a click from
    ''' any valid state leaves cli102 at 1.
    ''' </summary>
    Private Sub Button102_Click(sender As Object, e As EventArgs) Handles Button102.Click
        ' A cli102 value outside 1 to 3 fails all three tests and the click changes nothing, not
        ' even the colors.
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
    ''' Selects value 2. From state 3, a click moves cli102 from 3 to 2, takes gold from Button2 and
    ''' gives it to Button101.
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
    ''' Selects value 3. Clicking Button2 while it is already gold rewrites the same value and
    ''' colors, so nothing visibly changes.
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
    ''' Selects value 1 of cli605 for the group Button605, Button606 and Button607, numbered in that
    ''' ascending order. Each branch repaints all three buttons, so a stray gold on another button
    ''' is cleared.
    ''' </summary>
    Private Sub Button605_Click(sender As Object, e As EventArgs) Handles Button605.Click
        If cli605 = 1 Then
            cli605 = 1
            Button605.BackColor = Color.Gold
            Button606.BackColor = Color.Transparent
            Button607.BackColor = Color.Transparent
        ElseIf cli605 = 2 Then
            cli605 = 1
            Button605.BackColor = Color.Gold
            Button606.BackColor = Color.Transparent
            Button607.BackColor = Color.Transparent
        ElseIf cli605 = 3 Then
            cli605 = 1
            Button605.BackColor = Color.Gold
            Button606.BackColor = Color.Transparent
            Button607.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli605. From state 1, cli605 goes from 1 to 2, and Button606 turns gold
    ''' while Button605 and Button607 turn transparent.
    ''' </summary>
    Private Sub Button606_Click(sender As Object, e As EventArgs) Handles Button606.Click
        If cli605 = 1 Then
            cli605 = 2
            Button605.BackColor = Color.Transparent
            Button606.BackColor = Color.Gold
            Button607.BackColor = Color.Transparent
        ElseIf cli605 = 2 Then
            cli605 = 2
            Button605.BackColor = Color.Transparent
            Button606.BackColor = Color.Gold
            Button607.BackColor = Color.Transparent
        ElseIf cli605 = 3 Then
            cli605 = 2
            Button605.BackColor = Color.Transparent
            Button606.BackColor = Color.Gold
            Button607.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 of cli605. The result is the same from 1, 2 or 3, and any other value leaves
    ''' the group untouched.
    ''' </summary>
    Private Sub Button607_Click(sender As Object, e As EventArgs) Handles Button607.Click
        If cli605 = 1 Then
            cli605 = 3
            Button605.BackColor = Color.Transparent
            Button606.BackColor = Color.Transparent
            Button607.BackColor = Color.Gold
        ElseIf cli605 = 2 Then
            cli605 = 3
            Button605.BackColor = Color.Transparent
            Button606.BackColor = Color.Transparent
            Button607.BackColor = Color.Gold
        ElseIf cli605 = 3 Then
            cli605 = 3
            Button605.BackColor = Color.Transparent
            Button606.BackColor = Color.Transparent
            Button607.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Stores 1 in cli619 and leaves Button619 gold with Button620 and Button621 transparent. It
    ''' acts only when cli619 already holds 1, 2 or 3.
    ''' </summary>
    Private Sub Button619_Click(sender As Object, e As EventArgs) Handles Button619.Click
        ' Whichever valid value cli619 holds, each branch writes the same colors, so all three
        ' buttons are repainted on every accepted click.
        If cli619 = 1 Then
            cli619 = 1
            Button619.BackColor = Color.Gold
            Button620.BackColor = Color.Transparent
            Button621.BackColor = Color.Transparent
        ElseIf cli619 = 2 Then
            cli619 = 1
            Button619.BackColor = Color.Gold
            Button620.BackColor = Color.Transparent
            Button621.BackColor = Color.Transparent
        ElseIf cli619 = 3 Then
            cli619 = 1
            Button619.BackColor = Color.Gold
            Button620.BackColor = Color.Transparent
            Button621.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli619 for the group Button619, Button620 and Button621. For example,
    ''' cli619 at 3 becomes 2 and the gold moves from Button621 to Button620.
    ''' </summary>
    Private Sub Button620_Click(sender As Object, e As EventArgs) Handles Button620.Click
        If cli619 = 1 Then
            cli619 = 2
            Button619.BackColor = Color.Transparent
            Button620.BackColor = Color.Gold
            Button621.BackColor = Color.Transparent
        ElseIf cli619 = 2 Then
            cli619 = 2
            Button619.BackColor = Color.Transparent
            Button620.BackColor = Color.Gold
            Button621.BackColor = Color.Transparent
        ElseIf cli619 = 3 Then
            cli619 = 2
            Button619.BackColor = Color.Transparent
            Button620.BackColor = Color.Gold
            Button621.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 of cli619. This works from any of the three valid states and does nothing
    ''' when cli619 holds anything else.
    ''' </summary>
    Private Sub Button621_Click(sender As Object, e As EventArgs) Handles Button621.Click
        If cli619 = 1 Then
            cli619 = 3
            Button619.BackColor = Color.Transparent
            Button620.BackColor = Color.Transparent
            Button621.BackColor = Color.Gold
        ElseIf cli619 = 2 Then
            cli619 = 3
            Button619.BackColor = Color.Transparent
            Button620.BackColor = Color.Transparent
            Button621.BackColor = Color.Gold
        ElseIf cli619 = 3 Then
            cli619 = 3
            Button619.BackColor = Color.Transparent
            Button620.BackColor = Color.Transparent
            Button621.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects value 1 of cli109 for the group Button109, Button108 and Button107, numbered in
    ''' descending button order like the cli102 group.
    ''' </summary>
    Private Sub Button109_Click(sender As Object, e As EventArgs) Handles Button109.Click
        If cli109 = 1 Then
            cli109 = 1
            Button109.BackColor = Color.Gold
            Button108.BackColor = Color.Transparent
            Button107.BackColor = Color.Transparent
        ElseIf cli109 = 2 Then
            cli109 = 1
            Button109.BackColor = Color.Gold
            Button108.BackColor = Color.Transparent
            Button107.BackColor = Color.Transparent
        ElseIf cli109 = 3 Then
            cli109 = 1
            Button109.BackColor = Color.Gold
            Button108.BackColor = Color.Transparent
            Button107.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli109. From state 1, cli109 goes to 2, and Button108 takes the gold from
    ''' Button109.
    ''' </summary>
    Private Sub Button108_Click(sender As Object, e As EventArgs) Handles Button108.Click
        If cli109 = 1 Then
            cli109 = 2
            Button109.BackColor = Color.Transparent
            Button108.BackColor = Color.Gold
            Button107.BackColor = Color.Transparent
        ElseIf cli109 = 2 Then
            cli109 = 2
            Button109.BackColor = Color.Transparent
            Button108.BackColor = Color.Gold
            Button107.BackColor = Color.Transparent
        ElseIf cli109 = 3 Then
            cli109 = 2
            Button109.BackColor = Color.Transparent
            Button108.BackColor = Color.Gold
            Button107.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 of cli109. Button107 ends gold and the other two end transparent whichever
    ''' of the valid values came before.
    ''' </summary>
    Private Sub Button107_Click(sender As Object, e As EventArgs) Handles Button107.Click
        If cli109 = 1 Then
            cli109 = 3
            Button109.BackColor = Color.Transparent
            Button108.BackColor = Color.Transparent
            Button107.BackColor = Color.Gold
        ElseIf cli109 = 2 Then
            cli109 = 3
            Button109.BackColor = Color.Transparent
            Button108.BackColor = Color.Transparent
            Button107.BackColor = Color.Gold
        ElseIf cli109 = 3 Then
            cli109 = 3
            Button109.BackColor = Color.Transparent
            Button108.BackColor = Color.Transparent
            Button107.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects value 1 of cli116 for the group Button116, Button115 and Button114. A click from any
    ''' valid state ends with cli116 at 1 and only Button116 gold.
    ''' </summary>
    Private Sub Button116_Click(sender As Object, e As EventArgs) Handles Button116.Click
        If cli116 = 1 Then
            cli116 = 1
            Button116.BackColor = Color.Gold
            Button115.BackColor = Color.Transparent
            Button114.BackColor = Color.Transparent
        ElseIf cli116 = 2 Then
            cli116 = 1
            Button116.BackColor = Color.Gold
            Button115.BackColor = Color.Transparent
            Button114.BackColor = Color.Transparent
        ElseIf cli116 = 3 Then
            cli116 = 1
            Button116.BackColor = Color.Gold
            Button115.BackColor = Color.Transparent
            Button114.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli116. Clicking it while cli116 is already 2 repeats the same
    ''' assignments.
    ''' </summary>
    Private Sub Button115_Click(sender As Object, e As EventArgs) Handles Button115.Click
        If cli116 = 1 Then
            cli116 = 2
            Button116.BackColor = Color.Transparent
            Button115.BackColor = Color.Gold
            Button114.BackColor = Color.Transparent
        ElseIf cli116 = 2 Then
            cli116 = 2
            Button116.BackColor = Color.Transparent
            Button115.BackColor = Color.Gold
            Button114.BackColor = Color.Transparent
        ElseIf cli116 = 3 Then
            cli116 = 2
            Button116.BackColor = Color.Transparent
            Button115.BackColor = Color.Gold
            Button114.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 of cli116. Button114 is gold afterwards, and the value stays unchanged when
    ''' cli116 starts outside 1 to 3.
    ''' </summary>
    Private Sub Button114_Click(sender As Object, e As EventArgs) Handles Button114.Click
        If cli116 = 1 Then
            cli116 = 3
            Button116.BackColor = Color.Transparent
            Button115.BackColor = Color.Transparent
            Button114.BackColor = Color.Gold
        ElseIf cli116 = 2 Then
            cli116 = 3
            Button116.BackColor = Color.Transparent
            Button115.BackColor = Color.Transparent
            Button114.BackColor = Color.Gold
        ElseIf cli116 = 3 Then
            cli116 = 3
            Button116.BackColor = Color.Transparent
            Button115.BackColor = Color.Transparent
            Button114.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects value 1 of cli123 for the group Button123, Button122 and Button121, in that order.
    ''' </summary>
    Private Sub Button123_Click(sender As Object, e As EventArgs) Handles Button123.Click
        If cli123 = 1 Then
            cli123 = 1
            Button123.BackColor = Color.Gold
            Button122.BackColor = Color.Transparent
            Button121.BackColor = Color.Transparent
        ElseIf cli123 = 2 Then
            cli123 = 1
            Button123.BackColor = Color.Gold
            Button122.BackColor = Color.Transparent
            Button121.BackColor = Color.Transparent
        ElseIf cli123 = 3 Then
            cli123 = 1
            Button123.BackColor = Color.Gold
            Button122.BackColor = Color.Transparent
            Button121.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli123. From state 3, cli123 becomes 2 and the gold moves from Button121
    ''' to Button122.
    ''' </summary>
    Private Sub Button122_Click(sender As Object, e As EventArgs) Handles Button122.Click
        If cli123 = 1 Then
            cli123 = 2
            Button123.BackColor = Color.Transparent
            Button122.BackColor = Color.Gold
            Button121.BackColor = Color.Transparent
        ElseIf cli123 = 2 Then
            cli123 = 2
            Button123.BackColor = Color.Transparent
            Button122.BackColor = Color.Gold
            Button121.BackColor = Color.Transparent
        ElseIf cli123 = 3 Then
            cli123 = 2
            Button123.BackColor = Color.Transparent
            Button122.BackColor = Color.Gold
            Button121.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 of cli123. Each valid starting value gives the same end state, with only
    ''' Button121 gold.
    ''' </summary>
    Private Sub Button121_Click(sender As Object, e As EventArgs) Handles Button121.Click
        If cli123 = 1 Then
            cli123 = 3
            Button123.BackColor = Color.Transparent
            Button122.BackColor = Color.Transparent
            Button121.BackColor = Color.Gold
        ElseIf cli123 = 2 Then
            cli123 = 3
            Button123.BackColor = Color.Transparent
            Button122.BackColor = Color.Transparent
            Button121.BackColor = Color.Gold
        ElseIf cli123 = 3 Then
            cli123 = 3
            Button123.BackColor = Color.Transparent
            Button122.BackColor = Color.Transparent
            Button121.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects value 1 of cli305 for the group Button305, Button304 and Button303. These buttons
    ''' sit beside the style buttons 301, 300 and 299 but share no state with them.
    ''' </summary>
    Private Sub Button305_Click(sender As Object, e As EventArgs) Handles Button305.Click
        If cli305 = 1 Then
            cli305 = 1
            Button305.BackColor = Color.Gold
            Button304.BackColor = Color.Transparent
            Button303.BackColor = Color.Transparent
        ElseIf cli305 = 2 Then
            cli305 = 1
            Button305.BackColor = Color.Gold
            Button304.BackColor = Color.Transparent
            Button303.BackColor = Color.Transparent
        ElseIf cli305 = 3 Then
            cli305 = 1
            Button305.BackColor = Color.Gold
            Button304.BackColor = Color.Transparent
            Button303.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli305. From state 1, cli305 goes to 2, and Button304 turns gold while
    ''' Button305 turns transparent.
    ''' </summary>
    Private Sub Button304_Click(sender As Object, e As EventArgs) Handles Button304.Click
        If cli305 = 1 Then
            cli305 = 2
            Button305.BackColor = Color.Transparent
            Button304.BackColor = Color.Gold
            Button303.BackColor = Color.Transparent
        ElseIf cli305 = 2 Then
            cli305 = 2
            Button305.BackColor = Color.Transparent
            Button304.BackColor = Color.Gold
            Button303.BackColor = Color.Transparent
        ElseIf cli305 = 3 Then
            cli305 = 2
            Button305.BackColor = Color.Transparent
            Button304.BackColor = Color.Gold
            Button303.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 of cli305. Nothing changes if cli305 holds a value other than 1, 2 or 3.
    ''' </summary>
    Private Sub Button303_Click(sender As Object, e As EventArgs) Handles Button303.Click
        If cli305 = 1 Then
            cli305 = 3
            Button305.BackColor = Color.Transparent
            Button304.BackColor = Color.Transparent
            Button303.BackColor = Color.Gold
        ElseIf cli305 = 2 Then
            cli305 = 3
            Button305.BackColor = Color.Transparent
            Button304.BackColor = Color.Transparent
            Button303.BackColor = Color.Gold
        ElseIf cli305 = 3 Then
            cli305 = 3
            Button305.BackColor = Color.Transparent
            Button304.BackColor = Color.Transparent
            Button303.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects value 1 of cli130 for the group Button130, Button129 and Button128. Every accepted
    ''' click repaints all three buttons.
    ''' </summary>
    Private Sub Button130_Click(sender As Object, e As EventArgs) Handles Button130.Click
        If cli130 = 1 Then
            cli130 = 1
            Button130.BackColor = Color.Gold
            Button129.BackColor = Color.Transparent
            Button128.BackColor = Color.Transparent
        ElseIf cli130 = 2 Then
            cli130 = 1
            Button130.BackColor = Color.Gold
            Button129.BackColor = Color.Transparent
            Button128.BackColor = Color.Transparent
        ElseIf cli130 = 3 Then
            cli130 = 1
            Button130.BackColor = Color.Gold
            Button129.BackColor = Color.Transparent
            Button128.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli130. For example, cli130 at 1 becomes 2 and Button129 takes the gold.
    ''' </summary>
    Private Sub Button129_Click(sender As Object, e As EventArgs) Handles Button129.Click
        If cli130 = 1 Then
            cli130 = 2
            Button130.BackColor = Color.Transparent
            Button129.BackColor = Color.Gold
            Button128.BackColor = Color.Transparent
        ElseIf cli130 = 2 Then
            cli130 = 2
            Button130.BackColor = Color.Transparent
            Button129.BackColor = Color.Gold
            Button128.BackColor = Color.Transparent
        ElseIf cli130 = 3 Then
            cli130 = 2
            Button130.BackColor = Color.Transparent
            Button129.BackColor = Color.Gold
            Button128.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 of cli130. Button128 ends gold from any valid starting value.
    ''' </summary>
    Private Sub Button128_Click(sender As Object, e As EventArgs) Handles Button128.Click
        If cli130 = 1 Then
            cli130 = 3
            Button130.BackColor = Color.Transparent
            Button129.BackColor = Color.Transparent
            Button128.BackColor = Color.Gold
        ElseIf cli130 = 2 Then
            cli130 = 3
            Button130.BackColor = Color.Transparent
            Button129.BackColor = Color.Transparent
            Button128.BackColor = Color.Gold
        ElseIf cli130 = 3 Then
            cli130 = 3
            Button130.BackColor = Color.Transparent
            Button129.BackColor = Color.Transparent
            Button128.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects value 1 of cli137 for the group Button137, Button136 and Button135. All three
    ''' branches leave cli137 at 1.
    ''' </summary>
    Private Sub Button137_Click(sender As Object, e As EventArgs) Handles Button137.Click
        If cli137 = 1 Then
            cli137 = 1
            Button137.BackColor = Color.Gold
            Button136.BackColor = Color.Transparent
            Button135.BackColor = Color.Transparent
        ElseIf cli137 = 2 Then
            cli137 = 1
            Button137.BackColor = Color.Gold
            Button136.BackColor = Color.Transparent
            Button135.BackColor = Color.Transparent
        ElseIf cli137 = 3 Then
            cli137 = 1
            Button137.BackColor = Color.Gold
            Button136.BackColor = Color.Transparent
            Button135.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli137. From state 3, cli137 becomes 2 and the gold moves from Button135
    ''' to Button136.
    ''' </summary>
    Private Sub Button136_Click(sender As Object, e As EventArgs) Handles Button136.Click
        If cli137 = 1 Then
            cli137 = 2
            Button137.BackColor = Color.Transparent
            Button136.BackColor = Color.Gold
            Button135.BackColor = Color.Transparent
        ElseIf cli137 = 2 Then
            cli137 = 2
            Button137.BackColor = Color.Transparent
            Button136.BackColor = Color.Gold
            Button135.BackColor = Color.Transparent
        ElseIf cli137 = 3 Then
            cli137 = 2
            Button137.BackColor = Color.Transparent
            Button136.BackColor = Color.Gold
            Button135.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 3 of cli137. Only Button135 stays gold, and a cli137 outside 1 to 3 leaves
    ''' everything as it was.
    ''' </summary>
    Private Sub Button135_Click(sender As Object, e As EventArgs) Handles Button135.Click
        If cli137 = 1 Then
            cli137 = 3
            Button137.BackColor = Color.Transparent
            Button136.BackColor = Color.Transparent
            Button135.BackColor = Color.Gold
        ElseIf cli137 = 2 Then
            cli137 = 3
            Button137.BackColor = Color.Transparent
            Button136.BackColor = Color.Transparent
            Button135.BackColor = Color.Gold
        ElseIf cli137 = 3 Then
            cli137 = 3
            Button137.BackColor = Color.Transparent
            Button136.BackColor = Color.Transparent
            Button135.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Selects value 1 of cli144 and turns Button144 gold while Button143 and Button142 turn
    ''' transparent. This happens only when cli144 already holds 1, 2 or 3.
    ''' </summary>
    Private Sub Button144_Click(sender As Object, e As EventArgs) Handles Button144.Click
        If cli144 = 1 Then
            cli144 = 1
            Button144.BackColor = Color.Gold
            Button143.BackColor = Color.Transparent
            Button142.BackColor = Color.Transparent
        ElseIf cli144 = 2 Then
            cli144 = 1
            Button144.BackColor = Color.Gold
            Button143.BackColor = Color.Transparent
            Button142.BackColor = Color.Transparent
        ElseIf cli144 = 3 Then
            cli144 = 1
            Button144.BackColor = Color.Gold
            Button143.BackColor = Color.Transparent
            Button142.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Selects value 2 of cli144. From state 1, cli144 becomes 2, and Button143 turns gold while
    ''' Button144 and Button142 turn transparent.
    ''' </summary>
    Private Sub Button143_Click(sender As Object, e As EventArgs) Handles Button143.Click
        If cli144 = 1 Then
            cli144 = 2
            Button144.BackColor = Color.Transparent
            Button143.BackColor = Color.Gold
            Button142.BackColor = Color.Transparent
        ElseIf cli144 = 2 Then
            cli144 = 2
            Button144.BackColor = Color.Transparent
            Button143.BackColor = Color.Gold
            Button142.BackColor = Color.Transparent
        ElseIf cli144 = 3 Then
            cli144 = 2
            Button144.BackColor = Color.Transparent
            Button143.BackColor = Color.Gold
            Button142.BackColor = Color.Transparent
        End If
    End Sub

End Class
