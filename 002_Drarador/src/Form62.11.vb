' Saves one warehouse from the form fields into stores1, either inserting a new row or editing the
' row whose current name is held in n_storname. When an edit changes the name, it also rewrites
' that name in every table column shown below that stores a warehouse name as text. All steps
' share form-level fields (query3, data_adapter3, data_set3, kk3, data_row3, rr, ser, num, ch1,
' mokr), so each query overwrites what the previous one left in them. Before calling save_stor,
' the caller must set n_storname (empty for a new warehouse) and, for an edit, ser_lode. close_lan
' picks the message language, and ProgressBar1 reports progress before being reset to zero.
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap
Imports System.Drawing.Color
Imports System.Drawing.Image
Imports System.Drawing.Graphics
Partial Public Class Form62
    Inherits Form

    ''' <summary>
    ''' Decides between insert, edit and duplicate cleanup by how many stores1 rows carry the old
    ''' name n_storname, and validates the new name in TextBox5 first.
    ''' </summary>
    Sub save_stor()
        Try

            ' ch1 is written into the saved row. When it is 1, every other stores1 row is also
            ' passed to update_record8 before the write.
            If CheckBox2.Checked = True Then
                ch1 = 1
            Else
                ch1 = 0
            End If
            Dim ss As String
            ' In Visual Basic a Nothing string compares equal to "", so both an unset and an empty
            ' n_storname take this new-warehouse check.
            If n_storname = "" Then
                ss = TextBox5.Text.Trim()
                ' The name is passed as a parameter, not pasted into the SQL text, so quotes in a
                ' warehouse name cannot break the query.
                query3 = "select * from stores1 where sname = @sname "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", ss)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, Rows.Count - 1, so no rows gives -1 and one row gives
                ' 0. The same idiom is used for every query below.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' Values 1 and 3 show the Arabic text and 2 the English one; any other value
                    ' shows no message but still refocuses the box and leaves.
                    If close_lan = "1" Then
                        MsgBox("الرجاء تغيير اسم المستودع لأنه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please change the name of the warehouse because it is used", vbInformation + vbMsgBoxRight, "Warning")
                    ElseIf close_lan = "3" Then
                        MsgBox("الرجاء تغيير اسم المستودع لأنه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    TextBox5.Select()
                    TextBox5.Focus()
                    TextBox5.SelectAll()
                    ' Marks the name field in red; the sub exits before anything is logged or
                    ' written.
                    Label45.BackColor = Color.Red
                    Exit Sub
                End If
            End If
            ss = TextBox5.Text.Trim()
            query3 = "select * from stores1 where sname = @sname "
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            ' If() turns a Nothing n_storname into "", so for a new warehouse this looks up sname
            ' = ''. The insert branch is reached only while no stores1 row has an empty name.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The row count for the old name chooses the path: none (-1) inserts, exactly one (0)
            ' edits, and more than one (kk3 > 0) removes the extra rows.
            If kk3 < 0 Then 'new record
                ProgressBar1.Value = 50
                ' After the ascending sort the last row carries the highest snumber. Val reads its
                ' leading digits, and text without a leading number gives 0.
                query3 = "select * from stores1 order by snumber asc"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' Example: if the highest snumber is "012", Val gives 12 and num becomes 13.
                    num = Val(data_row3.Item("snumber"))
                    num = num + 1
                Else
                    ' An empty stores1 table starts the numbering at 1.
                    num = 1
                End If

                ' Pads short numbers with leading zeros: 8 is concatenated into "008", 42 into
                ' "042", and 100 or more is left as it is.
                If num <= 9 Then
                    num = "00" & num
                ElseIf num <= 99 Then
                    num = "0" & num
                End If

                ' update_record8 is called with "0" for every existing row, keyed by its snumber.
                ' This runs before insert_record1, so the new row, written afterwards with ch1 =
                ' 1, is not reached by this loop.
                If ch1 = 1 Then
                    query3 = "select * from stores1 "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' With an empty table kk3 is -1, and the loop body never runs.
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        update_record8("stores1", "0", data_row3.Item("snumber"))

                    Next
                End If
                ' Writes the "Save" entry to the user log table, with the new name in TextBox5. It
                ' runs before insert_record1, so a failing insert still leaves the log entry. At
                ' 14:05 the two time arguments are "02:05 PM" (12-hour with AM/PM) and "14:05"
                ' (24-hour).
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "اضافة", "ٍSave", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "مستودع", "", "", "", TextBox5.Text.Trim(), "", "", "", "", "")

                ' Inserts the warehouse from the form fields, with ch1 taken from CheckBox2.
                insert_record1("stores1", TextBox37.Text.Trim(), TextBox5.Text.Trim(), TextBox22.Text.Trim(), ch1, TextBox26.Text.Trim().Trim(), ComboBox13.Text, ComboBox14.Text)
                ProgressBar1.Value = 100

            ElseIf kk3 = 0 Then
                ' Exactly one row holds the old name, so this is an edit of that warehouse.
                ProgressBar1.Value = 30
                ' Looks up the new name to find whether another warehouse already uses it. The
                ' ElseIf branches were already chosen from the earlier count, so reusing kk3 here
                ' does not change the path.
                query3 = "select * from stores1 where sname = @sname "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", ss)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' Another warehouse with the new name leads to a merge prompt (a change of letter
                ' case only finds this one). OK sets mokr = 1 so the current row is deleted
                ' instead of updated. Cancel leaves before anything is logged or written.
                If kk3 >= 0 AndAlso UCase(ss) <> UCase(n_storname) Then
                    If close_lan = "1" Then
                        If MessageBox.Show("هذا الاسم مستخدم في مستودع آخر إذا أردت دمج المستودعين الحالي مع المستودع السابق اضغط على الزر موافق للمتابعة ، أو إلغاء الأمر للتراجع ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                            mokr = 1

                        Else
                            TextBox5.Select()
                            TextBox5.Focus()
                            Exit Sub
                        End If
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("This name is used in another warehouse if you want to merge two repositories with the current repository Previous press OK button to continue, or Cancel to back", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                            mokr = 1

                        Else
                            TextBox5.Select()
                            TextBox5.Focus()
                            Exit Sub
                        End If
                    ElseIf close_lan = "3" Then
                        If MessageBox.Show("هذا الاسم مستخدم في مستودع آخر إذا أردت دمج المستودعين الحالي مع المستودع السابق اضغط على الزر موافق للمتابعة ، أو إلغاء الأمر للتراجع ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                            mokr = 1

                        Else
                            TextBox5.Select()
                            TextBox5.Focus()
                            Exit Sub
                        End If
                    End If

                Else
                    ' Either no row has the new name, or the only match differs from the old name
                    ' just by letter case; both are plain updates.
                    mokr = 0
                End If

                ' Logs the edit with both the old name (n_storname) and the new one, before any
                ' stores1 change is made.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "تعديل", "ٍUpdate", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "مستودع", "", n_storname, "", TextBox5.Text.Trim(), "", "", "", "", "")
                ' Same clearing loop as for a new warehouse, here keyed by each row's serial. It
                ' must run before update_record1, so the edited row gets ch1 written after it
                ' rather than being cleared by it.
                If ch1 = 1 Then
                    query3 = "select * from stores1 "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        update_record8("stores1", "0", data_row3.Item("serial"))

                    Next
                End If
                ProgressBar1.Value = 50
                ' mokr = 0 updates the row identified by ser_lode. mokr = 1 deletes the current
                ' warehouse (n_storname) so that its references end up pointing at the other
                ' warehouse of the same name.
                If mokr = 0 Then
                    ' ser_lode must hold the serial of the row being edited, because the update is
                    ' keyed only by that value.
                    update_record1("stores1", TextBox37.Text.Trim(), TextBox5.Text.Trim(), TextBox22.Text.Trim(), ch1, TextBox26.Text.Trim(), ComboBox13.Text, ComboBox14.Text, ser_lode)

                ElseIf mokr = 1 Then
                    del_store(n_storname)

                End If
                ' In both the update and the merge case, the old name is then replaced wherever it
                ' is stored as text.
                ProgressBar1.Value = 75

                ' The cascade runs only when the trimmed new text differs from n_storname, so
                ' saving without a rename skips every pass below.
                If n_storname <> TextBox5.Text.Trim() Then

                    ' Tree items with mchek 1, 4, 5, 6 or 7 are each passed by mcom to
                    ' update_stor_mat, with the old and new names, so their per-warehouse data
                    ' moves to the new name.
                    query3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 or mchek = 6 or mchek = 7"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        update_stor_mat(data_row3.Item("mcom"), n_storname, TextBox5.Text.Trim())
                        ' Sppr derives ppr from the current index and the last index, and the bar
                        ' shows it, so the bar restarts for every pass.
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' The same tree rows are read again and passed to update_stor_mat1 in a
                    ' second, separate pass, after update_stor_mat has finished for all of them.
                    query3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 or mchek = 6 or mchek = 7"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        update_stor_mat1(data_row3.Item("mcom"), n_storname, TextBox5.Text.Trim())
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' Each bill table is scanned twice by the old name. Rows matched on place are
                    ' updated through update_record5 and rows matched on s_house through
                    ' update_record9, each by its serial. Rows are handled one at a time in bdate,
                    ' orderz order.
                    query3 = "select * from bill where place = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record5("bill", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next


                    ' A row may hold the old name in both place and s_house; it is then found and
                    ' updated once in each of the two passes.
                    query3 = "select * from bill where s_house = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record9("bill", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' bill2 repeats the same place and s_house pair as bill.
                    query3 = "select * from bill2 where place = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record5("bill2", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next


                    query3 = "select * from bill2 where s_house = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record9("bill2", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next


                    ' bill3 follows the same two passes.
                    query3 = "select * from bill3 where place = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record5("bill3", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from bill3 where s_house = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record9("bill3", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next


                    ' bill4 follows the same two passes.
                    query3 = "select * from bill4 where place = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record5("bill4", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from bill4 where s_house = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record9("bill4", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' bill5 follows the same two passes.
                    query3 = "select * from bill5 where place = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record5("bill5", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from bill5 where s_house = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record9("bill5", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' bill8 follows the same two passes and is the last of the bill tables with
                    ' place and s_house columns.
                    query3 = "select * from bill8 where place = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record5("bill8", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from bill8 where s_house = @sname order by bdate ,orderz"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record9("bill8", TextBox5.Text.Trim(), ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next


                    ' In bill9 the name can sit in four columns (bill904, bill905, bill915,
                    ' bill931). Each gets its own pass, and update_record6 is told which column to
                    ' set and that rows are keyed by serial.
                    query3 = "select * from bill9 where bill904 = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record6("bill9", "bill904", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' Second bill9 column; each pass filters on one column only, so a row is
                    ' rewritten once per column that holds the old name.
                    query3 = "select * from bill9 where bill905 = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record6("bill9", "bill905", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from bill9 where bill915 = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record6("bill9", "bill915", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from bill9 where bill931 = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record6("bill9", "bill931", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' basics stores the name in selp, payp, repayp and bas2, and basics1 in
                    ' bas453. Each column gets a pass through update_record84, which takes the
                    ' table, the column, the new value and the key column with its value.
                    query3 = "select * from basics where selp = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record84("basics", "selp", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' The only pass that reads basics1 instead of basics.
                    query3 = "select * from basics1 where bas453 = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record84("basics1", "bas453", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' Same pattern for the payp column of basics.
                    query3 = "select * from basics where payp = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record84("basics", "payp", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' Same pattern for the repayp column of basics.
                    query3 = "select * from basics where repayp = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record84("basics", "repayp", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' Last rename pass, for basics.bas2; after it the edit branch is finished.
                    query3 = "select * from basics where bas2 = @sname "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sname", If(n_storname, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3.Item("serial")
                        update_record84("basics", "bas2", TextBox5.Text.Trim(), "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next


                End If

            ElseIf kk3 > 0 Then
                ' Two or more rows share the old name. data_set3 still holds the result of the
                ' lookup by n_storname, because this branch changed nothing. Row 0 is kept and
                ' each later row's snumber goes to del_store. Example: three matches give kk3 = 2,
                ' so rows 1 and 2 are removed.
                For rr = 1 To kk3
                    data_row3 = data_set3.Tables(0).Rows(rr)
                    num = data_row3.Item("snumber")

                    del_store(num)
                    ' The loop starts at 1, so the bar never shows the first step of this pass.
                    Sppr(rr, kk3)
                    ProgressBar1.Value = ppr
                Next

            End If
            ' Briefly shows completion, then clears the bar for the next save.
            ProgressBar1.Value = 100
            ProgressBar1.Value = 0

        Catch ex As Exception
            ' Any failing query or helper ends the save here with a message. Rows already logged,
            ' inserted, updated or renamed before the failure are not undone by this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1639")
        End Try
    End Sub

End Class
