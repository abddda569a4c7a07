' Form184 lets a user fill in one libraw01 record made of ten parallel settings groups and insert
' it through SqlClient. Load calls ToolStripButton1_Click, which fills ComboBox1 from existing
' taa02 values, shows the next taa01 number, resets every group to defaults and sets boi to "n".
' ToolStripButton2_Click asks for confirmation and sets chh1 and go_left, which saave then reads.
' After that it either calls saave, which passes the text boxes, labels and cli flags to
' insert_record001, or, in "o" mode, calls updatee. The saaveOk field carries saave's outcome
' back, so the form is reset only after a successful insert.
Imports System.Data.SqlClient

Partial Public Class Form184
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only after saave's insert call returned without an exception; saave clears it first, so
    ''' a True left over from an earlier save cannot trigger a reset.
    ''' </summary>
    Private saaveOk As Boolean

    ''' <summary>
    ''' Resets the form to new-record mode with two queries on libraw01 through CSUD, one for the
    ''' combo list and one for the next number, then writes defaults into every group. An exception
    ''' stops the reset at that point and shows code A4205, leaving the remaining controls
    ''' unchanged.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try

            ToolStripLabel4.Text = user_name

            ComboBox1.Items.Clear()
            strSQL1 = "select * from libraw01 order by taa02"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index; for an empty table it is -1, so the loop body never runs
            ' and the list stays empty.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For c = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(c)
                r1_n1 = data_row1("taa02")
                ' A value is skipped when it is already in the list, so each value is listed once.
                If Not ComboBox1.Items.Contains(r1_n1) Then ComboBox1.Items.Add(r1_n1)

            Next

            ' Clearing the text after filling leaves the combo blank, so a new record starts with
            ' no taa02 value chosen.
            ComboBox1.Text = ""

            strSQL1 = "select * from libraw01 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' The next number is the taa01 of the last row in taa01 order plus one: a last value
            ' of 7 gives 8, and an empty table gives 1.
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                taab = Val(data_row1("taa01"))
                taab += 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = CStr(taab)

            ' bba keeps the shown number, and boi = "n" sends ToolStripButton2_Click down its
            ' insert path.
            bba = ToolStripTextBox1.Text
            boi = "n"

            ToolStripLabel5.Visible = False

            ' saave sends Label138's text as the fifth argument; the unchecked CheckBox1 makes
            ' chh1 "1", the fourth argument.
            Label138.Text = ""
            CheckBox1.Checked = False

            ' TextBox41 and TextBox42 are passed after the last group; TextBox42 also drives
            ' go_left, which for "0" becomes (210 - 0) / 2 = 105.
            TextBox41.Text = "0"
            TextBox42.Text = "0"

            ' Each of the ten groups gets four numbers: first box 30, second 10, third and fourth
            ' 30, in the order saave reads them, for example TextBox5, TextBox6, TextBox3,
            ' TextBox2.
            TextBox5.Text = "30"
            TextBox7.Text = "30"
            TextBox11.Text = "30"
            TextBox15.Text = "30"
            TextBox19.Text = "30"
            TextBox23.Text = "30"
            TextBox39.Text = "30"
            TextBox27.Text = "30"
            TextBox31.Text = "30"
            TextBox35.Text = "30"
            TextBox6.Text = "10"
            TextBox8.Text = "10"

            TextBox12.Text = "10"
            TextBox16.Text = "10"

            TextBox20.Text = "10"

            TextBox24.Text = "10"
            TextBox40.Text = "10"

            TextBox28.Text = "10"


            TextBox32.Text = "10"

            TextBox36.Text = "10"

            TextBox3.Text = "30"

            TextBox4.Text = "30"
            TextBox10.Text = "30"
            TextBox14.Text = "30"
            TextBox18.Text = "30"
            TextBox22.Text = "30"
            TextBox38.Text = "30"
            TextBox26.Text = "30"
            TextBox30.Text = "30"
            TextBox34.Text = "30"
            TextBox2.Text = "30"
            TextBox1.Text = "30"
            TextBox9.Text = "30"
            TextBox13.Text = "30"
            TextBox17.Text = "30"
            TextBox21.Text = "30"
            TextBox37.Text = "30"
            TextBox25.Text = "30"
            TextBox29.Text = "30"
            TextBox33.Text = "30"


            ' Each group's pair of labels is reset to "Arial" and "12"; saave stores whatever text
            ' these labels hold.
            Label5.Text = "Arial"
            Label2.Text = "Arial"
            Label11.Text = "Arial"
            Label13.Text = "Arial"
            Label15.Text = "Arial"
            Label17.Text = "Arial"
            Label35.Text = "Arial"
            Label26.Text = "Arial"
            Label29.Text = "Arial"
            Label32.Text = "Arial"

            Label4.Text = "12"
            Label1.Text = "12"
            Label7.Text = "12"
            Label12.Text = "12"
            Label14.Text = "12"
            Label16.Text = "12"
            Label34.Text = "12"
            Label25.Text = "12"
            Label28.Text = "12"
            Label31.Text = "12"

            ' Each group has four cli flags sent to insert_record001. Here three are cleared to 0
            ' with transparent buttons; below, the fourth is set to 1 with a gold button, so after
            ' a reset every group has exactly that one flag on.
            cli105 = 0
            Button105.BackColor = Color.Transparent
            cli104 = 0
            Button104.BackColor = Color.Transparent
            cli103 = 0
            Button103.BackColor = Color.Transparent
            cli7 = 0
            Button7.BackColor = Color.Transparent
            cli6 = 0
            Button6.BackColor = Color.Transparent
            cli5 = 0
            Button5.BackColor = Color.Transparent
            cli14 = 0
            Button14.BackColor = Color.Transparent
            cli13 = 0
            Button13.BackColor = Color.Transparent
            cli12 = 0
            Button12.BackColor = Color.Transparent
            cli21 = 0
            Button21.BackColor = Color.Transparent
            cli20 = 0
            Button20.BackColor = Color.Transparent

            cli19 = 0
            Button19.BackColor = Color.Transparent

            cli28 = 0
            Button28.BackColor = Color.Transparent
            cli27 = 0
            Button27.BackColor = Color.Transparent
            cli26 = 0
            Button26.BackColor = Color.Transparent

            cli35 = 0
            Button35.BackColor = Color.Transparent
            cli34 = 0
            Button34.BackColor = Color.Transparent
            cli33 = 0
            Button33.BackColor = Color.Transparent

            cli63 = 0
            Button63.BackColor = Color.Transparent
            cli62 = 0
            Button62.BackColor = Color.Transparent
            cli61 = 0
            Button61.BackColor = Color.Transparent

            cli42 = 0
            Button42.BackColor = Color.Transparent
            cli41 = 0
            Button41.BackColor = Color.Transparent
            cli40 = 0
            Button40.BackColor = Color.Transparent

            cli49 = 0
            Button49.BackColor = Color.Transparent
            cli48 = 0
            Button48.BackColor = Color.Transparent
            cli47 = 0
            Button47.BackColor = Color.Transparent

            cli56 = 0
            Button56.BackColor = Color.Transparent
            cli55 = 0
            Button55.BackColor = Color.Transparent
            cli54 = 0
            Button54.BackColor = Color.Transparent

            ' Button101 and Button2 lose their colour here, but no flag is changed for them in
            ' this method.
            cli102 = 1
            Button102.BackColor = Color.Gold
            Button101.BackColor = Color.Transparent
            Button2.BackColor = Color.Transparent

            cli4 = 1
            Button4.BackColor = Color.Gold
            Button3.BackColor = Color.Transparent
            Button1.BackColor = Color.Transparent

            cli11 = 1
            Button11.BackColor = Color.Gold
            Button10.BackColor = Color.Transparent
            Button9.BackColor = Color.Transparent

            cli18 = 1
            Button18.BackColor = Color.Gold
            Button17.BackColor = Color.Transparent
            Button16.BackColor = Color.Transparent

            cli25 = 1
            Button25.BackColor = Color.Gold
            Button24.BackColor = Color.Transparent
            Button23.BackColor = Color.Transparent

            cli32 = 1
            Button32.BackColor = Color.Gold
            Button31.BackColor = Color.Transparent
            Button30.BackColor = Color.Transparent

            cli60 = 1
            Button60.BackColor = Color.Gold
            Button59.BackColor = Color.Transparent
            Button58.BackColor = Color.Transparent

            cli39 = 1
            Button39.BackColor = Color.Gold
            Button38.BackColor = Color.Transparent
            Button37.BackColor = Color.Transparent

            cli46 = 1
            Button46.BackColor = Color.Gold
            Button45.BackColor = Color.Transparent
            Button44.BackColor = Color.Transparent

            cli53 = 1

            Button53.BackColor = Color.Gold
            Button52.BackColor = Color.Transparent
            Button51.BackColor = Color.Transparent

        Catch ex As Exception
            ' 48 shows a warning icon, and A4205 in the title marks this method as the source.
            MsgBox(ex.Message, 48, "DorroRio - A4205")
        End Try
    End Sub

    Private Sub Form184_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Both tool strips get a professional renderer built from mnuColoring, and
            ' ToolStripLabel1 shows comp_name.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name

            ' Running the reset here opens the form in insert mode with the next number already
            ' computed; that method catches and reports its own errors, so they do not reach this
            ' handler.
            ToolStripButton1_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4206")
        End Try
    End Sub

    ''' <summary>
    ''' Saves after the user confirms with OK; Cancel exits before chh1 or go_left are touched.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' chh1 is "d" when CheckBox1 is ticked, otherwise "1". It is set here rather than in
            ' saave, so saave depends on this handler running first.
            If CheckBox1.Checked Then
                chh1 = "d"
            Else
                chh1 = "1"
            End If

            ' go_left is half of what remains of 210 after TextBox42's number: "50" gives (210 -
            ' 50) / 2 = 80, and text Val cannot read counts as 0, giving 105.
            go_left = (210 - Val(TextBox42.Text.Trim)) / 2

            ' The value is then formatted with countn before saave passes it as the argument after
            ' TextBox42.
            go_left = go_left.ToString(countn)

            If boi = "n" Then

                ' saave has its own Try/Catch, so a failed insert shows its message and the reset
                ' below is skipped.
                saave()

                ' On failure the entered values stay on screen, so the user can correct them and
                ' save again.
                If saaveOk Then ToolStripButton1_Click(sender, e)

            ElseIf boi = "o" Then

                ' In "o" mode the record numbered bba is updated instead, only when bba is greater
                ' than 0, and the form is not reset afterwards.
                If bba > 0 Then
                    updatee(bba)

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4207")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one new libraw01 row from the form's current values, using chh1 and go_left as
    ''' ToolStripButton2_Click left them.
    ''' </summary>
    Sub saave()
        saaveOk = False
        Try
            ' The number is recomputed from the table at save time rather than taken from
            ' ToolStripTextBox1, so it accounts for rows added since the reset; the same
            ' last-row-plus-one rule applies.
            strSQL2 = "select * from libraw01 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim na2 As String
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)

                na2 = Val(data_row2("taa01"))
                na2 += 1
            Else
                na2 = 1
            End If

            ' Arguments run: table name, number, taa02 text, chh1, Label138, user name, then ten
            ' groups each of four box values, two label texts and four cli flags, then TextBox41,
            ' TextBox42, go_left, and empty strings for every remaining parameter.
            Call insert_record001("libraw01", na2, ComboBox1.Text.Trim, chh1, Label138.Text, ToolStripLabel4.Text, Val(TextBox5.Text.Trim), Val(TextBox6.Text.Trim), Val(TextBox3.Text.Trim), Val(TextBox2.Text.Trim), Label5.Text, Label4.Text,
            cli105, cli104, cli103, cli102, Val(TextBox7.Text.Trim), Val(TextBox8.Text.Trim), Val(TextBox4.Text.Trim), Val(TextBox1.Text.Trim), Label2.Text, Label1.Text, cli7,
            cli6, cli5, cli4, Val(TextBox11.Text.Trim), Val(TextBox12.Text.Trim), Val(TextBox10.Text.Trim), Val(TextBox9.Text.Trim), Label11.Text, Label7.Text,
            cli14, cli13, cli12, cli11, Val(TextBox15.Text.Trim), Val(TextBox16.Text.Trim), Val(TextBox14.Text.Trim), Val(TextBox13.Text.Trim), Label13.Text, Label12.Text,
            cli21, cli20, cli19, cli18, Val(TextBox19.Text.Trim), Val(TextBox20.Text.Trim), Val(TextBox18.Text.Trim), Val(TextBox17.Text.Trim), Label15.Text, Label14.Text,
            cli28, cli27, cli26, cli25, Val(TextBox23.Text.Trim), Val(TextBox24.Text.Trim), Val(TextBox22.Text.Trim), Val(TextBox21.Text.Trim), Label17.Text, Label16.Text,
            cli35, cli34, cli33, cli32, Val(TextBox39.Text.Trim), Val(TextBox40.Text.Trim), Val(TextBox38.Text.Trim), Val(TextBox37.Text.Trim), Label35.Text, Label34.Text,
            cli63, cli62, cli61, cli60, Val(TextBox27.Text.Trim), Val(TextBox28.Text.Trim), Val(TextBox26.Text.Trim), Val(TextBox25.Text.Trim), Label26.Text, Label25.Text,
            cli42, cli41, cli40, cli39, Val(TextBox31.Text.Trim), Val(TextBox32.Text.Trim), Val(TextBox30.Text.Trim), Val(TextBox29.Text.Trim), Label29.Text, Label28.Text,
            cli49, cli48, cli47, cli46, Val(TextBox35.Text.Trim), Val(TextBox36.Text.Trim), Val(TextBox34.Text.Trim), Val(TextBox33.Text.Trim), Label32.Text, Label31.Text,
            cli56, cli55, cli54, cli53, Val(TextBox41.Text), Val(TextBox42.Text), go_left, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            ' Set only once insert_record001 has returned without throwing, which is what allows
            ' ToolStripButton2_Click to reset the form.
            saaveOk = True

            ' 64 + 524288 combines the information icon with right-aligned message text.
            MsgBox("تم اضافة البطاقة بنجاح", 64 + 524288, "تنبيه")

        Catch ex As Exception
            ' An insert failure lands here and leaves saaveOk False.
            MsgBox(ex.Message, 48, "DorroRio - A4208")
        End Try
    End Sub

End Class
