' Lets the user pick a font and toggle a set of two-state buttons, keeping each button's flag and
' color in step. Button3 seeds a FontDialog from the font name in Label17, the size in Label18 and
' the gold state of Button4, Button5 and Button6. It then writes the chosen name, size and bold,
' italic and underline states back to those labels, flags and buttons. Each other ButtonN click
' handler flips its cliN flag between 0 and 1 and paints the button gold for 1 and transparent for
' 0. Because Button3 reads colors rather than flags, a flag and its button's color must always
' change together.
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D

Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives all four tool strips a renderer built from mnuColoring, then runs the ToolStripButton1
    ''' click handler once with the load event's own sender and arguments, so that handler's work is
    ''' done before the form is first shown.
    ''' </summary>
    Private Sub Form30_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        Me.ToolStrip3.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        Me.ToolStrip4.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

        ToolStripButton1_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Opens the font dialog preset to the current label font and style buttons and, unless it is
    ''' cancelled, copies the picked font back.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        'Font Option
        Try
            ' Every gold style button adds its style to the starting font, so bold and italic
            ' both gold open the dialog as bold italic.
            Dim fs As FontStyle
            If Me.Button4.BackColor = Color.Gold Then
                fs = Drawing.FontStyle.Bold
            ElseIf Me.Button5.BackColor = Color.Gold Then
                fs = Drawing.FontStyle.Italic
            ElseIf Me.Button6.BackColor = Color.Gold Then
                fs = Drawing.FontStyle.Underline
            Else
                ' With no style button gold, fs stays Regular; with only Button6 gold it is
                ' Underline alone.
                fs = Drawing.FontStyle.Regular
            End If
            If Me.Button5.BackColor = Color.Gold Then fs = fs Or Drawing.FontStyle.Italic
            If Me.Button6.BackColor = Color.Gold Then fs = fs Or Drawing.FontStyle.Underline

            ' Or evaluates both tests; if either label is blank after trimming, the dialog opens
            ' at Arial 12 point regular and the gold buttons are ignored.
            If Me.Label17.Text.Trim = "" Or Me.Label18.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' CSng parses the size label; text that is not a number throws here, so the
                ' handler ends in the message box below and the dialog is not shown.
                FontDialog1.Font = New Font(Me.Label17.Text, CSng(Me.Label18.Text), fs, GraphicsUnit.Point)
            End If

            ' Limits the sizes the user can pick in the dialog to 8 through 18 points.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Any result other than Cancel, such as OK, is taken as a choice.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Me.Label17.Text = FontDialog1.Font.Name
                ' The Single size becomes text implicitly, e.g. 10.5 becomes "10.5", which the
                ' CSng parse above reads back on the next open.
                Me.Label18.Text = FontDialog1.Font.Size
                ' The Bold and Italic flags are read one by one, so a bold font counts as bold whatever
                ' other style flags (italic, underline, strikeout) it also has.
                If FontDialog1.Font.Bold Then
                    cli4 = 1
                    Button4.BackColor = Color.Gold
                Else
                    cli4 = 0
                    Button4.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli5 = 1
                    Button5.BackColor = Color.Gold
                Else
                    cli5 = 0
                    Button5.BackColor = Color.Transparent
                End If
                ' Only bold, italic and underline are mirrored onto buttons and flags; any other
                ' style the dialog returns is not stored.
                If FontDialog1.Font.Underline = True Then
                    cli6 = 1
                    Button6.BackColor = Color.Gold
                Else
                    cli6 = 0
                    Button6.BackColor = Color.Transparent
                End If

            End If
        Catch ex As Exception
            ' Any failure in building the font, parsing the size or showing the dialog lands here
            ' and is only reported; labels, flags and buttons keep whatever values they had
            ' reached.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2689")
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form from its tool strip button.
    ''' </summary>
    Private Sub ToolStripButton16_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton16.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles cli4 and Button4's color together; a gold Button4 is what Button3 reads as bold. A
    ''' flag holding anything other than 0 or 1 matches neither branch, so the click changes
    ''' nothing.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        If cli4 = 0 Then
            cli4 = 1
            Button4.BackColor = Color.Gold
        ElseIf cli4 = 1 Then
            cli4 = 0
            Button4.BackColor = Color.Transparent
        End If

    End Sub

    ''' <summary>
    ''' Same toggle for cli5; a gold Button5 is what Button3 reads as italic.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        If cli5 = 0 Then
            cli5 = 1
            Button5.BackColor = Color.Gold
        ElseIf cli5 = 1 Then
            cli5 = 0
            Button5.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for cli6; a gold Button6 means underline to Button3.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        If cli6 = 0 Then
            cli6 = 1
            Button6.BackColor = Color.Gold
        ElseIf cli6 = 1 Then
            cli6 = 0
            Button6.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button9, Button8 and Button7 each toggle their own flag the same way: 0 becomes 1 with a
    ''' gold button, 1 becomes 0 with a transparent one, and two clicks restore the start.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        If cli9 = 0 Then
            cli9 = 1
            Button9.BackColor = Color.Gold

        ElseIf cli9 = 1 Then
            cli9 = 0
            Button9.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        If cli8 = 0 Then
            cli8 = 1
            Button8.BackColor = Color.Gold

        ElseIf cli8 = 1 Then
            cli8 = 0
            Button8.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        If cli7 = 0 Then
            cli7 = 1
            Button7.BackColor = Color.Gold

        ElseIf cli7 = 1 Then
            cli7 = 0
            Button7.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button13, Button12 and Button11 follow the same pattern; each handler touches only its own
    ''' flag and button, so neighbouring buttons stay independent.
    ''' </summary>
    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        If cli13 = 0 Then
            cli13 = 1
            Button13.BackColor = Color.Gold

        ElseIf cli13 = 1 Then
            cli13 = 0
            Button13.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        If cli12 = 0 Then
            cli12 = 1
            Button12.BackColor = Color.Gold

        ElseIf cli12 = 1 Then
            cli12 = 0
            Button12.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        If cli11 = 0 Then
            cli11 = 1
            Button11.BackColor = Color.Gold

        ElseIf cli11 = 1 Then
            cli11 = 0
            Button11.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button17, Button16 and Button15 toggle cli17, cli16 and cli15; the flag, not the color,
    ''' picks the branch, so setting a color alone would leave the next click out of step.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        If cli17 = 0 Then
            cli17 = 1
            Button17.BackColor = Color.Gold

        ElseIf cli17 = 1 Then
            cli17 = 0
            Button17.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        If cli16 = 0 Then
            cli16 = 1
            Button16.BackColor = Color.Gold

        ElseIf cli16 = 1 Then
            cli16 = 0
            Button16.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Button15.Click
        If cli15 = 0 Then
            cli15 = 1
            Button15.BackColor = Color.Gold

        ElseIf cli15 = 1 Then
            cli15 = 0
            Button15.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button21, Button20 and Button19 apply the same two-state toggle to cli21, cli20 and cli19.
    ''' </summary>
    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        If cli21 = 0 Then
            cli21 = 1
            Button21.BackColor = Color.Gold

        ElseIf cli21 = 1 Then
            cli21 = 0
            Button21.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click
        If cli20 = 0 Then
            cli20 = 1
            Button20.BackColor = Color.Gold

        ElseIf cli20 = 1 Then
            cli20 = 0
            Button20.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        If cli19 = 0 Then
            cli19 = 1
            Button19.BackColor = Color.Gold

        ElseIf cli19 = 1 Then
            cli19 = 0
            Button19.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button25, Button24 and Button23 toggle cli25, cli24 and cli23; e.g. with cli24 = 0 a click
    ''' gives cli24 = 1 and a gold Button24.
    ''' </summary>
    Private Sub Button25_Click(sender As System.Object, e As System.EventArgs) Handles Button25.Click
        If cli25 = 0 Then
            cli25 = 1
            Button25.BackColor = Color.Gold

        ElseIf cli25 = 1 Then
            cli25 = 0
            Button25.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button24_Click(sender As System.Object, e As System.EventArgs) Handles Button24.Click
        If cli24 = 0 Then
            cli24 = 1
            Button24.BackColor = Color.Gold

        ElseIf cli24 = 1 Then
            cli24 = 0
            Button24.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button23_Click(sender As System.Object, e As System.EventArgs) Handles Button23.Click
        If cli23 = 0 Then
            cli23 = 1
            Button23.BackColor = Color.Gold

        ElseIf cli23 = 1 Then
            cli23 = 0
            Button23.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button29, Button28 and Button27 toggle cli29, cli28 and cli27 in the same way.
    ''' </summary>
    Private Sub Button29_Click(sender As System.Object, e As System.EventArgs) Handles Button29.Click
        If cli29 = 0 Then
            cli29 = 1
            Button29.BackColor = Color.Gold

        ElseIf cli29 = 1 Then
            cli29 = 0
            Button29.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button28_Click(sender As System.Object, e As System.EventArgs) Handles Button28.Click
        If cli28 = 0 Then
            cli28 = 1
            Button28.BackColor = Color.Gold

        ElseIf cli28 = 1 Then
            cli28 = 0
            Button28.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button27_Click(sender As System.Object, e As System.EventArgs) Handles Button27.Click
        If cli27 = 0 Then
            cli27 = 1
            Button27.BackColor = Color.Gold

        ElseIf cli27 = 1 Then
            cli27 = 0
            Button27.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Button33 and Button32 close the list with the same toggle on cli33 and cli32.
    ''' </summary>
    Private Sub Button33_Click(sender As System.Object, e As System.EventArgs) Handles Button33.Click
        If cli33 = 0 Then
            cli33 = 1
            Button33.BackColor = Color.Gold

        ElseIf cli33 = 1 Then
            cli33 = 0
            Button33.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Button32_Click(sender As System.Object, e As System.EventArgs) Handles Button32.Click
        If cli32 = 0 Then
            cli32 = 1
            Button32.BackColor = Color.Gold

        ElseIf cli32 = 1 Then
            cli32 = 0
            Button32.BackColor = Color.Transparent
        End If
    End Sub
End Class
