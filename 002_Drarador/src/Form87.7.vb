' Works out an instalment plan and manages nine image slots for a record. Label6 holds the sum of
' two price boxes. The interest handlers turn Label6, a yearly rate (TextBox4) and a term
' (TextBox3) into a total in Label140. Label140 minus TextBox99 gives Label141. That amount is
' split into a count (TextBox98) and an instalment (TextBox97), each derived from the other, with
' the shared flags udo and udo1 stopping the two handlers from driving each other. Image slots are
' filled from a file dialog or reset to a default picture, and clicking a slot shows it in
' PictureBox11. A toolbar button deletes the record shown in Label8 from two tables.
Partial Public Class Form87
    Inherits System.Windows.Forms.Form

    Private Sub TextBox91_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox91.TextChanged
        ' Val reads only the leading number, so empty or non-numeric text counts as 0 and Label6
        ' always gets a number, e.g. "1500" and "300" give "1800". The interest handlers read
        ' Label6 each time they run.
        Label6.Text = Val(TextBox91.Text.Trim()) + Val(TextBox104.Text.Trim())


    End Sub

    Private Sub TextBox104_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox104.TextChanged
        ' Same sum as the TextBox91 handler, so editing either box refreshes Label6.
        Label6.Text = Val(TextBox91.Text.Trim()) + Val(TextBox104.Text.Trim())

    End Sub


    ''' <summary>
    ''' Splits Label141 evenly over the count in TextBox98, e.g. 1200 over 24 gives 50. An empty or
    ''' zero count puts all of Label141 into TextBox97 as one payment. Writing TextBox97 runs its
    ''' own handler, because udo1 is 0 here, and that handler derives the count again from the new
    ''' instalment.
    ''' </summary>
    Private Sub label141_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label141.TextChanged
        Dim c As Decimal
        If Val(TextBox98.Text.Trim()) = 0 Then
            c = Val(Label141.Text.Trim())
        Else
            c = Val(Label141.Text.Trim()) / Val(TextBox98.Text.Trim())
        End If
        TextBox97.Text = Format(c, "####.##")

    End Sub
    Private Sub TextBox99_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox99.TextChanged
        ' Keeps Label141 equal to the total minus TextBox99, e.g. 14400 - 2000 = 12400.
        ' Label140_TextChanged does the same, so a change to either side updates it.
        Label141.Text = Val(Label140.Text) - Val(TextBox99.Text.Trim())

    End Sub
    Private Sub TextBox98_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox98.TextChanged


        ' udo is 1 only while TextBox97_TextChanged writes TextBox98, so the count it writes is
        ' not used here to rewrite TextBox97 in a loop.
        If udo = 0 Then
            Dim c As Integer
            ' Putting Val's Double into an Integer rounds to a whole count, so "2.6" counts as 3.
            ' Empty, zero or negative counts skip the block and leave TextBox97 and both labels
            ' unchanged.
            c = Val(TextBox98.Text.Trim())


            If c >= 1 Then

                m22 = Val(Label141.Text) / c
                ' Raising udo1 makes TextBox97_TextChanged ignore the text set on the next line.
                ' It drops back to 0 so that later edits by hand are handled again.
                udo1 = 1
                ' "####" rounds the instalment to a whole number, e.g. 1000 / 3 = 333.33 shows as
                ' "333".
                TextBox97.Text = Format(m22, "####")
                udo1 = 0
                ' q5 is the rounded instalment times the count and q6 is its gap from Label141,
                ' e.g. 333 * 3 = 999 and 999 - 1000 = -1.
                Dim q5 As Decimal = Val(TextBox97.Text.Trim()) * Val(TextBox98.Text.Trim())
                Dim q6 As Decimal = q5 - Val(Label141.Text)

                Label145.Text = Format(q5, "###.##")
                Label146.Text = Format(q6, "###.##")


            End If
        End If

    End Sub


    ''' <summary>
    ''' Does the reverse of TextBox98_TextChanged: a typed instalment gives the count. It skips
    ''' while udo1 is 1 and raises udo around its own write to TextBox98.
    ''' </summary>
    Private Sub TextBox97_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox97.TextChanged

        If udo1 = 0 Then
            Dim c As Integer
            c = Val(TextBox97.Text.Trim())


            If c >= 1 Then

                ' e.g. 1000 / 300 = 3.33 gives the count "3", so Label145 shows 900 and Label146
                ' shows -100.
                m22 = Val(Label141.Text) / c


                udo = 1

                TextBox98.Text = Format(m22, "####")
                udo = 0

                Dim q5 As Decimal = Val(TextBox97.Text.Trim()) * Val(TextBox98.Text.Trim())
                Dim q6 As Decimal = q5 - Val(Label141.Text)

                Label145.Text = Format(q5, "###.##")
                Label146.Text = Format(q6, "###.##")


            End If
        End If

    End Sub
    ''' <summary>
    ''' Chooses a file for the first slot. The full path goes to picok and the picture to
    ''' PictureBox1. Cancelling leaves the slot, picok and pth22 as they were.
    ''' </summary>
    Private Sub Label126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label126.Click

        ' pth22 remembers the folder of the last chosen file, and the next dialog opens there. When it is
        ' empty the dialog starts at "c:".
        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        ' Clearing FileName stops the dialog from offering the file picked for an earlier slot.
        OpenFileDialog1.FileName = ""
        ' FilterIndex counts from 1, so this selects the second entry of the dialog's Filter list.
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok = (OpenFileDialog1.FileName)
            ' All nine pickers share pth22, so the next dialog, for any slot, opens in this file's
            ' folder.
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox1, OpenFileDialog1.FileName)

        End If

    End Sub

    ''' <summary>
    ''' Same steps as Label126_Click for the PictureBox10 slot, recording the path in picok1.
    ''' </summary>
    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            picok1 = (OpenFileDialog1.FileName)
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox10, OpenFileDialog1.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as Label126_Click for PictureBox9 and picok2.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            picok2 = (OpenFileDialog1.FileName)
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox9, OpenFileDialog1.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as Label126_Click for PictureBox8 and picok3.
    ''' </summary>
    Private Sub Label114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label114.Click

        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            picok3 = (OpenFileDialog1.FileName)
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox8, OpenFileDialog1.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as Label126_Click for PictureBox7 and picok4.
    ''' </summary>
    Private Sub Label116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label116.Click

        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            picok4 = (OpenFileDialog1.FileName)
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox7, OpenFileDialog1.FileName)

        End If

    End Sub

    ''' <summary>
    ''' Same steps as Label126_Click for PictureBox2 and picok5.
    ''' </summary>
    Private Sub Label127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label127.Click

        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            picok5 = (OpenFileDialog1.FileName)
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox2, OpenFileDialog1.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as Label126_Click for PictureBox3 and picok6.
    ''' </summary>
    Private Sub Label131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label131.Click

        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            picok6 = (OpenFileDialog1.FileName)
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox3, OpenFileDialog1.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as Label126_Click for PictureBox4 and picok7.
    ''' </summary>
    Private Sub Label133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label133.Click

        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            picok7 = (OpenFileDialog1.FileName)
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox4, OpenFileDialog1.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Same steps as Label126_Click for PictureBox5 and picok8.
    ''' </summary>
    Private Sub Label135_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label135.Click

        If pth22 = "" Then
            pth22 = "c:"

        End If


        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            picok8 = (OpenFileDialog1.FileName)
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)

            SetSlotImage(PictureBox5, OpenFileDialog1.FileName)

        End If
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click


        ' pp1 is joined to the file name with no separator, so it has to end with one. "n" in
        ' picok marks the slot as holding the default picture and not a chosen file.
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox1, pht)
        picok = "n"

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        ' Resets the PictureBox10 slot, paired with Label11_Click, and marks picok1 with "n".
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox10, pht)
        picok1 = "n"

    End Sub

    Private Sub Label113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label113.Click

        ' Resets PictureBox9, the slot filled by Label13_Click.
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox9, pht)
        picok2 = "n"

    End Sub

    Private Sub Label115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label115.Click

        ' Resets PictureBox8, the slot filled by Label114_Click.
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox8, pht)
        picok3 = "n"


    End Sub

    Private Sub Label117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label117.Click

        ' Resets PictureBox7, the slot filled by Label116_Click.
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox7, pht)
        picok4 = "n"


    End Sub

    Private Sub Label130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label130.Click

        ' Resets PictureBox2, the slot filled by Label127_Click.
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox2, pht)
        picok5 = "n"


    End Sub

    Private Sub Label132_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label132.Click

        ' Resets PictureBox3, the slot filled by Label131_Click.
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox3, pht)
        picok6 = "n"

    End Sub

    Private Sub Label134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label134.Click

        ' Resets PictureBox4, the slot filled by Label133_Click.
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox4, pht)
        picok7 = "n"


    End Sub

    Private Sub Label136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label136.Click

        ' Resets PictureBox5, the slot filled by Label135_Click.
        pht = pp1 & "dp1.png"
        SetSlotImage(PictureBox5, pht)
        picok8 = "n"
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Try
            ' Assigns the same Image object, not a copy, so the preview and the slot share one
            ' image. Each slot's Click handler below does the same.
            PictureBox11.Image = PictureBox1.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try

    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        Try
            PictureBox11.Image = PictureBox10.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try

    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        Try
            PictureBox11.Image = PictureBox9.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try


    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        Try
            PictureBox11.Image = PictureBox8.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Try
            PictureBox11.Image = PictureBox7.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Try
            PictureBox11.Image = PictureBox2.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Try
            PictureBox11.Image = PictureBox3.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Try
            PictureBox11.Image = PictureBox4.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Try
            PictureBox11.Image = PictureBox5.Image

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2285")

        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            Dim cret2 As DialogResult

            ' Cancel skips everything; only OK goes on to the deletes.
            cret2 = MessageBox.Show("هل تريد حذف المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

            Dim a As String
            If cret2 = Windows.Forms.DialogResult.OK Then

                ' a is a String, so the Double from Val is stored as text, e.g. "42"; the
                ' comparisons below turn it back into a number.
                a = Val(Label8.Text)


                ' Pads to five digits, e.g. 42 becomes "00042" and 999 becomes "00999". Values of
                ' 10000 and up stay as they are.
                If a <= 9 Then
                    a = "0000" & a
                ElseIf a <= 99 Then
                    a = "000" & a

                ElseIf a <= 999 Then
                    a = "00" & a

                ElseIf a <= 9999 Then
                    a = "0" & a

                End If


                ' cc1 is matched on the padded number, but pc1 on Label8.Text exactly as shown. If
                ' the first delete fails, delet_record4 rethrows, so pc1 is not touched and the
                ' user sees the A2290 and then the A2289 message.
                delet_record4("cc1", "taa01", a)
                delet_record4("pc1", "txt", Label8.Text)
                MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ' Runs the ComboBox1 selection handler again with this event's arguments, so the
                ' form reloads after the delete.
                ComboBox1_SelectedIndexChanged(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2289")

        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. The table and column names go
    ''' into the SQL text as given, and only the value is sent as a parameter.
    ''' </summary>
    Public Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)


        oCmd = New SqlClient.SqlCommand()
        ' oCmd is a shared field used here only to carry the connection; the statement itself runs
        ' through sqlCommand.
        oCmd.Connection = New SqlClient.SqlConnection(Module1.CSUD)

        Dim ai As String

        ai = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim sqlCommand As New SqlClient.SqlCommand(ai, oCmd.Connection)
        ' A Nothing value becomes DBNull, and "= NULL" matches no rows under SQL Server's default
        ' ANSI null handling, so nothing is deleted then.
        sqlCommand.Parameters.AddWithValue("@t2", If(t2, CObj(DBNull.Value)))

        Try

            oCmd.Connection.Open()

            sqlCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2290")
            ' Rethrowing after the message lets the caller skip its later steps.
            Throw

        Finally
            ' Finally closes the connection even when Open or ExecuteNonQuery throws.
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the interest inputs as a group, with Label137's visibility deciding which.
    ''' Hiding does not clear TextBox4, TextBox3 or the radio buttons, so the totals still use them.
    ''' </summary>
    Private Sub Label118_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label118.DoubleClick
        If Label137.Visible = True Then
            Label137.Visible = False
            TextBox4.Visible = False
            Label139.Visible = False
            TextBox3.Visible = False
            Label142.Visible = False
            RadioButton41.Visible = False
            RadioButton42.Visible = False
        Else
            Label137.Visible = True
            ' BringToFront lifts these controls above any controls they overlap. Label139 and the
            ' radio buttons keep their place in the stacking order.
            Label137.BringToFront()
            TextBox4.Visible = True
            TextBox4.BringToFront()
            Label139.Visible = True
            TextBox3.Visible = True
            TextBox3.BringToFront()
            Label142.Visible = True
            Label142.BringToFront()
            RadioButton41.Visible = True
            RadioButton42.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Flat monthly interest: t1 = price * rate% / 12, and t2 = t1 * months + price. E.g. 12000 at
    ''' 10 over 24 gives 100 a month and a total of 14400.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Dim t1, t2 As Decimal
        If RadioButton41.Checked = True Then
            t1 = Val(Label6.Text) * (Val(TextBox4.Text) / 100) / 12
            t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
        ElseIf RadioButton42.Checked = True Then
            ' Here the interest base is the rest after the down payment, but the total still adds
            ' Label6. The rest is taken from the price and the down payment, because Label141
            ' holds the value derived from the previous total.
            t1 = (Val(Label6.Text) - Val(TextBox99.Text.Trim())) * (Val(TextBox4.Text) / 100) / 12
            ' E.g. 12000 with 2000 in TextBox99 at 10 over 24 gives 10000 * 0.1 / 12 = 83.33 a
            ' month, and 83.33 * 24 + 12000 = 14000.
            t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
        End If
        ' With neither option checked, t2 stays 0, and "####" shows zero as an empty string.
        ' Setting Label140 runs Label140_TextChanged, which carries the change on to Label141 and
        ' the instalment boxes.
        Label140.Text = Format(t2, "####")

    End Sub

    ''' <summary>
    ''' The same interest formulas appear in five handlers here, so a change to one has to be made
    ''' in all of them.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim t1, t2 As Decimal
        If CheckBox1.Checked = True Then

            Label140.Enabled = True
            TextBox99.Enabled = True
            Label141.Enabled = True
            TextBox98.Enabled = True
            ' Writing 24 runs TextBox98_TextChanged before Label140 is worked out again below, so
            ' that first pass uses the old Label141. The new Label140 then reaches TextBox97
            ' through Label141.
            TextBox98.Text = 24
            TextBox97.Enabled = True
            TextBox96.Enabled = True
            If RadioButton41.Checked = True Then
                t1 = Val(Label6.Text) * (Val(TextBox4.Text) / 100) / 12
                t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
            ElseIf RadioButton42.Checked = True Then
                t1 = (Val(Label6.Text) - Val(TextBox99.Text.Trim())) * (Val(TextBox4.Text) / 100) / 12
                t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
            End If
            Label140.Text = Format(t2, "####")

        ElseIf CheckBox1.Checked = False Then
            Label140.Enabled = False
            TextBox99.Enabled = False
            Label141.Enabled = False
            TextBox98.Enabled = False
            TextBox97.Enabled = False
            TextBox96.Enabled = False
            ' Each cleared Text runs its own handler; the count and instalment handlers skip
            ' values below 1. Label145 and Label146 are not reset here.
            Label140.Text = ""
            TextBox99.Text = ""
            Label141.Text = ""
            TextBox98.Text = ""
            TextBox97.Text = ""
            TextBox96.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Switching options raises this handler and RadioButton42's, one for the button unchecked and
    ''' one for the button checked, and both write the same Label140.
    ''' </summary>
    Private Sub RadioButton41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton41.CheckedChanged
        Dim t1, t2 As Decimal
        If RadioButton41.Checked = True Then
            t1 = Val(Label6.Text) * (Val(TextBox4.Text) / 100) / 12
            ' The term comes from TextBox3, as in the other handlers.
            t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
        ElseIf RadioButton42.Checked = True Then
            t1 = (Val(Label6.Text) - Val(TextBox99.Text.Trim())) * (Val(TextBox4.Text) / 100) / 12
            t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
        End If
        Label140.Text = Format(t2, "####")
    End Sub

    ''' <summary>
    ''' Same calculation as RadioButton41_CheckedChanged, so the total follows whichever option ends
    ''' up checked.
    ''' </summary>
    Private Sub RadioButton42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton42.CheckedChanged
        Dim t1, t2 As Decimal

        If RadioButton41.Checked = True Then
            t1 = Val(Label6.Text) * (Val(TextBox4.Text) / 100) / 12
            t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
        ElseIf RadioButton42.Checked = True Then
            t1 = (Val(Label6.Text) - Val(TextBox99.Text.Trim())) * (Val(TextBox4.Text) / 100) / 12
            t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)

        End If
        Label140.Text = Format(t2, "####")

    End Sub

    Private Sub Label140_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label140.TextChanged
        ' Same difference as TextBox99_TextChanged, run when the total changes. Writing Label141
        ' then goes on through label141_TextChanged to TextBox97.
        Label141.Text = Val(Label140.Text) - Val(TextBox99.Text.Trim())

    End Sub

    ''' <summary>
    ''' A new term in months recalculates the total the same way as the rate handler.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim t1, t2 As Decimal
        If RadioButton41.Checked = True Then
            t1 = Val(Label6.Text) * (Val(TextBox4.Text) / 100) / 12
            t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
        ElseIf RadioButton42.Checked = True Then
            t1 = (Val(Label6.Text) - Val(TextBox99.Text.Trim())) * (Val(TextBox4.Text) / 100) / 12
            t2 = (t1 * Val(TextBox3.Text)) + Val(Label6.Text)
        End If
        Label140.Text = Format(t2, "####")

    End Sub

    ''' <summary>
    ''' No check is made here, so the dialog is never held open and only ShowDialog's result
    ''' matters.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    ''' <summary>
    ''' Image.FromFile keeps the file open while the image exists and throws on a missing or
    ''' unreadable file. The click handlers that call this have no Try block, so such an exception
    ''' leaves them. The slot and PictureBox11 are then passed to SwapImage with the loaded image.
    ''' </summary>
    Private Sub SetSlotImage(ByVal pb As System.Windows.Forms.PictureBox, ByVal path As String)
        SwapImage(pb, PictureBox11, System.Drawing.Image.FromFile(path))
    End Sub
End Class
