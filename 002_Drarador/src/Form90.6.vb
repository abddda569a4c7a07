' Saves an edited installment receipt voucher in Form90 by deleting the entries stored under the
' old voucher number and writing them again. It also holds the parameterised insert and update
' helpers that this save uses. Label25_Click shows the confirmation panel. Label55_Click then
' ensures a history order number through chk_orderz and checks each grid account and the header
' account against its limit. Only when every check passes does it delete and re-insert rows in
' daily, the per-account tables, drarador005 and drarador003. The insert helpers pass every value
' as a numbered parameter through add_value_params, while table and column names are joined into
' the SQL text; the insert and update helpers all go through the form-level oCmd and show failures
' in a message box instead of throwing.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey
Imports System.Math
Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of exactly 34 values into table_name. The statement has no column list, so
    ''' the values must match the table's columns in count and order. Each call makes a new
    ''' connection and stores it in oCmd.Connection, which update_record and update_record4 later
    ''' reuse. Errors are shown and not rethrown, so callers carry on after a failed insert.
    ''' </summary>
    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim insert_cmd = New SqlCommand("", oCmd.Connection)
        ' The values become @v1 to @v34 on insert_cmd; only table_name is joined into the text as
        ' it stands.
        Dim insert_text = "insert into " & table_name & " values ( " & add_value_params(insert_cmd, _
        t1, t2, t3, t4, t5, t6, _
        t7, t8, t9, t10, t11, t12, _
        t13, t14, t15, t16, t17, t18, _
        t19, t20, t21, t22, t23, t24, _
        t25, t26, t27, t28, t29, t30, _
        t31, t32, t33, t34) & ")"
        insert_cmd.CommandText = insert_text
        Try
            oCmd.Connection.Open()
            insert_cmd.ExecuteNonQuery()
        Catch t As Exception
            MsgBox(t.Message, MsgBoxStyle.Exclamation, "DorroRio - A1710")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as insert_record5, for a table of three columns, with its own error caption.
    ''' </summary>
    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim insert_cmd = New SqlCommand("", oCmd.Connection)
        Dim insert_text = "insert into " & table_name & " values ( " & add_value_params(insert_cmd, _
        t1, t2, t3) & ")"
        insert_cmd.CommandText = insert_text
        Try
            oCmd.Connection.Open()
            insert_cmd.ExecuteNonQuery()
        Catch t As Exception
            MsgBox(t.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reports through the shared get_order field: 0 when exactly one history row matches the kind
    ''' and number (its bar is copied to now_orderz), 1 when none or several match, and -1 when the
    ''' query fails. With kk1 = Rows.Count - 1, one row gives 0, no rows give -1 and two rows give
    ''' 1, so only the single-row case takes the first branch.
    ''' </summary>
    Public Sub chk_orderz(ByVal kind As String, ByVal numb As String)
        Try
            strSQL1 = "select * from history where name = @kind and number = @numb"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            ' Nothing is sent as an empty string, so a missing number matches rows whose number is
            ' empty rather than raising an error.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@kind", If(kind, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@numb", If(numb, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                now_orderz = data_row1.Item("bar")
                get_order = 0
            Else
                get_order = 1
            End If
        Catch gg As Exception
            MsgBox(gg.Message, MsgBoxStyle.Exclamation, "DorroRio - A2028")
            ' A value of -1 makes Label55_Click stop before it writes anything.
            get_order = -1
        End Try
    End Sub
    ''' <summary>
    ''' Saves the edited voucher. Any failed check exits before a single journal row is deleted, so
    ''' the old entries stay as they were in that case.
    ''' </summary>
    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click
        Try


            chk_orderz("سند قبض قسط", TextBox1.Text)
            If get_order = -1 Then Exit Sub
            ' When there is no single history row for this voucher, a new one is added. Its bar is
            ' one above the highest bar in history, or 1 when history is empty; a top bar of 41
            ' gives 42. That number becomes now_orderz for every row written below.
            If get_order = 1 Then
                query69 = "select top 1 * from history order by bar DESC"
                data_adapter69 = New SqlDataAdapter(query69, CSUD)
                data_set69 = New DataSet
                data_adapter69.Fill(data_set69)
                kk69 = data_set69.Tables(0).Rows.Count - 1
                If kk69 >= 0 Then
                    data_row69 = data_set69.Tables(0).Rows(kk69)
                    orderz = data_row69.Item("bar")
                    orderz = orderz + 1
                Else
                    orderz = 1
                End If

                namz = "سند قبض قسط"
                namze = "Vouchers Installment"
                kind_m = "k7"
                numz = TextBox1.Text
                emz = Label78.Text
                dnz = DateTimePicker1.Text
                sdz = new_date
                Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")
                now_orderz = orderz
            End If


            Label57_MouseMove(sender, Nothing)
            ' date1 is the picker value in yyyy/MM/dd form and is used for every row written
            ' below.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            GroupBox7.Visible = False
            ProgressBar1.Value = 20
            kin = 2
            ProgressBar1.Value = 40
            ListBox8.Items.Clear()
            Dim gak1, gak2, cur1, cur2, amount4, ori1 As Decimal
            Dim kk As Integer
            ' The blank new row at the end (no account) is not a line, as in Label63's save.
            Try
                If DataGrid1.Item(lin, 1).ToString() = "" Then lin = lin - 1
            Catch gg As Exception
                ' Reading a cell past the grid's end throws, and that is also treated as an empty
                ' trailing row.
                lin = lin - 1
            End Try
            ' First pass: each grid row's depo and credeb from treetable are appended to ListBox8
            ' in that order. The second pass reads ListBox8 at 2*i and 2*i+1, so these pairs line
            ' up with grid row i only when each account matched exactly one treetable row.
            For i = 0 To lin
                Dim sgfaq As String = DataGrid1.Item(i, 1).ToString
                strSQL = "select * from treetable where acom = @acom"
                Dim data_set77 As New DataSet
                Try
                    Dim data_adapter77 As New SqlDataAdapter(strSQL, CSUD)
                    data_adapter77.SelectCommand.Parameters.AddWithValue("@acom", sgfaq)
                    data_adapter77.TableMappings.Add("Table", "treetable")
                    data_set77 = New DataSet
                    data_adapter77.Fill(data_set77)
                    kk = data_set77.Tables("treetable").Rows.Count - 1
                    For j = 0 To kk
                        Dim data_row22 As DataRow
                        data_row22 = data_set77.Tables("treetable").Rows(j)
                        ListBox8.Items.Add(data_row22.Item("depo"))
                        ListBox8.Items.Add(data_row22.Item("credeb"))
                    Next
                Catch gg As Exception
                    MsgBox(gg.Message, MsgBoxStyle.Exclamation, "DorroRio - A2027")
                End Try
                ' The card-number check runs after the lookup, so earlier rows are already in
                ' ListBox8. Exiting here resets the progress bar and leaves GroupBox7 hidden.
                If DataGrid1.Item(i, 2).ToString = "" Then
                    MsgBox("يرجى ادخال رقم البطاقة", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                    ProgressBar1.Value = 0
                    Exit Sub
                End If
            Next
            ProgressBar1.Value = 60
            ' Second pass: each account's own table is read to get its balance, which is then
            ' compared with the limit taken from ListBox8.
            For i = 0 To lin
                ' The account name goes through Modify_table three times, the same conversion used
                ' for the delete and insert table names further down.
                Dim sgfaq As String = Modify_table(DataGrid1.Item(i, 1).ToString)
                sgfaq = Modify_table(sgfaq)
                sgfaq = Modify_table(sgfaq)
                ' The table name is sent as a parameter and resolved with object_id, and quotename
                ' builds the select on the server. When no object has that name, no result set
                ' comes back, the Tables lookup below fails into the A1991 handler and the save
                ' stops.
                strSQL = "declare @id int = object_id(@tbl); " & _
                    "if @id is not null begin " & _
                    "declare @q nvarchar(max) = N'select * from ' + quotename(object_schema_name(@id)) + N'.' + quotename(object_name(@id)); " & _
                    "exec sp_executesql @q end"
                Dim data_set77 As New DataSet
                Try
                    Dim data_adapter77 As New SqlDataAdapter(strSQL, CSUD)
                    data_adapter77.SelectCommand.Parameters.AddWithValue("@tbl", If(sgfaq, ""))

                    data_adapter77.TableMappings.Add("Table", "treetable")
                    data_set77 = New DataSet
                    data_adapter77.Fill(data_set77)
                    kk = data_set77.Tables("treetable").Rows.Count - 1
                    cur1 = 0
                    gak1 = 0
                    For j = 0 To kk
                        Dim data_row22 As DataRow
                        data_row22 = data_set77.Tables("treetable").Rows(j)
                        cur1 = cur1 + data_row22.Item("credit")
                        gak1 = gak1 + data_row22.Item("debt")
                    Next

                    ' amount4 is the balance, debt minus credit; debt 900 and credit 100 give 800.
                    amount4 = gak1 - cur1
                    gak2 = ListBox8.Items(2 * i)
                    ' A limit of 0 means this account is not checked.
                    If gak2 = 0 Then Continue For
                    ProgressBar1.Value = 75
                    Label63.Text = "تجاهل وتعديل"
                    ' Kind 1 compares the signed new balance with the limit. With limit 1000,
                    ' balance 800 and a row amount of 300, the new balance is 1100, so GroupBox10
                    ' shows an excess of 100 and the save exits.
                    If ListBox8.Items(2 * i + 1) = 1 Then
                        cur2 = DataGrid1.Item(i, 0)
                        ori1 = amount4 + cur2
                        If ori1 > gak2 Then
                            Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = gak2
                            Label70.Text = amount4
                            Label69.Text = ori1
                            Label68.Text = ori1 - gak2
                            GroupBox10.Visible = True
                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            Button1.Select()
                            Exit Sub
                        End If
                    ElseIf ListBox8.Items(2 * i + 1) = 2 Then
                        cur2 = DataGrid1.Item(i, 0)
                        ori1 = amount4 + cur2
                        If Abs(ori1) > gak2 Then
                            Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = gak2
                            Label70.Text = Abs(amount4)
                            Label69.Text = Abs(ori1)
                            Label68.Text = Abs(ori1) - gak2
                            GroupBox10.Visible = True
                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            Button1.Select()
                            Exit Sub
                        End If
                    End If
                Catch gg As Exception
                    MsgBox(gg.Message, MsgBoxStyle.Exclamation, "DorroRio - A1991")
                    ProgressBar1.Value = 0
                    Exit Sub
                End Try
            Next
            ' The header account in TextBox3 gets the same check, with gdep as its limit, gkin as
            ' its kind, balance as its current balance and c as the amount added.
            If gdep <> 0 Then
                If gkin = 1 Then
                    cur2 = c
                    ori1 = balance + cur2
                    If ori1 > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = balance
                        Label69.Text = ori1
                        Label68.Text = ori1 - gdep
                        GroupBox10.Visible = True
                        GroupBox10.BringToFront()
                        ProgressBar1.Value = 90
                        Button1.Select()
                        Exit Sub
                    End If
                ElseIf gkin = 2 Then
                    cur2 = c
                    ori1 = balance + cur2
                    If Abs(ori1) > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = Abs(balance)
                        Label69.Text = Abs(ori1)
                        Label68.Text = Abs(ori1) - gdep
                        GroupBox10.Visible = True
                        GroupBox10.BringToFront()
                        ProgressBar1.Value = 90
                        Button1.Select()
                        Exit Sub
                    End If
                End If
            End If
20:
            mklfa()
            ProgressBar1.Value = 40
            ' Old entries are removed before anything is written. For each table name in ListBox5,
            ' this deletes the old_number rows of the installment-receipt kind and the drarador005
            ' and drarador003 rows keyed by Modify_num(old_number).
            For i = 0 To ListBox5.Items.Count - 1
                Dim se11 As String
                se11 = Modify_table(ListBox5.Items.Item(i))
                se11 = Modify_table(se11)
                se11 = Modify_table(se11)
                delet_record(se11, "bnumber", old_number, "قبض قسط")
                delet_record("drarador005", "bnumber", Modify_num(old_number), "قبض قسط")
                delet_record4("drarador003", "taa09", Modify_num(old_number))
            Next
            ProgressBar1.Value = 60
            Dim sey As String
            sey = Modify_table(old_name)
            sey = Modify_table(sey)
            sey = Modify_table(sey)
            ' The header account's table comes from old_name, so rows under the previous account
            ' are removed even if TextBox3 now names another one. Daily rows are matched on the
            ' kind and the number joined into one text.
            delet_record(sey, "bnumber", old_number, "قبض قسط")
            delet_record1("daily", "bkind", "قبض قسط " & old_number)
            ProgressBar1.Value = 80

            ' The header row in daily puts c in the first value position and a space in the
            ' second. now_orderz ties it to the history entry found or created above.
            insert_record5("daily", c.ToString, " ", TextBox3.Text, TextBox2.Text, date1, "قبض قسط " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, now_orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' Each grid row is written four times: to drarador005, drarador003, the account's own
            ' table and daily. All four carry the same date1, voucher number and now_orderz. The
            ' column 0 amount goes in the second value position, while the header rows put c in
            ' the first.
            For i = 0 To lin
                Dim se11 As String
                se11 = Modify_table(DataGrid1.Item(i, 1).ToString)
                se11 = Modify_table(se11)
                se11 = Modify_table(se11)
                insert_record1("drarador005", "0", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 3).ToString, date1, Modify_num(old_number), "قبض قسط", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, car, now_orderz, ComboBox19.Text.Trim, DataGrid1.Item(i, 2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record003("drarador003", "", date1, "0", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), "", "", DataGrid1.Item(i, 2).ToString, Modify_num(old_number), DataGrid1.Item(i, 3).ToString, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record(se11, "0", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 3).ToString, date1, old_number, "قبض قسط", TextBox2.Text, car, now_orderz, "0", "0", "0", ComboBox19.Text.Trim, DataGrid1.Item(i, 2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                insert_record5("daily", "0", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 3).ToString, date1, "قبض قسط " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, now_orderz, "0", "0", "0", ComboBox19.Text.Trim, DataGrid1.Item(i, 2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next
            Dim sea As String = Modify_table(TextBox3.Text.Trim)
            sea = Modify_table(sea)
            sea = Modify_table(sea)
            ' The header account's own row goes to the table derived from TextBox3, not old_name,
            ' so a changed account receives the new entry.
            insert_record(sea, c, "0", TextBox3.Text, TextBox2.Text, date1, old_number, "قبض قسط", TextBox2.Text, car, now_orderz, "0", "0", "0", ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ProgressBar1.Value = 90
            If TextBox3.Text = box Then drawer()
            get_newlists(old_number)
            ProgressBar1.Value = 90

            Label54_Click(sender, e)

            ' After the save, controls are disabled again for each permission flag that is 0. The
            ' add controls are also disabled when demo is 1.
            If ugeta = 0 Or demo = 1 Then
                Label21.Enabled = False
                MenuItem7.Enabled = False
            End If
            If ugetd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ugetu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ugetp = 0 Then
                Label37.Enabled = False
                MenuItem8.Enabled = False
            End If
            ProgressBar1.Value = 0
        Catch gg As Exception
            MsgBox(gg.Message, MsgBoxStyle.Exclamation, "DorroRio - A2339")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 50 values in the same way as insert_record5. Here the connection is
    ''' opened before the statement text is built, which does not change the result because nothing
    ''' runs until ExecuteNonQuery.
    ''' </summary>
    Public Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim insert_cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            insert_cmd.CommandText = "insert into " & table_name & " values ( " & add_value_params(insert_cmd, _
            t1, t2, t3, t4, t5, t6, _
            t7, t8, t9, t10, t11, t12, _
            t13, t14, t15, t16, t17, t18, _
            t19, t20, t21, t22, t23, t24, _
            t25, t26, t27, t28, t29, t30, _
            t31, t32, t33, t34, t35, t36, _
            t37, t38, t39, t40, t41, t42, _
            t43, t44, t45, t46, t47, t48, _
            t49, t50) & ")"

            insert_cmd.ExecuteNonQuery()
        Catch gg As Exception
            MsgBox(gg.Message, MsgBoxStyle.Exclamation, "DorroRio - A2342")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' In demo mode, c_dem runs on drarador005. If it leaves tajw as "d", GroupBox23 is shown and
    ''' the add, delete and modify controls are disabled. Otherwise GroupBox7 asks whether to save
    ''' the current changes, with Button5 focused.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        If demo1 = 1 Then
            c_dem("drarador005")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If
        GroupBox7.Visible = True
        GroupBox7.BringToFront()
        Label56.Text = "هل تريد بالتأكيد حفظ التعديلات الحالية"
        Button5.Select()
    End Sub
    ''' <summary>
    ''' Sets debt, credit, account, declaration, date and note on the matching rows. It reuses
    ''' oCmd.Connection without creating one, so an earlier call must have set it. The column name
    ''' t7, the key t8, serial t10 and the two amounts are written straight into the SQL. The
    ''' amounts become quoted text in the current culture's number format; only the four text fields
    ''' and the bkind value t9 are parameters.
    ''' </summary>
    Public Sub update_record(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As Integer)

        Dim update_text = "update " & table_name & _
        " set  debt = '" & t1 & _
        "', credit = '" & t2 & _
        "', acount = @t3" & _
        ", declaration = @t4" & _
        ", dedate = @t5" & _
        ", bnote = @t6" & _
        " where " & t7 & " = '" & t8 & _
        "' and bkind = @t9" & _
        " and serial = " & t10
        Dim update_cmd = New SqlCommand(update_text, oCmd.Connection)
        update_cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        update_cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        update_cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        update_cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        update_cmd.Parameters.AddWithValue("@t9", If(t9, ""))
        Try
            oCmd.Connection.Open()
            update_cmd.ExecuteNonQuery()
        Catch t As Exception
            MsgBox(t.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets get_exbal for the row whose uname is t2. It gives oCmd a new connection, but oCmd
    ''' itself must already exist.
    ''' </summary>
    Public Sub update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd.Connection = New SqlConnection(CSUD)
        Dim update_text = "update " & table_name & " set get_exbal = @t1 where uname = @t2"
        Dim update_cmd = New SqlCommand(update_text, oCmd.Connection)
        update_cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        update_cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            update_cmd.ExecuteNonQuery()
        Catch t As Exception
            MsgBox(t.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like update_record but matches on bkind alone, so every row of that kind is changed.
    ''' It writes acount1 instead of acount and also relies on oCmd.Connection being set.
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t9 As String)

        Dim update_text = "update " & table_name & _
       " set  debt = '" & t1 & _
       "', credit = '" & t2 & _
       "', acount1 = @t3" & _
       ", declaration = @t4" & _
       ", dedate = @t5" & _
       ", bnote = @t6" & _
       " where bkind = @t9"

        Dim update_cmd = New SqlCommand(update_text, oCmd.Connection)
        update_cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        update_cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        update_cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        update_cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        update_cmd.Parameters.AddWithValue("@t9", If(t9, ""))
        Try
            oCmd.Connection.Open()
            update_cmd.ExecuteNonQuery()
        Catch t As Exception
            MsgBox(t.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Function add_value_params(ByVal cmd As SqlCommand, ByVal ParamArray values() As String) As String
        Dim names(values.Length - 1) As String
        For p As Integer = 0 To values.Length - 1
            names(p) = "@v" & (p + 1).ToString
            cmd.Parameters.AddWithValue(names(p), If(values(p), ""))
        Next
        Return String.Join(",", names)
    End Function
End Class
