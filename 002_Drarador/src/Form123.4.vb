' Records additions in libraa23 and bulk-imports worker rows from an Excel sheet into the form's
' entry controls. Label149 sets the mode of the addition editor: "N" means insert, and any other
' value is the taa01 key of the row being edited. Clicks, Enter and selection changes in ListView2
' load a row into the editor, and Label147 resets it to insert mode. The insert and update helpers
' show a failure and rethrow it. The import reads each sheet row into the controls, then calls
' sav_m, so each row is saved through the same controls as manual entry. Several date pickers keep
' a label showing a date thirty days earlier.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    '=========================================================
    '=========================================================

    '----------
    Private Sub Label146_Click(sender As System.Object, e As System.EventArgs) Handles Label146.Click
        Try
            ' "N" is set by Label147_Click; ListView2_DoubleClick puts the selected row's key here
            ' instead, which turns the save into an update.
            If Label149.Text = "N" Then

                If MessageBox.Show("هل تريد اضافة زيادة جديدة؟ ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' The next key is the largest taa01 plus one: rows are sorted by taa01 and the
                ' last row is read, so keys 1, 2 and 5 give iidd = 6, and an empty table gives 1.
                strSQL3 = "select * from libraa23 order by taa01"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    iidd = Val(data_row3("taa01")) + 1
                Else
                    iidd = 1
                End If

                ' The / in the pattern is the current culture's date separator, so the stored text
                ' follows the machine's settings.
                d_date15 = Format(DateTimePicker13.Value, "yyyy/MM/dd")
                ' Val turns non-numeric text into 0 and reads "12abc" as 12; taa05 gets the date,
                ' and the fifteen empty strings fill the remaining columns so that twenty values
                ' reach the positional insert.
                insert_record001("libraa23", iidd, Label150.Text, Val(TextBox8.Text.Trim), user_name, d_date15, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                MsgBox("لقد تم حفظ الزيادة بنجاح", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

            Else
                If MessageBox.Show("هل تريد تعديل الزيادة الحالية؟ ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
                d_date15 = Format(DateTimePicker13.Value, "yyyy/MM/dd")

                ' The arguments come as column/value pairs: taa01 with Label149.Text picks the
                ' row, and each later pair sets one column, blanking taa06 to taa20.
                update_record20c("libraa23", "taa01", Label149.Text, "taa02", Label150.Text, "taa03", Val(TextBox8.Text.Trim), "taa04", user_name, "taa05", d_date15, "taa06", "", "taa07", "", "taa08", "", "taa09", "", "taa10", "", "taa11", "", "taa12", "", "taa13", "", "taa14", "", "taa15", "", "taa16", "", "taa17", "", "taa18", "", "taa19", "", "taa20", "")


                MsgBox("لقد تم تعديل الزيادة الحالية بنجاح", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                '=========================
            End If
            ' Only runs after a completed insert or update, since a cancelled confirmation exits
            ' before this line.
            lode_ListView2()
        Catch ex As Exception
            ' A failure rethrown by the insert or update helper arrives here after that helper's
            ' own message box, so the user sees two messages.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5162")
        End Try

    End Sub
    '=====================================
    Sub update_record20c(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, _
                         ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, _
                         ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                         ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, _
                         ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, _
                         ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, _
                         ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, _
                         ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, _
                         ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, _
                         ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, _
                         ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, _
                         ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, _
                         ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, _
                         ByVal t39 As String, ByVal t40 As String)

        ' oCmd only carries the new connection; the command that runs is cmm.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim s As String
        ' Odd-numbered arguments are column names put into the text; t1 is the key column in the
        ' WHERE clause and t3, t5 … t39 are the columns set.
        s = "update " & table_name & " set " & t3 & " = @p1," & t5 & " = @p2," & t7 & " = @p3," & t9 & " = @p4," & t11 & " = @p5," & t13 & " = @p6," & t15 & " = @p7," & t17 & " = @p8," & t19 & " = @p9," & t21 & " = @p10," & t23 & " = @p11," & t25 & " = @p12," & t27 & " = @p13," & t29 & " = @p14," & t31 & " = @p15," & t33 & " = @p16," & t35 & " = @p17," & t37 & " = @p18," & t39 & " = @p19 where " & t1 & " = @p0"

        Dim cmm As New SqlCommand(s, oCmd.Connection)
        ' Even-numbered arguments are the values, in parameter order: t2 becomes @p0 (the key), t4
        ' becomes @p1 for column t3, and so on up to t40 as @p19.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40}
        For i As Integer = 0 To values.Length - 1
            ' A Nothing argument is sent as an empty string.
            cmm.Parameters.AddWithValue("@p" & i, If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmm.ExecuteNonQuery()
        Catch ex As Exception
            ' A failure is shown here and rethrown, so the caller does not show its success
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5166")
            Throw
        Finally
            ' Runs on success and on failure, so the connection opened above is closed in both
            ' cases.
            oCmd.Connection.Close()
        End Try
    End Sub
    '=====================================


    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                      ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, _
                        ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            ' No column list is given, so the twenty parameters fill the table's columns by
            ' position, and their order must match the table's column order.
            cmm.CommandText = "insert into " & table_name & " values ( @p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
            For i As Integer = 0 To values.Length - 1
                ' t1 becomes @p0 through t20 as @p19; a Nothing argument is sent as an empty
                ' string.
                cmm.Parameters.AddWithValue("@p" & i, If(values(i), ""))
            Next
            cmm.ExecuteNonQuery()

        Catch ex As Exception
            ' As in update_record20c, a failure is shown here and rethrown, so the caller does not
            ' report success.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5163")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    '----------
    Private Sub ListView2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Try
            Dim x_id As String
            Dim x_date As String
            Dim h As String
            ' Selection changes also fire when the selection is cleared, and this exit keeps the
            ' editor unchanged in that case.
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            ' With several rows selected, the values of the last one win.
            For Each item As ListViewItem In ListView2.SelectedItems
                x_id = item.SubItems(1).Text.Trim
                x_date = item.SubItems(2).Text.Trim
                h = item.SubItems(3).Text.Trim
            Next
            ' Sub-item 3 holds the row key, which puts the editor into update mode for that row.
            Label149.Text = h
            TextBox8.Text = x_id
            ' The text is converted to a date implicitly; text that cannot be read as a date
            ' throws and is reported below.
            If x_date <> "" Then DateTimePicker13.Value = x_date

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub
    '----------
    Private Sub ListView2_Enter(sender As System.Object, e As System.EventArgs) Handles ListView2.Enter
        ' Selecting the first item raises SelectedIndexChanged, so entering the list loads that
        ' row into the editor.
        If ListView2.Items.Count >= 1 Then ListView2.Items.Item(0).Selected = True
    End Sub
    '----------
    Private Sub ListView2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress
        ' Keys.Enter is character 13, the carriage return a KeyPress delivers for Enter.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListView2_DoubleClick(sender, e)
        End If
    End Sub
    '----------
    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        ' Selection changes, clicks and Enter all load the selected row the same way as a
        ' double-click.
        ListView2_DoubleClick(sender, e)
    End Sub
    '----------
    Private Sub ListView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.Click
        ListView2_DoubleClick(sender, e)
    End Sub
    '----------
    Private Sub Label147_Click(sender As System.Object, e As System.EventArgs) Handles Label147.Click
        ' Returns the editor to insert mode with an empty amount and today's date.
        Label149.Text = "N"
        TextBox8.Text = ""
        DateTimePicker13.Value = Now
    End Sub
    '----------
    Private Sub Process1_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process1.Exited
        Try
            Dim dat_sh As New DataSet
            Dim ns_excel As Integer
            Cursor = Cursors.WaitCursor
            Dim sName As String
            Dim Str As String = Nothing
            Try
                ' naem62_3 remembers the folder of the last chosen workbook so the dialog reopens
                ' there.
                If naem62_3 = Nothing Or naem62_3 = "" Then
                    OpenFileDialog1.InitialDirectory = "c:"
                Else
                    OpenFileDialog1.InitialDirectory = naem62_3
                End If
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
                OpenFileDialog1.FilterIndex = 2
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Str = OpenFileDialog1.FileName
                    Dim fName As String = OpenFileDialog1.SafeFileName
                    sName = fName.Length
                    ' The file name and the separator before it are cut off: "C:\data\list.xls"
                    ' has length 16 and "list.xls" has length 8, so Substring(0, 7) keeps
                    ' "C:\data".
                    naem62_3 = Str.Substring(0, Str.Length - sName - 1)
                End If
            Catch ex As Exception

            End Try

            '=========================
            Dim strCon As String = "Provider=Microsoft.ACE.OLEDB.12.0;data " & "source= '" & Str & "';Extended Properties=Excel 12.0;"
            ' Reads columns A to AZ; the first row supplies the header names looked up for each
            ' row below.
            Dim sSQL As String = "Select * from [$A:AZ]"
            Dim cnToExcel As New OleDbConnection(strCon)
            Dim cmdToExcel As New OleDbCommand(sSQL, cnToExcel)
            Dim da As New OleDbDataAdapter(cmdToExcel)
            da.Fill(dat_sh)
            '--------------
            ns_excel = dat_sh.Tables(0).Rows.Count - 1
            '--------- 
            Me.Focus()
            ProgressBar1.Visible = True


            For R0 As Integer = 0 To ns_excel
                Dim data_ro As DataRow
                data_ro = dat_sh.Tables(0).Rows(R0)

                '=============================
                TabControl1.SelectTab(TabPage3)
                ' Each row starts by switching to TabPage3 and running the ToolStripButton1
                ' handler before the controls are filled.
                ToolStripButton1_Click(sender, e)
                '==========================
                Dim col1, col2, col3, col4, col5, col6, col7, col8, col9, col10 As String
                ' Columns are found by header text; a sheet missing any of these headers throws
                ' here and stops the import at this row.
                col1 = data_ro("رقم العامل").ToString.Trim
                col2 = data_ro("اسم العامل").ToString.Trim
                col3 = data_ro("الجنسية").ToString.Trim
                col4 = data_ro("رقم المنشأة").ToString.Trim
                col5 = data_ro("إسم المنشأة").ToString.Trim
                col6 = data_ro("رقم الحدود").ToString.Trim
                col7 = data_ro("الإقامة - البطاقة").ToString.Trim
                col8 = data_ro("المهنة").ToString.Trim
                col9 = data_ro("تاريخ انتهاء الاقامة").ToString.Trim
                col10 = data_ro("تاريخ دخول المملكة").ToString.Trim
                '============================
                new_neme = col5
                ComboBox6.Text = new_neme
                ' new_id receives the name taken from column 5 and the current TextBox19 text, and
                ' its result replaces that text.
                TextBox19.Text = new_id(new_neme, TextBox19.Text.Trim, "M")

                selected_mat = ""


                TextBox63.Text = col1
                TextBox18.Text = col2
                TextBox61.Text = col2
                TextBox62.Text = col2
                ComboBox2.Text = col3

                TextBox66.Text = col4
                TextBox38.Text = col5
                TextBox25.Text = col6
                TextBox37.Text = col7
                ComboBox7.Text = col8
                TextBox65.Text = col8


                Try
                    If col9.Trim <> "" Then
                        ' Keeps the first ten characters, the date part when a time follows;
                        ' shorter text makes Substring throw, and the empty Catch leaves the
                        ' picker as it was.
                        col9 = col9.Substring(0, 10)

                        DateTimePicker10.Value = col9
                        DateTimePicker10.Value = col9
                        DateTimePicker10.Focus()
                    End If

                Catch ex As Exception

                End Try

                Try
                    If col10.Trim <> "" Then
                        col10 = col10.Substring(0, 10)

                        DateTimePicker7.Value = col10
                        DateTimePicker7.Value = col10
                        DateTimePicker7.Focus()
                    End If

                Catch ex As Exception

                End Try
                '==========================================
                CheckBox6.Checked = True


                ListBox2.Visible = False

                ' Every picker is formatted the same way, including DateTimePicker7 and
                ' DateTimePicker10 set from the sheet above.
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

                If CheckBox1.Checked = True Then
                    chhh1 = 1
                Else
                    chhh1 = 0
                End If



                If CheckBox4.Checked = True Then
                    chhh4 = 1
                Else
                    chhh4 = 0
                End If
                '=======
                If CheckBox5.Checked = True Then
                    chhh5 = 1
                Else
                    chhh5 = 0
                End If

                '=======
                If CheckBox6.Checked = True Then
                    ' CheckBox6 was checked earlier in this same pass, so chhh6 is always 1 during
                    ' the import.
                    chhh6 = 1
                Else
                    chhh6 = 0
                End If

                '=======
                If CheckBox7.Checked = True Then
                    chhh7 = 1
                Else
                    chhh7 = 0
                End If

                '=======
                If CheckBox8.Checked = True Then
                    chhh8 = 1
                Else
                    chhh8 = 0
                End If

                Dim ebd4 As Integer
                Dim ebdatt5 As String
                ebd4 = Val(TextBox64.Text.Trim)
                Dim dat_x2 As New DateTimePicker
                ' The date lies the number of days in TextBox64 before DateTimePicker12: with
                ' "10", it is ten days earlier. A DateTimePicker holds the value, so a result
                ' outside the picker's range throws.
                dat_x2.Value = DateTimePicker12.Value.AddDays(Val(TextBox64.Text.Trim) * -1)
                ebdatt5 = Format(dat_x2.Value, "yyyy/MM/dd")


                '======= 
                If RadioButton3.Checked = True Then
                    ' When none of RadioButton3 to 6 is checked no branch runs and chh keeps its
                    ' value from before; rr1 and rr2 below behave the same way.
                    chh = 0
                ElseIf RadioButton4.Checked = True Then
                    chh = 1
                ElseIf RadioButton5.Checked = True Then
                    chh = 2
                ElseIf RadioButton6.Checked = True Then
                    chh = 3
                End If

                '=======================================================
                If RadioButton1.Checked = True Then
                    rr1 = 1
                ElseIf RadioButton2.Checked = True Then
                    rr1 = 2
                End If


                '=======================================================
                If RadioButton7.Checked = True Then
                    rr2 = 1
                ElseIf RadioButton8.Checked = True Then
                    rr2 = 2
                ElseIf RadioButton9.Checked = True Then
                    rr2 = 3
                End If


                '=================================================
                sav_m()


                '================================== 
                Sppr(R0, ns_excel)
                ' ppr is read after Sppr runs with the current row index and the last index.
                ProgressBar1.Value = ppr

                ' Lets the progress bar repaint between rows, and also lets other queued events
                ' run in the middle of the import.
                System.Windows.Forms.Application.DoEvents()


                '----
            Next
            '----------------

        Catch ex As Exception
            ' Any exception ends the whole loop, so rows after the failing one are not imported.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4734")

        Finally
            Cursor = Cursors.Default
            ' The cursor and progress bar are reset even when the import fails.
            ProgressBar1.Value = 0
        End Try
    End Sub
    '----------
    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        ' The toolbar button runs the same import as the Exited event of Process1.
        Process1_Exited(sender, e)
    End Sub
    '----------
    Private Sub DateTimePicker15_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker15.ValueChanged
        ' Keeps DateTimePicker2 in step with DateTimePicker15.
        DateTimePicker2.Value = DateTimePicker15.Value
    End Sub
    '----------
    Private Sub ToolStripMenuItem102_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem102.Click
        ' Menu items reuse the toolbar button handlers so both paths behave the same.
        ToolStripButton2_Click(sender, e)
    End Sub
    '----------
    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Close()
    End Sub
    '----------
    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton3_Click(sender, e)
    End Sub
    '----------
    Private Sub ToolStripMenuItem101_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem101.Click
        ToolStripButton1_Click(sender, e)
    End Sub
    '----------
    Private Sub DateTimePicker6_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker6.ValueChanged

        Try
            Dim d1 As New DateTimePicker
            ' A DateTimePicker holds the shifted date, so a date below the earliest value the
            ' picker accepts throws, and the Catch shows the unshifted date instead.
            d1.Value = DateTimePicker6.Value.AddDays(-30)
            Label131.Text = Format(d1.Value, "yyyy/MM/dd")
        Catch ex As Exception
            Label131.Text = Format(DateTimePicker6.Value, "yyyy/MM/dd")
        End Try
    End Sub
    '----------
    Private Sub DateTimePicker14_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker14.ValueChanged
        Try
            Dim d1 As New DateTimePicker
            ' Same thirty-day pattern as DateTimePicker6, feeding Label132.
            d1.Value = DateTimePicker14.Value.AddDays(-30)
            Label132.Text = Format(d1.Value, "yyyy/MM/dd")
        Catch ex As Exception
            Label132.Text = Format(DateTimePicker14.Value, "yyyy/MM/dd")
        End Try
    End Sub
    '----------
    Private Sub DateTimePicker9_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker9.ValueChanged
        Try
            Dim d1 As New DateTimePicker
            ' Same thirty-day pattern, feeding Label133.
            d1.Value = DateTimePicker9.Value.AddDays(-30)
            Label133.Text = Format(d1.Value, "yyyy/MM/dd")
        Catch ex As Exception
            Label133.Text = Format(DateTimePicker9.Value, "yyyy/MM/dd")
        End Try

    End Sub
    '----------
    Private Sub DateTimePicker10_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker10.ValueChanged

        Try
            Dim d1 As New DateTimePicker
            ' Same thirty-day pattern, feeding Label136; during the import this runs when the
            ' sheet's date is set into DateTimePicker10.
            d1.Value = DateTimePicker10.Value.AddDays(-30)
            Label136.Text = Format(d1.Value, "yyyy/MM/dd")
        Catch ex As Exception
            Label136.Text = Format(DateTimePicker10.Value, "yyyy/MM/dd")
        End Try
    End Sub
    '----------
    Private Sub DateTimePicker12_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker12.ValueChanged

        Try
            Dim d1 As New DateTimePicker
            ' Same thirty-day pattern, feeding Label140.
            d1.Value = DateTimePicker12.Value.AddDays(-30)
            Label140.Text = Format(d1.Value, "yyyy/MM/dd")
        Catch ex As Exception
            Label140.Text = Format(DateTimePicker12.Value, "yyyy/MM/dd")
        End Try
    End Sub
End Class
