' Code behind one screen of the form. It spreads an entered total over the rows of DataGridView1
' and shows what is left over. It looks up a membership card by number, and looks up card and
' account details for three selections. Four amount boxes are summed against TextBox17. Checked
' ListView rows are saved into libraa07. The handlers share state through class-level fields:
' i_kode links the grid to PictureBox2, the per-slot card fields are filled by the three combo
' handlers, and save_failed together with invoice_id link Button12 to Process6_Exited, which needs
' invoice_id to be set before it runs.
Imports System.Data.SqlClient
Partial Public Class Form103
    Inherits Form

    ''' <summary>
    ''' Divides TextBox6 by Label22 to get a factor n1 and writes Column7 × n1 into Column8 of each
    ''' row. It also totals Column8 × Column3 over the rows and puts the part not distributed back
    ''' into TextBox6. Example: TextBox6 = 100 and Label22 = 40 give n1 = 2.5. A single row with
    ''' Column7 = 4 and Column3 = 2 gets Column8 = 10, the running total becomes 20, and TextBox6
    ''' then shows 80.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Try
            Dim n1 As Decimal
            ' تقوم بحساب وقسمة اجمالي سعر المواد قيد الشراء
            Dim n = CDec(Val(TextBox6.Text.Trim))

            ' Zero, negative or non-numeric text (Val gives 0) resets the box to "0" and returns
            ' before any row is touched.
            If n <= 0 Then

                TextBox6.Text = "0"

                Exit Sub
            End If
            Dim currentas = CDec(Val(Label22.Text))
            ' Decimal division by zero throws when Label22 reads as 0 or is not numeric. The
            ' Catch reports that, so no row changes and TextBox6 keeps its value.
            n1 = n / currentas

            ' Format gives text rounded to six decimals, and assigning it back to the Decimal
            ' keeps that rounding, so 1/3 becomes 0.333333.
            n1 = Format(n1, "n6")

            Lap_datagridveiw1()
            ' The string "0" converts implicitly, so the running total starts at zero.
            Dim distribute_iyal_tiatle As Decimal = "0"

            Dim i As Integer = "0"
            Dim r As Decimal
            ' The bound is inclusive, so cr11 has to be the last row index. A larger value throws
            ' on Rows(i), and the Catch ends the loop with a message.
            For i = 0 To cr11
                r = CDec(Val(DataGridView1.Rows(i).Cells("Column7").Value)) * n1

                ' Rounds each row's figure by the countn format before it is stored. The total
                ' below is built from these rounded values, so the remainder in TextBox6 absorbs
                ' the rounding.
                r = Format(r, countn)
                DataGridView1.Rows(i).Cells("Column8").Value = r

                ' Column3 weights each row, and a blank Column3 reads as 0 through Val, so that
                ' row adds nothing to the total.
                distribute_iyal_tiatle = distribute_iyal_tiatle + (r * Val(DataGridView1.Rows(i).Cells("Column3").Value))

            Next
            ' The remainder can be non-zero through rounding or zero-weight rows, and it can go
            ' negative if rounding pushes the total above n.
            TextBox6.Text = n - distribute_iyal_tiatle
            Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Records the current row's Column1 in the shared i_kode and calls Infooo only for a row whose
    ''' Column2 is non-blank and whose code is longer than two characters. A missing current row or
    ''' a null Column1 throws, and the empty Catch ignores it.
    ''' </summary>
    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        Try
            Dim i As Integer = CInt(DataGridView1.CurrentRow.Index.ToString)

            i_kode = DataGridView1.Rows(i).Cells("Column1").Value.ToString
            ' A cell with no value leaves straight away, because the next line would call ToString
            ' on it.
            If DataGridView1.Rows(i).Cells("Column2").Value = Nothing Then
                Exit Sub
            End If
            If DataGridView1.Rows(i).Cells("Column2").Value.ToString.Trim <> "" And i_kode.Length > 2 Then


                Infooo(i)

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the click logic on every row repaint. It uses CurrentRow rather than e.RowIndex, so
    ''' each painted row runs Infooo for the current row, not the row being painted.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint

        Try
            Dim i As Integer = CInt(DataGridView1.CurrentRow.Index.ToString)
            i_kode = DataGridView1.Rows(i).Cells("Column1").Value.ToString

            If DataGridView1.Rows(i).Cells("Column2").Value = Nothing Then
                Exit Sub
            End If

            If DataGridView1.Rows(i).Cells("Column2").Value.ToString.Trim <> "" And i_kode.Length > 2 Then

                Infooo(i)
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub PictureBox2_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox2.DoubleClick
        Try
            ' Hands over whatever code the last grid click or repaint left in i_kode.
            lode_mat11 = i_kode


            Dim F127 As New Form27
            F127.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4034")
        End Try

    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim s As New Form181
        ' Val turns a non-numeric invoice box into 0, and the date is passed as yyyy/MM/dd text.
        s.Label3.Text = Val(ToolStripTextBox1.Text.Trim)
        s.Label4.Text = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        s.Show()
    End Sub
    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        GroupPanel1.Visible = True
        GroupPanel1.BringToFront()
    End Sub
    ''' <summary>
    ''' Builds an UPDATE that sets column t1 to t2 for rows where column t3 equals t4. The table and
    ''' column names go into the text, while the two values go in as parameters. It uses a new
    ''' connection from CSUD held on the shared oCmd.
    ''' </summary>
    Public Sub Update_record33(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim str As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            Dim cm As New SqlCommand(str, oCmd.Connection)
            ' If(…, "") sends an empty string instead of Nothing for either value.
            cm.Parameters.AddWithValue("@t2", If(t2, ""))
            cm.Parameters.AddWithValue("@t4", If(t4, ""))
            oCmd.Connection.Open()
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4389")
        Finally
            ' Runs after any error message too, so the connection is closed whether or not
            ' ExecuteNonQuery succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        Dim d198 As New Form198
        d198.Show()
    End Sub
    ''' <summary>
    ''' Escape clears the box. Enter (character 13) looks up a libraa08 row whose taa05 matches the
    ''' typed number; any other key does nothing here.
    ''' </summary>
    Private Sub TextBox31_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox31.KeyPress
        Try

            If e.KeyChar = Chr(Keys.Escape) Then
                TextBox31.Text = ""
                TextBox31.Select()
                TextBox31.Focus()

            ElseIf e.KeyChar = Chr(13) Then

                ' Val makes the typed text numeric before it is quoted, so "0012" becomes 12 and
                ' the query compares taa05 with '12'.
                strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "

                data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)

                data_set43 = New DataSet
                data_adapter43.Fill(data_set43)
                ' When several rows match, the last one returned is used.
                kk43 = data_set43.Tables(0).Rows.Count - 1
                If kk43 >= 0 Then
                    data_row43 = data_set43.Tables(0).Rows(kk43)

                    ' Replaces the typed text with the stored taa05, so the box shows the database
                    ' form of the number.
                    TextBox31.Text = data_row43("taa05")

                    TextBox19.Text = data_row43("taa04")
                    TextBox32.Text = data_row43("taa06")
                    Label78.Text = data_row43("taa02")
                    Label82.Text = data_row43("taa10")
                    TextBox18.Text = data_row43("taa10")
                    per_point1 = data_row43("taa09")
                    ' cli is reset to "0" just before Button4_Click is run with this key event.
                    cli = "0"
                    Button4_Click(sender, e)
                Else


                    ' With no match, OK saves the trimmed number in moubb198 and opens Form198.
                    ' Cancel clears Label78 and resets Label82, TextBox18 and per_point1 to zero.
                    Dim result As DialogResult = MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    If result = DialogResult.OK Then
                        moubb198 = TextBox31.Text.Trim
                        Dim d198 As New Form198
                        d198.Show()
                    Else

                        Label78.Text = ""
                        Label82.Text = "0"
                        TextBox18.Text = "0"
                        per_point1 = "0"


                    End If

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4476")

        End Try
    End Sub
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click

        ' Closes the panel: its list is emptied, it is hidden and focus returns to the grid.
        ListView6.Items.Clear()

        GroupBox1.Visible = False
        DataGridView1.Select()
    End Sub
    Private Sub ComboBox14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox14.SelectedIndexChanged
        ' Only these two exact texts change TabItem5; any other text leaves its visibility as it
        ' was.
        If ComboBox14.Text = "مباشر" Then
            TabItem5.Visible = False

        ElseIf ComboBox14.Text = "أمر تسليم" Then


            TabItem5.Visible = True

        End If


    End Sub
    ''' <summary>
    ''' Clamps a negative entry to 0 and puts the sum of TextBox22, 25, 27 and 29 in Label91. It
    ''' then shows that sum minus TextBox17 in Label92, with a "+" and Label93 when positive.
    ''' Example: 50 + 30 + 0 + 0 = 80 against TextBox17 = 100 gives −20 with Label93 hidden, while a
    ''' sum of 120 gives "+20" with Label93 shown.
    ''' </summary>
    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged
        If Val(TextBox22.Text.Trim) < 0 Then
            ' Setting Text raises this same handler again; that second pass sees 0, so it stops
            ' after one extra call.
            TextBox22.Text = "0"
            TextBox22.Select()
            TextBox22.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        ' Rounds through text: countn formats M1 and CDbl parses the result back, so countn must
        ' produce text CDbl can read.
        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Same steps as TextBox22's handler, run when the amount that ComboBox16 resets changes.
    ''' </summary>
    Private Sub TextBox25_TextChanged(sender As Object, e As EventArgs) Handles TextBox25.TextChanged
        If Val(TextBox25.Text.Trim) < 0 Then
            TextBox25.Text = "0"
            TextBox25.Select()
            TextBox25.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Same steps again, for the amount that ComboBox17 resets.
    ''' </summary>
    Private Sub TextBox27_TextChanged(sender As Object, e As EventArgs) Handles TextBox27.TextChanged
        If Val(TextBox27.Text.Trim) < 0 Then
            TextBox27.Text = "0"
            TextBox27.Select()
            TextBox27.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Same steps again, for TextBox29, which no combo handler resets.
    ''' </summary>
    Private Sub TextBox29_TextChanged(sender As Object, e As EventArgs) Handles TextBox29.TextChanged
        If Val(TextBox29.Text.Trim) < 0 Then
            TextBox29.Text = "0"
            TextBox29.Select()
            TextBox29.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' An empty selection clears slot one and zeroes TextBox22. Otherwise it finds the drarador021
    ''' row whose taa03 or taa04 equals the text and copies its fields into the slot-one shared
    ''' variables. With no match, those variables keep their earlier values.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        If ComboBox12.Text.Trim = "" Then
            ar_card1 = ""


            en_card1 = ""

            TextBox22.Text = "0"
            TextBox9.Text = ""
            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ar_card1 = data_row2("taa03")


            en_card1 = data_row2("taa04")

            ' Val reads taa05 as a number here, while slots two and three assign it directly.
            per_bank1 = Val(data_row2("taa05"))

            card_acc1 = data_row2("taa06")

            per_acc1 = data_row2("taa07")
            Top_acc1 = Val(data_row2("taa08"))

            ' Each call takes the previous call's result, so bank1_acc ends as three chained
            ' Modify_table passes starting from card_acc1; the commission value is built the same
            ' way from per_acc1.
            bank1_acc = Modify_table(card_acc1)
            bank1_acc = Modify_table(bank1_acc)
            bank1_acc = Modify_table(bank1_acc)

            bank1_Commission = Modify_table(per_acc1)
            bank1_Commission = Modify_table(bank1_Commission)
            bank1_Commission = Modify_table(bank1_Commission)


        End If
    End Sub
    ''' <summary>
    ''' Same lookup as ComboBox12, filling the slot-two variables; an empty selection zeroes
    ''' TextBox25 and clears TextBox24.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged

        If ComboBox16.Text.Trim = "" Then
            ar_card2 = ""
            en_card2 = ""
            TextBox25.Text = "0"
            TextBox24.Text = ""


            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox16.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ar_card2 = data_row2("taa03")


            en_card2 = data_row2("taa04")

            per_bank2 = data_row2("taa05")
            card_acc2 = data_row2("taa06")
            per_acc2 = data_row2("taa07")
            Top_acc2 = Val(data_row2("taa08"))

            bank2_acc = Modify_table(card_acc2)
            bank2_acc = Modify_table(bank2_acc)
            bank2_acc = Modify_table(bank2_acc)

            bank2_Commission = Modify_table(per_acc2)
            bank2_Commission = Modify_table(bank2_Commission)
            bank2_Commission = Modify_table(bank2_Commission)

        End If
    End Sub
    ''' <summary>
    ''' Same lookup for slot three; an empty selection zeroes TextBox27 and clears TextBox26.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged
        If ComboBox17.Text.Trim = "" Then
            ar_card3 = ""
            en_card3 = ""

            TextBox27.Text = "0"
            TextBox26.Text = ""

            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox17.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ar_card3 = data_row2("taa03")


            en_card3 = data_row2("taa04")

            per_bank3 = data_row2("taa05")
            card_acc3 = data_row2("taa06")
            per_acc3 = data_row2("taa07")
            Top_acc3 = Val(data_row2("taa08"))

            bank3_acc = Modify_table(card_acc3)
            bank3_acc = Modify_table(bank3_acc)
            bank3_acc = Modify_table(bank3_acc)

            bank3_Commission = Modify_table(per_acc3)
            bank3_Commission = Modify_table(bank3_Commission)
            bank3_Commission = Modify_table(bank3_Commission)

        End If
    End Sub
    ''' <summary>
    ''' Set only by Process6_Exited, and read by Button12 to decide whether to confirm and continue.
    ''' </summary>
    Private save_failed As Boolean
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' invoice_id has to be set first, because the save below writes it into every inserted
        ' row.
        invoice_id = ToolStripTextBox1.Text.Trim
        Process6_Exited(sender, e)
        If save_failed Then Exit Sub

        MsgBox("لقد تم حفظ طلب الشراء الحال بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        ' Reached only after a save that raised no exception.
        Button9_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Also handles Process6's Exited event. lstv103 chooses ListView3 or ListView2, and each
    ''' checked row becomes one Insert_record30 call into libraa07. Any other lstv103 value inserts
    ''' nothing and still counts as success. An exception stops the loop, and rows inserted before
    ''' it are not undone here.
    ''' </summary>
    Private Sub Process6_Exited(sender As Object, e As EventArgs) Handles Process6.Exited

        Try
            save_failed = False

            ' Every row of this save gets the same date text, in yyyy/MM/dd form.
            Dim date_iss1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Dim code_mat, unit_mat, qty_mat, price_mat, sanf_mat, maxz_mat, rkm_bar, typ_mat, avz_ps_mat, smo_mkzn_mat As String
            Dim t242_mkzn As String
            ' ListView3 rows are read up to subitem 15, so each checked row needs at least 16
            ' subitems or the index throws.
            If lstv103 = 3 Then


                For i = 0 To CInt(ListView3.Items.Count - 1)


                    If ListView3.Items(i).Checked Then

                        code_mat = ListView3.Items(i).SubItems(1).Text.Trim

                        unit_mat = ListView3.Items(i).SubItems(2).Text.Trim

                        qty_mat = ListView3.Items(i).SubItems(9).Text.Trim

                        price_mat = ListView3.Items(i).SubItems(5).Text.Trim

                        sanf_mat = ListView3.Items(i).SubItems(3).Text.Trim

                        maxz_mat = ListView3.Items(i).SubItems(4).Text.Trim

                        rkm_bar = ListView3.Items(i).SubItems(12).Text.Trim

                        smo_mkzn_mat = ListView3.Items(i).SubItems(7).Text.Trim

                        t242_mkzn = ListView3.Items(i).SubItems(8).Text.Trim

                        typ_mat = ListView3.Items(i).SubItems(13).Text.Trim

                        avz_ps_mat = ListView3.Items(i).SubItems(15).Text.Trim

                        ' The remaining arguments are constants: "1" in two places and empty
                        ' strings for the trailing fields.
                        Insert_record30("libraa07", "1", date_iss1, invoice_id, code_mat, unit_mat, ToolStripComboBox2.Text, ComboBox2.Text, ToolStripLabel3.Text, qty_mat, price_mat, sanf_mat, maxz_mat, rkm_bar, smo_mkzn_mat, t242_mkzn, avz_ps_mat, "1", typ_mat, "", "", "", "", "", "", "", "", "", "", "", "")

                    End If
                Next
            ElseIf lstv103 = 2 Then

                ' ListView2 rows are read up to subitem 8, so they need at least 9 subitems. The
                ' fields ListView3 supplies at subitems 12, 7 and 15 are sent as empty strings
                ' here.
                For i = 0 To CInt(ListView2.Items.Count - 1)


                    If ListView2.Items(i).Checked Then

                        code_mat = ListView2.Items(i).SubItems(1).Text.Trim

                        unit_mat = ListView2.Items(i).SubItems(2).Text.Trim

                        qty_mat = ListView2.Items(i).SubItems(3).Text.Trim

                        price_mat = ListView2.Items(i).SubItems(4).Text.Trim

                        sanf_mat = ListView2.Items(i).SubItems(5).Text.Trim

                        maxz_mat = ListView2.Items(i).SubItems(8).Text.Trim

                        t242_mkzn = ListView2.Items(i).SubItems(6).Text.Trim

                        typ_mat = ListView2.Items(i).SubItems(7).Text.Trim


                        Insert_record30("libraa07", "1", date_iss1, invoice_id, code_mat, unit_mat, ToolStripComboBox2.Text, ComboBox2.Text, ToolStripLabel3.Text, qty_mat, price_mat, sanf_mat, maxz_mat, "", "", t242_mkzn, "", "1", typ_mat, "", "", "", "", "", "", "", "", "", "", "", "")


                    End If
                Next
            End If




        Catch ex As Exception
            save_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4363")
        End Try


    End Sub
    ''' <summary>
    ''' Lod_c12 runs whether or not a drarador026 row matched.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try


            ' This fills ToolStripComboBox4 from drarador026, and ToolStripComboBox4's handler does
            ' the reverse lookup.
            query13 = "select * from drarador026 where taa01=@taa01 "

            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", ToolStripComboBox2.Text)

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                ' As in the other lookups, the last matching row wins.
                data_row13 = data_set13.Tables(0).Rows(kk13)



                ToolStripComboBox4.Text = data_row13("taa02")

            End If


            Lod_c12()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4164")
        End Try
    End Sub
    Private Sub ToolStripComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        Try
            ' Does not call Lod_c12; only ToolStripComboBox2's handler does.
            query13 = "select * from drarador026 where taa02=@taa02 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa02", ToolStripComboBox4.Text)

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)

                ToolStripComboBox2.Text = data_row13("taa01")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4163")
        End Try
    End Sub

    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        ' While dooo_103 is 2 both steps are skipped. Otherwise each add passes the whole grid to
        ' both calls, not just the new rows.
        If dooo_103 <> 2 Then
            Coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        End If
    End Sub



End Class
