' Nine click handlers each let the user pick one font setting through the shared FontDialog1. Each
' setting is stored in two labels, one for the family name and one for the point size, and in
' three toggle buttons for bold, italic and underline. A button's Gold back colour marks its style
' as on, and a matching cli field holds 1 or 0. Each handler seeds the dialog from the labels and
' button colours, limits sizes to 8 through 18, and writes the accepted name, size and styles
' back, so the next opening starts from the last choice. Failures such as non-numeric size text
' are caught and shown in a message box whose title carries a code for that handler.
#Region "Imports"
Imports System
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic
Imports System.Management
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports ZXing
Imports ZXing.QrCode
Imports ZXing.Common
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports QRCoder
Imports System.Math

#End Region

Partial Public Class Form30
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Font picker for the setting held in Label184 (family) and Label183 (size). Button502,
    ''' Button501 and Button500 are the bold, italic and underline toggles, and cli502, cli501 and
    ''' cli500 mirror them as 1 or 0.
    ''' </summary>
    Private Sub Button503_Click(sender As Object, e As EventArgs) Handles Button503.Click
        Try

            ' Every Gold style seeds the dialog. For example, with bold and italic both Gold, the
            ' dialog opens as bold italic. The button colour is what is read here, not the cli
            ' value.
            Dim FS As FontStyle
            If Button502.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button501.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button500.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            ' Italic and underline are ORed in again even when the ElseIf chain already chose
            ' them. Or with a flag that is already set leaves the value unchanged, so Italic alone
            ' stays plain Italic.
            If Button501.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button500.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            ' If either label is blank, the dialog opens at Arial 12 regular and the Gold buttons
            ' are ignored. The Font constructor needs both a name and a size, so one without the
            ' other cannot seed it.
            If Label184.Text.Trim = "" Or Label183.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' Label183.Text is a string that is converted implicitly to the Single size using
                ' the current culture, so "10.5" gives 10.5 pt. Text such as "abc" throws, and the
                ' Catch then leaves the labels, cli fields and buttons untouched.
                FontDialog1.Font = New Font(Label184.Text, Label183.Text, FS, GraphicsUnit.Point)
            End If

            ' Limits the sizes the dialog accepts to 8 through 18 points. These limits are set on
            ' every call because all nine handlers share FontDialog1.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Any result other than Cancel counts as acceptance. On Cancel nothing below runs, so
            ' the previous name, size, cli values and colours stay.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label184.Text = FontDialog1.Font.Name
                ' The Single size is stored as text, so 11.25 becomes "11.25", and the constructor
                ' above converts it back on the next opening.
                Label183.Text = FontDialog1.Font.Size
                ' Each style sets its cli field and its button colour together, which keeps the
                ' two in step. The colour is what the next opening reads. A strikeout chosen in
                ' the dialog is recorded nowhere.
                If FontDialog1.Font.Bold Then
                    cli502 = 1
                    Button502.BackColor = Color.Gold
                Else
                    cli502 = 0
                    Button502.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli501 = 1
                    Button501.BackColor = Color.Gold
                Else
                    cli501 = 0
                    Button501.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli500 = 1
                    Button500.BackColor = Color.Gold
                Else
                    cli500 = 0
                    Button500.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' The title code A4090 identifies this handler. The other eight handlers use A4091
            ' through A4098 in the order they appear.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4090")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the handler above, for Label182 (family) and Label181 (size). The toggles are
    ''' Button495 bold, Button494 italic and Button493 underline, mirrored in cli495, cli494 and
    ''' cli493.
    ''' </summary>
    Private Sub Button496_Click(sender As Object, e As EventArgs) Handles Button496.Click
        Try

            Dim FS As FontStyle
            ' Example: Button495 Transparent, with Button494 and Button493 both Gold. The ElseIf
            ' picks Italic, and the Or lines below then add Italic (no change) and Underline,
            ' giving Italic Or Underline.
            If Button495.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button494.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button493.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            If Button494.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button493.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            ' Example: Label182 is "Tahoma" but Label181 is blank. The dialog then opens at Arial
            ' 12 regular, and the Tahoma name is not used.
            If Label182.Text.Trim = "" Or Label181.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label182.Text, Label181.Text, FS, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' After acceptance, the labels and all three toggles are rewritten from the dialog's
            ' font, including styles the user did not touch.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label182.Text = FontDialog1.Font.Name
                Label181.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli495 = 1
                    Button495.BackColor = Color.Gold
                Else
                    cli495 = 0
                    Button495.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli494 = 1
                    Button494.BackColor = Color.Gold
                Else
                    cli494 = 0
                    Button494.BackColor = Color.Transparent
                End If

                ' Underline is compared with True while Bold and Italic are tested directly. For a
                ' Boolean property both forms behave the same.
                If FontDialog1.Font.Underline = True Then
                    cli493 = 1
                    Button493.BackColor = Color.Gold
                Else
                    cli493 = 0
                    Button493.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A4091 marks failures from this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4091")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label180 (family) and Label179 (size). Button488, Button487 and Button486
    ''' are the bold, italic and underline toggles, with cli488, cli487 and cli486 as their numeric
    ''' mirrors.
    ''' </summary>
    Private Sub Button489_Click(sender As Object, e As EventArgs) Handles Button489.Click
        Try

            Dim FS As FontStyle
            ' Bold can only enter FS through this first branch, because it is not ORed in again
            ' below.
            If Button488.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button487.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button486.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            If Button487.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button486.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            ' Both labels must hold non-blank text to seed the dialog. Whitespace-only text counts
            ' as blank because of Trim.
            If Label180.Text.Trim = "" Or Label179.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label180.Text, Label179.Text, FS, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Example: choosing Verdana 9 pt bold sets Label180 to "Verdana" and Label179 to "9".
            ' It also sets cli488 to 1 and Button488 to Gold, while Button487 and Button486 turn
            ' Transparent with cli487 and cli486 at 0.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label180.Text = FontDialog1.Font.Name
                Label179.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli488 = 1
                    Button488.BackColor = Color.Gold
                Else
                    cli488 = 0
                    Button488.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli487 = 1
                    Button487.BackColor = Color.Gold
                Else
                    cli487 = 0
                    Button487.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli486 = 1
                    Button486.BackColor = Color.Gold
                Else
                    cli486 = 0
                    Button486.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A4092 marks failures from this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4092")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label197 (family) and Label196 (size). The toggles are Button544 bold,
    ''' Button543 italic and Button542 underline, and cli544, cli543 and cli542 mirror them.
    ''' </summary>
    Private Sub Button545_Click(sender As Object, e As EventArgs) Handles Button545.Click
        Try

            Dim FS As FontStyle
            ' Only the Gold colour counts as on. Any other back colour, not just Transparent, is
            ' treated as off.
            If Button544.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button543.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button542.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            If Button543.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button542.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            If Label197.Text.Trim = "" Or Label196.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' A size that parses to zero or a negative number makes the Font constructor
                ' throw, and the Catch below reports it.
                FontDialog1.Font = New Font(Label197.Text, Label196.Text, FS, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Cancel keeps the earlier choice, including a style set by clicking its toggle button
            ' since the last dialog.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label197.Text = FontDialog1.Font.Name
                Label196.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli544 = 1
                    Button544.BackColor = Color.Gold
                Else
                    cli544 = 0
                    Button544.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli543 = 1
                    Button543.BackColor = Color.Gold
                Else
                    cli543 = 0
                    Button543.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli542 = 1
                    Button542.BackColor = Color.Gold
                Else
                    cli542 = 0
                    Button542.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A4093 marks failures from this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4093")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label195 (family) and Label194 (size). Button537, Button536 and Button535
    ''' are the bold, italic and underline toggles, mirrored by cli537, cli536 and cli535.
    ''' </summary>
    Private Sub Button538_Click(sender As Object, e As EventArgs) Handles Button538.Click
        Try

            Dim FS As FontStyle
            If Button537.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button536.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button535.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            ' Example: all three of Button537, Button536 and Button535 are Gold. The chain picks
            ' Bold and the Or lines add Italic and Underline, so the dialog opens bold italic
            ' underlined.
            If Button536.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button535.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            If Label195.Text.Trim = "" Or Label194.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label195.Text, Label194.Text, FS, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' The name stored below is whatever family the dialog returns, which may differ from
            ' the seeded name in Label195.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label195.Text = FontDialog1.Font.Name
                Label194.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli537 = 1
                    Button537.BackColor = Color.Gold
                Else
                    cli537 = 0
                    Button537.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli536 = 1
                    Button536.BackColor = Color.Gold
                Else
                    cli536 = 0
                    Button536.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli535 = 1
                    Button535.BackColor = Color.Gold
                Else
                    cli535 = 0
                    Button535.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A4094 marks failures from this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4094")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label193 (family) and Label192 (size). The toggles are Button530 bold,
    ''' Button529 italic and Button528 underline, mirrored by cli530, cli529 and cli528.
    ''' </summary>
    Private Sub Button531_Click(sender As Object, e As EventArgs) Handles Button531.Click
        Try

            Dim FS As FontStyle
            If Button530.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button529.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button528.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            If Button529.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button528.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            ' With both labels blank, as before any font has been chosen, the dialog starts at
            ' Arial 12 regular.
            If Label193.Text.Trim = "" Or Label192.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label193.Text, Label192.Text, FS, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' A size outside 8 to 18 seeded from Label192 is still the starting font. The limits
            ' apply to what the user can pick in the dialog.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label193.Text = FontDialog1.Font.Name
                Label192.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli530 = 1
                    Button530.BackColor = Color.Gold
                Else
                    cli530 = 0
                    Button530.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli529 = 1
                    Button529.BackColor = Color.Gold
                Else
                    cli529 = 0
                    Button529.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli528 = 1
                    Button528.BackColor = Color.Gold
                Else
                    cli528 = 0
                    Button528.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A4095 marks failures from this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4095")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label191 (family) and Label190 (size). Button523, Button522 and Button521
    ''' are the bold, italic and underline toggles, mirrored by cli523, cli522 and cli521.
    ''' </summary>
    Private Sub Button524_Click(sender As Object, e As EventArgs) Handles Button524.Click
        Try

            Dim FS As FontStyle
            If Button523.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button522.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button521.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            If Button522.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button521.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            If Label191.Text.Trim = "" Or Label190.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' The style bits in FS come only from button colours, never from cli523, cli522 or
                ' cli521.
                FontDialog1.Font = New Font(Label191.Text, Label190.Text, FS, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' On acceptance every one of the three toggles is written, so a style the user turned
            ' off in the dialog turns Transparent here.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label191.Text = FontDialog1.Font.Name
                Label190.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli523 = 1
                    Button523.BackColor = Color.Gold
                Else
                    cli523 = 0
                    Button523.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli522 = 1
                    Button522.BackColor = Color.Gold
                Else
                    cli522 = 0
                    Button522.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli521 = 1
                    Button521.BackColor = Color.Gold
                Else
                    cli521 = 0
                    Button521.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A4096 marks failures from this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4096")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label189 (family) and Label188 (size). The toggles are Button516 bold,
    ''' Button515 italic and Button514 underline, mirrored by cli516, cli515 and cli514.
    ''' </summary>
    Private Sub Button517_Click(sender As Object, e As EventArgs) Handles Button517.Click
        Try

            Dim FS As FontStyle
            If Button516.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button515.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button514.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            If Button515.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button514.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            If Label189.Text.Trim = "" Or Label188.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' Label188 must hold text that converts to a number, as written by an earlier
                ' accepted dialog, for example "14".
                FontDialog1.Font = New Font(Label189.Text, Label188.Text, FS, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Example: accepting Arial 16 italic sets Label189 to "Arial" and Label188 to "16",
            ' sets cli515 to 1 with Button515 Gold, and clears bold and underline.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label189.Text = FontDialog1.Font.Name
                Label188.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli516 = 1
                    Button516.BackColor = Color.Gold
                Else
                    cli516 = 0
                    Button516.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli515 = 1
                    Button515.BackColor = Color.Gold
                Else
                    cli515 = 0
                    Button515.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli514 = 1
                    Button514.BackColor = Color.Gold
                Else
                    cli514 = 0
                    Button514.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A4097 marks failures from this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4097")
        End Try
    End Sub

    ''' <summary>
    ''' Font picker for Label199 (family) and Label198 (size). Button551, Button550 and Button549
    ''' are the bold, italic and underline toggles, mirrored by cli551, cli550 and cli549.
    ''' </summary>
    Private Sub Button552_Click(sender As Object, e As EventArgs) Handles Button552.Click
        Try

            Dim FS As FontStyle
            If Button551.BackColor = Color.Gold Then
                FS = FontStyle.Bold
            ElseIf Button550.BackColor = Color.Gold Then
                FS = FontStyle.Italic
            ElseIf Button549.BackColor = Color.Gold Then
                FS = FontStyle.Underline
            Else
                FS = FontStyle.Regular
            End If
            ' If only Button549 is Gold, the chain chooses Underline and the Or lines leave it
            ' unchanged, so the dialog opens underlined only.
            If Button550.BackColor = Color.Gold Then FS = FS Or FontStyle.Italic
            If Button549.BackColor = Color.Gold Then FS = FS Or FontStyle.Underline

            If Label199.Text.Trim = "" Or Label198.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label199.Text, Label198.Text, FS, GraphicsUnit.Point)
            End If

            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18

            ' Nothing here is saved beyond the labels, cli fields and button colours. Other code
            ' must read those to use the chosen font.
            If FontDialog1.ShowDialog <> DialogResult.Cancel Then
                Label199.Text = FontDialog1.Font.Name
                Label198.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli551 = 1
                    Button551.BackColor = Color.Gold
                Else
                    cli551 = 0
                    Button551.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Italic Then
                    cli550 = 1
                    Button550.BackColor = Color.Gold
                Else
                    cli550 = 0
                    Button550.BackColor = Color.Transparent
                End If

                If FontDialog1.Font.Underline = True Then
                    cli549 = 1
                    Button549.BackColor = Color.Gold
                Else
                    cli549 = 0
                    Button549.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A4098 marks failures from this handler, the last of the nine.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4098")
        End Try
    End Sub

End Class
