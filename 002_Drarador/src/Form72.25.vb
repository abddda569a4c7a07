' Copies the state of the form's controls into the bas variables, which hold each setting as text,
' and runs two font pickers whose results are kept in label pairs. Text boxes store their trimmed
' text, and when emptied they store a fixed fallback, either an Arabic caption or a number such as
' "0", "15" or "100". Check boxes store "1" or "0", combo boxes store their displayed text, and
' three radio buttons choose "0", "1" or "2". The handlers run only on change events, so a
' variable reflects the last edit of the control that feeds it. Several variables have more than
' one feeding control, and the last change wins. The font buttons share bold state through a
' button's Gold back colour as well as through bas157 or bas158, and the code sets both together.
Imports System.Data.SqlClient
Imports System.Drawing
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Trimmed text goes into bas45, and a box cleared to exactly "" restores the Arabic caption.
    ''' Text made only of spaces passes neither test, so bas45 keeps its previous value; for
    ''' example, replacing "A1" with "  " leaves "A1".
    ''' </summary>
    Private Sub TextBox170_TextChanged(sender As Object, e As EventArgs) Handles TextBox170.TextChanged
        If TextBox170.Text.Trim <> "" Then
            bas45 = TextBox170.Text.Trim
        ElseIf TextBox170.Text = "" Then
            bas45 = "رمز المادة"
        End If
    End Sub

    ''' <summary>
    ''' This follows the same rule for bas47. TextBox220 also writes bas47, so whichever of the two
    ''' boxes changed last decides the value.
    ''' </summary>
    Private Sub TextBox217_TextChanged(sender As Object, e As EventArgs) Handles TextBox217.TextChanged
        If TextBox217.Text.Trim <> "" Then
            bas47 = TextBox217.Text.Trim
        ElseIf TextBox217.Text = "" Then
            bas47 = "اسم المادة"
        End If
    End Sub

    ''' <summary>
    ''' This writes bas45 exactly as TextBox170 does. The two boxes share one value, and editing
    ''' either overwrites what the other stored.
    ''' </summary>
    Private Sub TextBox221_TextChanged(sender As Object, e As EventArgs) Handles TextBox221.TextChanged
        If TextBox221.Text.Trim <> "" Then
            bas45 = TextBox221.Text.Trim
        ElseIf TextBox221.Text = "" Then
            bas45 = "رمز المادة"
        End If
    End Sub

    Private Sub TextBox220_TextChanged(sender As Object, e As EventArgs) Handles TextBox220.TextChanged
        If TextBox220.Text.Trim <> "" Then
            bas47 = TextBox220.Text.Trim
        ElseIf TextBox220.Text = "" Then
            bas47 = "اسم المادة"
        End If
    End Sub

    ''' <summary>
    ''' When emptied, bas665 gets the same Arabic caption that TextBox79, TextBox172 and TextBox151
    ''' fall back to.
    ''' </summary>
    Private Sub TextBox101_TextChanged(sender As Object, e As EventArgs) Handles TextBox101.TextChanged
        If TextBox101.Text.Trim <> "" Then
            bas665 = TextBox101.Text.Trim
        ElseIf TextBox101.Text = "" Then
            bas665 = "اللون"
        End If
    End Sub

    ''' <summary>
    ''' TextBox218 and TextBox87 also write bas180. This box and TextBox218 fall back to one caption
    ''' and TextBox87 to another, so after a clear, bas180 depends on which box was cleared last.
    ''' </summary>
    Private Sub TextBox111_TextChanged(sender As Object, e As EventArgs) Handles TextBox111.TextChanged
        If TextBox111.Text.Trim <> "" Then
            bas180 = TextBox111.Text.Trim
        ElseIf TextBox111.Text = "" Then
            bas180 = "الرقم التسلسلي"
        End If

    End Sub

    ''' <summary>
    ''' The fallback caption here is the same one TextBox64 gives bas97 and TextBox86 gives bas181.
    ''' </summary>
    Private Sub TextBox50_TextChanged(sender As Object, e As EventArgs) Handles TextBox50.TextChanged
        If TextBox50.Text.Trim <> "" Then
            bas81 = TextBox50.Text.Trim
        ElseIf TextBox50.Text = "" Then
            bas81 = "القياس"
        End If

    End Sub

    ''' <summary>
    ''' An emptied box gives bas131 the same Arabic caption that TextBox87 gives bas180.
    ''' </summary>
    Private Sub TextBox65_TextChanged(sender As Object, e As EventArgs) Handles TextBox65.TextChanged
        If TextBox65.Text.Trim <> "" Then
            bas131 = TextBox65.Text.Trim
        ElseIf TextBox65.Text = "" Then
            bas131 = "البيان"
        End If
    End Sub

    Private Sub TextBox64_TextChanged(sender As Object, e As EventArgs) Handles TextBox64.TextChanged
        If TextBox64.Text.Trim <> "" Then
            bas97 = TextBox64.Text.Trim
        ElseIf TextBox64.Text = "" Then
            bas97 = "القياس"
        End If
    End Sub
    ''' <summary>
    ''' The two branches cover both states, so every change leaves bas138 holding the text "1" or
    ''' "0", never a Boolean.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked = True Then
            bas138 = "1"
        ElseIf CheckBox8.Checked = False Then
            bas138 = "0"
        End If
    End Sub

    ''' <summary>
    ''' This copies the displayed text of the newly selected entry, not its index or the item
    ''' object.
    ''' </summary>
    Private Sub ComboBox45_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox45.SelectedIndexChanged
        bas409 = ComboBox45.Text
    End Sub

    ''' <summary>
    ''' ComboBox65 and ComboBox25 both feed bas41, so the most recent selection in either box wins.
    ''' </summary>
    Private Sub ComboBox65_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox65.SelectedIndexChanged
        bas41 = ComboBox65.Text
    End Sub

    Private Sub ComboBox25_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox25.SelectedIndexChanged
        bas41 = ComboBox25.Text
    End Sub

    ''' <summary>
    ''' bas64 takes the displayed text of the new selection, following the same pattern as the other
    ''' combo boxes.
    ''' </summary>
    Private Sub ComboBox24_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox24.SelectedIndexChanged
        bas64 = ComboBox24.Text
    End Sub

    Private Sub CheckBox57_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox57.CheckedChanged
        If CheckBox57.Checked = True Then
            bas523 = "1"
        ElseIf CheckBox57.Checked = False Then
            bas523 = "0"
        End If
    End Sub

    Private Sub CheckBox138_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox138.CheckedChanged
        If CheckBox138.Checked = True Then
            bas140 = "1"
        ElseIf CheckBox138.Checked = False Then
            bas140 = "0"
        End If
    End Sub

    ''' <summary>
    ''' CheckBox80 also sets bas166. The two boxes can show different states while bas166 follows
    ''' whichever was toggled last.
    ''' </summary>
    Private Sub CheckBox263_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox263.CheckedChanged
        If CheckBox263.Checked = True Then
            bas166 = "1"
        ElseIf CheckBox263.Checked = False Then
            bas166 = "0"
        End If
    End Sub

    Private Sub CheckBox186_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox186.CheckedChanged
        If CheckBox186.Checked = True Then
            bas384 = "1"
        ElseIf CheckBox186.Checked = False Then
            bas384 = "0"
        End If
    End Sub

    ''' <summary>
    ''' The box numbers do not follow the variable numbers: CheckBox138 sets bas140, CheckBox140
    ''' sets bas141 and CheckBox139 sets bas142.
    ''' </summary>
    Private Sub CheckBox140_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox140.CheckedChanged
        If CheckBox140.Checked = True Then
            bas141 = "1"
        ElseIf CheckBox140.Checked = False Then
            bas141 = "0"
        End If
    End Sub

    Private Sub CheckBox184_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox184.CheckedChanged
        If CheckBox184.Checked = True Then
            bas392 = "1"
        ElseIf CheckBox184.Checked = False Then
            bas392 = "0"
        End If
    End Sub

    Private Sub CheckBox150_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox150.CheckedChanged
        If CheckBox150.Checked = True Then
            bas247 = "1"
        ElseIf CheckBox150.Checked = False Then
            bas247 = "0"
        End If
    End Sub

    Private Sub CheckBox17_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox17.CheckedChanged
        If CheckBox17.Checked = True Then
            bas536 = "1"
        ElseIf CheckBox17.Checked = False Then
            bas536 = "0"
        End If
    End Sub

    Private Sub CheckBox177_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox177.CheckedChanged
        If CheckBox177.Checked = True Then
            bas393 = "1"
        ElseIf CheckBox177.Checked = False Then
            bas393 = "0"
        End If
    End Sub

    Private Sub CheckBox151_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox151.CheckedChanged
        If CheckBox151.Checked = True Then
            bas251 = "1"
        ElseIf CheckBox151.Checked = False Then
            bas251 = "0"
        End If
    End Sub

    Private Sub CheckBox12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged
        If CheckBox12.Checked = True Then
            bas515 = "1"
        ElseIf CheckBox12.Checked = False Then
            bas515 = "0"
        End If
    End Sub

    Private Sub CheckBox172_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox172.CheckedChanged
        If CheckBox172.Checked = True Then
            bas381 = "1"
        ElseIf CheckBox172.Checked = False Then
            bas381 = "0"
        End If
    End Sub

    Private Sub CheckBox42_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox42.CheckedChanged
        If CheckBox42.Checked = True Then
            bas770 = "1"
        ElseIf CheckBox42.Checked = False Then
            bas770 = "0"
        End If
    End Sub

    Private Sub CheckBox32_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox32.CheckedChanged
        If CheckBox32.Checked = True Then
            bas526 = "1"
        ElseIf CheckBox32.Checked = False Then
            bas526 = "0"
        End If
    End Sub

    Private Sub CheckBox139_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox139.CheckedChanged
        If CheckBox139.Checked = True Then
            bas142 = "1"
        ElseIf CheckBox139.Checked = False Then
            bas142 = "0"
        End If
    End Sub

    Private Sub CheckBox185_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox185.CheckedChanged
        If CheckBox185.Checked = True Then
            bas385 = "1"
        ElseIf CheckBox185.Checked = False Then
            bas385 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Unlike the caption boxes above, this group falls back to "0" when emptied. The trimmed text
    ''' is stored as typed, so a non-numeric entry such as "abc" reaches bas144 unchanged.
    ''' </summary>
    Private Sub TextBox80_TextChanged(sender As Object, e As EventArgs) Handles TextBox80.TextChanged
        If TextBox80.Text.Trim <> "" Then
            bas144 = TextBox80.Text.Trim
        ElseIf TextBox80.Text = "" Then
            bas144 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Val reads only the leading numeric part of the trimmed text, so "12.5cm" gives 12.5 and
    ''' "abc" gives 0, while an emptied box sets bas174 to "100". TextBox94 writes bas174 the same
    ''' way, so the later edit wins.
    ''' </summary>
    Private Sub TextBox219_TextChanged(sender As Object, e As EventArgs) Handles TextBox219.TextChanged
        If TextBox219.Text.Trim <> "" Then
            bas174 = Val(TextBox219.Text.Trim)
        ElseIf TextBox219.Text = "" Then
            bas174 = "100"
        End If
    End Sub

    ''' <summary>
    ''' bas525 falls back to "0"; whitespace-only text matches neither branch and leaves the earlier
    ''' value.
    ''' </summary>
    Private Sub TextBox176_TextChanged(sender As Object, e As EventArgs) Handles TextBox176.TextChanged
        If TextBox176.Text.Trim <> "" Then
            bas525 = TextBox176.Text.Trim
        ElseIf TextBox176.Text = "" Then
            bas525 = "0"
        End If
    End Sub

    Private Sub TextBox152_TextChanged(sender As Object, e As EventArgs) Handles TextBox152.TextChanged
        If TextBox152.Text.Trim <> "" Then
            bas439 = TextBox152.Text.Trim
        ElseIf TextBox152.Text = "" Then
            bas439 = "0"
        End If
    End Sub

    Private Sub TextBox125_TextChanged(sender As Object, e As EventArgs) Handles TextBox125.TextChanged
        If TextBox125.Text.Trim <> "" Then
            bas248 = TextBox125.Text.Trim
        ElseIf TextBox125.Text = "" Then
            bas248 = "0"
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        If TextBox5.Text.Trim <> "" Then
            bas537 = TextBox5.Text.Trim
        ElseIf TextBox5.Text = "" Then
            bas537 = "0"
        End If
    End Sub

    Private Sub TextBox148_TextChanged(sender As Object, e As EventArgs) Handles TextBox148.TextChanged
        If TextBox148.Text.Trim <> "" Then
            bas449 = TextBox148.Text.Trim
        ElseIf TextBox148.Text = "" Then
            bas449 = "0"
        End If
    End Sub

    Private Sub TextBox81_TextChanged(sender As Object, e As EventArgs) Handles TextBox81.TextChanged
        If TextBox81.Text.Trim <> "" Then
            bas145 = TextBox81.Text.Trim
        ElseIf TextBox81.Text = "" Then
            bas145 = "0"
        End If
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        If TextBox14.Text.Trim <> "" Then
            bas527 = TextBox14.Text.Trim
        ElseIf TextBox14.Text = "" Then
            bas527 = "0"
        End If
    End Sub

    Private Sub TextBox150_TextChanged(sender As Object, e As EventArgs) Handles TextBox150.TextChanged
        If TextBox150.Text.Trim <> "" Then
            bas440 = TextBox150.Text.Trim
        ElseIf TextBox150.Text = "" Then
            bas440 = "0"
        End If
    End Sub

    Private Sub TextBox82_TextChanged(sender As Object, e As EventArgs) Handles TextBox82.TextChanged
        If TextBox82.Text.Trim <> "" Then
            bas146 = TextBox82.Text.Trim
        ElseIf TextBox82.Text = "" Then
            bas146 = "0"
        End If
    End Sub

    Private Sub TextBox149_TextChanged(sender As Object, e As EventArgs) Handles TextBox149.TextChanged
        If TextBox149.Text.Trim <> "" Then
            bas448 = TextBox149.Text.Trim
        ElseIf TextBox149.Text = "" Then
            bas448 = "0"
        End If
    End Sub

    ''' <summary>
    ''' This group stores trimmed text but falls back to the Arabic caption also used by TextBox101,
    ''' rather than to "0".
    ''' </summary>
    Private Sub TextBox79_TextChanged(sender As Object, e As EventArgs) Handles TextBox79.TextChanged
        If TextBox79.Text.Trim <> "" Then
            bas143 = TextBox79.Text.Trim
        ElseIf TextBox79.Text = "" Then
            bas143 = "اللون"
        End If
    End Sub

    ''' <summary>
    ''' This is the second writer of bas180, using the same fallback caption as TextBox111.
    ''' </summary>
    Private Sub TextBox218_TextChanged(sender As Object, e As EventArgs) Handles TextBox218.TextChanged
        If TextBox218.Text.Trim <> "" Then
            bas180 = TextBox218.Text.Trim
        ElseIf TextBox218.Text = "" Then
            bas180 = "الرقم التسلسلي"
        End If
    End Sub

    Private Sub TextBox172_TextChanged(sender As Object, e As EventArgs) Handles TextBox172.TextChanged
        If TextBox172.Text.Trim <> "" Then
            bas524 = TextBox172.Text.Trim
        ElseIf TextBox172.Text = "" Then
            bas524 = "اللون"
        End If
    End Sub

    Private Sub TextBox151_TextChanged(sender As Object, e As EventArgs) Handles TextBox151.TextChanged
        If TextBox151.Text.Trim <> "" Then
            bas396 = TextBox151.Text.Trim
        ElseIf TextBox151.Text = "" Then
            bas396 = "اللون"
        End If
    End Sub

    ''' <summary>
    ''' Opens the font dialog seeded with the face name in Label6 and the size in Label5. Bold comes
    ''' from Button105's colour rather than from bas157, and a blank label on either side falls back
    ''' to Arial 12 regular. Label5.Text is converted to a number for the size, so non-numeric text
    ''' raises an exception that the Catch reports, and nothing is changed.
    ''' </summary>
    Private Sub Button106_Click(sender As Object, e As EventArgs) Handles Button106.Click
        Try
            Dim A As FontStyle
            If Button105.BackColor = Color.Gold Then
                A = FontStyle.Bold
            Else
                A = FontStyle.Regular
            End If
            If Label6.Text.Trim = "" Or Label5.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label6.Text, Label5.Text, A, GraphicsUnit.Point)
            End If
            ' The user can pick only sizes from 8 through 18 points in the dialog.
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            ' Cancel leaves the labels, bas157 and the button colour as they were; only a
            ' confirmed choice writes anything back.
            If FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Else
                Label6.Text = FontDialog1.Font.Name
                ' Font.Size is a Single turned into text; for example, 10.5 becomes "10.5", which
                ' the next click converts back into the seed size.
                Label5.Text = FontDialog1.Font.Size
                ' A bold font counts as bold whatever other style flags it has, so bas157 becomes
                ' "1" and the button turns gold.
                If FontDialog1.Font.Bold Then
                    bas157 = "1"
                    Button105.BackColor = Color.Gold
                Else
                    bas157 = "0"
                    Button105.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' A failure such as an unparsable size is shown with this fixed title, and the method
            ' ends without changing any state.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3048")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the bold flag and keeps Button105's colour in step with it, because Button106 reads
    ''' the colour, not bas157, to seed the dialog. If bas157 holds anything other than "0" or "1",
    ''' neither branch matches and the click does nothing.
    ''' </summary>
    Private Sub Button105_Click(sender As Object, e As EventArgs) Handles Button105.Click
        If bas157 = "0" Then
            bas157 = "1"
            Button105.BackColor = Color.Gold
        ElseIf bas157 = "1" Then
            bas157 = "0"
            Button105.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as Button106 for the Label13 (face) and Label11 (size) pair, with
    ''' Button2's colour and bas158 as the bold state.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim A As FontStyle
            If Button2.BackColor = Color.Gold Then
                A = FontStyle.Bold
            Else
                A = FontStyle.Regular
            End If
            If Label13.Text.Trim = "" Or Label11.Text.Trim = "" Then
                FontDialog1.Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Else
                FontDialog1.Font = New Font(Label13.Text, Label11.Text, A, GraphicsUnit.Point)
            End If
            FontDialog1.MinSize = 8
            FontDialog1.MaxSize = 18
            If FontDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Else
                Label13.Text = FontDialog1.Font.Name
                Label11.Text = FontDialog1.Font.Size
                ' A bold font counts as bold whatever other style flags it has.
                If FontDialog1.Font.Bold Then
                    bas158 = "1"
                    Button2.BackColor = Color.Gold
                Else
                    bas158 = "0"
                    Button2.BackColor = Color.Transparent
                End If
            End If
        Catch ex As Exception
            ' The title differs from Button106's, so the message shows which font picker failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3049")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors Button105 for bas158 and Button2. A value other than "0" or "1" leaves both
    ''' unchanged.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If bas158 = "0" Then
            bas158 = "1"
            Button2.BackColor = Color.Gold
        ElseIf bas158 = "1" Then
            bas158 = "0"
            Button2.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' CheckBox66, CheckBox80, CheckBox79, CheckBox2, CheckBox69, CheckBox70 and CheckBox3 feed
    ''' bas165 through bas171. The box order differs from the variable order; for example,
    ''' CheckBox69 sets bas169 while CheckBox70 sets bas170.
    ''' </summary>
    Private Sub CheckBox66_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox66.CheckedChanged
        If CheckBox66.Checked = True Then
            bas165 = "1"
        ElseIf CheckBox66.Checked = False Then
            bas165 = "0"
        End If
    End Sub

    ''' <summary>
    ''' This shares bas166 with CheckBox263, so the last of the two boxes to change sets the flag.
    ''' </summary>
    Private Sub CheckBox80_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox80.CheckedChanged
        If CheckBox80.Checked = True Then
            bas166 = "1"
        ElseIf CheckBox80.Checked = False Then
            bas166 = "0"
        End If
    End Sub

    Private Sub CheckBox79_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox79.CheckedChanged
        If CheckBox79.Checked = True Then
            bas167 = "1"
        ElseIf CheckBox79.Checked = False Then
            bas167 = "0"
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            bas168 = "1"
        ElseIf CheckBox2.Checked = False Then
            bas168 = "0"
        End If
    End Sub

    Private Sub CheckBox70_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox70.CheckedChanged
        If CheckBox70.Checked = True Then
            bas170 = "1"
        ElseIf CheckBox70.Checked = False Then
            bas170 = "0"
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            bas171 = "1"
        ElseIf CheckBox3.Checked = False Then
            bas171 = "0"
        End If
    End Sub

    Private Sub CheckBox69_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox69.CheckedChanged
        If CheckBox69.Checked = True Then
            bas169 = "1"
        ElseIf CheckBox69.Checked = False Then
            bas169 = "0"
        End If
    End Sub

    ''' <summary>
    ''' This group tests the raw text, not the trimmed text, so a box holding only spaces stores an
    ''' empty string: "   " passes the first test and Trim reduces it to "". Only a completely empty
    ''' box gets the default "30".
    ''' </summary>
    Private Sub TextBox95_TextChanged(sender As Object, e As EventArgs) Handles TextBox95.TextChanged
        If TextBox95.Text <> "" Then
            bas172 = TextBox95.Text.Trim
        ElseIf TextBox95.Text = "" Then
            bas172 = "30"
        End If
    End Sub

    Private Sub TextBox88_TextChanged(sender As Object, e As EventArgs) Handles TextBox88.TextChanged
        If TextBox88.Text <> "" Then
            bas173 = TextBox88.Text.Trim
        ElseIf TextBox88.Text = "" Then
            bas173 = "30"
        End If
    End Sub

    ''' <summary>
    ''' This applies the same Val conversion as TextBox219, which also writes bas174. Here,
    ''' whitespace-only text reaches Val as "" and yields 0 instead of leaving bas174 unchanged.
    ''' </summary>
    Private Sub TextBox94_TextChanged(sender As Object, e As EventArgs) Handles TextBox94.TextChanged
        If TextBox94.Text <> "" Then
            bas174 = Val(TextBox94.Text.Trim)
        ElseIf TextBox94.Text = "" Then
            bas174 = "100"
        End If
    End Sub

    ''' <summary>
    ''' The defaults, "15" for bas175 through bas178 and "25" for bas179, apply only when a box is
    ''' completely empty. Any other text, numeric or not, is stored after trimming.
    ''' </summary>
    Private Sub TextBox93_TextChanged(sender As Object, e As EventArgs) Handles TextBox93.TextChanged
        If TextBox93.Text <> "" Then
            bas175 = TextBox93.Text.Trim
        ElseIf TextBox93.Text = "" Then
            bas175 = "15"
        End If
    End Sub

    Private Sub TextBox84_TextChanged(sender As Object, e As EventArgs) Handles TextBox84.TextChanged
        If TextBox84.Text <> "" Then
            bas176 = TextBox84.Text.Trim
        ElseIf TextBox84.Text = "" Then
            bas176 = "15"
        End If
    End Sub

    Private Sub TextBox91_TextChanged(sender As Object, e As EventArgs) Handles TextBox91.TextChanged
        If TextBox91.Text <> "" Then
            bas177 = TextBox91.Text.Trim
        ElseIf TextBox91.Text = "" Then
            bas177 = "15"
        End If
    End Sub

    Private Sub TextBox89_TextChanged(sender As Object, e As EventArgs) Handles TextBox89.TextChanged
        If TextBox89.Text <> "" Then
            bas178 = TextBox89.Text.Trim
        ElseIf TextBox89.Text = "" Then
            bas178 = "15"
        End If
    End Sub

    Private Sub TextBox85_TextChanged(sender As Object, e As EventArgs) Handles TextBox85.TextChanged
        If TextBox85.Text <> "" Then
            bas179 = TextBox85.Text.Trim
        ElseIf TextBox85.Text = "" Then
            bas179 = "25"
        End If
    End Sub

    ''' <summary>
    ''' This is the third writer of bas180. Its fallback caption differs from the one used by
    ''' TextBox111 and TextBox218, so clearing this box last gives a different value.
    ''' </summary>
    Private Sub TextBox87_TextChanged(sender As Object, e As EventArgs) Handles TextBox87.TextChanged
        If TextBox87.Text <> "" Then
            bas180 = TextBox87.Text.Trim
        ElseIf TextBox87.Text = "" Then
            bas180 = "البيان"
        End If
    End Sub

    Private Sub TextBox86_TextChanged(sender As Object, e As EventArgs) Handles TextBox86.TextChanged
        If TextBox86.Text <> "" Then
            bas181 = TextBox86.Text.Trim
        ElseIf TextBox86.Text = "" Then
            bas181 = "القياس"
        End If
    End Sub

    Private Sub TextBox83_TextChanged(sender As Object, e As EventArgs) Handles TextBox83.TextChanged
        If TextBox83.Text <> "" Then
            bas182 = TextBox83.Text.Trim
        ElseIf TextBox83.Text = "" Then
            bas182 = "اللون"
        End If
    End Sub

    ''' <summary>
    ''' The three radio buttons set bas161 to "0", "1" or "2". Each handler acts only when its own
    ''' button becomes checked and ignores the unchecked event, so bas161 takes the value of the
    ''' button checked most recently.
    ''' </summary>
    Private Sub RadioButton21_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton21.CheckedChanged
        If RadioButton21.Checked = True Then
            bas161 = "0"
        End If
    End Sub

    Private Sub RadioButton22_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton22.CheckedChanged
        If RadioButton22.Checked = True Then
            bas161 = "1"
        End If
    End Sub

    Private Sub RadioButton23_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton23.CheckedChanged
        If RadioButton23.Checked = True Then
            bas161 = "2"
        End If
    End Sub

    ''' <summary>
    ''' CheckBox83, CheckBox81 and CheckBox97 feed bas192, bas193 and bas194 as "1" or "0".
    ''' </summary>
    Private Sub CheckBox83_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox83.CheckedChanged
        If CheckBox83.Checked = True Then
            bas192 = "1"
        ElseIf CheckBox83.Checked = False Then
            bas192 = "0"
        End If
    End Sub

    Private Sub CheckBox81_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox81.CheckedChanged
        If CheckBox81.Checked = True Then
            bas193 = "1"
        ElseIf CheckBox81.Checked = False Then
            bas193 = "0"
        End If
    End Sub

    Private Sub CheckBox97_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox97.CheckedChanged
        If CheckBox97.Checked = True Then
            bas194 = "1"
        ElseIf CheckBox97.Checked = False Then
            bas194 = "0"
        End If
    End Sub

    Private Sub CheckBox142_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox142.CheckedChanged

    End Sub

    ''' <summary>
    ''' Together with CheckBox144, CheckBox84, CheckBox145 and CheckBox141, this box fills bas196
    ''' through bas200 in that order.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            bas196 = "1"
        ElseIf CheckBox1.Checked = False Then
            bas196 = "0"
        End If
    End Sub

    Private Sub CheckBox144_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox144.CheckedChanged
        If CheckBox144.Checked = True Then
            bas197 = "1"
        ElseIf CheckBox144.Checked = False Then
            bas197 = "0"
        End If
    End Sub

    Private Sub CheckBox84_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox84.CheckedChanged
        If CheckBox84.Checked = True Then
            bas198 = "1"
        ElseIf CheckBox84.Checked = False Then
            bas198 = "0"
        End If
    End Sub

    Private Sub CheckBox145_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox145.CheckedChanged
        If CheckBox145.Checked = True Then
            bas199 = "1"
        ElseIf CheckBox145.Checked = False Then
            bas199 = "0"
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires only when the state actually changes, so a box whose state is never
    ''' changed leaves bas200 with whatever value it already had.
    ''' </summary>
    Private Sub CheckBox141_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox141.CheckedChanged
        If CheckBox141.Checked = True Then
            bas200 = "1"
        ElseIf CheckBox141.Checked = False Then
            bas200 = "0"
        End If
    End Sub

End Class
