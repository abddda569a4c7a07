' Lets the user pick a font for each of nine sections of the form. Each section keeps its font
' name in one label, its point size in another, and has three toggle buttons whose Gold back color
' marks bold, italic and underline. A handler builds a starting font from its section's labels and
' toggles, then shows the shared FontDialog1 limited to 8–18 points. On acceptance it writes the
' name and size back and repaints the toggles, setting a matching 1/0 cli field for each. Because
' FontDialog1 is shared, every handler resets its Font and size limits before showing it.
Imports DateTimePicker = System.Windows.Forms.DateTimePicker
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Management
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the section whose name is in Label88 and size in Label87, with Button238, Button237
    ''' and Button236 as the bold, italic and underline toggles; the matching flags are cli238,
    ''' cli237 and cli236.
    ''' </summary>
    Private Sub Button239_Click(sender As Object, e As EventArgs) Handles Button239.Click
        Try
            Dim font_style As Drawing.FontStyle
            ' Every gold toggle adds its style to the dialog's starting font, so a section with
            ' bold and italic highlighted opens as bold italic.
            If Button238.BackColor = Color.Gold Then
                ' Bold is tested first. With Button238 and Button236 gold, this branch gives Bold,
                ' and the Underline check below ORs it in, giving Bold Or Underline.
                font_style = FontStyle.Bold
            ElseIf Button237.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button236.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            ' When italic is the only gold toggle, the ElseIf above already set Italic, and ORing
            ' it again leaves the value as Italic.
            If Button237.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button236.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            ' Or evaluates both sides. If either label is blank, the toggles are ignored and the
            ' dialog opens at Arial 12 regular even when some toggles are gold.
            If Label88.Text.Trim = "" Or Label87.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' CType reads the size text with the current culture, the same culture that wrote
                ' it back below, so a stored size such as 10.5 round-trips. Non-numeric text
                ' throws here and goes to the Catch without the dialog ever opening.
                FontDialog1.Font = New Drawing.Font(Label88.Text, CType(Label87.Text, Single), font_style, GraphicsUnit.Point)
            End If

            ' The dialog offers only sizes 8 to 18 points. These limits are set on every click
            ' rather than once, together with the Font above, because the other eight handlers
            ' share FontDialog1.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Any result other than Cancel applies the choice. On Cancel the labels, toggle colors
            ' and cli flags keep their previous values.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                ' Only the family name is stored, so the style must be kept in the toggles below;
                ' it is rebuilt from their colors on the next click.
                Label88.Text = FontDialog1.Font.Name
                ' The Single size is converted to text implicitly, e.g. 14 becomes "14" and 10.5
                ' becomes "10.5", ready for the CType above on the next click.
                Label87.Text = FontDialog1.Font.Size
                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    ' The cli flag is set together with the color so the two agree. This handler
                    ' itself reads only the color on its next click.
                    cli238 = 1
                    Button238.BackColor = Color.Gold
                Else
                    cli238 = 0
                    Button238.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli237 = 1
                    Button237.BackColor = Color.Gold
                Else
                    cli237 = 0
                    Button237.BackColor = Color.Transparent
                End If

                ' The dialog's Strikeout has no toggle or flag here, so a strikeout choice is not
                ' carried into the next opening.
                If FontDialog1.Font.Underline Then
                    cli236 = 1
                    Button236.BackColor = Color.Gold
                Else
                    cli236 = 0
                    Button236.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            ' An exception raised before the dialog returns leaves this section's labels, toggles
            ' and flags unchanged.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2701")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the section with the name in Label90 and size in Label89, toggled by Button245
    ''' (bold), Button244 (italic) and Button243 (underline), with flags cli245, cli244 and cli243.
    ''' </summary>
    Private Sub Button246_Click(sender As Object, e As EventArgs) Handles Button246.Click
        Try
            Dim font_style As Drawing.FontStyle
            If Button245.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button244.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button243.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            ' With only Button244 and Button243 gold, the chain above picks Italic and this pair
            ' adds Underline, giving Italic Or Underline.
            If Button244.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button243.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            ' A blank Label89 with Button245 gold still opens at Arial 12 regular, because the
            ' toggles only feed the branch where both labels have text.
            If Label90.Text.Trim = "" Or Label89.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label90.Text, CType(Label89.Text, Single), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                ' The name is written before the style checks. Picking a bold Arial therefore
                ' stores "Arial" here and Button245 turns gold below.
                Label90.Text = FontDialog1.Font.Name
                Label89.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli245 = 1
                    Button245.BackColor = Color.Gold
                Else
                    cli245 = 0
                    Button245.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli244 = 1
                    Button244.BackColor = Color.Gold
                Else
                    cli244 = 0
                    Button244.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli243 = 1
                    Button243.BackColor = Color.Gold
                Else
                    cli243 = 0
                    Button243.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2702")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the section with the name in Label92 and size in Label91, toggled by
    ''' Button252, Button251 and Button250, with flags cli252, cli251 and cli250.
    ''' </summary>
    Private Sub Button253_Click(sender As Object, e As EventArgs) Handles Button253.Click
        Try
            Dim font_style As Drawing.FontStyle
            If Button252.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button251.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button250.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            ' Example: with Button252 and Button251 gold, the chain gives Bold and this line makes
            ' it Bold Or Italic. The Underline check then leaves it unchanged while Button250 is
            ' transparent.
            If Button251.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button250.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            If Label92.Text.Trim = "" Or Label91.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label92.Text, CType(Label91.Text, Single), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' The Font property read after the dialog closes is the user's choice, not the
            ' starting font built above.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label92.Text = FontDialog1.Font.Name
                Label91.Text = FontDialog1.Font.Size
                ' Each of the three style checks runs independently. A font that is bold, italic
                ' and underlined turns all three buttons gold and sets all three flags to 1.
                If FontDialog1.Font.Bold Then
                    cli252 = 1
                    Button252.BackColor = Color.Gold
                Else
                    cli252 = 0
                    Button252.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli251 = 1
                    Button251.BackColor = Color.Gold
                Else
                    cli251 = 0
                    Button251.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli250 = 1
                    Button250.BackColor = Color.Gold
                Else
                    cli250 = 0
                    Button250.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2703")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the section with the name in Label94 and size in Label93, toggled by
    ''' Button259, Button258 and Button257, with flags cli259, cli258 and cli257.
    ''' </summary>
    Private Sub Button260_Click(sender As Object, e As EventArgs) Handles Button260.Click
        Try
            Dim font_style As Drawing.FontStyle
            If Button259.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button258.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button257.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            If Button258.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button257.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            If Label94.Text.Trim = "" Or Label93.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' Example: labels "Arial" and "12" with Button259 and Button258 gold build Arial
                ' 12 Bold Or Italic as the dialog's starting font.
                FontDialog1.Font = New Drawing.Font(Label94.Text, CType(Label93.Text, Single), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                ' Continuing the example, choosing Times New Roman 14 regular writes "Times New
                ' Roman" and "14" here. All three toggles then turn transparent and their flags
                ' drop to 0.
                Label94.Text = FontDialog1.Font.Name
                Label93.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli259 = 1
                    Button259.BackColor = Color.Gold
                Else
                    cli259 = 0
                    Button259.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli258 = 1
                    Button258.BackColor = Color.Gold
                Else
                    cli258 = 0
                    Button258.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli257 = 1
                    Button257.BackColor = Color.Gold
                Else
                    cli257 = 0
                    Button257.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2704")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the section with the name in Label96 and size in Label95, toggled by
    ''' Button266, Button265 and Button264, with flags cli266, cli265 and cli264.
    ''' </summary>
    Private Sub Button267_Click(sender As Object, e As EventArgs) Handles Button267.Click
        Try
            Dim font_style As Drawing.FontStyle
            If Button266.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button265.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button264.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            If Button265.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button264.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            ' Only the trimmed text is checked, so a label holding just spaces counts as blank and
            ' gets the Arial 12 default.
            If Label96.Text.Trim = "" Or Label95.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label96.Text, CType(Label95.Text, Single), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' The 8–18 limit set just above applies to what the user may pick. The starting size
            ' taken from Label95 is passed to the dialog unchanged.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label96.Text = FontDialog1.Font.Name
                Label95.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli266 = 1
                    Button266.BackColor = Color.Gold
                Else
                    cli266 = 0
                    Button266.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli265 = 1
                    Button265.BackColor = Color.Gold
                Else
                    cli265 = 0
                    Button265.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli264 = 1
                    Button264.BackColor = Color.Gold
                Else
                    cli264 = 0
                    Button264.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2705")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the section with the name in Label98 and size in Label97, toggled by
    ''' Button273, Button272 and Button271, with flags cli273, cli272 and cli271.
    ''' </summary>
    Private Sub Button274_Click(sender As Object, e As EventArgs) Handles Button274.Click
        Try
            Dim font_style As Drawing.FontStyle
            If Button273.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button272.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button271.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            ' With no toggle gold, none of these ORs apply and the style stays Regular from the
            ' Else above.
            If Button272.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button271.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            If Label98.Text.Trim = "" Or Label97.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label98.Text, CType(Label97.Text, Single), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label98.Text = FontDialog1.Font.Name
                ' Label97 is written in the same format that the CType conversion at the top of
                ' this handler reads back.
                Label97.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli273 = 1
                    Button273.BackColor = Color.Gold
                Else
                    cli273 = 0
                    Button273.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli272 = 1
                    Button272.BackColor = Color.Gold
                Else
                    cli272 = 0
                    Button272.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli271 = 1
                    Button271.BackColor = Color.Gold
                Else
                    cli271 = 0
                    Button271.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2706")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the section with the name in Label100 and size in Label99, toggled by
    ''' Button280, Button279 and Button278, with flags cli280, cli279 and cli278.
    ''' </summary>
    Private Sub Button281_Click(sender As Object, e As EventArgs) Handles Button281.Click
        Try
            Dim font_style As Drawing.FontStyle
            If Button280.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button279.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button278.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            If Button279.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button278.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            ' Either blank label switches the whole starting font to the default, not just the
            ' blank part. A known name with a blank size still opens at Arial 12.
            If Label100.Text.Trim = "" Or Label99.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Drawing.Font(Label100.Text, CType(Label99.Text, Single), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label100.Text = FontDialog1.Font.Name
                Label99.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli280 = 1
                    Button280.BackColor = Color.Gold
                Else
                    cli280 = 0
                    Button280.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli279 = 1
                    Button279.BackColor = Color.Gold
                Else
                    cli279 = 0
                    Button279.BackColor = Color.Transparent
                End If

                ' Underline is decided by the dialog's result alone, whatever Button278's color
                ' was before the dialog opened.
                If FontDialog1.Font.Underline Then
                    cli278 = 1
                    Button278.BackColor = Color.Gold
                Else
                    cli278 = 0
                    Button278.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2707")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the section with the name in Label102 and size in Label101, toggled by
    ''' Button287, Button286 and Button285, with flags cli287, cli286 and cli285.
    ''' </summary>
    Private Sub Button288_Click(sender As Object, e As EventArgs) Handles Button288.Click
        Try
            Dim font_style As Drawing.FontStyle
            If Button287.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button286.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button285.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            If Button286.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button285.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            If Label102.Text.Trim = "" Or Label101.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' Example: Label101 holding "abc" makes the CType conversion throw, so the message
                ' box appears and FontDialog1 is not shown.
                FontDialog1.Font = New Drawing.Font(Label102.Text, CType(Label101.Text, Single), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label102.Text = FontDialog1.Font.Name
                Label101.Text = FontDialog1.Font.Size
                ' Bold is read from the chosen font itself, so it turns Button287 gold even if it
                ' was transparent before the dialog opened.
                If FontDialog1.Font.Bold Then
                    cli287 = 1
                    Button287.BackColor = Color.Gold
                Else
                    cli287 = 0
                    Button287.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli286 = 1
                    Button286.BackColor = Color.Gold
                Else
                    cli286 = 0
                    Button286.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli285 = 1
                    Button285.BackColor = Color.Gold
                Else
                    cli285 = 0
                    Button285.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2707")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the section with the name in Label104 and size in Label103, toggled by
    ''' Button294, Button293 and Button292, with flags cli294, cli293 and cli292.
    ''' </summary>
    Private Sub Button295_Click(sender As Object, e As EventArgs) Handles Button295.Click
        Try
            Dim font_style As Drawing.FontStyle
            If Button294.BackColor = Color.Gold Then
                font_style = FontStyle.Bold
            ElseIf Button293.BackColor = Color.Gold Then
                font_style = FontStyle.Italic
            ElseIf Button292.BackColor = Color.Gold Then
                font_style = FontStyle.Underline
            Else
                font_style = FontStyle.Regular
            End If
            If Button293.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Italic
            If Button292.BackColor = Color.Gold Then font_style = font_style Or FontStyle.Underline

            If Label104.Text.Trim = "" Or Label103.Text.Trim = "" Then
                FontDialog1.Font = New Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' The style built from Button294, Button293 and Button292 only seeds the dialog.
                ' The flags below are recomputed from whatever the user finally picks.
                FontDialog1.Font = New Drawing.Font(Label104.Text, CType(Label103.Text, Single), font_style, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                Label104.Text = FontDialog1.Font.Name
                Label103.Text = FontDialog1.Font.Size
                ' On acceptance all three toggles are rewritten, so no earlier toggle state
                ' survives into the stored result.
                If FontDialog1.Font.Bold Then
                    cli294 = 1
                    Button294.BackColor = Color.Gold
                Else
                    cli294 = 0
                    Button294.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli293 = 1
                    Button293.BackColor = Color.Gold
                Else
                    cli293 = 0
                    Button293.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline Then
                    cli292 = 1
                    Button292.BackColor = Color.Gold
                Else
                    cli292 = 0
                    Button292.BackColor = Color.Transparent
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2708")
        End Try
    End Sub
End Class
