' Holds Form62's routines for changing a unit or material value across database rows, stripping
' punctuation from names, checking and saving the material entry form, and storing or deleting the
' DataGridView5 rows. The update routines share one pattern: they select the matching rows, then
' pass each row's serial to update_record6 one row at a time while ProgressBar1 follows Sppr and
' ppr. The adapter, data set, row, count and serial are variables declared outside these methods,
' so each call overwrites what the previous one left. save_mat runs its checks in a fixed order
' and cleans the name with chek_name. It then fills default fields and calls sav_m for a new
' material or up_m for an existing one, depending on selected_mat.
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    '*********************
    Public Sub up_unet_file(name_com As String, col As String, old_untt As String, new_untt As String, namedd_i As String)
        Try

            Dim name_t As String
            ' The name goes through Modify_table three times in a row, each call taking the
            ' previous result. The third result is the table that is searched and updated.
            name_t = Modify_table(name_com)
            name_t = Modify_table(name_t)
            name_t = Modify_table(name_t)

            ' Only rows of the given material whose chosen column holds the old value are
            ' selected. Table and column names are joined into the SQL text because parameters
            ' carry only values. Both values are bound as parameters, and If(x, "") turns Nothing
            ' into an empty string so the comparison still runs.
            strSQL9 = "select * from " + name_t + " where material = @material and " + col + " = @old_untt "

            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@material", If(namedd_i, ""))
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_untt", If(old_untt, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)

            ' kk9 is the last row index. With 3 rows it is 2 and the loop runs for 0, 1 and 2;
            ' with no rows it is -1 and the loop body never runs.
            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ' The selected rows must have a serial column, because every update is keyed on
                ' it.
                ser = data_row9.Item("serial")

                ' Each row goes to update_record6 separately, keyed on its own serial, instead of
                ' through one statement for the whole set.
                update_record6(name_t, col, new_untt, "serial", ser)
                ' Sppr receives the current and last index, and the bar then takes ppr, so the bar
                ' tracks how far the loop has got toward kk9.
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            ' A failure in the select or in an update stops the loop at that row and only shows
            ' the message. Updates already made for earlier rows are not undone here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4270")
        End Try
    End Sub
    '***********************
    Public Sub up_unet_file2(name_com As String, col As String, old_untt As String, new_untt As String, namedd_i As String)
        Try

            Dim name_t As String
            name_t = Modify_table(name_com)
            name_t = Modify_table(name_t)
            name_t = Modify_table(name_t)

            ' Unlike up_unet_file, there is no material filter, so every row in the table whose
            ' column holds the old value is changed.
            strSQL9 = "select * from " + name_t + " where " + col + " = @old_untt "

            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_untt", If(old_untt, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)

            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")

                update_record6(name_t, col, new_untt, "serial", ser)
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4417")
        End Try
    End Sub
    '********************************
    Public Sub up_unet_file1(table_nam As String, cod_colm_name As String, unet_colm_name As String, old_untt As String, new_untt As String, cod_num As String)
        Try
            ' The table name is used as passed, without Modify_table, and the caller names both
            ' the code column and the unit column. Only rows matching both the code and the old
            ' unit are selected.
            strSQL9 = "select * from " + table_nam + " where " + cod_colm_name + " = @cod_num and " + unet_colm_name + " = @old_untt "

            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@cod_num", If(cod_num, ""))
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_untt", If(old_untt, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)

            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")

                ' The write targets the unit column only; the code column just narrows the
                ' selection.
                update_record6(table_nam, unet_colm_name, new_untt, "serial", ser)
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            ' This message code is the same as in up_unet_file, so the title alone does not tell
            ' which of the two failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4270")
        End Try
    End Sub
    '***************
    Public Sub update_mat_treetable1(mat_t_name As String, old_name As String, old_num1 As String, old_unt1 As String, old_num2 As String, old_unt2 As String, old_num3 As String, old_unt3 As String, new_name As String, new_num1 As String, new_unt1 As String, new_num2 As String, new_unt2 As String, new_num3 As String, new_unt3 As String)

        Try
            Dim table_name As String = mat_t_name
            ' Serials already rewritten are tracked separately for the mat8 and unite passes,
            ' because each list guards only its own column.
            Dim done_mat8 As New System.Collections.Generic.List(Of String)
            Dim done_unite As New System.Collections.Generic.List(Of String)

            ' The material rename runs first and on its own. The later passes filter only on mat8
            ' or unite, so they touch every row in the table holding the old value, whatever its
            ' material.
            strSQL9 = "select * from " + table_name + " where material = @old_value "
            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_value", If(old_name, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)
            kk9 = data_set9.Tables(0).Rows.Count - 1

            ' Each pass selects again after the previous pass has written. Rows already changed in
            ' an earlier mat8 or unite pass are skipped by later passes on the same column, so
            ' each row keeps the value of its first matching pass.
            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")
                update_record6(table_name, "material", new_name, "serial", ser)
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next

            strSQL9 = "select * from " + table_name + " where mat8 = @old_value "
            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_value", If(old_num1, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)
            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")
                update_record6(table_name, "mat8", new_num1, "serial", ser)
                ' Recording the serial here makes the second and third mat8 passes leave this row
                ' alone.
                done_mat8.Add(data_row9.Item("serial").ToString)
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next

            strSQL9 = "select * from " + table_name + " where unite = @old_value "
            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_value", If(old_unt1, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)
            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")
                update_record6(table_name, "unite", new_unt1, "serial", ser)
                done_unite.Add(data_row9.Item("serial").ToString)
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next

            strSQL9 = "select * from " + table_name + " where mat8 = @old_value "
            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_value", If(old_num2, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)
            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")
                ' Example: old_num1 A becomes new_num1 B, then old_num2 B becomes new_num2 C. A
                ' row that held A becomes B in the first pass and is selected again here because
                ' it now holds B. Its serial is in done_mat8, so it stays B instead of becoming C.
                If Not done_mat8.Contains(data_row9.Item("serial").ToString) Then
                    update_record6(table_name, "mat8", new_num2, "serial", ser)
                    done_mat8.Add(data_row9.Item("serial").ToString)
                End If
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next
            '*********
            strSQL9 = "select * from " + table_name + " where unite = @old_value "
            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_value", If(old_unt2, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)
            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")
                ' The same guard applies to unite: a row already set from old_unt1 is not
                ' rewritten even when new_unt1 equals old_unt2.
                If Not done_unite.Contains(data_row9.Item("serial").ToString) Then
                    update_record6(table_name, "unite", new_unt2, "serial", ser)
                    done_unite.Add(data_row9.Item("serial").ToString)
                End If
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next

            strSQL9 = "select * from " + table_name + " where mat8 = @old_value "
            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_value", If(old_num3, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)
            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")
                ' The third pass only checks the list and does not add to it, since no later mat8
                ' pass reads it.
                If Not done_mat8.Contains(data_row9.Item("serial").ToString) Then
                    update_record6(table_name, "mat8", new_num3, "serial", ser)
                End If
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next
            '***********
            strSQL9 = "select * from " + table_name + " where unite = @old_value "
            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            data_adapter9.SelectCommand.Parameters.AddWithValue("@old_value", If(old_unt3, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)
            kk9 = data_set9.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk9
                data_row9 = data_set9.Tables(0).Rows(i)

                ser = data_row9.Item("serial")
                If Not done_unite.Contains(data_row9.Item("serial").ToString) Then
                    update_record6(table_name, "unite", new_unt3, "serial", ser)
                End If
                Sppr(i, kk9)
                Me.ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            ' An exception ends the remaining passes, and passes already finished keep their
            ' writes.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2486")
        End Try
    End Sub
    '*************************************
    Public Function chek_name(t1 As String)

        Try
            ' An empty input leaves the function at once without setting a result, so it returns
            ' Nothing. A caller assigning that to a TextBox gets an empty box.
            If t1 = "" Then
                Exit Function
            Else
                Dim d, d44 As String
                For i As Integer = 0 To t1.Length - 1
                    d = t1.Substring(i, 1)
                    ' Each character is kept unless it is one of the listed punctuation marks,
                    ' brackets, quotes or math signs, or their Arabic forms. Example: "Pen, [red]"
                    ' becomes "Pen red".
                    If d <> ";" And d <> "’" And d <> "," And d <> "؟" And d <> ":" And d <> "<" And d <> ">" And d <> "{" And d <> "}" And d <> "]" And d <> "[" And d <> "؛" And d <> "×" And d <> "÷" And d <> "‘" And d <> "'" Then
                        ' d44 starts as Nothing, and string + treats that as empty, so the first
                        ' kept character starts the result. If every character is removed, d44
                        ' stays Nothing.
                        d44 = d44 + d
                    End If
                Next
                chek_name = d44
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4443")
        End Try
    End Function
    '************************************************
    '************************************************
    '*************************************************
    Public Sub save_mat()
        Try
            ' This comparison runs before chek_name does, so a name that equals the code only
            ' after its punctuation is removed still passes.
            If TextBox19.Text.Trim = TextBox18.Text.Trim Then
                MsgBox("عذراً لايمكن استخدام اسم مادة مطابق لرمز المادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' A service item (RadioButton3) must have a revenue account in TextBox4. When it has
            ' one and TextBox56 is blank, the expense account defaults to the same value.
            If RadioButton3.Checked = True And TextBox4.Text.Trim = "" Then
                ' close_lan picks the message language: 1 and 3 show Arabic, 2 shows English. Any
                ' other value shows nothing, but the save still stops.
                If close_lan = "1" Then
                    MsgBox("الرجاء ادخال اسم حساب ايرادات للمادة الخدمية", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter revenues account name for service item", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء ادخال اسم حساب الايرادات للمادة الخدمية", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            ElseIf RadioButton3.Checked = True And TextBox4.Text.Trim <> "" And TextBox56.Text.Trim = "" Then
                TextBox56.Text = TextBox4.Text.Trim
            End If

            If RadioButton3.Checked = True And TextBox56.Text.Trim = "" Then
                If close_lan = "1" Then
                    MsgBox("الرجاء ادخال اسم حساب مصروفات للمادة الخدمية", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter expense account name for service item", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء ادخال اسم حساب مصروفات للمادة الخدمية", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End If

            ' A unit name of exactly "0" is rejected.
            If Me.ComboBox1.Text.Trim = "0" Then
                MsgBox("لقد قمت بادخال اسم وحدة خطأ الرجاء التاكد", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' The name is cleaned before the empty-name check below. A name made only of removed
            ' characters ends up blank and is refused there.
            TextBox18.Text = chek_name(TextBox18.Text.Trim)

            ' Only the first failed check in this ElseIf chain is reported, and the save goes no
            ' further.
            If Me.ComboBox7.Text.Trim = "" Then
                If close_lan = "1" Then
                    MsgBox("الرجاء إدخال حساب بضاعة آخر مدة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter account for the last goods", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء إدخال حساب بضاعة آخر مدة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Me.ComboBox7.Select()
                Me.ComboBox7.Focus()
            ElseIf Me.TextBox19.Text.Trim = "" Then
                If close_lan = "1" Then
                    MsgBox("الرجاء كتابة رمز للمادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please type the code material", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء كتابة رمز للمادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If

                Me.TextBox1.Select()
                Me.TextBox1.Focus()
            ElseIf Me.TextBox18.Text.Trim = "" Then
                If close_lan = "1" Then
                    MsgBox("الرجاء كتابة اسم للمادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please type the name of the material", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء كتابة اسم للمادة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Me.TextBox2.Select()
                Me.TextBox2.Focus()
            Else
                If Me.TextBox57.Text = "" Then
                    Me.TextBox57.Text = Me.TextBox18.Text.Trim
                ElseIf Me.TextBox18.Text = "" Then
                    Me.TextBox18.Text = Me.TextBox57.Text.Trim
                End If

                ' ComboBox9 and ComboBox1 fill each other: whichever is blank copies the other.
                ' When both are blank, both stay blank.
                If Me.ComboBox9.Text.Trim() = "" Then
                    Me.ComboBox9.Text = Me.ComboBox1.Text.Trim
                ElseIf Me.ComboBox1.Text.Trim() = "" Then
                    Me.ComboBox1.Text = Me.ComboBox9.Text.Trim
                End If

                ' Val reads the leading number and drops the rest, so "12abc" becomes 12 and
                ' non-numeric text becomes 0. The box therefore always holds a number.
                TextBox28.Text = Val(TextBox28.Text.Trim)
                '******************
                mt_sfr = Val(TextBox29.Text.Trim)
                ' Negative values are clamped to zero, because Val keeps the sign and "-5" would
                ' otherwise pass through.
                If mt_sfr < 0 Then
                    mt_sfr = 0
                End If
                '******************
                If CheckBox6.Checked = True Then
                    r_ch6 = 1
                Else
                    r_ch6 = 0
                End If
                '***************
                en_mcom = Me.TextBox18.Text.Trim + " " + TextBox57.Text.Trim + " " + Me.TextBox19.Text.Trim + " " + Me.TextBox21.Text.Trim + " " + Me.TextBox17.Text.Trim
                ' en_mcom joins the name, TextBox57, code, TextBox21 and TextBox17 with single
                ' spaces. Trim only clears the ends, so blank middle fields leave doubled spaces.
                ' For example, "Pen", "", "P1", "", "" gives "Pen  P1".
                en_mcom = en_mcom.Trim
                '*********
                If CheckBox9.Checked = True Then
                    cc9 = 1
                Else
                    cc9 = ""
                End If

                ' An empty selected_mat means a new material, and sav_m is called after
                ' confirmation. Otherwise the edit path runs, which needs a nonzero umatu and a
                ' confirmation before up_m.
                If selected_mat = "" Then
                    ' For a close_lan value other than 1, 2 or 3, no prompt appears and sav_m runs
                    ' directly.
                    If close_lan = "1" Or close_lan = "3" Then
                        If MessageBox.Show("هل تريد اضافة مادة جديدة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Do you want to add a new item ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    End If
                    Call sav_m()
                    '**************************************
                ElseIf selected_mat <> "" Then
                    If umatu = 0 Then
                        If close_lan = "1" Then
                            MsgBox("عذراً أنت لاتملك صلاحية التعديل", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Sorry you do not have permission to modify this", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "Warning")
                        ElseIf close_lan = "3" Then
                            MsgBox("عذراً أنت لاتملك صلاحية التعديل", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End If
                        Exit Sub
                    End If
                    ' This confirmation is shown in Arabic whatever close_lan is.
                    If MessageBox.Show("هل تريد تعديل معلومات المادة الحالية بالتاكيد؟ ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Call up_m()
                End If

                ' This is reached after either sav_m or up_m returns without an exception.
                ' TextBox42 is then passed to update_record16 as bas680 for basics2, and pr_photo
                ' is called.
                bas680 = TextBox42.Text.Trim
                update_record16("basics2", "bas680", bas680)
                Call pr_photo()
            End If

        Catch ex As Exception
            ' Any exception in the checks or in sav_m or up_m ends the save here, so the bas680
            ' update and pr_photo are skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1656")
        End Try
    End Sub
    '**********************************************************************
    Public Sub delete_sub_bar(t1 As String)
        Try

            ' Passes the libraa14 table, the taa02 column and t1 to delet_record10.
            delet_record10("libraa14", "taa02", t1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4613")
        End Try
    End Sub
    '*********************************************************************************
    Public Sub seve_sub_bar()
        Try
            ' lap_datagridveiw5 runs before the loop, which then uses cr11 as the last
            ' DataGridView5 row index. For every row to be stored, cr11 must hold the row count
            ' minus one.
            Call lap_datagridveiw5()

            For i As Integer = 0 To cr11
                ' Columns 0 to 3 are read from each row. A cell whose Value is Nothing throws at
                ' ToString, the catch shows the message, and later rows are not inserted.
                i_n1 = Me.DataGridView5.Item(0, i).Value.ToString
                i_n2 = Me.DataGridView5.Item(1, i).Value.ToString
                i_n3 = Me.DataGridView5.Item(2, i).Value.ToString
                i_n4 = Me.DataGridView5.Item(3, i).Value.ToString

                ' i + 1 numbers the rows from 1, so three grid rows get 1, 2 and 3. Each row is
                ' stored with the material code from TextBox19 and the name from TextBox18,
                ' followed by three empty strings.
                insert_record6("libraa14", (i + 1), Me.TextBox19.Text.Trim, i_n1, i_n2, i_n3, i_n4, Me.TextBox18.Text.Trim, "", "", "")
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4611")
        End Try
    End Sub
    '****************************************************************************************************************

    '****************************************************************************************************************
End Class
