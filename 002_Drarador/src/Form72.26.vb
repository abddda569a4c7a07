' Keeps a set of bas-numbered string values in step with the form's check boxes, text boxes and
' font pickers, writing each value as soon as its control changes. Check boxes store "1" or "0",
' and most text boxes store their trimmed text or a fixed default when emptied. Five font pickers
' each pair a dialog button with a bold-toggle button. The toggle's Gold back colour is the bold
' state the dialog reads when it opens, and both buttons write the same bas flag, so colour and
' flag must change together. Two check boxes, 162 and 159, cooperate so that unchecking one leaves
' one of the pair checked, using their bas values and check box 157 to decide.
Partial Class Form72
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The ElseIf covers the only other value of a Boolean, so bas201 is written on every change:
    ''' "1" when checked and "0" when not. The check box handlers below follow the same pattern,
    ''' apart from 162 and 159.
    ''' </summary>
    Private Sub CheckBox146_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox146.CheckedChanged
        If CheckBox146.Checked = True Then
            bas201 = "1"
        ElseIf CheckBox146.Checked = False Then
            bas201 = "0"
        End If
    End Sub

    Private Sub CheckBox147_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox147.CheckedChanged
        If CheckBox147.Checked = True Then
            bas202 = "1"
        ElseIf CheckBox147.Checked = False Then
            bas202 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bas203 is fed by CheckBox78, not by a box numbered next to 146–148, so match controls to
    ''' values by the handler, not by number.
    ''' </summary>
    Private Sub CheckBox78_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox78.CheckedChanged
        If CheckBox78.Checked = True Then
            bas203 = "1"
        ElseIf CheckBox78.Checked = False Then
            bas203 = "0"
        End If
    End Sub

    Private Sub CheckBox148_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox148.CheckedChanged
        If CheckBox148.Checked = True Then
            bas204 = "1"
        ElseIf CheckBox148.Checked = False Then
            bas204 = "0"
        End If
    End Sub
    ''' <summary>
    ''' An empty box falls back to "30" rather than storing an empty string. Only the exact empty
    ''' string triggers the default, because text of only spaces passes the first test and stores ""
    ''' after Trim. For example, " 45 " stores "45", "" stores "30" and "   " stores "".
    ''' </summary>
    Private Sub TextBox112_TextChanged(sender As Object, e As EventArgs) Handles TextBox112.TextChanged
        If TextBox112.Text <> "" Then
            bas205 = TextBox112.Text.Trim
        ElseIf TextBox112.Text = "" Then
            bas205 = "30"
        End If
    End Sub

    Private Sub TextBox100_TextChanged(sender As Object, e As EventArgs) Handles TextBox100.TextChanged
        If TextBox100.Text <> "" Then
            bas206 = TextBox100.Text.Trim
        ElseIf TextBox100.Text = "" Then
            bas206 = "30"
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the handlers around it, but an empty box gives bas207 a default of "100"
    ''' instead of "30".
    ''' </summary>
    Private Sub TextBox34_TextChanged(sender As Object, e As EventArgs) Handles TextBox34.TextChanged
        If TextBox34.Text <> "" Then
            bas207 = TextBox34.Text.Trim
        ElseIf TextBox34.Text = "" Then
            bas207 = "100"
        End If
    End Sub

    Private Sub TextBox110_TextChanged(sender As Object, e As EventArgs) Handles TextBox110.TextChanged
        If TextBox110.Text <> "" Then
            bas208 = TextBox110.Text.Trim
        ElseIf TextBox110.Text = "" Then
            bas208 = "30"
        End If
    End Sub

    Private Sub TextBox92_TextChanged(sender As Object, e As EventArgs) Handles TextBox92.TextChanged
        If TextBox92.Text <> "" Then
            bas209 = TextBox92.Text.Trim
        ElseIf TextBox92.Text = "" Then
            bas209 = "30"
        End If
    End Sub

    Private Sub TextBox25_TextChanged(sender As Object, e As EventArgs) Handles TextBox25.TextChanged
        If TextBox25.Text <> "" Then
            bas210 = TextBox25.Text.Trim
        ElseIf TextBox25.Text = "" Then
            bas210 = "30"
        End If
    End Sub

    Private Sub TextBox109_TextChanged(sender As Object, e As EventArgs) Handles TextBox109.TextChanged
        If TextBox109.Text <> "" Then
            bas211 = TextBox109.Text.Trim
        ElseIf TextBox109.Text = "" Then
            bas211 = "30"
        End If
    End Sub

    Private Sub TextBox97_TextChanged(sender As Object, e As EventArgs) Handles TextBox97.TextChanged
        If TextBox97.Text <> "" Then
            bas212 = TextBox97.Text.Trim
        ElseIf TextBox97.Text = "" Then
            bas212 = "30"
        End If
    End Sub
    Private Sub TextBox105_TextChanged(sender As Object, e As EventArgs) Handles TextBox105.TextChanged
        If TextBox105.Text <> "" Then
            bas213 = TextBox105.Text.Trim
        ElseIf TextBox105.Text = "" Then
            bas213 = "30"
        End If
    End Sub

    Private Sub TextBox99_TextChanged(sender As Object, e As EventArgs) Handles TextBox99.TextChanged
        If TextBox99.Text <> "" Then
            bas214 = TextBox99.Text.Trim
        ElseIf TextBox99.Text = "" Then
            bas214 = "30"
        End If
    End Sub

    Private Sub TextBox113_TextChanged(sender As Object, e As EventArgs) Handles TextBox113.TextChanged
        If TextBox113.Text <> "" Then
            bas215 = TextBox113.Text.Trim
        ElseIf TextBox113.Text = "" Then
            bas215 = "30"
        End If
    End Sub

    Private Sub TextBox96_TextChanged(sender As Object, e As EventArgs) Handles TextBox96.TextChanged
        If TextBox96.Text <> "" Then
            bas216 = TextBox96.Text.Trim
        ElseIf TextBox96.Text = "" Then
            bas216 = "30"
        End If
    End Sub

    ''' <summary>
    ''' This box writes bas239 with a default of "0.2", unlike its neighbours, which fill the
    ''' bas205–bas217 run with "30".
    ''' </summary>
    Private Sub TextBox123_TextChanged(sender As Object, e As EventArgs) Handles TextBox123.TextChanged
        If TextBox123.Text <> "" Then
            bas239 = TextBox123.Text.Trim
        ElseIf TextBox123.Text = "" Then
            bas239 = "0.2"
        End If
    End Sub

    ''' <summary>
    ''' Back to the "30" default, completing the run at bas217.
    ''' </summary>
    Private Sub TextBox122_TextChanged(sender As Object, e As EventArgs) Handles TextBox122.TextChanged
        If TextBox122.Text <> "" Then
            bas217 = TextBox122.Text.Trim
        ElseIf TextBox122.Text = "" Then
            bas217 = "30"
        End If
    End Sub

    ''' <summary>
    ''' There is no default here, so emptying the box stores "", and whitespace-only text also
    ''' becomes "" after Trim. The same holds for boxes 115 through 121.
    ''' </summary>
    Private Sub TextBox114_TextChanged(sender As Object, e As EventArgs) Handles TextBox114.TextChanged
        bas218 = TextBox114.Text.Trim
    End Sub

    Private Sub TextBox115_TextChanged(sender As Object, e As EventArgs) Handles TextBox115.TextChanged
        bas219 = TextBox115.Text.Trim
    End Sub

    Private Sub TextBox116_TextChanged(sender As Object, e As EventArgs) Handles TextBox116.TextChanged
        bas220 = TextBox116.Text.Trim
    End Sub

    Private Sub TextBox117_TextChanged(sender As Object, e As EventArgs) Handles TextBox117.TextChanged
        bas221 = TextBox117.Text.Trim
    End Sub

    ''' <summary>
    ''' TextBox118 through TextBox121 fill bas225 down to bas222, the reverse of the box numbering.
    ''' </summary>
    Private Sub TextBox118_TextChanged(sender As Object, e As EventArgs) Handles TextBox118.TextChanged
        bas225 = TextBox118.Text.Trim
    End Sub

    Private Sub TextBox119_TextChanged(sender As Object, e As EventArgs) Handles TextBox119.TextChanged
        bas224 = TextBox119.Text.Trim
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, connects this method to TextBox120.TextChanged. The
    ''' name lacks the underscore the others use, which has no effect.
    ''' </summary>
    Private Sub TextBox120TextChanged(sender As Object, e As EventArgs) Handles TextBox120.TextChanged
        bas223 = TextBox120.Text.Trim
    End Sub

    Private Sub TextBox121TextChanged(sender As Object, e As EventArgs) Handles TextBox121.TextChanged
        bas222 = TextBox121.Text.Trim
    End Sub

    Private Sub CheckBox149_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox149.CheckedChanged
        If CheckBox149.Checked = True Then
            bas238 = "1"
        ElseIf CheckBox149.Checked = False Then
            bas238 = "0"
        End If
    End Sub
    ''' <summary>
    ''' Opens the font dialog preset from the name label (Label142), the size label (Label135) and
    ''' the bold state. It then writes back the chosen name and size and sets bas228 and Button3's
    ''' colour from the result. The bold state is read from Button3's Gold colour, which
    ''' Button3_Click and this method keep in step with bas228.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            Dim style As FontStyle
            If Button3.BackColor = Color.Gold Then
                style = FontStyle.Bold
            Else
                style = FontStyle.Regular
            End If
            ' If either label is blank, the dialog starts at Arial 12 regular and the stored bold
            ' state is ignored. Otherwise CSng parses the size text; text that is not a number
            ' throws, and the Catch below shows the message before any label, flag or colour has
            ' been written.
            If Label142.Text.Trim = "" Or Label135.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

            Else
                FontDialog1.Font = New Font(Label142.Text, CSng(Label135.Text), style, GraphicsUnit.Point)
            End If
            ' Restricts the sizes the dialog offers and accepts to 8 through 18 points, which
            ' keeps the size written to Label135 in that range.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Any result other than Cancel is taken as acceptance. On Cancel, the labels, the flag
            ' and the colour keep their values.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label142.Text = FontDialog1.Font.Name
                ' The Single size is converted to text implicitly, so a size of 10.5 is written as
                ' "10.5" and parsed back by CSng the next time the dialog opens.
                Label135.Text = FontDialog1.Font.Size
                ' A bold font counts as bold whatever other style flags it has. Italic, underline
                ' and strikeout are never kept; only name, size and the bold flag are written back.
                If FontDialog1.Font.Bold Then
                    bas228 = "1"
                    Button3.BackColor = Color.Gold
                Else
                    bas228 = "0"
                    Button3.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3074")
        End Try
    End Sub

    ''' <summary>
    ''' Flips bas228 between "0" and "1" and colours Button3 to match, which gives the bold state
    ''' that Button4_Click reads. Any other value matches neither branch, so the click does nothing
    ''' until the font dialog is accepted and writes "0" or "1".
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If bas228 = "0" Then
            bas228 = "1"
            Button3.BackColor = Color.Gold
        ElseIf bas228 = "1" Then
            bas228 = "0"
            Button3.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button4_Click, using Label155 for the name, Label150 for the size, bas231 as
    ''' the bold flag and Button5 as the toggle.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            Dim style As FontStyle
            If Button5.BackColor = Color.Gold Then
                style = FontStyle.Bold
            Else
                style = FontStyle.Regular
            End If
            If Label155.Text.Trim = "" Or Label150.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label155.Text, CSng(Label150.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label155.Text = FontDialog1.Font.Name
                Label150.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    bas231 = "1"
                    Button5.BackColor = Color.Gold
                Else
                    bas231 = "0"
                    Button5.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3074")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for Label276, Label282, bas768 and Button16. Only its error caption code, A5432,
    ''' differs from the other font pickers.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Try
            Dim style As FontStyle
            If Button16.BackColor = Color.Gold Then
                style = FontStyle.Bold
            Else
                style = FontStyle.Regular
            End If
            If Label276.Text.Trim = "" Or Label282.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label276.Text, CSng(Label282.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label276.Text = FontDialog1.Font.Name
                Label282.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    bas768 = "1"
                    Button16.BackColor = Color.Gold
                Else
                    bas768 = "0"
                    Button16.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5432")
        End Try
    End Sub

    ''' <summary>
    ''' Toggle for bas231, whose Gold colour Button6_Click reads as bold. It follows the same
    ''' two-value rule as Button3_Click.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If bas231 = "0" Then
            bas231 = "1"
            Button5.BackColor = Color.Gold
        ElseIf bas231 = "1" Then
            bas231 = "0"
            Button5.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Toggle for bas768, whose colour Button15_Click reads when it opens the dialog.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        If bas768 = "0" Then
            bas768 = "1"
            Button16.BackColor = Color.Gold
        ElseIf bas768 = "1" Then
            bas768 = "0"
            Button16.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Same font flow for Label164 (name), Label163 (size), bas234 and toggle Button7.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try
            Dim style As FontStyle
            If Button7.BackColor = Color.Gold Then
                style = FontStyle.Bold
            Else
                style = FontStyle.Regular
            End If
            If Label164.Text.Trim = "" Or Label163.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label164.Text, CSng(Label163.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label164.Text = FontDialog1.Font.Name
                Label163.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    bas234 = "1"
                    Button7.BackColor = Color.Gold
                Else
                    bas234 = "0"
                    Button7.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3074")
        End Try
    End Sub

    ''' <summary>
    ''' Toggle for bas234, read as the bold state by Button8_Click.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If bas234 = "0" Then
            bas234 = "1"
            Button7.BackColor = Color.Gold
        ElseIf bas234 = "1" Then
            bas234 = "0"
            Button7.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Same font flow for Label166 (name), Label165 (size), bas237 and toggle Button9.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Try
            Dim style As FontStyle
            If Button9.BackColor = Color.Gold Then
                style = FontStyle.Bold
            Else
                style = FontStyle.Regular
            End If
            If Label166.Text.Trim = "" Or Label165.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label166.Text, CSng(Label165.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label166.Text = FontDialog1.Font.Name
                Label165.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    bas237 = "1"
                    Button9.BackColor = Color.Gold
                Else
                    bas237 = "0"
                    Button9.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3074")
        End Try
    End Sub

    ''' <summary>
    ''' Toggle for bas237, read as the bold state by Button10_Click.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If bas237 = "0" Then
            bas237 = "1"
            Button9.BackColor = Color.Gold
        ElseIf bas237 = "1" Then
            bas237 = "0"
            Button9.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Keeps at least one of CheckBox162 and CheckBox159 checked, with bas257 and bas259 holding
    ''' their states. Unchecking 162 either hands the check to 159 or, when 157 is checked and 159
    ''' is off, puts the check back on 162.
    ''' </summary>
    Private Sub CheckBox162_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox162.CheckedChanged
        If CheckBox162.Checked = True Then
            bas257 = "1"
        Else

            ' Inside this Else branch CheckBox162 is always unchecked, so the two tests below
            ' depend only on CheckBox157.
            bas257 = "0"
            If bas259 = "0" Then
                If CheckBox162.Checked = False And CheckBox157.Checked = False Then
                    ' Checking 159 runs its handler's checked branch, which sets bas259 to "1",
                    ' and the next line repeats that store. For example, with 162, 159 and 157 all
                    ' off, this ends with 159 checked, bas257 "0" and bas259 "1".
                    CheckBox159.Checked = True
                    bas259 = "1"
                ElseIf CheckBox162.Checked = False And CheckBox157.Checked = True Then
                    bas257 = "1"
                    ' Setting Checked re-enters this handler through the True
                    ' branch, which only stores "1", so it goes no deeper.
                    CheckBox162.Checked = True
                End If
            Else
                ' bas259 is not "0", so 159 is taken to be checked already. Setting Checked to
                ' True then changes nothing, no CheckedChanged is raised, and 162 stays unchecked.
                CheckBox159.Checked = True
                bas259 = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the rule above for CheckBox159. When it is unchecked while bas257 is "0" and 162 is
    ''' unchecked, 162 is checked whether 157 is checked or not. If bas257 is "1", 159 is simply
    ''' left off.
    ''' </summary>
    Private Sub CheckBox159_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox159.CheckedChanged
        If CheckBox159.Checked = True Then
            bas259 = "1"
        Else

            bas259 = "0"
            If bas257 = "0" Then
                If CheckBox162.Checked = False And CheckBox157.Checked = False Then
                    CheckBox162.Checked = True
                    ' This runs after CheckBox162 is checked, so bas257 ends as "1" whatever 162's
                    ' own handler stored.
                    bas257 = "1"
                ElseIf CheckBox162.Checked = False And CheckBox157.Checked = True Then
                    ' Storing "1" before setting Checked matches what the re-entered 162 handler
                    ' stores, so bas257 reads "1" either way.
                    bas257 = "1"
                    CheckBox162.Checked = True
                End If
            End If
        End If

    End Sub

    Private Sub CheckBox152_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox152.CheckedChanged
        If CheckBox152.Checked = True Then
            bas260 = "1"
        ElseIf CheckBox152.Checked = False Then
            bas260 = "0"
        End If
    End Sub

    Private Sub CheckBox169_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox169.CheckedChanged
        If CheckBox169.Checked = True Then
            bas261 = "1"
        ElseIf CheckBox169.Checked = False Then
            bas261 = "0"
        End If
    End Sub

    Private Sub CheckBox168_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox168.CheckedChanged
        If CheckBox168.Checked = True Then
            bas264 = "1"
        ElseIf CheckBox168.Checked = False Then
            bas264 = "0"
        End If
    End Sub

    Private Sub CheckBox156_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox156.CheckedChanged
        If CheckBox156.Checked = True Then
            bas265 = "1"
        ElseIf CheckBox156.Checked = False Then
            bas265 = "0"
        End If
    End Sub

    ''' <summary>
    ''' The bas282 through bas290 run is fed by check boxes 155, 167, 165, 166, 158, 163, 164, 154
    ''' and 153, in that order.
    ''' </summary>
    Private Sub CheckBox155_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox155.CheckedChanged
        If CheckBox155.Checked = True Then
            bas282 = "1"
        ElseIf CheckBox155.Checked = False Then
            bas282 = "0"
        End If
    End Sub

    Private Sub CheckBox167_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox167.CheckedChanged
        If CheckBox167.Checked = True Then
            bas283 = "1"
        ElseIf CheckBox167.Checked = False Then
            bas283 = "0"
        End If
    End Sub

    Private Sub CheckBox165_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox165.CheckedChanged
        If CheckBox165.Checked = True Then
            bas284 = "1"
        ElseIf CheckBox165.Checked = False Then
            bas284 = "0"
        End If
    End Sub

    Private Sub CheckBox166_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox166.CheckedChanged
        If CheckBox166.Checked = True Then
            bas285 = "1"
        ElseIf CheckBox166.Checked = False Then
            bas285 = "0"
        End If
    End Sub

    Private Sub CheckBox158_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox158.CheckedChanged
        If CheckBox158.Checked = True Then
            bas286 = "1"
        ElseIf CheckBox158.Checked = False Then
            bas286 = "0"
        End If
    End Sub

    Private Sub CheckBox163_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox163.CheckedChanged
        If CheckBox163.Checked = True Then
            bas287 = "1"
        ElseIf CheckBox163.Checked = False Then
            bas287 = "0"
        End If
    End Sub

    Private Sub CheckBox164_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox164.CheckedChanged
        If CheckBox164.Checked = True Then
            bas288 = "1"
        ElseIf CheckBox164.Checked = False Then
            bas288 = "0"
        End If
    End Sub

    Private Sub CheckBox154_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox154.CheckedChanged
        If CheckBox154.Checked = True Then
            bas289 = "1"
        ElseIf CheckBox154.Checked = False Then
            bas289 = "0"
        End If
    End Sub

    Private Sub CheckBox153_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox153.CheckedChanged
        If CheckBox153.Checked = True Then
            bas290 = "1"
        ElseIf CheckBox153.Checked = False Then
            bas290 = "0"
        End If
    End Sub

    ''' <summary>
    ''' An empty box gives bas267 a default of "10".
    ''' </summary>
    Private Sub TextBox144_TextChanged(sender As Object, e As EventArgs) Handles TextBox144.TextChanged
        If TextBox144.Text <> "" Then
            bas267 = TextBox144.Text.Trim
        ElseIf TextBox144.Text = "" Then
            bas267 = "10"
        End If
    End Sub

    Private Sub TextBox136_TextChanged(sender As Object, e As EventArgs)
        If TextBox136.Text <> "" Then
            bas268 = TextBox136.Text.Trim
        ElseIf TextBox136.Text = "" Then
            bas268 = "10"
        End If
    End Sub

    ''' <summary>
    ''' An empty box gives bas269 a default of "10".
    ''' </summary>
    Private Sub TextBox127_TextChanged(sender As Object, e As EventArgs) Handles TextBox127.TextChanged
        If TextBox127.Text <> "" Then
            bas269 = TextBox127.Text.Trim
        ElseIf TextBox127.Text = "" Then
            bas269 = "10"
        End If
    End Sub

    ''' <summary>
    ''' An empty box gives bas270 "0" rather than "10".
    ''' </summary>
    Private Sub TextBox143_TextChanged(sender As Object, e As EventArgs) Handles TextBox143.TextChanged
        If TextBox143.Text <> "" Then
            bas270 = TextBox143.Text.Trim
        ElseIf TextBox143.Text = "" Then
            bas270 = "0"
        End If
    End Sub

    ''' <summary>
    ''' An empty box gives bas271 "0".
    ''' </summary>
    Private Sub TextBox142_TextChanged(sender As Object, e As EventArgs) Handles TextBox142.TextChanged
        If TextBox142.Text <> "" Then
            bas271 = TextBox142.Text.Trim
        ElseIf TextBox142.Text = "" Then
            bas271 = "0"
        End If
    End Sub

    ''' <summary>
    ''' The first test trims but the second does not, so text made only of spaces matches neither
    ''' branch and bas272 keeps its previous value. For example, typing "5" and then replacing it
    ''' with "  " leaves bas272 at "5".
    ''' </summary>
    Private Sub TextBox132_TextChanged(sender As Object, e As EventArgs) Handles TextBox132.TextChanged
        If TextBox132.Text.Trim <> "" Then
            bas272 = TextBox132.Text.Trim
        ElseIf TextBox132.Text = "" Then
            bas272 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Uses the same pair of tests as TextBox132, so whitespace-only text leaves bas273 unchanged.
    ''' </summary>
    Private Sub TextBox130_TextChanged(sender As Object, e As EventArgs) Handles TextBox130.TextChanged
        If TextBox130.Text.Trim <> "" Then
            bas273 = TextBox130.Text.Trim
        ElseIf TextBox130.Text = "" Then
            bas273 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Empty text stores "", the same result Trim would give, so bas274 has no separate default.
    ''' </summary>
    Private Sub TextBox141_TextChanged(sender As Object, e As EventArgs) Handles TextBox141.TextChanged
        If TextBox141.Text <> "" Then
            bas274 = TextBox141.Text.Trim
        ElseIf TextBox141.Text = "" Then
            bas274 = ""
        End If
    End Sub

    ''' <summary>
    ''' Like TextBox141, an empty box leaves bas275 as "".
    ''' </summary>
    Private Sub TextBox140_TextChanged(sender As Object, e As EventArgs) Handles TextBox140.TextChanged
        If TextBox140.Text <> "" Then
            bas275 = TextBox140.Text.Trim
        ElseIf TextBox140.Text = "" Then
            bas275 = ""
        End If
    End Sub

    ''' <summary>
    ''' An empty box gives bas276 a default of "10".
    ''' </summary>
    Private Sub TextBox138_TextChanged(sender As Object, e As EventArgs) Handles TextBox138.TextChanged
        If TextBox138.Text <> "" Then
            bas276 = TextBox138.Text.Trim
        ElseIf TextBox138.Text = "" Then
            bas276 = "10"
        End If
    End Sub

    ''' <summary>
    ''' An empty box stores "" in bas277, with no default.
    ''' </summary>
    Private Sub TextBox133_TextChanged(sender As Object, e As EventArgs) Handles TextBox133.TextChanged
        If TextBox133.Text <> "" Then
            bas277 = TextBox133.Text.Trim
        ElseIf TextBox133.Text = "" Then
            bas277 = ""
        End If
    End Sub

    ''' <summary>
    ''' An empty box gives bas278 a default of "10".
    ''' </summary>
    Private Sub TextBox137_TextChanged(sender As Object, e As EventArgs) Handles TextBox137.TextChanged
        If TextBox137.Text <> "" Then
            bas278 = TextBox137.Text.Trim
        ElseIf TextBox137.Text = "" Then
            bas278 = "10"
        End If
    End Sub
End Class
