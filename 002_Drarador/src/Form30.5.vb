' Lets the user choose a font for six sections: LDV, Subsol, Logo, Varf, Loc Parcare and Loc
' bilet. Each section has a name label, a size label, and three style buttons for bold, italic and
' underline that are coloured gold when the style is on. Each section's handler rebuilds the
' current font from its labels and the gold state of its buttons, then opens the shared
' FontDialog1 with that font preset and sizes limited to 8 through 18. When the user confirms, the
' handler writes the chosen name and size back to the labels and sets each style button to gold or
' transparent. It also sets the matching cli field to 1 or 0, so the flags and colours agree after
' every confirmed choice. Any exception ends in a message box whose title code differs per
' section, and a toolbar button closes the form.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the LDV section. Label35 holds the font name and Label34 the size, while Button37,
    ''' Button36 and Button35 stand for bold, italic and underline. Cancelling the dialog leaves the
    ''' labels, buttons and cli flags unchanged.
    ''' </summary>
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        'Selectare font LDV
        Try
            'Stiluri font
            Dim fs As FontStyle
            ' Every gold button adds its style, so a section saved as bold and italic reopens
            ' showing bold italic.
            If Button37.BackColor = Color.Gold Then
                ' The first gold button in the chain seeds fs, and the two lines after the chain
                ' add italic and underline. For example, with bold off and italic and underline
                ' gold, the chain gives Italic (2), ORing Italic keeps 2, and ORing Underline
                ' gives 6.
                fs = FontStyle.Bold
            ElseIf Button36.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button35.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            ' Bold needs no follow-up OR because only the first branch can set it. ORing Italic
            ' again after the chain already picked it changes nothing.
            If Button36.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button35.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            'Setare font
            If Label35.Text.Trim() = "" Or Label34.Text.Trim() = "" Then
                ' If either label is blank, the dialog starts at Arial 12 regular and ignores the
                ' gold buttons. So a saved name with an empty size still opens as Arial 12 with no
                ' style.
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' CSng parses the size text with the current culture, the same way the size is
                ' written back after a confirmed choice. Text that is not a number, or a size of
                ' zero or less that Font rejects, throws here and ends in the message box before
                ' the dialog opens.
                FontDialog1.Font = New Font(Label35.Text, CSng(Label34.Text), fs, GraphicsUnit.Point)
            End If
            'Font dialog
            FontDialog1.MinSize = 8
            ' The limits are set after the preset font is assigned, so the preset size taken from
            ' the label is not checked against them here.
            FontDialog1.MaxSize = 18
            'Daca e ok
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                'Afisare
                Label35.Text = FontDialog1.Font.Name
                ' Font.Size is a Single converted implicitly to text. For example, 10.5 becomes
                ' "10.5" under a culture that uses a dot as decimal separator, and CSng reads it
                ' back the next time the dialog opens.
                Label34.Text = FontDialog1.Font.Size
                'Bold,Italic,Underline etc
                If FontDialog1.Font.Bold Then
                    ' Each style is read separately from the chosen font, so all three buttons can
                    ' end up gold together. cli37 mirrors Button37 as 1 for gold and 0 for
                    ' transparent.
                    cli37 = 1
                    Button37.BackColor = System.Drawing.Color.Gold
                Else
                    cli37 = 0
                    Button37.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli36 = 1
                    Button36.BackColor = System.Drawing.Color.Gold
                Else
                    cli36 = 0
                    Button36.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli35 = 1
                    Button35.BackColor = System.Drawing.Color.Gold
                Else
                    cli35 = 0
                    Button35.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' Each handler shows a different title code, from A2697 to A2702, which identifies the
            ' section that failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2697")
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the LDV steps for the Subsol section. Label37 holds the name and Label36 the size,
    ''' and Button41, Button40 and Button39, mirrored by cli41, cli40 and cli39, stand for bold,
    ''' italic and underline.
    ''' </summary>
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        'Selectare font Subsol
        Try
            'Stiluri font
            Dim fs As FontStyle
            ' A gold Button41 makes bold the seed, and the italic and underline ORs below then add
            ' the other gold styles.
            If Button41.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button40.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button39.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button40.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button39.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            'Setare font
            If Label37.Text.Trim() = "" Or Label36.Text.Trim() = "" Then
                ' FontDialog1 is shared by all six sections, so its Font is reassigned here before
                ' showing. Without this, the dialog would open on whichever font another section
                ' picked last.
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' If Label36 holds a value such as 12, the preset becomes Label37's family at 12
                ' points in the style built above.
                FontDialog1.Font = New Font(Label37.Text, CSng(Label36.Text), fs, GraphicsUnit.Point)
            End If
            'Font dialog
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            'Daca e ok
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                'Afisare
                Label37.Text = FontDialog1.Font.Name
                ' The size is stored as text and is parsed back with CSng the next time this
                ' handler runs.
                Label36.Text = FontDialog1.Font.Size
                'Bold,Italic,Underline etc
                If FontDialog1.Font.Bold Then
                    ' The flag and the button colour are always written together, so later reads
                    ' of either one agree.
                    cli41 = 1
                    Button41.BackColor = System.Drawing.Color.Gold
                Else
                    cli41 = 0
                    Button41.BackColor = System.Drawing.Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli40 = 1
                    Button40.BackColor = System.Drawing.Color.Gold
                Else
                    cli40 = 0
                    Button40.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli39 = 1
                    Button39.BackColor = System.Drawing.Color.Gold
                Else
                    cli39 = 0
                    Button39.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2698")
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the same steps for the Logo section. Label39 holds the name and Label38 the size,
    ''' and Button45, Button44 and Button43, mirrored by cli45, cli44 and cli43, stand for bold,
    ''' italic and underline.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        'Selectare font Logo
        Try
            'Stiluri font
            Dim fs As FontStyle
            If Button45.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button44.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button43.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button44.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button43.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            'Setare font
            If Label39.Text.Trim() = "" Or Label38.Text.Trim() = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' A size label containing non-numeric text makes CSng throw, and the user sees the
                ' A2699 message instead of the dialog.
                FontDialog1.Font = New Font(Label39.Text, CSng(Label38.Text), fs, GraphicsUnit.Point)
            End If
            'Font dialog
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            'Daca e ok
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                'Afisare
                Label39.Text = FontDialog1.Font.Name
                Label38.Text = FontDialog1.Font.Size
                'Bold,Italic,Underline etc
                If FontDialog1.Font.Bold Then
                    ' Style flags for this section follow the confirmed font's Bold, Italic and
                    ' Underline properties, not the buttons' earlier state.
                    cli45 = 1
                    Button45.BackColor = System.Drawing.Color.Gold
                Else
                    cli45 = 0
                    Button45.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli44 = 1
                    Button44.BackColor = System.Drawing.Color.Gold
                Else
                    cli44 = 0
                    Button44.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli43 = 1
                    Button43.BackColor = System.Drawing.Color.Gold
                Else
                    cli43 = 0
                    Button43.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2699")
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the same steps for the Varf section. Label41 holds the name and Label40 the size,
    ''' and Button49, Button48 and Button47, mirrored by cli49, cli48 and cli47, stand for bold,
    ''' italic and underline.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        'Selectare font Varf
        Try
            'Stiluri font
            Dim fs As FontStyle
            If Button49.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button48.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button47.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            ' With only Button48 gold, the chain already yields Italic and this OR leaves it at
            ' Italic.
            If Button48.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button47.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            'Setare font
            If Label41.Text.Trim() = "" Or Label40.Text.Trim() = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label41.Text, CSng(Label40.Text), fs, GraphicsUnit.Point)
            End If
            'Font dialog
            FontDialog1.MinSize = 8
            ' The user can only choose sizes from 8 to 18 points in the dialog, the same range the
            ' other sections use.
            FontDialog1.MaxSize = 18
            'Daca e ok
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                'Afisare
                Label41.Text = FontDialog1.Font.Name
                Label40.Text = FontDialog1.Font.Size
                'Bold,Italic,Underline etc
                If FontDialog1.Font.Bold Then
                    ' A font chosen without bold turns Button49 transparent and cli49 to 0, even
                    ' if it was gold before the dialog opened.
                    cli49 = 1
                    Button49.BackColor = System.Drawing.Color.Gold
                Else
                    cli49 = 0
                    Button49.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli48 = 1
                    Button48.BackColor = System.Drawing.Color.Gold
                Else
                    cli48 = 0
                    Button48.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli47 = 1
                    Button47.BackColor = System.Drawing.Color.Gold
                Else
                    cli47 = 0
                    Button47.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2700")
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the same steps for the Loc Parcare section. Label43 holds the name and Label42 the
    ''' size, and Button53, Button52 and Button51, mirrored by cli53, cli52 and cli51, stand for
    ''' bold, italic and underline.
    ''' </summary>
    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        'Selectare font Loc Parcare
        Try
            'Stiluri font
            Dim fs As FontStyle
            If Button53.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button52.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button51.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button52.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button51.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            'Setare font
            If Label43.Text.Trim() = "" Or Label42.Text.Trim() = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label43.Text, CSng(Label42.Text), fs, GraphicsUnit.Point)
            End If
            'Font dialog
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            'Daca e ok
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                'Afisare
                Label43.Text = FontDialog1.Font.Name
                ' Only name, size and the three styles are kept after a confirmed choice; other
                ' properties of the chosen font, such as strikeout, are not stored.
                Label42.Text = FontDialog1.Font.Size
                'Bold,Italic,Underline etc
                If FontDialog1.Font.Bold Then
                    cli53 = 1
                    Button53.BackColor = System.Drawing.Color.Gold
                Else
                    cli53 = 0
                    Button53.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli52 = 1
                    Button52.BackColor = System.Drawing.Color.Gold
                Else
                    cli52 = 0
                    Button52.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli51 = 1
                    Button51.BackColor = System.Drawing.Color.Gold
                Else
                    cli51 = 0
                    Button51.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2701")
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the same steps for the Loc bilet section. Label45 holds the name and Label44 the
    ''' size, and Button57, Button56 and Button55, mirrored by cli57, cli56 and cli55, stand for
    ''' bold, italic and underline.
    ''' </summary>
    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        'Selectare font Loc bilet
        Try
            'Stiluri font
            Dim fs As FontStyle
            If Button57.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button56.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button55.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            ' For example, with bold and italic gold, the chain gives Bold (1) and this OR makes
            ' 3, so the dialog opens in bold italic.
            If Button56.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button55.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            'Setare font
            If Label45.Text.Trim() = "" Or Label44.Text.Trim() = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label45.Text, CSng(Label44.Text), fs, GraphicsUnit.Point)
            End If
            'Font dialog
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            'Daca e ok
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                'Afisare
                Label45.Text = FontDialog1.Font.Name
                Label44.Text = FontDialog1.Font.Size
                'Bold,Italic,Underline etc
                If FontDialog1.Font.Bold Then
                    ' Bold, italic and underline are each updated from the chosen font, so the
                    ' three buttons always end gold or transparent together with their flags.
                    cli57 = 1
                    Button57.BackColor = System.Drawing.Color.Gold
                Else
                    cli57 = 0
                    Button57.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli56 = 1
                    Button56.BackColor = System.Drawing.Color.Gold
                Else
                    cli56 = 0
                    Button56.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli55 = 1
                    Button55.BackColor = System.Drawing.Color.Gold
                Else
                    cli55 = 0
                    Button55.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2702")
        End Try
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Closes the form. The handlers above have already written each confirmed choice into the
        ' labels, buttons and cli fields, so nothing further is applied here.
        Me.Close()
    End Sub
End Class
