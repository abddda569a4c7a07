' Moves through libraw01 records by their taa01 number and edits font settings for several text
' elements on the form. The first, last, previous and next buttons and the number box all pass a
' taa01 number to lod_card. The first and last buttons read the whole table, ordered by taa01,
' into the shared fields strSQL4, data_adapter4, data_set4, kk4 and data_row4, and every query
' here overwrites them. Six font handlers each link a name label and a size label to three style
' buttons that are lit when gold, plus matching cli flags, then start FontDialog1 from those
' values and write the chosen font back. Each handler catches its own errors and shows them in a
' message box whose title carries a distinct code.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Text.RegularExpressions.Regex
Imports System.Math
Imports System.Management
Imports DesktopSerialIO
Imports ZXing
Imports ZXing.QrCode
Imports ZXing.Common
Imports System.Drawing.Drawing2D
Partial Public Class Form184
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the card with the smallest taa01, since the ascending sort puts it in row 0. On an
    ''' empty table control passes to the ToolStripButton1_Click handler instead.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL4 = "select * from libraw01 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New System.Data.DataSet()
            data_adapter4.Fill(data_set4)
            ' kk4 is the index of the last row, so -1 means the query returned no rows.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                ' CInt throws if taa01 cannot be read as a number, and the Catch below then shows
                ' the error with code A4213.
                Dim do_mas As Integer = CInt(data_row4.Item("taa01"))
                lod_card(do_mas)
            Else
                ToolStripButton1_Click(sender, e)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the first-card handler: with ascending order, row kk4 holds the largest taa01. For
    ''' example, five rows give kk4 = 4, so Rows(4) is read.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from libraw01 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New System.Data.DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim do_mas As Integer = CInt(data_row4.Item("taa01"))
                lod_card(do_mas)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    ''' <summary>
    ''' Steps back by subtracting one from the typed number. Val reads the leading number, so "5"
    ''' asks lod_card for 4, and non-numeric text gives 0 - 1 = -1. No bound is checked here, so
    ''' lod_card receives the value exactly as computed.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton7.Click
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Steps forward only while the target stays at or below the largest taa01 in the table. With a
    ''' highest taa01 of 10, a box value of 7 loads 8, while a box value of 10 does nothing because
    ''' 10 &gt;= 11 is false.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton8.Click
        ' Stays 0 when the table is empty, so the check below then passes only for box values of
        ' -1 or lower.
        Dim do_mas As Integer
        Try
            strSQL4 = "select * from libraw01 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New System.Data.DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                do_mas = Val(data_row4.Item("taa01"))
            End If
            ' The step is numeric, so lod_card is asked for the box value plus one whether or not
            ' a row with that taa01 exists.
            If do_mas >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the libraw01 row whose taa01 equals the current bba value, but only after the
    ''' right-aligned prompt returns OK. Cancel, or closing the prompt, returns before anything is
    ''' deleted.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            If MessageBox.Show("هل تريد حذف البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Return
            delet_record1("libraw01", "taa01", CStr(bba))
            ' This success message shows whenever delet_record1 returns without throwing.
            MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' Enter loads the card whose number is typed, without the minus-one or plus-one step that the
    ''' arrow buttons apply.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box also loads the typed number, so pressing Enter and then moving focus calls
    ''' lod_card twice with the same value.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As System.EventArgs) Handles ToolStripTextBox1.Leave
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    ''' <summary>
    ''' Opens the font dialog for the pair made of the Label5 name and the Label4 size. Its bold,
    ''' italic and underline buttons are Button105, Button104 and Button103, each counted as lit
    ''' when its BackColor is Color.Gold.
    ''' </summary>
    Private Sub Button106_Click(sender As System.Object, e As System.EventArgs) Handles Button106.Click
        Try
            Dim ms_style As System.Drawing.FontStyle
            ' Every lit button adds its style to the starting font. For example, bold and italic
            ' both lit start the dialog as Bold Italic.
            If Button105.BackColor = Color.Gold Then
                ms_style = FontStyle.Bold
            ElseIf Button104.BackColor = Color.Gold Then
                ms_style = FontStyle.Italic
            ElseIf Button103.BackColor = Color.Gold Then
                ms_style = FontStyle.Underline
            Else
                ms_style = FontStyle.Regular
            End If
            If Button104.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Italic
            If Button103.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Underline
            ' If either label is blank, the dialog starts at Arial 12 regular and the lit buttons
            ' are ignored. Otherwise Label4's text is converted implicitly to the point size, so
            ' text that is not a number throws and the error box appears before the dialog opens.
            If Label5.Text.Trim = "" Or Label4.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label5.Text, Label4.Text, ms_style, GraphicsUnit.Point)
            End If
            ' These limits confine the sizes the user can pick in the dialog to 8 through 18
            ' points.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Any result other than Cancel counts as acceptance. On Cancel, the labels, buttons
            ' and cli flags all keep their previous state.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label5.Text = FontDialog1.Font.Name
                ' Font.Size is a Single and is stored here as text. The font-building line above
                ' converts it back when the dialog is next opened.
                Label4.Text = FontDialog1.Font.Size
                ' Reads the Bold flag itself, so this branch is taken whenever the font is bold,
                ' whatever other style flags are set. The cli flag and the button colour are always set together
                ' so they stay in step.
                If FontDialog1.Font.Bold Then
                    cli105 = 1
                    Button105.BackColor = Color.Gold
                Else
                    cli105 = 0
                    Button105.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli104 = 1
                    Button104.BackColor = Color.Gold
                Else
                    cli104 = 0
                    Button104.BackColor = Color.Transparent
                End If


                ' Together the three checks rebuild every flag from the chosen font, so a style
                ' cleared in the dialog also turns its button off even if it was lit before.
                If FontDialog1.Font.Underline = True Then
                    cli103 = 1
                    Button103.BackColor = Color.Gold

                Else
                    cli103 = 0
                    Button103.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A failure anywhere in the handler ends here, including a size label that is not
            ' numeric or a font that cannot be built.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4346")
            Return
        End Try


    End Sub

    ''' <summary>
    ''' Follows the same steps as Button106_Click, for the Label2 name and Label1 size pair.
    ''' Button7, Button6 and Button5 are bold, italic and underline, mirrored in cli7, cli6 and
    ''' cli5, and errors show code A4347.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        Try
            Dim ms_style As System.Drawing.FontStyle
            If Button7.BackColor = Color.Gold Then
                ms_style = FontStyle.Bold
            ElseIf Button6.BackColor = Color.Gold Then
                ms_style = FontStyle.Italic
            ElseIf Button5.BackColor = Color.Gold Then
                ms_style = FontStyle.Underline
            Else
                ms_style = FontStyle.Regular
            End If
            If Button6.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Italic
            If Button5.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Underline
            If Label2.Text.Trim = "" Or Label1.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' Example: Label2 "Tahoma", Label1 "10" and only Button6 lit give a starting font
                ' of Tahoma 10 pt Italic.
                FontDialog1.Font = New Font(Label2.Text, Label1.Text, ms_style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label2.Text = FontDialog1.Font.Name
                Label1.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli7 = 1
                    Button7.BackColor = Color.Gold
                Else
                    cli7 = 0
                    Button7.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli6 = 1
                    Button6.BackColor = Color.Gold
                Else
                    cli6 = 0
                    Button6.BackColor = Color.Transparent
                End If


                If FontDialog1.Font.Underline = True Then
                    cli5 = 1
                    Button5.BackColor = Color.Gold

                Else
                    cli5 = 0
                    Button5.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4347")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as Button106_Click, for the Label11 name and Label7 size pair.
    ''' Button14, Button13 and Button12 are bold, italic and underline, mirrored in cli14, cli13 and
    ''' cli12, and errors show code A4348.
    ''' </summary>
    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Button15.Click
        Try
            Dim ms_style As System.Drawing.FontStyle
            If Button14.BackColor = Color.Gold Then
                ms_style = FontStyle.Bold
            ElseIf Button13.BackColor = Color.Gold Then
                ms_style = FontStyle.Italic
            ElseIf Button12.BackColor = Color.Gold Then
                ms_style = FontStyle.Underline
            Else
                ms_style = FontStyle.Regular
            End If
            If Button13.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Italic
            If Button12.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Underline
            If Label11.Text.Trim = "" Or Label7.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                ' Example: Button14 and Button12 lit, with Button13 dark, start the dialog as Bold
                ' Underline.
                FontDialog1.Font = New Font(Label11.Text, Label7.Text, ms_style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label11.Text = FontDialog1.Font.Name
                Label7.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli14 = 1
                    Button14.BackColor = Color.Gold
                Else
                    cli14 = 0
                    Button14.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli13 = 1
                    Button13.BackColor = Color.Gold
                Else
                    cli13 = 0
                    Button13.BackColor = Color.Transparent
                End If


                If FontDialog1.Font.Underline = True Then
                    cli12 = 1
                    Button12.BackColor = Color.Gold

                Else
                    cli12 = 0
                    Button12.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4348")
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as Button106_Click, for the Label13 name and Label12 size pair.
    ''' Button21, Button20 and Button19 are bold, italic and underline, mirrored in cli21, cli20 and
    ''' cli19, and errors show code A4349.
    ''' </summary>
    Private Sub Button22_Click(sender As System.Object, e As System.EventArgs) Handles Button22.Click
        Try
            Dim ms_style As System.Drawing.FontStyle
            If Button21.BackColor = Color.Gold Then
                ms_style = FontStyle.Bold
            ElseIf Button20.BackColor = Color.Gold Then
                ms_style = FontStyle.Italic
            ElseIf Button19.BackColor = Color.Gold Then
                ms_style = FontStyle.Underline
            Else
                ms_style = FontStyle.Regular
            End If
            If Button20.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Italic
            If Button19.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Underline
            If Label13.Text.Trim = "" Or Label12.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label13.Text, Label12.Text, ms_style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label13.Text = FontDialog1.Font.Name
                ' Storing the size as text lets a later click rebuild the same font from these two
                ' labels.
                Label12.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli21 = 1
                    Button21.BackColor = Color.Gold
                Else
                    cli21 = 0
                    Button21.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli20 = 1
                    Button20.BackColor = Color.Gold
                Else
                    cli20 = 0
                    Button20.BackColor = Color.Transparent
                End If


                If FontDialog1.Font.Underline = True Then
                    cli19 = 1
                    Button19.BackColor = Color.Gold

                Else
                    cli19 = 0
                    Button19.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4349")
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as Button106_Click, for the Label15 name and Label14 size pair.
    ''' Button28, Button27 and Button26 are bold, italic and underline, mirrored in cli28, cli27 and
    ''' cli26, and errors show code A4350.
    ''' </summary>
    Private Sub Button29_Click(sender As System.Object, e As System.EventArgs) Handles Button29.Click
        Try
            Dim ms_style As System.Drawing.FontStyle
            If Button28.BackColor = Color.Gold Then
                ms_style = FontStyle.Bold
            ElseIf Button27.BackColor = Color.Gold Then
                ms_style = FontStyle.Italic
            ElseIf Button26.BackColor = Color.Gold Then
                ms_style = FontStyle.Underline
            Else
                ms_style = FontStyle.Regular
            End If
            If Button27.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Italic
            If Button26.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Underline
            If Label15.Text.Trim = "" Or Label14.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label15.Text, Label14.Text, ms_style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' On Cancel, Label15, Label14, the three buttons and their cli flags are left
            ' untouched.
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label15.Text = FontDialog1.Font.Name
                Label14.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli28 = 1
                    Button28.BackColor = Color.Gold
                Else
                    cli28 = 0
                    Button28.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli27 = 1
                    Button27.BackColor = Color.Gold
                Else
                    cli27 = 0
                    Button27.BackColor = Color.Transparent
                End If


                If FontDialog1.Font.Underline = True Then
                    cli26 = 1
                    Button26.BackColor = Color.Gold

                Else
                    cli26 = 0
                    Button26.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4350")
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as Button106_Click, for the Label17 name and Label16 size pair.
    ''' Button35, Button34 and Button33 are bold, italic and underline, mirrored in cli35, cli34 and
    ''' cli33, and errors show code A4351.
    ''' </summary>
    Private Sub Button36_Click(sender As System.Object, e As System.EventArgs) Handles Button36.Click
        Try
            Dim ms_style As System.Drawing.FontStyle
            If Button35.BackColor = Color.Gold Then
                ms_style = FontStyle.Bold
            ElseIf Button34.BackColor = Color.Gold Then
                ms_style = FontStyle.Italic
            ElseIf Button33.BackColor = Color.Gold Then
                ms_style = FontStyle.Underline
            Else
                ms_style = FontStyle.Regular
            End If
            If Button34.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Italic
            If Button33.BackColor = Color.Gold Then ms_style = ms_style Or FontStyle.Underline
            ' A blank Label17 or Label16 means the dialog starts at Arial 12 regular, whatever the
            ' style buttons show.
            If Label17.Text.Trim = "" Or Label16.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label17.Text, Label16.Text, ms_style, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                Label17.Text = FontDialog1.Font.Name
                Label16.Text = FontDialog1.Font.Size
                If FontDialog1.Font.Bold Then
                    cli35 = 1
                    Button35.BackColor = Color.Gold
                Else
                    cli35 = 0
                    Button35.BackColor = Color.Transparent
                End If
                If FontDialog1.Font.Italic Then
                    cli34 = 1
                    Button34.BackColor = Color.Gold
                Else
                    cli34 = 0
                    Button34.BackColor = Color.Transparent
                End If


                If FontDialog1.Font.Underline = True Then
                    cli33 = 1
                    Button33.BackColor = Color.Gold

                Else
                    cli33 = 0
                    Button33.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4351")
            Return
        End Try
    End Sub

End Class
