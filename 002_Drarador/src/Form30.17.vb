' Eight click handlers each let the user pick a font for one group of settings on the form. Each
' group keeps its font name in one label, its point size in another, and marks bold, italic and
' underline with three toggle buttons whose back color is gold when lit. A handler builds a
' starting Font from those labels and lit toggles, shows the shared FontDialog1, and, unless the
' dialog is cancelled, writes the chosen name and size back and relights the toggles. Each toggle
' change also sets a matching cli integer field to 1 or 0, so the flag and the color stay in step.
' Exceptions are shown in a message box whose title code differs per handler.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the group with its name in Label72, its size in Label71, and Button182, Button181
    ''' and Button180 as the bold, italic and underline toggles.
    ''' </summary>
    Private Sub Button183_Click(sender As Object, e As EventArgs) Handles Button183.Click
        Try

            ' Every lit style toggle is carried into the dialog, so a group shown as bold and
            ' italic opens as bold italic.
            Dim currentFontFontStyle As FontStyle
            ' The If/ElseIf chain picks only one starting flag, with bold ahead of italic and
            ' italic ahead of underline, and the two lines after it add italic and underline on
            ' top. Example: with bold and underline lit and italic not, the chain gives Bold, the
            ' italic line is skipped, and the underline line ORs in Underline, giving Bold Or
            ' Underline. With italic alone, the chain gives Italic, and ORing Italic again changes
            ' nothing.
            If Button182.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Bold
            ElseIf Button181.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Italic
            ElseIf Button180.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Underline
            Else
                currentFontFontStyle = FontStyle.Regular
            End If
            If Button181.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Italic
            If Button180.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Underline
            ' When either label is blank or the size reads exactly "0", the dialog starts at Arial
            ' 12 regular and the lit toggles are ignored for the starting font. A size label
            ' holding only spaces trims to empty and takes the same fallback.
            If Label72.Text.Trim = "" Or Label71.Text.Trim = "" Or Label71.Text.Trim = "0" Then
                FontDialog1.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' CSng parses the size with the current culture, the same culture used when a
                ' chosen size is written back, so a value such as 10.5 round-trips. Text that is
                ' not a number throws here, before any label or toggle is touched, so the Catch
                ' leaves the group as it was.
                FontDialog1.Font = New System.Drawing.Font(Label72.Text, CSng(Label71.Text), currentFontFontStyle, GraphicsUnit.Point)
            End If
            ' These limit the sizes offered in the dialog to 8 through 18 points. They are set
            ' again on each show because every handler uses the same FontDialog1.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Any result other than Cancel counts as acceptance. Only in that case are the labels
            ' and toggles overwritten, so cancelling leaves the group unchanged.
            If Not FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Label72.Text = FontDialog1.Font.Name
                ' Font.Size is a Single assigned to a String property, so it is converted
                ' implicitly with the current culture. For example, 10.5 points becomes "10.5",
                ' which is the text the next click parses back.
                Label71.Text = FontDialog1.Font.Size
                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    ' The cli field and the back color are always set together. The seeding steps
                    ' above read only the color, so the color decides what the next opening of the
                    ' dialog starts with.
                    cli182 = 1
                    Button182.BackColor = Color.Gold
                Else
                    cli182 = 0
                    Button182.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli181 = 1
                    Button181.BackColor = Color.Gold
                Else
                    cli181 = 0
                    Button181.BackColor = Color.Transparent
                End If
                ' Only bold, italic and underline are mirrored back. A strikeout chosen in the
                ' dialog has no toggle and is not kept in the group's state.
                If FontDialog1.Font.Underline = True Then
                    cli180 = 1
                    Button180.BackColor = Color.Gold
                Else
                    cli180 = 0
                    Button180.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' The error is reported rather than rethrown, so the form stays open. The A2693 code
            ' in the title tells which group's handler failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2693")

        End Try
    End Sub
    ''' <summary>
    ''' Same steps for the group with its name in Label74, its size in Label73, and Button189,
    ''' Button188 and Button187 as the bold, italic and underline toggles.
    ''' </summary>
    Private Sub Button190_Click(sender As Object, e As EventArgs) Handles Button190.Click
        Try

            ' Every lit style toggle is carried into the dialog.
            Dim currentFontFontStyle As FontStyle
            ' Example: if only Button188 is lit, the chain gives Italic, ORing Italic leaves it as
            ' Italic, and the underline line is skipped.
            If Button189.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Bold
            ElseIf Button188.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Italic
            ElseIf Button187.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Underline
            Else
                currentFontFontStyle = FontStyle.Regular
            End If
            If Button188.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Italic
            If Button187.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Underline
            ' A size of " 0 " trims to "0" and also falls back to Arial 12 regular rather than
            ' being passed to the Font constructor.
            If Label74.Text.Trim = "" Or Label73.Text.Trim = "" Or Label73.Text.Trim = "0" Then
                FontDialog1.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' With Label74 set to "Arial", Label73 set to "14" and only italic lit, the dialog
                ' opens on Arial 14 point italic.
                FontDialog1.Font = New System.Drawing.Font(Label74.Text, CSng(Label73.Text), currentFontFontStyle, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If Not FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Label74.Text = FontDialog1.Font.Name
                ' The size text written here is what the next click on Button190 parses back with
                ' CSng.
                Label73.Text = FontDialog1.Font.Size
                ' Each flag is cleared as well as set, so a style turned off in the dialog also
                ' unlights its toggle and zeroes its cli field.
                If FontDialog1.Font.Bold Then
                    cli189 = 1
                    Button189.BackColor = Color.Gold
                Else
                    cli189 = 0
                    Button189.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli188 = 1
                    Button188.BackColor = Color.Gold
                Else
                    cli188 = 0
                    Button188.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli187 = 1
                    Button187.BackColor = Color.Gold
                Else
                    cli187 = 0
                    Button187.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2694")

        End Try
    End Sub
    ''' <summary>
    ''' Same steps for the group with its name in Label76, its size in Label75, and Button196,
    ''' Button195 and Button194 as the bold, italic and underline toggles.
    ''' </summary>
    Private Sub Button197_Click(sender As Object, e As EventArgs) Handles Button197.Click
        Try

            ' Every lit style toggle is carried into the dialog.
            Dim currentFontFontStyle As FontStyle
            If Button196.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Bold
            ElseIf Button195.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Italic
            ElseIf Button194.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Underline
            Else
                ' With no toggle lit, the style stays Regular, and neither OR line below changes
                ' it.
                currentFontFontStyle = FontStyle.Regular
            End If
            If Button195.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Italic
            If Button194.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Underline
            If Label76.Text.Trim = "" Or Label75.Text.Trim = "" Or Label75.Text.Trim = "0" Then
                FontDialog1.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' The font is built only from the labels and toggle colors, not from the cli
                ' fields.
                FontDialog1.Font = New System.Drawing.Font(Label76.Text, CSng(Label75.Text), currentFontFontStyle, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' A dialog closed without OK still counts as accepted unless it returns Cancel.
            If Not FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Label76.Text = FontDialog1.Font.Name
                Label75.Text = FontDialog1.Font.Size
                ' Reading Bold on its own means a font chosen as bold italic lights both Button196
                ' and Button195.
                If FontDialog1.Font.Bold Then
                    cli196 = 1
                    Button196.BackColor = Color.Gold
                Else
                    cli196 = 0
                    Button196.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli195 = 1
                    Button195.BackColor = Color.Gold
                Else
                    cli195 = 0
                    Button195.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli194 = 1
                    Button194.BackColor = Color.Gold
                Else
                    cli194 = 0
                    Button194.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2695")

        End Try
    End Sub
    ''' <summary>
    ''' Same steps for the group with its name in Label78, its size in Label77, and Button203,
    ''' Button202 and Button201 as the bold, italic and underline toggles.
    ''' </summary>
    Private Sub Button204_Click(sender As Object, e As EventArgs) Handles Button204.Click
        Try

            ' Every lit style toggle is carried into the dialog.
            Dim currentFontFontStyle As FontStyle
            If Button203.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Bold
            ElseIf Button202.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Italic
            ElseIf Button201.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Underline
            Else
                currentFontFontStyle = FontStyle.Regular
            End If
            If Button202.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Italic
            ' Underline is ORed in last, so all three toggles lit give Bold Or Italic Or
            ' Underline.
            If Button201.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Underline
            ' Any one of the three tests is enough for the fallback. All three are evaluated
            ' because Or does not short-circuit, and each only reads label text.
            If Label78.Text.Trim = "" Or Label77.Text.Trim = "" Or Label77.Text.Trim = "0" Then
                FontDialog1.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New System.Drawing.Font(Label78.Text, CSng(Label77.Text), currentFontFontStyle, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If Not FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Label78.Text = FontDialog1.Font.Name
                ' The name and size are written before the toggles, but none of these assignments
                ' is expected to fail, so the group is updated as a whole.
                Label77.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli203 = 1
                    Button203.BackColor = Color.Gold
                Else
                    cli203 = 0
                    Button203.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli202 = 1
                    Button202.BackColor = Color.Gold
                Else
                    cli202 = 0
                    Button202.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli201 = 1
                    Button201.BackColor = Color.Gold
                Else
                    cli201 = 0
                    Button201.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2696")

        End Try
    End Sub
    ''' <summary>
    ''' Same steps for the group with its name in Label80, its size in Label79, and Button210,
    ''' Button209 and Button208 as the bold, italic and underline toggles.
    ''' </summary>
    Private Sub Button211_Click(sender As Object, e As EventArgs) Handles Button211.Click
        Try

            ' Every lit style toggle is carried into the dialog.
            Dim currentFontFontStyle As FontStyle
            If Button210.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Bold
            ElseIf Button209.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Italic
            ElseIf Button208.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Underline
            Else
                currentFontFontStyle = FontStyle.Regular
            End If
            If Button209.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Italic
            If Button208.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Underline
            If Label80.Text.Trim = "" Or Label79.Text.Trim = "" Or Label79.Text.Trim = "0" Then
                FontDialog1.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' A size with decimals, such as "9.5" under a culture that uses a period, becomes
                ' 9.5F points here.
                FontDialog1.Font = New System.Drawing.Font(Label80.Text, CSng(Label79.Text), currentFontFontStyle, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' The dialog is modal, so the assignments after it run only once the user has closed
            ' it.
            If Not FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Label80.Text = FontDialog1.Font.Name
                Label79.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli210 = 1
                    Button210.BackColor = Color.Gold
                Else
                    cli210 = 0
                    Button210.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli209 = 1
                    Button209.BackColor = Color.Gold
                Else
                    cli209 = 0
                    Button209.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli208 = 1
                    Button208.BackColor = Color.Gold
                Else
                    cli208 = 0
                    Button208.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2697")

        End Try
    End Sub
    ''' <summary>
    ''' Same steps for the group with its name in Label82, its size in Label81, and Button217,
    ''' Button216 and Button215 as the bold, italic and underline toggles.
    ''' </summary>
    Private Sub Button218_Click(sender As Object, e As EventArgs) Handles Button218.Click
        Try

            ' Every lit style toggle is carried into the dialog.
            Dim currentFontFontStyle As FontStyle
            If Button217.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Bold
            ElseIf Button216.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Italic
            ElseIf Button215.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Underline
            Else
                currentFontFontStyle = FontStyle.Regular
            End If
            If Button216.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Italic
            If Button215.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Underline
            If Label82.Text.Trim = "" Or Label81.Text.Trim = "" Or Label81.Text.Trim = "0" Then
                FontDialog1.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' The GraphicsUnit.Point argument makes the label's number a point size, matching
                ' the MinSize and MaxSize limits that follow.
                FontDialog1.Font = New System.Drawing.Font(Label82.Text, CSng(Label81.Text), currentFontFontStyle, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If Not FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Label82.Text = FontDialog1.Font.Name
                ' The chosen size replaces the label text, so it becomes the seed for the next
                ' click.
                Label81.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli217 = 1
                    Button217.BackColor = Color.Gold
                Else
                    cli217 = 0
                    Button217.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli216 = 1
                    Button216.BackColor = Color.Gold
                Else
                    cli216 = 0
                    Button216.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli215 = 1
                    Button215.BackColor = Color.Gold
                Else
                    cli215 = 0
                    Button215.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2698")

        End Try
    End Sub
    ''' <summary>
    ''' Same steps for the group with its name in Label84, its size in Label83, and Button224,
    ''' Button223 and Button222 as the bold, italic and underline toggles.
    ''' </summary>
    Private Sub Button225_Click(sender As Object, e As EventArgs) Handles Button225.Click
        Try

            ' Every lit style toggle is carried into the dialog.
            Dim currentFontFontStyle As FontStyle
            If Button224.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Bold
            ElseIf Button223.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Italic
            ElseIf Button222.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Underline
            Else
                currentFontFontStyle = FontStyle.Regular
            End If
            ' Example: with italic and underline lit but not bold, the chain picks Italic, and the
            ' next two lines add Italic again and then Underline, giving Italic Or Underline.
            If Button223.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Italic
            If Button222.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Underline
            If Label84.Text.Trim = "" Or Label83.Text.Trim = "" Or Label83.Text.Trim = "0" Then
                FontDialog1.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New System.Drawing.Font(Label84.Text, CSng(Label83.Text), currentFontFontStyle, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If Not FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Label84.Text = FontDialog1.Font.Name
                Label83.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli224 = 1
                    Button224.BackColor = Color.Gold
                Else
                    cli224 = 0
                    Button224.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli223 = 1
                    Button223.BackColor = Color.Gold
                Else
                    cli223 = 0
                    Button223.BackColor = Color.Transparent
                End If
                ' Underline is compared to True explicitly, which behaves the same as testing the
                ' Boolean directly.
                If FontDialog1.Font.Underline = True Then
                    cli222 = 1
                    Button222.BackColor = Color.Gold
                Else
                    cli222 = 0
                    Button222.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' The code A2699 in the title ties this message to Button225's group.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2699")

        End Try
    End Sub
    ''' <summary>
    ''' Here the toggles count upward from the font button: Button602 is bold, Button603 italic and
    ''' Button604 underline. The name is in Label212 and the size in Label213, the reverse of the
    ''' order the other groups use for their label pairs.
    ''' </summary>
    Private Sub Button601_Click(sender As Object, e As EventArgs) Handles Button601.Click
        Try

            ' Every lit style toggle is carried into the dialog.
            Dim currentFontFontStyle As FontStyle
            If Button602.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Bold
            ElseIf Button603.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Italic
            ElseIf Button604.BackColor = Color.Gold Then
                currentFontFontStyle = FontStyle.Underline
            Else
                currentFontFontStyle = FontStyle.Regular
            End If
            If Button603.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Italic
            If Button604.BackColor = Color.Gold Then currentFontFontStyle = currentFontFontStyle Or FontStyle.Underline
            ' Label212 holds the name and Label213 the size. Swapping them would feed the name
            ' text into CSng and throw.
            If Label212.Text.Trim = "" Or Label213.Text.Trim = "" Or Label213.Text.Trim = "0" Then
                FontDialog1.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New System.Drawing.Font(Label212.Text, CSng(Label213.Text), currentFontFontStyle, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            If Not FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                ' The name goes to Label212 and the size to Label213, matching how they are read
                ' above.
                Label212.Text = FontDialog1.Font.Name
                Label213.Text = FontDialog1.Font.Size
                ' The cli602 to cli604 fields follow the same 1 and 0 convention as the other
                ' groups.
                If FontDialog1.Font.Bold Then
                    cli602 = 1
                    Button602.BackColor = Color.Gold
                Else
                    cli602 = 0
                    Button602.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli603 = 1
                    Button603.BackColor = Color.Gold
                Else
                    cli603 = 0
                    Button603.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli604 = 1
                    Button604.BackColor = Color.Gold
                Else
                    cli604 = 0
                    Button604.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' Unlike the consecutive codes A2693 to A2699 used by the other handlers, this handler
            ' reports under A5087.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5087")

        End Try
    End Sub
End Class
