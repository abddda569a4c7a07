' Saves the employee and group screen. The toolbar save handler runs its gates in order: add
' permission, the two commission accounts, then a confirmation dialog. It then copies picker
' dates, check boxes and radio choices into form-level fields and calls sav_g or save_mat
' depending on the tab shown. save_mat checks the required employee fields and uses selected_mat
' to pick an insert (sav_m) or, after the modify-permission check, an update (up_m). update_record
' writes one row, keyed by serial, from 137 positional string parameters through the shared oCmd
' and the CSUD connection string.
Imports System.Data.SqlClient
Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each gate that fails leaves with Exit Sub before any form-level field is written, so a
    ''' refused or cancelled save changes nothing. Only the code after the confirmation fills the
    ''' date, flag and radio fields that are set before sav_g or save_mat runs.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try

            ' The add-permission check runs only for language codes 1, 2 and 3, and only for a save
            ' that adds: a group (TabPage2 always inserts) or an employee not loaded from the tree.
            ' Codes 1 and 3 both show the Arabic text.
            If close_lan = "1" Then
                ' uempa = 0 means the user may not add. An edit of an employee already loaded
                ' (TabPage1 with selected_mat not empty) passes here on purpose, because save_mat
                ' checks it against uempu.
                If uempa = 0 And (TabControl1.SelectedTab Is TabPage2 Or selected_mat = "") Then
                    MsgBox("عذراً أنت لاتملك صلاحية الاضافة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then
                If uempa = 0 And (TabControl1.SelectedTab Is TabPage2 Or selected_mat = "") Then
                    MsgBox("Sorry you do not have permission save", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                    Exit Sub
                End If
            ElseIf close_lan = "3" Then
                If uempa = 0 And (TabControl1.SelectedTab Is TabPage2 Or selected_mat = "") Then
                    MsgBox("عذراً أنت لاتملك صلاحية الاضافة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
            End If

            ' The commission account check runs before the tab branch, so it applies to group
            ' saves as well. TextBox69 is tested before TextBox70, and only the first blank box
            ' gets the message and the focus.
            If CheckBox8.Checked = True And TextBox69.Text.Trim = "" Then
                MsgBox("الرجاء تعيين حساب مدين مصروف العمولة للمندوب", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")

                TextBox69.Select()
                TextBox69.Focus()
                Exit Sub
            End If
            If CheckBox8.Checked = True And TextBox70.Text.Trim = "" Then
                MsgBox("الرجاء تعيين حساب دائن مستحق العمولة للمندوب", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")

                TextBox70.Select()
                TextBox70.Focus()
                Exit Sub
            End If

            ' Any answer but OK ends the handler. When close_lan is not 1, 2 or 3, no dialog is
            ' shown and the save goes straight on.
            If close_lan = "1" Then
                If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, _
                               MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> _
                           Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then
                If MessageBox.Show("Do you want to save the information certainly", "Warning", MessageBoxButtons.OKCancel, _
                               MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> _
                           Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "3" Then
                If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, _
                               MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> _
                           Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If

            ' Each picker becomes a zero-padded year/month/day string, so day 5 of month 3 ends in
            ' "/03/05". DateTimePicker2 through 14 fill d_date2 through d_date14 one to one.
            d_date2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            d_date3 = Format(DateTimePicker3.Value, "yyyy/MM/dd")
            d_date4 = Format(DateTimePicker4.Value, "yyyy/MM/dd")
            d_date5 = Format(DateTimePicker5.Value, "yyyy/MM/dd")
            d_date6 = Format(DateTimePicker6.Value, "yyyy/MM/dd")
            d_date7 = Format(DateTimePicker7.Value, "yyyy/MM/dd")
            d_date8 = Format(DateTimePicker8.Value, "yyyy/MM/dd")
            d_date9 = Format(DateTimePicker9.Value, "yyyy/MM/dd")
            d_date10 = Format(DateTimePicker10.Value, "yyyy/MM/dd")
            d_date11 = Format(DateTimePicker11.Value, "yyyy/MM/dd")
            d_date12 = Format(DateTimePicker12.Value, "yyyy/MM/dd")
            d_date13 = Format(DateTimePicker13.Value, "yyyy/MM/dd")
            d_date14 = Format(DateTimePicker14.Value, "yyyy/MM/dd")

            ' Each check box becomes an integer flag, 1 when checked and 0 otherwise.
            If CheckBox1.Checked Then
                chhh1 = 1
            Else
                chhh1 = 0
            End If

            If CheckBox4.Checked Then
                chhh4 = 1
            Else
                chhh4 = 0
            End If
            If CheckBox5.Checked Then
                chhh5 = 1
            Else
                chhh5 = 0
            End If
            If CheckBox6.Checked Then
                chhh6 = 1
            Else
                chhh6 = 0
            End If
            If CheckBox7.Checked Then
                chhh7 = 1
            Else
                chhh7 = 0
            End If
            If CheckBox8.Checked Then
                chhh8 = 1
            Else
                chhh8 = 0
            End If

            ' If none of RadioButton7 to 9 is checked, rr2 keeps whatever value it held before
            ' this click. The same holds for chh and rr1 below.
            If RadioButton7.Checked Then
                rr2 = 1
            ElseIf RadioButton8.Checked Then
                rr2 = 2
            ElseIf RadioButton9.Checked Then
                rr2 = 3
            End If

            ' The tab shown picks between the group save and the employee save.
            If TabControl1.SelectedTab Is TabPage2 Then
                ' This inner Try gives group-save errors their own caption, A1651. The outer A1650
                ' handler therefore only reports failures from the checks and field copies above.
                Try
                    sav_g()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1651")
                End Try
            Else
                Try
                    Dim xcc As Integer = Val(TextBox64.Text.Trim)

                    Dim newDate As New DateTimePicker

                    ' Val reads the leading number of TextBox64, so "30" gives a date 30 days
                    ' before DateTimePicker12, and non-numeric text gives 0, which is the same
                    ' day. A fraction such as "1.5" moves back a day and a half. A result the
                    ' picker will not accept throws, and the A1655 handler catches it.
                    newDate.Value = DateTimePicker12.Value.AddDays((Val(TextBox64.Text.Trim.ToString) * -1))
                    Dim newDatestr As String = Microsoft.VisualBasic.Format(newDate.Value, "yyyy/MM/dd")

                    ' chh becomes 0 to 3 from RadioButton3 to RadioButton6.
                    If RadioButton3.Checked Then
                        chh = 0
                    ElseIf RadioButton4.Checked Then
                        chh = 1
                    ElseIf RadioButton5.Checked Then
                        chh = 2
                    ElseIf RadioButton6.Checked Then
                        chh = 3
                    End If
                    ' rr1 becomes 1 or 2 from RadioButton1 or RadioButton2.
                    If RadioButton1.Checked Then
                        rr1 = 1
                    ElseIf RadioButton2.Checked Then
                        rr1 = 2
                    End If

                    If RadioButton7.Checked Then
                        rr2 = 1
                    ElseIf RadioButton8.Checked Then
                        rr2 = 2
                    ElseIf RadioButton9.Checked Then
                        rr2 = 3
                    End If
                    ' save_mat has its own Try, so errors raised inside it appear under A1656, not
                    ' A1655.
                    save_mat()

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1655")
                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1650")
        End Try
    End Sub


    ''' <summary>
    ''' The required fields are checked in a fixed order: code (TextBox19), then name (TextBox18),
    ''' then department (ComboBox6). The first blank one stops the save and takes the focus. The
    ''' checks trim the text first, so text made only of spaces counts as blank.
    ''' </summary>
    Public Sub save_mat()
        Try

            If TextBox19.Text.Trim = "" Then

                ' The message appears only for language codes 1 to 3, but the focus move and the
                ' exit happen for any code.
                If close_lan = "1" Then
                    MsgBox("الرجاء إدخال رمز الموظف", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter the code officer", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء إدخال رمز الموظف", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                End If

                TextBox19.Select()
                TextBox19.Focus()
                Exit Sub
            End If
            If TextBox18.Text.Trim = "" Then

                If close_lan = "1" Then
                    MsgBox("الرجاء إدخال اسم الموظف", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter the name of the employee", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء إدخال اسم الموظف", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                End If

                TextBox18.Select()
                TextBox18.Focus()
                Exit Sub
            End If

            If ComboBox6.Text.Trim = "" Then

                If close_lan = "1" Then
                    MsgBox("الرجاء إدخال قسم الموظف", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter the Department", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                ElseIf close_lan = "3" Then
                    MsgBox("الرجاء إدخال قسم الموظف", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                End If

                ComboBox6.Select()
                ComboBox6.Focus()
                Exit Sub
            End If

            ' An empty selected_mat means the employee was not loaded from the tree, so a new
            ' record is inserted. When reached from ToolStripButton2_Click, the add permission was
            ' already checked there.
            If selected_mat = "" Then
                sav_m()
            Else


                ' uempu = 0 blocks changing an existing employee. The exit happens even when
                ' close_lan shows no message.
                If uempu = 0 Then
                    If close_lan = "1" Then
                        MsgBox("عذراً أنت لاتملك صلاحية التعديل", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Sorry you do not have permission to modify this", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                    ElseIf close_lan = "3" Then
                        MsgBox("عذراً أنت لاتملك صلاحية التعديل", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    End If

                    Exit Sub
                End If

                up_m()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1656")
        End Try
    End Sub

    ''' <summary>
    ''' Updates one row of table_name: t1 is matched against serial in the WHERE clause, and t2 to
    ''' t137 are written to columns by position. Callers must pass all 137 values in exactly the
    ''' order the SET list expects.
    ''' </summary>
    Public Sub update_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                             ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                             ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String,
                            ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String,
                             ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String,
                             ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String,
                             ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String,
                             ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String,
                             ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String,
                             ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String,
                             ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String,
                             ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String,
                             ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String,
                             ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String)

        ' oCmd is a form-level field that gets a new command on every call. Its connection, built
        ' from CSUD, is the one ocmd2 runs on and the one closed in Finally.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' The table name is joined into the text because SQL identifiers cannot be parameters. @t2
        ' to @t27 fill the 26 named columns. @t28 to @t137 fill taa01 to taa110, so taaNN takes
        ' @t(NN+27); for example, taa50 = @t77.
        Dim str As String = "update " & table_name & " set enumber = @t2,ename = @t3, eprime = @t4, ecom = @t5, fraction = @t6, flength = @t7, chek = @t8, father = @t9, mother = @t10, bplace = @t11, bdate = @t12, idn = @t13, nan = @t14, study = @t15, eaddress = @t16, phon1 = @t17, phon2 = @t18, mob1 = @t19, mserver = @t20, pacount = @t21, sacount = @t22, hdate = @t23, payment = @t24, agent = @t25, a_percent = @t26, pro = @t27,taa01 = @t28,taa02 = @t29, taa03 = @t30, taa04 = @t31, taa05 = @t32, taa06 = @t33, taa07 = @t34, taa08 = @t35, taa09 = @t36, taa10 = @t37, taa11 = @t38,taa12 = @t39, taa13 = @t40, taa14 = @t41, taa15 = @t42, taa16 = @t43, taa17 = @t44, taa18 = @t45, taa19 = @t46, taa20 = @t47, taa21 = @t48,taa22 = @t49, taa23 = @t50, taa24 = @t51, taa25 = @t52, taa26 = @t53, taa27 = @t54, taa28 = @t55, taa29 = @t56, taa30 = @t57, taa31 = @t58,taa32 = @t59, taa33 = @t60, taa34 = @t61, taa35 = @t62, taa36 = @t63, taa37 = @t64, taa38 = @t65, taa39 = @t66, taa40 = @t67,taa41 = @t68,taa42 = @t69, taa43 = @t70, taa44 = @t71, taa45 = @t72, taa46 = @t73, taa47 = @t74, taa48 = @t75, taa49 = @t76, taa50 = @t77, taa51 = @t78,taa52 = @t79, taa53 = @t80, taa54 = @t81, taa55 = @t82, taa56 = @t83, taa57 = @t84, taa58 = @t85, taa59 = @t86, taa60 = @t87, taa61 = @t88,taa62 = @t89, taa63 = @t90, taa64 = @t91, taa65 = @t92, taa66 = @t93, taa67 = @t94, taa68 = @t95, taa69 = @t96, taa70 = @t97, taa71 = @t98,taa72 = @t99, taa73 = @t100, taa74 = @t101, taa75 = @t102, taa76 = @t103, taa77 = @t104, taa78 = @t105, taa79 = @t106, taa80 = @t107, taa81 = @t108, taa82 = @t109, taa83 = @t110, taa84 = @t111, taa85 = @t112, taa86 = @t113, taa87 = @t114, taa88 = @t115, taa89 = @t116, taa90 = @t117, taa91 = @t118, taa92 = @t119, taa93 = @t120, taa94 = @t121, taa95 = @t122, taa96 = @t123, taa97 = @t124, taa98 = @t125, taa99 = @t126, taa100 = @t127, taa101 = @t128, taa102 = @t129, taa103 = @t130, taa104 = @t131, taa105 = @t132, taa106 = @t133, taa107 = @t134, taa108 = @t135, taa109 = @t136, taa110 = @t137 where serial = @t1"
        Dim ocmd2 As New SqlClient.SqlCommand(str, oCmd.Connection)
        ' Each array index is the parameter number minus one, so values(0) is t1, the serial key.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137}
        For i As Integer = 0 To values.Length - 1
            ' A Nothing argument is sent as an empty string. AddWithValue with a String sends an
            ' nvarchar parameter, and SQL Server converts it to each column's type when the
            ' statement runs. A value that cannot be converted raises an error, which the Catch
            ' below handles.
            ocmd2.Parameters.AddWithValue("@t" & (i + 1).ToString(), If(values(i), ""))
        Next

        Try
            ' The connection opens only after all parameters are bound, so it stays open just for
            ' the single ExecuteNonQuery.
            oCmd.Connection.Open()

            ' The count of affected rows is ignored. A serial that matches no row changes nothing
            ' and shows no message.
            ocmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown here and not rethrown, so the caller goes on as if the update had
            ' succeeded.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2965")
        Finally
            ' Finally closes the connection whether Open failed, the update threw, or the update
            ' succeeded.
            oCmd.Connection.Close()
        End Try

    End Sub


End Class
