' Saves the warehouse entered on this form into the stores1 table. Depending on the rows found for
' its old name, it inserts a new row, updates or merges an existing one, or clears extra rows that
' share that name. n_storname holds the warehouse's previous name and is empty for a new
' warehouse. When an existing warehouse is renamed, the new name is written into each table column
' listed below, row by row through serial keys. All queries share the fields query3,
' data_adapter3, data_set3, kk3 and data_row3, so each step overwrites the results of the one
' before.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.Editors
Imports System.Data.OleDb
Imports DevComponents.AdvTree
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    Private Sub add_name_param(ByVal value As String)
        CType(data_adapter3, SqlClient.SqlDataAdapter).SelectCommand.Parameters.AddWithValue("@name", If(value, ""))
    End Sub

    ''' <summary>
    ''' Reads its input from form state and shared fields. TextBox5 is the typed name, CheckBox2 is
    ''' the flag saved as ch1, and n_storname and ser_lode identify the warehouse being edited. An
    ''' exception from any step is caught at the end and shown in a message box.
    ''' </summary>
    Sub save_stor()
        Try
            ' ch1 is set once here and used twice: as the flag value written to stores1, and to
            ' decide whether all other rows are first passed to update_record8.
            If CheckBox2.Checked = True Then
                ch1 = 1
            Else
                ch1 = 0
            End If
            Dim pp As String
            ' An empty n_storname marks a new warehouse, whose typed name must not exist yet. If
            ' it does, the user is told, TextBox5 is selected for retyping, Label45 turns red, and
            ' the method leaves before anything is written or logged.
            If n_storname = "" Then
                pp = TextBox5.Text.Trim
                query3 = "select * from stores1 where sname = @name "
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                add_name_param(pp)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so -1 means no match and 0 or more means the typed
                ' name is already taken.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' close_lan chooses the message language: 1 and 3 show the same Arabic text
                    ' and 2 shows the English text. Any other value shows no message but still
                    ' takes the abort steps below.
                    If close_lan = "1" Then
                        MsgBox("الرجاء تغيير اسم المستودع لأنه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please change the name of the warehouse because it is used", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    ElseIf close_lan = "3" Then
                        MsgBox("الرجاء تغيير اسم المستودع لأنه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End If
                    TextBox5.[Select]()
                    TextBox5.Focus()
                    TextBox5.SelectAll()
                    Label45.BackColor = Color.Red
                    Exit Sub
                End If
            End If
            ' Both new and existing warehouses continue from here. This lookup uses the old name
            ' n_storname, not the typed name. When editing 'Main' to become 'North' it searches
            ' for 'Main'; for a new warehouse it searches for ''.
            pp = TextBox5.Text.Trim
            query3 = "select * from stores1 where sname = @name "
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            add_name_param(n_storname)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The old-name lookup picks one of three paths: no row leads to an insert, exactly one
            ' row to an update, and more than one row to removing the extras. The ElseIf
            ' conditions are tested against this kk3, because the queries inside a branch only run
            ' after that branch is chosen.
            If kk3 < 0 Then
                ProgressBar1.Value = 50
                ' The next number comes from the last row ordered by snumber. For example, a last
                ' snumber of '007' gives Val 7 and num 8, and an empty table gives num 1.
                query3 = "select * from stores1 order by snumber asc"
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count() - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    num = Val(data_row3("snumber"))
                    num = num + 1
                Else
                    num = 1
                End If
                ' Values up to 9 take the "00" branch and values up to 99 take the "0" branch.
                ' Values of 100 and above leave num as it is.
                If num <= 9 Then
                    num = "00" + num
                ElseIf num <= 99 Then
                    num = "0" + num
                End If
                ' When the new warehouse is flagged, each existing row is passed to update_record8
                ' with "0". This loop runs before the insert, so the row about to be added is not
                ' among them.
                If ch1 = 1 Then
                    query3 = "select * from stores1 "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        update_record8("stores1", "0", data_row3("snumber"))
                    Next
                End If
                ' The addition is logged before the stores1 insert. The typed name is recorded as
                ' the new value and the old-name slot is left empty.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "اضافة", "ٍSave", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "مستودع", "", "", "", TextBox5.Text.Trim, "", "", "", "", "")


                ' The new row takes the trimmed text box values, the two combo box texts and ch1
                ' as chosen at the top of the method.
                insert_record1("stores1", TextBox37.Text.Trim, TextBox5.Text.Trim, TextBox22.Text.Trim, ch1, TextBox26.Text.Trim.Trim, ComboBox13.Text, ComboBox14.Text)


                ProgressBar1.Value = 100
            ElseIf kk3 = 0 Then
                ' The query is run by the new name to decide between a plain update (mokr =
                ' 0) and a merge (mokr = 1). A change of letter case only finds this warehouse
                ' itself, so it stays a plain update.
                ProgressBar1.Value = 30
                query3 = "select * from stores1 where sname = @name "
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                add_name_param(pp)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' Example: renaming 'Main' to 'North' while 'North' already exists asks the user
                ' to confirm a merge. Renaming 'Main' to 'MAIN' fails the UCase test and falls to
                ' the Else branch with mokr = 0.
                If kk3 >= 0 AndAlso UCase(pp) <> UCase(n_storname) Then
                    If close_lan = "1" Then
                        ' Cancel leaves before any log entry or write, with the progress bar still
                        ' showing 30; only OK sets mokr to 1. mokr is assigned only inside the
                        ' three close_lan branches, so any other close_lan value leaves it with
                        ' its earlier value.
                        If MessageBox.Show("هذا الاسم مستخدم في مستودع آخر إذا أردت دمج المستودعين الحالي مع المستودع السابق اضغط على الزر موافق للمتابعة ، أو إلغاء الأمر للتراجع ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                            TextBox5.[Select]()
                            TextBox5.Focus()
                            Exit Sub
                        End If
                        mokr = 1
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("This name is used in another warehouse if you want to merge two repositories with the current repository Previous press OK button to continue, or Cancel to back", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                            TextBox5.[Select]()
                            TextBox5.Focus()
                            Exit Sub
                        End If
                        mokr = 1
                    ElseIf close_lan = "3" Then
                        If MessageBox.Show("هذا الاسم مستخدم في مستودع آخر إذا أردت دمج المستودعين الحالي مع المستودع السابق اضغط على الزر موافق للمتابعة ، أو إلغاء الأمر للتراجع ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                            TextBox5.[Select]()
                            TextBox5.Focus()
                            Exit Sub
                        End If
                        mokr = 1
                    End If
                Else
                    mokr = 0
                End If
                ' The update is logged with both the old name n_storname and the typed name,
                ' before stores1 is changed.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "تعديل", "ٍUpdate", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "مستودع", "", n_storname, "", TextBox5.Text.Trim, "", "", "", "", "")


                ' This loop passes each row's serial to update_record8. It runs before
                ' update_record1, so the edited row is then written again with ch1.
                If ch1 = 1 Then
                    query3 = "select * from stores1 "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        update_record8("stores1", "0", data_row3("serial"))
                    Next
                End If
                ProgressBar1.Value = 50
                ' mokr = 0 updates the row identified by ser_lode in place. mokr = 1 removes the
                ' row with the old name n_storname instead. In both cases, the rename steps below
                ' still run whenever the name changed.
                If mokr = 0 Then
                    ' The row is found through ser_lode rather than by name, which is why the name
                    ' column itself can change in this call.
                    update_record1("stores1", TextBox37.Text.Trim, TextBox5.Text.Trim, TextBox22.Text.Trim, ch1, TextBox26.Text.Trim, ComboBox13.Text, ComboBox14.Text, ser_lode)
                ElseIf mokr = 1 Then
                    del_store(n_storname)
                End If
                ProgressBar1.Value = 75
                ' Propagation runs only when n_storname and the trimmed typed name differ. Each
                ' lookup below searches by the old name and each update writes the new name, keyed
                ' by the row's serial, so a row once rewritten is no longer matched.
                If n_storname <> TextBox5.Text.Trim Then





                    ' Material rows in treetable1 with mchek 1, 4, 5, 6 or 7 each have their mcom
                    ' passed to update_stor_mat together with the old and new names.
                    query3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 or mchek = 6 or mchek = 7"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        update_stor_mat(data_row3("mcom"), n_storname, TextBox5.Text.Trim)
                        ' Sppr receives the loop position and the last index and leaves its result
                        ' in ppr, which the bar then shows. With no rows kk3 is -1, so the loop
                        ' body never runs.
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' The same selection is read again, so the second pass with update_stor_mat1
                    ' works from the rows as stored after the first pass.
                    query3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 or mchek = 6 or mchek = 7"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        update_stor_mat1(data_row3("mcom"), n_storname, TextBox5.Text.Trim)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    ' Each bill table is scanned twice, once by place and once by s_house.
                    ' Ordering by bdate and orderz sets the order in which matching rows are
                    ' rewritten and progress advances.
                    query3 = "select * from bill where place = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        ' update_record5 receives the table name, the new name and the row's
                        ' serial for matches on place.
                        update_record5("bill", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill where s_house = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        ' Matches on s_house go to update_record9 with the same three arguments
                        ' that update_record5 receives for place.
                        update_record9("bill", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    ' bill2, bill3, bill4, bill5 and bill8 repeat the bill pair, passing their own
                    ' table name to the same two updaters.
                    query3 = "select * from bill2 where place = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record5("bill2", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill2 where s_house = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record9("bill2", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from bill3 where place = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record5("bill3", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill3 where s_house = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record9("bill3", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill4 where place = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record5("bill4", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill4 where s_house = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record9("bill4", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from bill5 where place = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record5("bill5", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill5 where s_house = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record9("bill5", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill8 where place = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record5("bill8", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill8 where s_house = @name order by bdate ,orderz"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record9("bill8", TextBox5.Text.Trim, ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' bill9 keeps the name in four columns: bill904, bill905, bill915 and bill931.
                    ' Each column is searched and rewritten on its own.
                    query3 = "select * from bill9 where bill904 = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        ' update_record6 is called with the table, the column, the new name, the
                        ' key column name and the serial.
                        update_record6("bill9", "bill904", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill9 where bill905 = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record6("bill9", "bill905", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill9 where bill915 = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record6("bill9", "bill915", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from bill9 where bill931 = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record6("bill9", "bill931", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    ' The basics tables follow the same pattern through update_record84: basics is
                    ' updated in selp, payp, repayp and bas2, and basics1 in bas453.
                    query3 = "select * from basics where selp = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record84("basics", "selp", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from basics1 where bas453 = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record84("basics1", "bas453", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from basics where payp = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record84("basics", "payp", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                    query3 = "select * from basics where repayp = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record84("basics", "repayp", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next

                    query3 = "select * from basics where bas2 = @name "
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    add_name_param(n_storname)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count() - 1
                    For rr = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(rr)
                        ser = data_row3("serial")
                        update_record84("basics", "bas2", TextBox5.Text.Trim, "serial", ser)
                        Sppr(rr, kk3)
                        ProgressBar1.Value = ppr
                    Next
                End If

            ElseIf kk3 > 0 Then
                ' More than one row has the old name, so row 0 is kept and the snumber of each
                ' later row is passed to del_store. For example, three matches give kk3 = 2, so
                ' rows 1 and 2 are handed over. data_set3 still holds the old-name lookup here
                ' because no other query has run. This path writes no log entry and makes no
                ' rename.
                For rr = 1 To kk3
                    data_row3 = data_set3.Tables(0).Rows(rr)
                    num = data_row3("snumber")
                    del_store(num)
                    Sppr(rr, kk3)
                    ProgressBar1.Value = ppr
                Next
            End If
            ' The bar is set to 100 and then straight back to 0 after whichever branch ran. The
            ' early Exit Sub paths skip this reset.
            ProgressBar1.Value = 100
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' A failure in any query or call above lands here and shows its message under a fixed
            ' title. The method then returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1639")
        End Try
    End Sub
End Class
