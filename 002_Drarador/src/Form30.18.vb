' Each click handler edits one text style that is stored in the form's own controls: a label
' holding a font name, a label holding a size, and three buttons for bold, italic and underline,
' where a Gold back colour means the style is on. The handler builds a FontStyle from those
' buttons, uses it with the two labels to preset the shared FontDialog1, and limits the dialog to
' sizes 8 to 18. When the user confirms, it writes the name and size back to the labels, recolours
' the three buttons and sets the matching cli fields to 1 or 0. Because the button colours are the
' stored state, the next opening of the same handler starts from what was last chosen. Any
' exception is shown in a message box whose title carries a code unique to that handler.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits the style held in Label200 (font name) and Label201 (size), with Button560, Button561
    ''' and Button562 as the bold, italic and underline toggles and cli560 to cli562 as their
    ''' numeric copies.
    ''' </summary>
    Private Sub Button559_Click(sender As Object, e As EventArgs) Handles Button559.Click
        Try
            ' FontStyle.Regular is zero, so the ElseIf chain gives a base value that the two Or
            ' lines below can add flags to.
            Dim FC As FontStyle
            ' Every gold button adds its style to the preset, so bold plus underline opens as
            ' bold underline.
            If Button560.BackColor = Color.Gold Then
                FC = FontStyle.Bold
            ElseIf Button561.BackColor = Color.Gold Then
                FC = FontStyle.Italic
            ElseIf Button562.BackColor = Color.Gold Then
                FC = FontStyle.Underline
            Else
                FC = FontStyle.Regular
            End If
            ' Or-ing a flag that is already set changes nothing. With only Button561 and Button562
            ' gold, the chain picks Italic, this line leaves it as Italic, and the next line makes
            ' it Italic Or Underline.
            If Button561.BackColor = Color.Gold Then FC = FC Or FontStyle.Italic
            If Button562.BackColor = Color.Gold Then FC = FC Or FontStyle.Underline
            ' A blank name, a blank size or a size of "0" makes the dialog open on Arial 12
            ' Regular, and the gold buttons are then ignored. The Font constructor rejects a size
            ' of zero, so the "0" test keeps that case off the next branch.
            If Label200.Text.Trim = "" Or Label201.Text.Trim = "" Or Label201.Text.Trim = "0" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' The size text is converted with CType, so text such as "11.25" becomes 11.25.
                ' Text that is not a number throws, which skips the dialog and goes straight to
                ' the message box.
                FontDialog1.Font = New Drawing.Font(Label200.Text, CType(Label201.Text, Single), FC, GraphicsUnit.Point)
            End If
            ' FontDialog1 is shared by every handler, so its preset font and size limits are
            ' assigned each time before it is shown.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Any result other than Cancel is treated as a confirmation. A cancelled dialog leaves
            ' the labels, buttons and cli fields exactly as they were.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label200.Text = FontDialog1.Font.Name
                Label201.Text = FontDialog1.Font.Size
                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    ' The flag is always set together with the button colour, so cli560 is 1
                    ' exactly when Button560 is Gold after a confirmed dialog.
                    cli560 = 1
                    Button560.BackColor = Color.Gold
                Else
                    cli560 = 0
                    Button560.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli561 = 1
                    Button561.BackColor = Color.Gold
                Else
                    cli561 = 0
                    Button561.BackColor = Color.Transparent
                End If
                ' Only bold, italic and underline are recorded. A strikeout picked in the dialog
                ' is not stored in any button, so the next preset does not include it.
                If FontDialog1.Font.Underline = True Then
                    cli562 = 1
                    Button562.BackColor = Color.Gold
                Else
                    cli562 = 0
                    Button562.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' The exception text is shown unchanged; the code in the title identifies this
            ' handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4838")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same flow for Label202 (name) and Label203 (size), with Button567, Button568 and
    ''' Button569 as bold, italic and underline and cli567 to cli569 as their flags.
    ''' </summary>
    Private Sub Button566_Click(sender As Object, e As EventArgs) Handles Button566.Click
        Try
            Dim FC As FontStyle
            If Button567.BackColor = Color.Gold Then
                FC = FontStyle.Bold
            ElseIf Button568.BackColor = Color.Gold Then
                FC = FontStyle.Italic
            ElseIf Button569.BackColor = Color.Gold Then
                FC = FontStyle.Underline
            Else
                FC = FontStyle.Regular
            End If
            ' With Button567 and Button568 gold, the chain gives Bold and this line adds Italic,
            ' so the dialog opens as Bold Or Italic.
            If Button568.BackColor = Color.Gold Then FC = FC Or FontStyle.Italic
            If Button569.BackColor = Color.Gold Then FC = FC Or FontStyle.Underline
            ' A blank field or a size of "0" falls back to Arial 12 Regular, as in the first
            ' handler.
            If Label202.Text.Trim = "" Or Label203.Text.Trim = "" Or Label203.Text.Trim = "0" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label202.Text, CType(Label203.Text, Single), FC, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Only a confirmed dialog updates Label202, Label203, the three buttons and cli567 to
            ' cli569.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label202.Text = FontDialog1.Font.Name
                Label203.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli567 = 1
                    Button567.BackColor = Color.Gold
                Else
                    cli567 = 0
                    Button567.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli568 = 1
                    Button568.BackColor = Color.Gold
                Else
                    cli568 = 0
                    Button568.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli569 = 1
                    Button569.BackColor = Color.Gold
                Else
                    cli569 = 0
                    Button569.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4839")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same flow for Label209 (name) and Label208 (size). Here the button numbers run
    ''' downwards: Button589 is bold, Button588 italic and Button587 underline, with flags cli589,
    ''' cli588 and cli587.
    ''' </summary>
    Private Sub Button590_Click(sender As Object, e As EventArgs) Handles Button590.Click
        Try
            Dim FC As FontStyle
            If Button589.BackColor = Color.Gold Then
                FC = FontStyle.Bold
            ElseIf Button588.BackColor = Color.Gold Then
                FC = FontStyle.Italic
            ElseIf Button587.BackColor = Color.Gold Then
                FC = FontStyle.Underline
            Else
                FC = FontStyle.Regular
            End If
            If Button588.BackColor = Color.Gold Then FC = FC Or FontStyle.Italic
            ' With only Button587 gold, the chain ends on Underline and this line sets it again,
            ' so the style stays Underline alone.
            If Button587.BackColor = Color.Gold Then FC = FC Or FontStyle.Underline
            If Label209.Text.Trim = "" Or Label208.Text.Trim = "" Or Label208.Text.Trim = "0" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label209.Text, CType(Label208.Text, Single), FC, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label209.Text = FontDialog1.Font.Name
                ' Label208 receives the size and Label209 the name. The reversed numbering must be
                ' kept when this label pair is used elsewhere.
                Label208.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli589 = 1
                    Button589.BackColor = Color.Gold
                Else
                    cli589 = 0
                    Button589.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli588 = 1
                    Button588.BackColor = Color.Gold
                Else
                    cli588 = 0
                    Button588.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli587 = 1
                    Button587.BackColor = Color.Gold
                Else
                    cli587 = 0
                    Button587.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4840")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same flow for Label207 (name) and Label206 (size), with Button585, Button584 and
    ''' Button583 as bold, italic and underline and cli585, cli584 and cli583 as their flags.
    ''' </summary>
    Private Sub Button586_Click(sender As Object, e As EventArgs) Handles Button586.Click
        Try
            Dim FC As FontStyle
            If Button585.BackColor = Color.Gold Then
                FC = FontStyle.Bold
            ElseIf Button584.BackColor = Color.Gold Then
                FC = FontStyle.Italic
            ElseIf Button583.BackColor = Color.Gold Then
                FC = FontStyle.Underline
            Else
                FC = FontStyle.Regular
            End If
            If Button584.BackColor = Color.Gold Then FC = FC Or FontStyle.Italic
            If Button583.BackColor = Color.Gold Then FC = FC Or FontStyle.Underline
            ' The fallback uses the same three tests as the earlier handlers, here checking
            ' Label207 and Label206.
            If Label207.Text.Trim = "" Or Label206.Text.Trim = "" Or Label206.Text.Trim = "0" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label207.Text, CType(Label206.Text, Single), FC, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label207.Text = FontDialog1.Font.Name
                Label206.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli585 = 1
                    Button585.BackColor = Color.Gold
                Else
                    cli585 = 0
                    Button585.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli584 = 1
                    Button584.BackColor = Color.Gold
                Else
                    cli584 = 0
                    Button584.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli583 = 1
                    Button583.BackColor = Color.Gold
                Else
                    cli583 = 0
                    Button583.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4841")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same flow for Label205 (name) and Label204 (size), with Button581, Button580 and
    ''' Button579 as bold, italic and underline and cli581, cli580 and cli579 as their flags.
    ''' </summary>
    Private Sub Button582_Click(sender As Object, e As EventArgs) Handles Button582.Click
        Try
            Dim FC As FontStyle
            If Button581.BackColor = Color.Gold Then
                FC = FontStyle.Bold
            ElseIf Button580.BackColor = Color.Gold Then
                FC = FontStyle.Italic
            ElseIf Button579.BackColor = Color.Gold Then
                FC = FontStyle.Underline
            Else
                FC = FontStyle.Regular
            End If
            If Button580.BackColor = Color.Gold Then FC = FC Or FontStyle.Italic
            If Button579.BackColor = Color.Gold Then FC = FC Or FontStyle.Underline
            If Label205.Text.Trim = "" Or Label204.Text.Trim = "" Or Label204.Text.Trim = "0" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label205.Text, CType(Label204.Text, Single), FC, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label205.Text = FontDialog1.Font.Name
                Label204.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli581 = 1
                    Button581.BackColor = Color.Gold
                Else
                    cli581 = 0
                    Button581.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli580 = 1
                    Button580.BackColor = Color.Gold
                Else
                    cli580 = 0
                    Button580.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli579 = 1
                    Button579.BackColor = Color.Gold
                Else
                    cli579 = 0
                    Button579.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4842")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same flow for Label86 (name) and Label85 (size), with Button231, Button230 and
    ''' Button229 as bold, italic and underline and cli231, cli230 and cli229 as their flags.
    ''' </summary>
    Private Sub Button232_Click(sender As Object, e As EventArgs) Handles Button232.Click
        Try
            Dim FC As FontStyle
            If Button231.BackColor = Color.Gold Then
                FC = FontStyle.Bold
            ElseIf Button230.BackColor = Color.Gold Then
                FC = FontStyle.Italic
            ElseIf Button229.BackColor = Color.Gold Then
                FC = FontStyle.Underline
            Else
                FC = FontStyle.Regular
            End If
            If Button230.BackColor = Color.Gold Then FC = FC Or FontStyle.Italic
            If Button229.BackColor = Color.Gold Then FC = FC Or FontStyle.Underline
            If Label86.Text.Trim = "" Or Label85.Text.Trim = "" Or Label85.Text.Trim = "0" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' A name the system does not know does not trigger the fallback above, which only
                ' tests for blank or "0" text.
                FontDialog1.Font = New Drawing.Font(Label86.Text, CType(Label85.Text, Single), FC, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label86.Text = FontDialog1.Font.Name
                Label85.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli231 = 1
                    Button231.BackColor = Color.Gold
                Else
                    cli231 = 0
                    Button231.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli230 = 1
                    Button230.BackColor = Color.Gold
                Else
                    cli230 = 0
                    Button230.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli229 = 1
                    Button229.BackColor = Color.Gold
                Else
                    cli229 = 0
                    Button229.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2700")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same flow for Label215 (name) and Label216 (size), with Button609, Button610 and
    ''' Button611 as bold, italic and underline and cli609 to cli611 as their flags.
    ''' </summary>
    Private Sub Button608_Click(sender As Object, e As EventArgs) Handles Button608.Click
        Try
            Dim FC As FontStyle
            If Button609.BackColor = Color.Gold Then
                FC = FontStyle.Bold
            ElseIf Button610.BackColor = Color.Gold Then
                FC = FontStyle.Italic
            ElseIf Button611.BackColor = Color.Gold Then
                FC = FontStyle.Underline
            Else
                FC = FontStyle.Regular
            End If
            If Button610.BackColor = Color.Gold Then FC = FC Or FontStyle.Italic
            If Button611.BackColor = Color.Gold Then FC = FC Or FontStyle.Underline
            ' This handler tests only for blank fields. A size of "0" therefore reaches the Font
            ' constructor, which throws because the size is not greater than zero, and the message
            ' box with code A5214 appears instead of the dialog.
            If Label215.Text.Trim = "" Or Label216.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label215.Text, CType(Label216.Text, Single), FC, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label215.Text = FontDialog1.Font.Name
                ' Sizes returned from the dialog lie between MinSize 8 and MaxSize 18, so a
                ' confirmed choice never writes "0" here.
                Label216.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli609 = 1
                    Button609.BackColor = Color.Gold
                Else
                    cli609 = 0
                    Button609.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli610 = 1
                    Button610.BackColor = Color.Gold
                Else
                    cli610 = 0
                    Button610.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli611 = 1
                    Button611.BackColor = Color.Gold
                Else
                    cli611 = 0
                    Button611.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5214")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same flow for Label219 (name) and Label220 (size), with Button623, Button624 and
    ''' Button625 as bold, italic and underline and cli623 to cli625 as their flags.
    ''' </summary>
    Private Sub Button622_Click(sender As Object, e As EventArgs) Handles Button622.Click
        Try
            Dim FC As FontStyle
            If Button623.BackColor = Color.Gold Then
                FC = FontStyle.Bold
            ElseIf Button624.BackColor = Color.Gold Then
                FC = FontStyle.Italic
            ElseIf Button625.BackColor = Color.Gold Then
                FC = FontStyle.Underline
            Else
                FC = FontStyle.Regular
            End If
            If Button624.BackColor = Color.Gold Then FC = FC Or FontStyle.Italic
            If Button625.BackColor = Color.Gold Then FC = FC Or FontStyle.Underline
            ' As in the previous handler, only blank fields trigger the fallback. A "0" or
            ' non-numeric size throws on the next branch and is reported with code A5215.
            If Label219.Text.Trim = "" Or Label220.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label219.Text, CType(Label220.Text, Single), FC, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label219.Text = FontDialog1.Font.Name
                Label220.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli623 = 1
                    Button623.BackColor = Color.Gold
                Else
                    cli623 = 0
                    Button623.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli624 = 1
                    Button624.BackColor = Color.Gold
                Else
                    cli624 = 0
                    Button624.BackColor = Color.Transparent
                End If
                ' Underline is compared with True explicitly, which gives the same result as the
                ' plain Bold and Italic tests above.
                If FontDialog1.Font.Underline = True Then
                    cli625 = 1
                    Button625.BackColor = Color.Gold
                Else
                    cli625 = 0
                    Button625.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5215")
        End Try
    End Sub
End Class
