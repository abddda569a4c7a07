' Eight click handlers each open one shared font picker for a different group of controls: a label
' holding a font name, a label holding a size, and three toggle buttons whose gold background
' marks bold, italic and underline. Each handler first turns the gold toggles into a FontStyle,
' then seeds FontDialog1 from the two labels or falls back to 12 pt Arial Regular when either
' label is blank or the size reads "0". If the picker is accepted, the handler writes the chosen
' name and size back into the labels and sets each toggle's colour and its matching cli field to
' agree with the chosen font. Because FontDialog1 is shared, every handler sets its Font, MinSize
' and MaxSize again before showing it, so no group opens with another group's last choice. Any
' exception is shown in a message box whose title carries a code unique to that handler.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits the font held in Label60 (name) and Label59 (size), with Button140, Button139 and
    ''' Button138 as the bold, italic and underline toggles, which are kept in step with cli140,
    ''' cli139 and cli138.
    ''' </summary>
    Private Sub Button141_Click(sender As Object, e As System.EventArgs) Handles Button141.Click
        Try
            ' Every gold toggle adds its style to the starting font, so with bold and italic both
            ' highlighted the picker opens as bold italic.
            Dim fs As System.Drawing.FontStyle
            If Button140.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button139.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button138.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            ' When Italic was already chosen by the ElseIf above, OR-ing it in again leaves fs
            ' unchanged. So gold on Button140 and Button138 gives Bold Or Underline, and gold on
            ' all three gives Bold Or Italic Or Underline.
            If Button139.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button138.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            ' VB's Or evaluates all three tests. Padding is ignored, so a size of " 0 " also takes
            ' the fallback, while "0.0" does not and goes on to the Font constructor below.
            If Label60.Text.Trim = "" Or Label59.Text.Trim = "" Or Label59.Text.Trim = "0" Then
                ' The fallback ignores the toggles. With Label59 blank and Button140 gold, the
                ' picker still opens as Regular, and the Bold toggle is only corrected if the user
                ' accepts.
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                ' CSng parses with the current culture, the same culture that wrote the size back
                ' below, so a value stored as "10.5" reads back as 10.5. Text that is not a
                ' number, or a size the Font constructor rejects such as 0.0, throws and lands in
                ' the Catch with nothing changed.
                FontDialog1.Font = New Font(Label60.Text, CSng(Label59.Text), fs, GraphicsUnit.Point)
            End If
            ' These limits are set on every open because the dialog object is shared by all
            ' handlers here. The Font set above is not clamped to them.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Any result other than Cancel commits the choice. Cancelling leaves the labels,
            ' toggles and cli fields exactly as they were.
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label60.Text = FontDialog1.Font.Name
                ' The Single size is converted to text implicitly. For example, 9.75 becomes
                ' "9.75", which CSng accepts on the next open.
                Label59.Text = FontDialog1.Font.Size


                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    ' Each cli field is set to 1 or 0 together with the gold or transparent colour
                    ' of its button, so the pair always agrees after an accepted choice.
                    cli140 = 1
                    Button140.BackColor = Color.Gold
                Else
                    cli140 = 0
                    Button140.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli139 = 1
                    Button139.BackColor = Color.Gold
                Else
                    cli139 = 0
                    Button139.BackColor = Color.Transparent
                End If

                ' Only bold, italic and underline are carried back to the toggles. A strikeout
                ' picked in the dialog is not recorded, and the next open builds its style from
                ' the toggles alone.
                If FontDialog1.Font.Underline = True Then
                    cli138 = 1
                    Button138.BackColor = Color.Gold
                Else
                    cli138 = 0
                    Button138.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' The code in the title identifies this handler, since all eight show the same kind of
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2687")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for Label62 (name) and Label61 (size), with toggles Button147, Button146 and
    ''' Button145 mirrored in cli147, cli146 and cli145.
    ''' </summary>
    Private Sub Button148_Click(sender As Object, e As System.EventArgs) Handles Button148.Click
        Try
            Dim fs As System.Drawing.FontStyle
            If Button147.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button146.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button145.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button146.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button145.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            ' The size is tested before the name here, but because Or evaluates every test, the
            ' outcome matches the other handlers: any one blank field, or a size of "0", selects
            ' the Arial 12 default.
            If Label61.Text.Trim = "" Or Label61.Text.Trim = "0" Or Label62.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                FontDialog1.Font = New Font(Label62.Text, CSng(Label61.Text), fs, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' On accept, Label62 and Label61 are overwritten before the toggles are updated. An
            ' exception in between could leave the labels changed while the toggles still show the
            ' old style.
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label62.Text = FontDialog1.Font.Name
                Label61.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli147 = 1
                    Button147.BackColor = Color.Gold
                Else
                    cli147 = 0
                    Button147.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli146 = 1
                    Button146.BackColor = Color.Gold
                Else
                    cli146 = 0
                    Button146.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli145 = 1
                    Button145.BackColor = Color.Gold
                Else
                    cli145 = 0
                    Button145.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' This code marks failures from the Label61/Label62 group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2688")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for Label64 (name) and Label63 (size), with toggles Button154, Button153 and
    ''' Button152 and fields cli154, cli153 and cli152.
    ''' </summary>
    Private Sub Button155_Click(sender As Object, e As System.EventArgs) Handles Button155.Click
        Try
            Dim fs As System.Drawing.FontStyle
            If Button154.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button153.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button152.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button153.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button152.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            ' A blank name, a blank size or a size of "0" opens the picker at Arial 12 Regular.
            ' For example, Label64 "Verdana" with Label63 "" gives Arial 12.
            If Label64.Text.Trim = "" Or Label63.Text.Trim = "" Or Label63.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                FontDialog1.Font = New Font(Label64.Text, CSng(Label63.Text), fs, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label64.Text = FontDialog1.Font.Name
                Label63.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli154 = 1
                    Button154.BackColor = Color.Gold
                Else
                    cli154 = 0
                    Button154.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli153 = 1
                    Button153.BackColor = Color.Gold
                Else
                    cli153 = 0
                    Button153.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli152 = 1
                    Button152.BackColor = Color.Gold
                Else
                    cli152 = 0
                    Button152.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' This code marks failures from the Label63/Label64 group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2689")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for Label149 (name) and Label148 (size), with toggles Button435, Button434 and
    ''' Button433 and fields cli435, cli434 and cli433.
    ''' </summary>
    Private Sub Button436_Click(sender As Object, e As System.EventArgs) Handles Button436.Click
        Try
            Dim fs As System.Drawing.FontStyle
            If Button435.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button434.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button433.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button434.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button433.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            ' Label148 must parse as a positive number for the seeded font to be built. Otherwise
            ' a "0" or blank takes the default, and other bad text goes to the Catch.
            If Label149.Text.Trim = "" Or Label148.Text.Trim = "" Or Label148.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                FontDialog1.Font = New Font(Label149.Text, CSng(Label148.Text), fs, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label149.Text = FontDialog1.Font.Name
                Label148.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli435 = 1
                    Button435.BackColor = Color.Gold
                Else
                    cli435 = 0
                    Button435.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli434 = 1
                    Button434.BackColor = Color.Gold
                Else
                    cli434 = 0
                    Button434.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli433 = 1
                    Button433.BackColor = Color.Gold
                Else
                    cli433 = 0
                    Button433.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' This code marks failures from the Label148/Label149 group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4419")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for Label66 (name) and Label65 (size), with toggles Button161, Button160 and
    ''' Button159 and fields cli161, cli160 and cli159.
    ''' </summary>
    Private Sub Button162_Click(sender As Object, e As System.EventArgs) Handles Button162.Click
        Try
            Dim fs As System.Drawing.FontStyle
            If Button161.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button160.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button159.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button160.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button159.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            If Label66.Text.Trim = "" Or Label65.Text.Trim = "" Or Label65.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                FontDialog1.Font = New Font(Label66.Text, CSng(Label65.Text), fs, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Only an accepted dialog changes Label66, Label65, the three toggles and their cli
            ' fields.
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label66.Text = FontDialog1.Font.Name
                Label65.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli161 = 1
                    Button161.BackColor = Color.Gold
                Else
                    cli161 = 0
                    Button161.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli160 = 1
                    Button160.BackColor = Color.Gold
                Else
                    cli160 = 0
                    Button160.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli159 = 1
                    Button159.BackColor = Color.Gold
                Else
                    cli159 = 0
                    Button159.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' This code marks failures from the Label65/Label66 group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2690")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for Label137 (name) and Label136 (size), with toggles Button406, Button405 and
    ''' Button404 and fields cli406, cli405 and cli404.
    ''' </summary>
    Private Sub Button407_Click(sender As Object, e As System.EventArgs) Handles Button407.Click
        Try
            Dim fs As System.Drawing.FontStyle
            If Button406.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button405.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button404.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button405.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button404.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            ' For example, Label137 "Tahoma" and Label136 "11" with only Button405 gold open the
            ' picker at 11 pt Tahoma Italic.
            If Label137.Text.Trim = "" Or Label136.Text.Trim = "" Or Label136.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                FontDialog1.Font = New Font(Label137.Text, CSng(Label136.Text), fs, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label137.Text = FontDialog1.Font.Name
                Label136.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli406 = 1
                    Button406.BackColor = Color.Gold
                Else
                    cli406 = 0
                    Button406.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli405 = 1
                    Button405.BackColor = Color.Gold
                Else
                    cli405 = 0
                    Button405.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli404 = 1
                    Button404.BackColor = Color.Gold
                Else
                    cli404 = 0
                    Button404.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' This code marks failures from the Label136/Label137 group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3350")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for Label68 (name) and Label67 (size), with toggles Button168, Button167 and
    ''' Button166 and fields cli168, cli167 and cli166.
    ''' </summary>
    Private Sub Button169_Click(sender As Object, e As System.EventArgs) Handles Button169.Click
        Try
            Dim fs As System.Drawing.FontStyle
            If Button168.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button167.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button166.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button167.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button166.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            If Label68.Text.Trim = "" Or Label67.Text.Trim = "" Or Label67.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                FontDialog1.Font = New Font(Label68.Text, CSng(Label67.Text), fs, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                ' The name written back is the one the dialog's font reports, which may differ
                ' from the text that was typed into Label68 before.
                Label68.Text = FontDialog1.Font.Name
                Label67.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli168 = 1
                    Button168.BackColor = Color.Gold
                Else
                    cli168 = 0
                    Button168.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli167 = 1
                    Button167.BackColor = Color.Gold
                Else
                    cli167 = 0
                    Button167.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli166 = 1
                    Button166.BackColor = Color.Gold
                Else
                    cli166 = 0
                    Button166.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' This code marks failures from the Label67/Label68 group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2691")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for Label70 (name) and Label69 (size), with toggles Button175, Button174 and
    ''' Button173 and fields cli175, cli174 and cli173.
    ''' </summary>
    Private Sub Button176_Click(sender As Object, e As System.EventArgs) Handles Button176.Click
        Try
            Dim fs As System.Drawing.FontStyle
            If Button175.BackColor = Color.Gold Then
                fs = FontStyle.Bold
            ElseIf Button174.BackColor = Color.Gold Then
                fs = FontStyle.Italic
            ElseIf Button173.BackColor = Color.Gold Then
                fs = FontStyle.Underline
            Else
                fs = FontStyle.Regular
            End If
            If Button174.BackColor = Color.Gold Then fs = fs Or FontStyle.Italic
            If Button173.BackColor = Color.Gold Then fs = fs Or FontStyle.Underline
            ' Any one of these three conditions is enough to ignore both labels and the toggles
            ' and open at Arial 12 Regular.
            If Label70.Text.Trim = "" Or Label69.Text.Trim = "" Or Label69.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                FontDialog1.Font = New Font(Label70.Text, CSng(Label69.Text), fs, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label70.Text = FontDialog1.Font.Name
                Label69.Text = FontDialog1.Font.Size


                If FontDialog1.Font.Bold Then
                    cli175 = 1
                    Button175.BackColor = Color.Gold
                Else
                    cli175 = 0
                    Button175.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli174 = 1
                    Button174.BackColor = Color.Gold
                Else
                    cli174 = 0
                    Button174.BackColor = Color.Transparent
                End If

                ' Underline is tracked on its own, so an accepted bold underlined font sets
                ' Button175 and Button173 gold and clears Button174.
                If FontDialog1.Font.Underline = True Then
                    cli173 = 1
                    Button173.BackColor = Color.Gold
                Else
                    cli173 = 0
                    Button173.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' This code marks failures from the Label69/Label70 group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2692")
        End Try
    End Sub
End Class
