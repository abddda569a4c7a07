' Toggles a set of on/off buttons and edits the fonts of several fields, each font shown by a pair
' of labels. Each toggle keeps its state in an Integer cli field with the button's number and
' shows it by color: Gold for on, Transparent for off. Each font handler reads three of these
' toggles (bold, italic, underline) and its name and size labels, and starts the shared
' FontDialog1 from that font. When the user accepts, it writes the chosen name, size and styles
' back to the labels, the three buttons and their cli fields. Back color and cli field must change
' together, because the toggles test the field while the font handlers test the color.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flips cli250 between 0 and 1 and recolors Button250 to match, so a click from either state
    ''' leaves the field and the color in agreement. A value other than 0 or 1 matches neither
    ''' branch, so the click changes nothing. The font handlers below only ever store 0 or 1 in
    ''' their fields.
    ''' </summary>
    Private Sub Button250_Click(sender As Object, e As EventArgs) Handles Button250.Click
        If cli250 = 0 Then
            cli250 = 1
            ' Gold is the on marker that the font handlers test with a BackColor comparison, so a
            ' button given any other "on" color would read as off to them.
            Button250.BackColor = System.Drawing.Color.Gold
        ElseIf cli250 = 1 Then
            cli250 = 0
            ' Transparent marks off. Any non-Gold color counts as off wherever this file compares
            ' colors.
            Button250.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Same two-state switch as Button250, tied to cli259. For example, a field at 1 shown in Gold
    ''' goes to 0 and Transparent on this click, and back on the next.
    ''' </summary>
    Private Sub Button259_Click(sender As Object, e As EventArgs) Handles Button259.Click
        If cli259 = 0 Then
            cli259 = 1
            Button259.BackColor = System.Drawing.Color.Gold
        ElseIf cli259 = 1 Then
            cli259 = 0
            Button259.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button258_Click(sender As Object, e As EventArgs) Handles Button258.Click
        If cli258 = 0 Then
            cli258 = 1
            Button258.BackColor = System.Drawing.Color.Gold
        ElseIf cli258 = 1 Then
            cli258 = 0
            Button258.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button257_Click(sender As Object, e As EventArgs) Handles Button257.Click
        If cli257 = 0 Then
            cli257 = 1
            Button257.BackColor = System.Drawing.Color.Gold
        ElseIf cli257 = 1 Then
            cli257 = 0
            Button257.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button266_Click(sender As Object, e As EventArgs) Handles Button266.Click
        If cli266 = 0 Then
            cli266 = 1
            Button266.BackColor = System.Drawing.Color.Gold
        ElseIf cli266 = 1 Then
            cli266 = 0
            Button266.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button265_Click(sender As Object, e As EventArgs) Handles Button265.Click
        If cli265 = 0 Then
            cli265 = 1
            Button265.BackColor = System.Drawing.Color.Gold
        ElseIf cli265 = 1 Then
            cli265 = 0
            Button265.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button264_Click(sender As Object, e As EventArgs) Handles Button264.Click
        If cli264 = 0 Then
            cli264 = 1
            Button264.BackColor = System.Drawing.Color.Gold
        ElseIf cli264 = 1 Then
            cli264 = 0
            Button264.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button273_Click(sender As Object, e As EventArgs) Handles Button273.Click
        If cli273 = 0 Then
            cli273 = 1
            Button273.BackColor = System.Drawing.Color.Gold
        ElseIf cli273 = 1 Then
            cli273 = 0
            Button273.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button272_Click(sender As Object, e As EventArgs) Handles Button272.Click
        If cli272 = 0 Then
            cli272 = 1
            Button272.BackColor = System.Drawing.Color.Gold
        ElseIf cli272 = 1 Then
            cli272 = 0
            Button272.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button271_Click(sender As Object, e As EventArgs) Handles Button271.Click
        If cli271 = 0 Then
            cli271 = 1
            Button271.BackColor = System.Drawing.Color.Gold
        ElseIf cli271 = 1 Then
            cli271 = 0
            Button271.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button280_Click(sender As Object, e As EventArgs) Handles Button280.Click
        If cli280 = 0 Then
            cli280 = 1
            Button280.BackColor = System.Drawing.Color.Gold
        ElseIf cli280 = 1 Then
            cli280 = 0
            Button280.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button336 and Button329 follow the same pattern. Each handler is wired by its own Handles
    ''' clause, so their position between Button280 and Button279 in the file has no effect on
    ''' behavior.
    ''' </summary>
    Private Sub Button336_Click(sender As Object, e As EventArgs) Handles Button336.Click
        If cli336 = 0 Then
            cli336 = 1
            Button336.BackColor = System.Drawing.Color.Gold
        ElseIf cli336 = 1 Then
            cli336 = 0
            Button336.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button329_Click(sender As Object, e As EventArgs) Handles Button329.Click
        If cli329 = 0 Then
            cli329 = 1
            Button329.BackColor = System.Drawing.Color.Gold
        ElseIf cli329 = 1 Then
            cli329 = 0
            Button329.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button279_Click(sender As Object, e As EventArgs) Handles Button279.Click
        If cli279 = 0 Then
            cli279 = 1
            Button279.BackColor = System.Drawing.Color.Gold
        ElseIf cli279 = 1 Then
            cli279 = 0
            Button279.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button335_Click(sender As Object, e As EventArgs) Handles Button335.Click
        If cli335 = 0 Then
            cli335 = 1
            Button335.BackColor = System.Drawing.Color.Gold
        ElseIf cli335 = 1 Then
            cli335 = 0
            Button335.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button328_Click(sender As Object, e As EventArgs) Handles Button328.Click
        If cli328 = 0 Then
            cli328 = 1
            Button328.BackColor = System.Drawing.Color.Gold
        ElseIf cli328 = 1 Then
            cli328 = 0
            Button328.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button278_Click(sender As Object, e As EventArgs) Handles Button278.Click
        If cli278 = 0 Then
            cli278 = 1
            Button278.BackColor = System.Drawing.Color.Gold
        ElseIf cli278 = 1 Then
            cli278 = 0
            Button278.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button334_Click(sender As Object, e As EventArgs) Handles Button334.Click
        If cli334 = 0 Then
            cli334 = 1
            Button334.BackColor = System.Drawing.Color.Gold
        ElseIf cli334 = 1 Then
            cli334 = 0
            Button334.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button327_Click(sender As Object, e As EventArgs) Handles Button327.Click
        If cli327 = 0 Then
            cli327 = 1
            Button327.BackColor = System.Drawing.Color.Gold
        ElseIf cli327 = 1 Then
            cli327 = 0
            Button327.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button287_Click(sender As Object, e As EventArgs) Handles Button287.Click
        If cli287 = 0 Then
            cli287 = 1
            Button287.BackColor = System.Drawing.Color.Gold
        ElseIf cli287 = 1 Then
            cli287 = 0
            Button287.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button286_Click(sender As Object, e As EventArgs) Handles Button286.Click
        If cli286 = 0 Then
            cli286 = 1
            Button286.BackColor = System.Drawing.Color.Gold
        ElseIf cli286 = 1 Then
            cli286 = 0
            Button286.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button285_Click(sender As Object, e As EventArgs) Handles Button285.Click
        If cli285 = 0 Then
            cli285 = 1
            Button285.BackColor = System.Drawing.Color.Gold
        ElseIf cli285 = 1 Then
            cli285 = 0
            Button285.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button294_Click(sender As Object, e As EventArgs) Handles Button294.Click
        If cli294 = 0 Then
            cli294 = 1
            Button294.BackColor = System.Drawing.Color.Gold
        ElseIf cli294 = 1 Then
            cli294 = 0
            Button294.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button293_Click(sender As Object, e As EventArgs) Handles Button293.Click
        If cli293 = 0 Then
            cli293 = 1
            Button293.BackColor = System.Drawing.Color.Gold
        ElseIf cli293 = 1 Then
            cli293 = 0
            Button293.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button292_Click(sender As Object, e As EventArgs) Handles Button292.Click
        If cli292 = 0 Then
            cli292 = 1
            Button292.BackColor = System.Drawing.Color.Gold
        ElseIf cli292 = 1 Then
            cli292 = 0
            Button292.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button301_Click(sender As Object, e As EventArgs) Handles Button301.Click
        If cli301 = 0 Then
            cli301 = 1
            Button301.BackColor = System.Drawing.Color.Gold
        ElseIf cli301 = 1 Then
            cli301 = 0
            Button301.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    Private Sub Button300_Click(sender As Object, e As EventArgs) Handles Button300.Click
        If cli300 = 0 Then
            cli300 = 1
            Button300.BackColor = System.Drawing.Color.Gold
        ElseIf cli300 = 1 Then
            cli300 = 0
            Button300.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Last of the plain toggles. Like each of them, it touches only its own field and button and
    ''' shares no state with the others.
    ''' </summary>
    Private Sub Button299_Click(sender As Object, e As EventArgs) Handles Button299.Click
        If cli299 = 0 Then
            cli299 = 1
            Button299.BackColor = System.Drawing.Color.Gold
        ElseIf cli299 = 1 Then
            cli299 = 0
            Button299.BackColor = System.Drawing.Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Edits the font of the field whose name is in Label3 and whose point size is in Label2. The
    ''' dialog starts from that font, and the user's choice is copied back into those labels and
    ''' into Button105 (bold), Button104 (italic) and Button103 (underline) with their cli fields.
    ''' </summary>
    Private Sub Button106_Click(sender As Object, e As EventArgs) Handles Button106.Click
        Try
            Dim style As System.Drawing.FontStyle
            ' Every gold style button adds its style to the dialog's starting font, so a field
            ' showing both bold and italic opens the dialog as bold italic.
            If Button105.BackColor = Color.Gold Then
                style = FontStyle.Bold
            ElseIf Button104.BackColor = Color.Gold Then
                style = FontStyle.Italic
            ElseIf Button103.BackColor = Color.Gold Then
                style = FontStyle.Underline
            Else
                style = FontStyle.Regular
            End If
            ' The chain above keeps only the first gold button's flag, so these two Or steps add
            ' italic and underline again; Or-ing a flag that is already set changes nothing.
            ' Example: with only Button105 and Button103 gold, the chain gives Bold, italic is
            ' skipped, and this gives Bold Or Underline.
            If Button104.BackColor = Color.Gold Then style = style Or FontStyle.Italic
            If Button103.BackColor = Color.Gold Then style = style Or FontStyle.Underline
            ' If either label is blank after Trim, the dialog starts at Arial 12 regular and the
            ' style worked out above is not used.
            If Label3.Text.Trim = "" Or Label2.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' CSng parses the size with the current culture, so "10.5" reads as 10.5 where the
                ' decimal separator is a period. Text that is not a number throws, and the Catch
                ' shows the message without opening the dialog.
                FontDialog1.Font = New Font(Label3.Text, CSng(Label2.Text), style, GraphicsUnit.Point)
            End If
            ' FontDialog1 is shared by every font handler in this file, and each one sets the same
            ' 8 to 18 bounds on the offered point sizes before showing it.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Any result other than Cancel is treated as acceptance. On Cancel the labels, buttons
            ' and cli fields stay as they were.
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label3.Text = FontDialog1.Font.Name
                ' The Single size becomes text by implicit conversion: 11 gives "11" and 10.5
                ' gives "10.5" with a period separator. CSng can read that text back on the next
                ' call in the same culture.
                Label2.Text = FontDialog1.Font.Size
                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    ' Setting cli105 together with the color keeps the pair in step, and the Gold
                    ' color is what the style chain reads the next time this handler runs.
                    cli105 = 1
                    Button105.BackColor = System.Drawing.Color.Gold
                Else
                    cli105 = 0
                    Button105.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli104 = 1
                    Button104.BackColor = System.Drawing.Color.Gold
                Else
                    cli104 = 0
                    Button104.BackColor = System.Drawing.Color.Transparent
                End If
                ' Only bold, italic and underline have buttons, so a strikeout chosen in the
                ' dialog is not kept in the labels or buttons.
                If FontDialog1.Font.Underline = True Then
                    cli103 = 1
                    Button103.BackColor = System.Drawing.Color.Gold
                Else
                    cli103 = 0
                    Button103.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' Any exception while building the font, showing the dialog or applying the result
            ' ends up here. A2681 in the title tells this handler apart from its siblings, which
            ' use A2682 to A2686. Steps finished before the failure are not undone.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2681")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Button106_Click for the field named in Label52 and sized in Label51. Button112,
    ''' Button111 and Button110 are its bold, italic and underline buttons.
    ''' </summary>
    Private Sub Button113_Click(sender As Object, e As EventArgs) Handles Button113.Click
        Try
            Dim style As System.Drawing.FontStyle
            If Button112.BackColor = Color.Gold Then
                style = FontStyle.Bold
            ElseIf Button111.BackColor = Color.Gold Then
                style = FontStyle.Italic
            ElseIf Button110.BackColor = Color.Gold Then
                style = FontStyle.Underline
            Else
                style = FontStyle.Regular
            End If
            ' Example: with Button111 and Button110 gold but not Button112, the chain picks
            ' Italic, this step sets Italic again with no change, and the next one gives Italic Or
            ' Underline.
            If Button111.BackColor = Color.Gold Then style = style Or FontStyle.Italic
            If Button110.BackColor = Color.Gold Then style = style Or FontStyle.Underline
            ' Unlike Button309_Click and Button134_Click, this handler does not treat a "0" size
            ' as missing; only blank text chooses the Arial 12 start.
            If Label52.Text.Trim = "" Or Label51.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label52.Text, CSng(Label51.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label52.Text = FontDialog1.Font.Name
                ' Label51 receives the size as text, converted implicitly from the Single the
                ' dialog returns.
                Label51.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli112 = 1
                    Button112.BackColor = System.Drawing.Color.Gold
                Else
                    cli112 = 0
                    Button112.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli111 = 1
                    Button111.BackColor = System.Drawing.Color.Gold
                Else
                    cli111 = 0
                    Button111.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli110 = 1
                    Button110.BackColor = System.Drawing.Color.Gold
                Else
                    cli110 = 0
                    Button110.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A2682 in the title marks failures from this handler.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2682")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the field named in Label54 and sized in Label53, with Button119, Button118 and
    ''' Button117 as bold, italic and underline.
    ''' </summary>
    Private Sub Button120_Click(sender As Object, e As EventArgs) Handles Button120.Click
        Try
            Dim style As System.Drawing.FontStyle
            If Button119.BackColor = Color.Gold Then
                style = FontStyle.Bold
            ElseIf Button118.BackColor = Color.Gold Then
                style = FontStyle.Italic
            ElseIf Button117.BackColor = Color.Gold Then
                style = FontStyle.Underline
            Else
                style = FontStyle.Regular
            End If
            ' Example: with all three gold, the chain gives Bold, this adds Italic, and the next
            ' step adds Underline, for Bold Or Italic Or Underline.
            If Button118.BackColor = Color.Gold Then style = style Or FontStyle.Italic
            If Button117.BackColor = Color.Gold Then style = style Or FontStyle.Underline
            ' Trim makes a label that holds only spaces count as blank, so the dialog then opens
            ' at Arial 12 regular.
            If Label54.Text.Trim = "" Or Label53.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label54.Text, CSng(Label53.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label54.Text = FontDialog1.Font.Name
                Label53.Text = FontDialog1.Font.Size
                ' Each of the three buttons is set to the state the dialog reports, whatever it
                ' showed before, so the buttons end up matching the chosen font exactly.
                If FontDialog1.Font.Bold Then
                    cli119 = 1
                    Button119.BackColor = System.Drawing.Color.Gold
                Else
                    cli119 = 0
                    Button119.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli118 = 1
                    Button118.BackColor = System.Drawing.Color.Gold
                Else
                    cli118 = 0
                    Button118.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli117 = 1
                    Button117.BackColor = System.Drawing.Color.Gold
                Else
                    cli117 = 0
                    Button117.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A2683 in the title marks failures from this handler.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2683")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the field named in Label56 and sized in Label55, with Button126, Button125 and
    ''' Button124 as bold, italic and underline.
    ''' </summary>
    Private Sub Button127_Click(sender As Object, e As EventArgs) Handles Button127.Click
        Try
            Dim style As System.Drawing.FontStyle
            If Button126.BackColor = Color.Gold Then
                style = FontStyle.Bold
            ElseIf Button125.BackColor = Color.Gold Then
                style = FontStyle.Italic
            ElseIf Button124.BackColor = Color.Gold Then
                style = FontStyle.Underline
            Else
                style = FontStyle.Regular
            End If
            ' Example: with none of the three gold, the chain gives Regular and both Or steps are
            ' skipped, so the dialog opens with no styles.
            If Button125.BackColor = Color.Gold Then style = style Or FontStyle.Italic
            If Button124.BackColor = Color.Gold Then style = style Or FontStyle.Underline
            If Label56.Text.Trim = "" Or Label55.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' GraphicsUnit.Point makes the label's number a point size, the same unit as the
                ' Size the dialog returns. For example, "14" starts the dialog at 14 points.
                FontDialog1.Font = New Font(Label56.Text, CSng(Label55.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label56.Text = FontDialog1.Font.Name
                Label55.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli126 = 1
                    Button126.BackColor = System.Drawing.Color.Gold
                Else
                    cli126 = 0
                    Button126.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli125 = 1
                    Button125.BackColor = System.Drawing.Color.Gold
                Else
                    cli125 = 0
                    Button125.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli124 = 1
                    Button124.BackColor = System.Drawing.Color.Gold
                Else
                    cli124 = 0
                    Button124.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A2684 in the title marks failures from this handler.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2684")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the field named in Label108 and sized in Label107, with Button308, Button307
    ''' and Button306 as bold, italic and underline.
    ''' </summary>
    Private Sub Button309_Click(sender As Object, e As EventArgs) Handles Button309.Click
        Try
            Dim style As System.Drawing.FontStyle
            If Button308.BackColor = Color.Gold Then
                style = FontStyle.Bold
            ElseIf Button307.BackColor = Color.Gold Then
                style = FontStyle.Italic
            ElseIf Button306.BackColor = Color.Gold Then
                style = FontStyle.Underline
            Else
                style = FontStyle.Regular
            End If
            If Button307.BackColor = Color.Gold Then style = style Or FontStyle.Italic
            If Button306.BackColor = Color.Gold Then style = style Or FontStyle.Underline
            ' Here a size of "0" also selects the Arial 12 start, since the Font constructor
            ' throws ArgumentException for a size that is not above zero. Other text such as "-1"
            ' still goes on to CSng and the constructor, and any exception from them is caught
            ' below.
            If Label108.Text.Trim = "" Or Label107.Text.Trim = "" Or Label107.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label108.Text, CSng(Label107.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Label108.Text = FontDialog1.Font.Name
                ' This writes back the size the user chose, so a "0" that led to the Arial 12
                ' start is replaced by a real size once the dialog is accepted.
                Label107.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli308 = 1
                    Button308.BackColor = System.Drawing.Color.Gold
                Else
                    cli308 = 0
                    Button308.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli307 = 1
                    Button307.BackColor = System.Drawing.Color.Gold
                Else
                    cli307 = 0
                    Button307.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli306 = 1
                    Button306.BackColor = System.Drawing.Color.Gold
                Else
                    cli306 = 0
                    Button306.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A2685 in the title marks failures from this handler.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2685")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the field named in Label58 and sized in Label57, with Button133, Button132 and
    ''' Button131 as bold, italic and underline.
    ''' </summary>
    Private Sub Button134_Click(sender As Object, e As EventArgs) Handles Button134.Click
        Try
            Dim style As System.Drawing.FontStyle
            If Button133.BackColor = Color.Gold Then
                style = FontStyle.Bold
            ElseIf Button132.BackColor = Color.Gold Then
                style = FontStyle.Italic
            ElseIf Button131.BackColor = Color.Gold Then
                style = FontStyle.Underline
            Else
                style = FontStyle.Regular
            End If
            If Button132.BackColor = Color.Gold Then style = style Or FontStyle.Italic
            If Button131.BackColor = Color.Gold Then style = style Or FontStyle.Underline
            ' As in Button309_Click, "0" counts as missing. For example, Label58 showing "Arial"
            ' with Label57 showing "0" opens Arial 12 regular, and the three buttons are ignored.
            If Label58.Text.Trim = "" Or Label57.Text.Trim = "" Or Label57.Text.Trim = "0" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label58.Text, CSng(Label57.Text), style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                ' The name and size are kept in separate labels, while the styles exist only as
                ' the three buttons' colors and cli fields, so all five must be updated together.
                Label58.Text = FontDialog1.Font.Name
                Label57.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli133 = 1
                    Button133.BackColor = System.Drawing.Color.Gold
                Else
                    cli133 = 0
                    Button133.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli132 = 1
                    Button132.BackColor = System.Drawing.Color.Gold
                Else
                    cli132 = 0
                    Button132.BackColor = System.Drawing.Color.Transparent
                End If
                If FontDialog1.Font.Underline = True Then
                    cli131 = 1
                    Button131.BackColor = System.Drawing.Color.Gold
                Else
                    cli131 = 0
                    Button131.BackColor = System.Drawing.Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A2686 in the title marks failures from this handler.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2686")
        End Try
    End Sub
End Class
