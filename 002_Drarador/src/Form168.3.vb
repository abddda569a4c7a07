' Saves and loads support-report cards held in the drarador34 table for a Windows form. The save
' handler checks the fee and technician fields and asks for confirmation. It then turns the
' pickers, check boxes and radio buttons into the shared values dtt1, rte2, rch1 and the rest, and
' only afterwards calls saave for a new card (boi = "n") or updatee for the loaded one (boi =
' "o"), since both read those values. saave and updatee pass the form's fields by position to
' insert_record001, and updatee deletes the old row first so the card keeps its number. After
' either path, the libraa03 row matching TextBox5 gets its taa23 set from ComboBox1, one of smms,
' smms2 or smms3 runs, and lod_card refills or clears the controls from a single row and sets boi
' to "o".
Imports System.Data.SqlClient

Partial Public Class Form168
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try


            ' Val reads leading digits and gives 0 for text it cannot read, so with CheckBox1
            ' checked the values "50", "" and "abc" are all refused and "51" passes.
            If Val(TextBox12.Text.Trim()) <= 50 And CheckBox1.Checked = True Then
                MsgBox("لايمكن حفظ تقرير مأجور بقيمة أصغر من الحد الادنى", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If


            ' A save is refused until a support technician is entered, and focus moves to
            ' ComboBox3 so it can be filled in.
            If ComboBox3.Text.Trim() = "" Then
                MsgBox("يجب ادخال اسم فني الدعم الفني", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox3.Select()
                ComboBox3.Focus()
                Exit Sub
            End If


            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then


                ' A picker set to Now is used only to format the moment of saving: save_d as
                ' yyyy/MM/dd and save_t as 24-hour HH:mm.
                Dim asd22 As New DateTimePicker()
                asd22.Value = Now()
                dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                dtt4 = Format(DateTimePicker4.Value, "yyyy/MM/dd")


                ' DateTimePicker2 and DateTimePicker3 are stored as 12-hour times with AM/PM, so
                ' half past two in the afternoon gives "02:30 PM", while rte4 uses the 24-hour
                ' "14:30". lod_card later feeds the stored rte2 and rte3 text back into the
                ' pickers.
                rte2 = DateTimePicker2.Value.ToString("hh:mm tt")
                rte3 = DateTimePicker3.Value.ToString("hh:mm tt")
                rte4 = DateTimePicker4.Value.ToString("HH:mm")

                save_d = Format(asd22.Value, "yyyy/MM/dd")
                save_t = asd22.Value.ToString("HH:mm")
                ' The first checked box wins, in this order, so with CheckBox1 and CheckBox3 both
                ' checked rch1 becomes "1". If none is checked, rch1 keeps whatever it held
                ' before, and lod_card maps taa16 back with the same codes.
                If CheckBox1.Checked = True Then
                    rch1 = "1"
                ElseIf CheckBox4.Checked = True Then
                    rch1 = "2"
                ElseIf CheckBox2.Checked = True Then
                    rch1 = "3"
                ElseIf CheckBox3.Checked = True Then
                    rch1 = "4"
                ElseIf CheckBox5.Checked = True Then
                    rch1 = "5"
                ElseIf CheckBox6.Checked = True Then
                    rch1 = "6"
                End If


                ' Same first-wins rule for rbh1, which lod_card reads back from taa17.
                If RadioButton1.Checked = True Then
                    rbh1 = "1"
                ElseIf RadioButton2.Checked = True Then
                    rbh1 = "2"
                ElseIf RadioButton3.Checked = True Then
                    rbh1 = "3"
                ElseIf RadioButton4.Checked = True Then
                    rbh1 = "4"
                End If


                ' The "n" path inserts the card under a new number and the "o" path rewrites the
                ' loaded one; any other value of boi saves nothing.
                If boi = "n" Then
                    If uc186 <> "1" Then
                        MsgBox("عذرا انت لا تملك صلاحية حفظ تقرير دعم فني جديد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If


                    saave()
                    ' The libraa03 row whose taa01 equals the number in TextBox5 gets taa23 "2"
                    ' when ComboBox1 shows the closed-report text and "1" otherwise. Val turns
                    ' "17" into 17, which reaches update_record1 as the string "17".
                    If ComboBox1.Text = "تقرير مغلق" Then

                        update_record1("libraa03", "taa23", "2", "taa01", Val(TextBox5.Text.Trim()))
                    Else

                        update_record1("libraa03", "taa23", "1", "taa01", Val(TextBox5.Text.Trim()))

                    End If


                    ' Only one helper runs, with CheckBox3 checked before CheckBox5 and every
                    ' other case falling to smms.
                    If CheckBox3.Checked = True Then
                        smms2()

                    ElseIf CheckBox5.Checked = True Then
                        smms3()
                    Else
                        smms()
                    End If
                    ' ToolStripButton1_Click is called only after a new card, not after an edit.
                    ToolStripButton1_Click(sender, e)


                ElseIf boi = "o" Then


                    ' bba comes from lod_card's loaded number; when it is 0 or less nothing is
                    ' saved and no message is shown.
                    If bba > 0 Then


                        If uc187 <> "1" Then
                            MsgBox("عذرا انت لا تملك صلاحية تعديل تقرير دعم فني", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        End If

                        ' The row is rewritten and then the card named in ToolStripTextBox1 is
                        ' reloaded, so the controls show what was stored and boi stays "o".
                        updatee(bba)
                        lod_card(Val(ToolStripTextBox1.Text.Trim()))

                        If ComboBox1.Text = "تقرير مغلق" Then

                            update_record1("libraa03", "taa23", "2", "taa01", Val(TextBox5.Text.Trim()))
                        Else

                            update_record1("libraa03", "taa23", "1", "taa01", Val(TextBox5.Text.Trim()))


                        End If

                        If CheckBox3.Checked = True Then
                            smms2()
                        ElseIf CheckBox5.Checked = True Then
                            smms3()
                        Else
                            smms()
                        End If

                    End If


                End If
            End If

        Catch ex As Exception
            ' Each helper opens its own connection. A failed insert is shown and rethrown, so the
            ' steps after it are skipped; steps already finished stay in the database.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub


    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        ' oCmd is a shared field replaced on every call; only its Connection is used, while the
        ' query itself runs through upp2.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Try
            oCmd.Connection.Open()



            Dim up2 As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"

            Dim upp2 As New SqlCommand(up2, oCmd.Connection)
            upp2.Parameters.AddWithValue("@t2", If(t2, ""))
            upp2.Parameters.AddWithValue("@t4", If(t4, ""))
            upp2.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4125")
        Finally
            ' Closing in Finally releases the connection after a failed open or query as well.
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' The next id is the highest taa01 plus one, or 1 when drarador34 is empty. Example: top row 41
    ''' gives 42.
    ''' </summary>
    Sub saave()

        ' Only the top row by taa01 is fetched, so kk2 is 0 when the table has rows and -1 when it
        ' is empty.
        strSQL2 = "select top 1 * from drarador34 order by taa01 DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Dim kl As String
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ' kl is a String: Val gives 41, stored as "41", and kl + 1 converts it back to a
            ' number, giving "42".
            kl = Val(data_row2("taa01"))
            kl = kl + 1
        Else
            kl = 1
        End If

        ' Arguments reach insert_record001 by position, and lod_card reads the same positions back
        ' by column name: the second value, ToolStripLabel4, returns from taa02, and rch1 in
        ' sixteenth place returns from taa16. Position 38 is empty for a new card, while updatee
        ' puts user_name there.
        insert_record001("drarador34", kl, ToolStripLabel4.Text, TextBox5.Text.Trim(), TextBox11.Text.Trim(), TextBox1.Text.Trim(), TextBox3.Text.Trim(), dtt1, rte2, TextBox2.Text.Trim(), Label71.Text, Label15.Text, Label16.Text, Label18.Text, Label26.Text, TextBox6.Text.Trim(), rch1, rbh1, dtt4, rte3, Val(TextBox10.Text.Trim()), TextBox8.Text.Trim(), TextBox7.Text.Trim(), TextBox9.Text.Trim, Label44.Text, Label22.Text, TextBox12.Text.Trim(), TextBox13.Text.Trim(), ComboBox1.Text, TextBox14.Text.Trim(), Label38.Text, Label34.Text, ComboBox3.Text, Val(TextBox15.Text.Trim()), ComboBox2.Text, save_t, save_d, rte4, "", Label20.Text, Label48.Text, TextBox17.Text.Trim(), Label53.Text, TextBox18.Text.Trim(), TextBox19.Text.Trim(), Val(Label51.Text), "", "", "", "", "")

        ' Reached only when the insert did not throw.
        MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

    End Sub
    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim ocmd2 As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim pnames As New List(Of String)
            For i As Integer = 0 To vals.Length - 1
                pnames.Add("@p" & (i + 1))
                ocmd2.Parameters.AddWithValue("@p" & (i + 1), If(vals(i), ""))
            Next
            ' For drarador34 the text becomes "insert into drarador34 values ( @p1,@p2,…,@p50)".
            ocmd2.CommandText = "insert into " & table_name & " values ( " & String.Join(",", pnames) & ")"
            ocmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Replaces row t1 by deleting it and inserting the current form values under the same number;
    ''' an Integer t1 of 42 reaches both helpers as "42". The values match saave's except the
    ''' thirty-eighth, which carries user_name.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        ' A failed delete is shown but not rethrown, so the insert is still attempted.
        delet_record1("drarador34", "taa01", t1)


        insert_record001("drarador34", t1, ToolStripLabel4.Text, TextBox5.Text.Trim(), TextBox11.Text.Trim(), TextBox1.Text.Trim(), TextBox3.Text.Trim(), dtt1, rte2, TextBox2.Text.Trim(), Label71.Text, Label15.Text, Label16.Text, Label18.Text, Label26.Text, TextBox6.Text.Trim(), rch1, rbh1, dtt4, rte3, Val(TextBox10.Text.Trim()), TextBox8.Text.Trim(), TextBox7.Text.Trim(), TextBox9.Text.Trim, Label44.Text, Label22.Text, TextBox12.Text.Trim(), TextBox13.Text.Trim(), ComboBox1.Text, TextBox14.Text.Trim(), Label38.Text, Label34.Text, ComboBox3.Text, Val(TextBox15.Text.Trim()), ComboBox2.Text, save_t, save_d, rte4, user_name, Label20.Text, Label48.Text, TextBox17.Text.Trim(), Label53.Text, TextBox18.Text.Trim(), TextBox19.Text.Trim(), Val(Label51.Text), "", "", "", "", "")


        MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")


    End Sub

    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Only the value is a parameter, as in "delete from drarador34 where taa01 = @t2"; a
        ' number with no row deletes nothing and raises no error.
        Dim asr8 As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim asr9 As New SqlCommand(asr8, oCmd.Connection)
        asr9.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            asr9.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Fills the form from row t1 of drarador34, or, when no such row exists, clears it for a new
    ''' card numbered t1.
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)

        Try

            ' Numbers below 1 are treated as 1, so 0 or -5 loads card 1.
            If t1 <= 0 Then
                t1 = 1
            End If
            ' boi becomes "o" even when no row is found, so saving a card cleared here goes
            ' through updatee: the delete removes nothing and the insert stores the card under t1.
            boi = "o"

            strSQL3 = "select * from drarador34 where taa01 = '" & t1 & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = Val(data_row3("taa01"))
                ' bba is the number the save handler later tests and passes to updatee.
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row3("taa02")
                ToolStripLabel9.Text = data_row3("taa38")

                ToolStripLabel5.Visible = False
                ' Stored times that the pickers cannot parse are reported here without stopping
                ' the rest of the load.
                Try
                    Dim st222 As String = data_row3("taa08")
                    Dim st223 As String = data_row3("taa19")

                    DateTimePicker2.Text = st222
                    DateTimePicker3.Text = st223
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4438")
                End Try
                DateTimePicker1.Text = data_row3("taa07")
                DateTimePicker4.Text = data_row3("taa18")
                TextBox5.Text = data_row3("taa03")

                TextBox11.Text = data_row3("taa04")
                dooo1 = "1"
                TextBox3.Text = data_row3("taa06")
                dooo1 = "1"
                TextBox1.Text = data_row3("taa05")
                TextBox2.Text = data_row3("taa09")
                Label71.Text = data_row3("taa10")
                Label15.Text = data_row3("taa11")
                Label16.Text = data_row3("taa12")
                ' taa14 drives the contract display: the open-contract text shows green and
                ' enables CheckBox4, CheckBox2 and CheckBox5, while the ended-contract text shows
                ' red and clears and disables them. Any other value leaves Label18 and Label26 as
                ' they were.
                If data_row3("taa14") = "عقد مفتوح" Then
                    Label18.Text = data_row3("taa13")
                    Label26.Text = data_row3("taa14")
                    Label18.ForeColor = Color.DarkGreen
                    Label26.ForeColor = Color.DarkGreen
                    CheckBox4.Enabled = True
                    CheckBox2.Enabled = True
                    CheckBox5.Enabled = True
                ElseIf data_row3("taa14") = "عقد منتهي" Then
                    Label18.Text = data_row3("taa13")
                    Label26.Text = data_row3("taa14")
                    Label18.ForeColor = Color.Red
                    Label26.ForeColor = Color.Red
                    CheckBox4.Checked = False
                    CheckBox4.Enabled = False
                    CheckBox2.Checked = False
                    CheckBox2.Enabled = False

                    CheckBox5.Checked = False
                    CheckBox5.Enabled = False


                End If
                Label38.Text = data_row3("taa30")
                Label34.Text = data_row3("taa31")
                TextBox6.Text = data_row3("taa15")

                ' Same codes as rch1 in the save handler.
                If data_row3("taa16") = "1" Then
                    CheckBox1.Checked = True

                ElseIf data_row3("taa16") = "2" Then
                    CheckBox4.Checked = True
                ElseIf data_row3("taa16") = "3" Then
                    CheckBox2.Checked = True
                ElseIf data_row3("taa16") = "4" Then
                    CheckBox3.Checked = True
                ElseIf data_row3("taa16") = "5" Then
                    CheckBox5.Checked = True
                ElseIf data_row3("taa16") = "6" Then
                    CheckBox6.Checked = True
                End If

                ' Same codes as rbh1 in the save handler.
                If data_row3("taa17") = "1" Then
                    RadioButton1.Checked = True

                ElseIf data_row3("taa17") = "2" Then
                    RadioButton2.Checked = True
                ElseIf data_row3("taa17") = "3" Then
                    RadioButton3.Checked = True
                ElseIf data_row3("taa17") = "4" Then
                    RadioButton4.Checked = True
                End If
                TextBox10.Text = data_row3("taa20")
                TextBox8.Text = data_row3("taa21")
                TextBox7.Text = data_row3("taa22")
                TextBox9.Text = data_row3("taa23")


                Label22.Text = data_row3("taa25")
                ComboBox1.Text = data_row3("taa28")
                TextBox14.Text = data_row3("taa29")
                TextBox12.Text = data_row3("taa26")
                TextBox14.Text = data_row3("taa29")
                ComboBox3.Text = data_row3("taa32")
                TextBox15.Text = data_row3("taa33")
                ' An empty taa34 rebuilds ComboBox2's three contact choices; otherwise only its
                ' text is set and its list stays as it was.
                If data_row3("taa34") = "" Then
                    ComboBox2.Items.Clear()

                    ComboBox2.Text = ""
                    ComboBox2.Items.Add("هاتف الدعم الفني")
                    ComboBox2.Items.Add("جوال الفني")
                    ComboBox2.Items.Add("بريد الالكتروني")
                Else
                    ComboBox2.Text = data_row3("taa34")
                End If
                Label20.Text = data_row3("taa39")


                TextBox13.Text = data_row3("taa27")

                Label48.Text = data_row3("taa40")
                TextBox17.Text = data_row3("taa41")


                Label53.Text = data_row3("taa42")
                TextBox18.Text = data_row3("taa43")
                TextBox19.Text = data_row3("taa44")


                Label51.Text = data_row3("taa45")
                Label70.Text = data_row3("taa46")

            Else
                ' With no row, the number is kept so the next save stores the card under it, and
                ' ToolStripLabel4 gets user_name, which saave writes as the second value.
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel9.Text = ""
                ToolStripLabel5.Visible = True

                DateTimePicker1.Value = Now()


                DateTimePicker2.Value = Now()
                DateTimePicker3.Value = Now()
                DateTimePicker4.Value = Now()

                TextBox11.Text = ""
                TextBox5.Text = ""
                TextBox1.Text = ""
                TextBox3.Text = ""
                TextBox2.Text = ""
                Label71.Text = ""
                Label15.Text = ""
                Label16.Text = ""

                Label18.Text = ""

                Label26.Text = ""


                Label34.Text = ""
                Label38.Text = ""
                TextBox6.Text = ""
                ' These defaults leave CheckBox1 checked and TextBox12 at "0", so a save is
                ' refused by the handler's first check until TextBox12 is raised above 50 or
                ' another box is chosen.
                CheckBox1.Checked = True

                RadioButton1.Checked = True
                TextBox10.Text = "0"
                TextBox8.Text = ""
                TextBox7.Text = ""
                TextBox9.Text = ""

                TextBox14.Text = ""
                ComboBox1.Text = "تقرير مغلق"
                Label20.Text = ""
                TextBox12.Text = "0"

                ComboBox3.Text = ""
                TextBox15.Text = ""
                ComboBox2.Items.Clear()

                ComboBox2.Text = ""
                ComboBox2.Items.Add("هاتف الدعم الفني")
                ComboBox2.Items.Add("جوال الفني")
                ComboBox2.Items.Add("بريد الالكتروني")

                Label20.Text = ""
                TextBox13.Text = ""

                Label48.Text = ""
                TextBox17.Text = ""


                Label53.Text = ""
                TextBox18.Text = ""
                TextBox19.Text = ""


                Label51.Text = ""
                Label70.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub
End Class
