' Rewrites a saved journal voucher, whose number is held in old_num, from the rows currently in
' DataGridView1. It also checks an account's running balance against its allowed limit. updatee
' logs the edit first. It then reads the voucher's old bond1 rows to find which per-account tables
' hold postings for it, and deletes those postings and the daily and bond1 rows. Finally it
' re-inserts each valid grid row through insert_record, and, when draft1 is 0, through
' insert_record3 and insert_record5. The three insert helpers share one pattern: they build a
' positional INSERT with one parameter per value, so callers must pass values in the target
' table's column order. bagket sums an account's ledger up to a date and warns when the balance
' passes the account's depo value.
Imports System.Data.SqlClient
Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter, row, counter and SQL fields are grouped by suffix: 35 for the ledger query in
    ''' bagket, 4 for the bond1 read in updatee, and 3 for the treetable lookups in both methods.
    ''' </summary>
    Dim data_adapter35 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_row35 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim kk35, kk4 As Integer
    Dim strSQL35, strSQL4 As String
    Dim strSQL3 As String

    Sub updatee()
        Try
            ' Logs the edit before anything changes. The entry records the date, the 12-hour and
            ' 24-hour times, the user, the Arabic and English action and document labels, the
            ' voucher number, and the PC name and IP address.
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "تعديل", "ٍUpdate", "سند قيد", "Journal voucher", reselw, rsbar, old_num, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            namz = "سند قيد"
            namze = "Journal"
            ' namze and kind_m are passed to every insert made below.
            kind_m = "k1"
            ' The old bond1 rows must be read before bond1 is deleted at the end of this block.
            ' Their acount values are the only source here for which per-account tables hold
            ' postings of this voucher.
            strSQL4 = "select * from bond1 where bnumber = '" & old_num & "' "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' kk4 is the last row index, so an empty result gives -1 and the loop does not run.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                Dim a3 As String = data_row4.Item("acount")
                ' Rows with an empty account are skipped, because no per-account table name can be
                ' derived from them.
                If a3 <> "" Then
                    ' The account is passed through Modify_table three times to get the table
                    ' name. The same chain is used for hsab below, so deletes and inserts reach
                    ' the same table.
                    name2 = Modify_table(a3)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' Removes from that account's table only the rows whose bkind is the journal
                    ' label and whose bnumber is this voucher.
                    delet_record5(name2, "bkind", "قيد", "bnumber", old_num)

                End If
            Next
            ' In daily the voucher is keyed by one combined value, the label, a space, then the
            ' number. This matches the value insert_record5 writes below.
            delet_record2("daily", "bkind", "قيد " & old_num)
            delet_record4("bond1", "bnumber", old_num)
            lap_datagridveiw1()
            ' jj runs from 0 to cr11 inclusive. Only the first row gets old_order_mz = 1, and
            ' every later row gets 0.
            For jj = 0 To cr11
                Dim dept, kind As String
                Dim debt_m, credit_m As Decimal
                Dim old_order_mz As Integer
                If jj = 0 Then
                    old_order_mz = 1
                Else
                    old_order_mz = 0
                End If
                ' vat_kk is 1 when Column17 has text. A Nothing cell throws at ToString and lands
                ' in the Catch, which gives 0.
                Try
                    If DataGridView1.Rows(jj).Cells("Column17").Value.ToString <> "" Then

                        vat_kk = 1
                    Else

                        vat_kk = 0
                    End If
                Catch ex As Exception
                    vat_kk = 0
                End Try
                ' A row missing either Column8 or Column7, whether empty or Nothing, is skipped
                ' entirely and nothing is inserted for it.
                Try
                    ttt1 = DataGridView1.Rows(jj).Cells("Column8").Value.ToString
                    ttt2 = DataGridView1.Rows(jj).Cells("Column7").Value.ToString
                Catch ex As Exception
                    ttt1 = ""
                    ttt2 = ""
                End Try
                If ttt1 = "" Or ttt2 = "" Then

                Else
                    hsab = DataGridView1.Rows(jj).Cells("Column13").Value
                    ' When Column13 is empty, the account is looked up in treetable by the number
                    ' in Column8, leaving out rows with cchek = 2.
                    If hsab = "" Then
                        Dim aaa As String
                        aaa = DataGridView1.Rows(jj).Cells("Column8").Value
                        If aaa <> "" Then
                            strSQL3 = "select * from treetable where anumber = @anumber AND cchek <> 2 order by aname asc"
                            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@anumber", aaa)
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            ' The cell is filled only when exactly one row matches, because kk3 =
                            ' 0 means one row. The value is written back into Column13 because the
                            ' inserts below read the account from that cell, not from hsab.
                            If kk3 = 0 Then
                                data_row3 = data_set3.Tables(0).Rows(kk3)
                                DataGridView1.Rows(jj).Cells("Column13").Value = data_row3.Item("acom")
                                hsab = DataGridView1.Rows(jj).Cells("Column13").Value
                            End If
                        End If
                    End If
                    ' By default dept and kind come from the header combo boxes. When bas139 is 1
                    ' they come from each row's Column14 and Column6.
                    If bas139 <> "1" Then
                        dept = ComboBox19.Text.Trim
                        kind = ComboBox29.Text.Trim
                    ElseIf bas139 = 1 Then
                        dept = DataGridView1.Rows(jj).Cells("Column14").Value
                        kind = DataGridView1.Rows(jj).Cells("Column6").Value
                    End If
                    name2 = Modify_table(hsab)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    ' A zero or non-numeric rate is replaced with 1 in TextBox6 itself, so the
                    ' amounts below are not multiplied to zero.
                    If Val(TextBox6.Text.Trim) = 0 Then
                        TextBox6.Text = 1
                    End If
                    ' The amounts are converted by the rate and then formatted with countn and
                    ' parsed back. For example, Column1 = 100 and a rate of 3.75 give 375 before
                    ' formatting.
                    credit_m = Val(DataGridView1.Rows(jj).Cells("Column1").Value) * Val(TextBox6.Text.Trim)
                    credit_m = CDbl(Format(credit_m, countn))
                    debt_m = Val(DataGridView1.Rows(jj).Cells("Column2").Value) * Val(TextBox6.Text.Trim)
                    debt_m = CDbl(Format(debt_m, countn))
                    Dim cmk1, cmk2 As String

                    ' cmk1 and cmk2 come from each row's Column10 and Column11 when bas678 is "1",
                    ' otherwise from the toolbar combos. They are used only in the account and
                    ' daily inserts.
                    If bas678 = "1" Then
                        cmk1 = DataGridView1.Rows(jj).Cells("Column10").Value
                        cmk2 = DataGridView1.Rows(jj).Cells("Column11").Value
                    Else
                        cmk1 = ToolStripComboBox2.Text
                        cmk2 = ToolStripComboBox4.Text
                    End If
                    Dim g1, g2, g3, g4, g5, g6, g7 As String
                    ' Each g value falls back when its cell is Nothing. Column10 falls back to
                    ' ToolStripComboBox2 and Column11 to ToolStripComboBox4, and the rest fall
                    ' back to "".
                    Try
                        g1 = DataGridView1.Rows(jj).Cells("Column9").Value.ToString

                    Catch ex As Exception
                        g1 = ""

                    End Try
                    Try
                        g2 = DataGridView1.Rows(jj).Cells("Column10").Value.ToString

                    Catch ex As Exception
                        g2 = ToolStripComboBox2.Text

                    End Try


                    Try
                        g3 = DataGridView1.Rows(jj).Cells("Column11").Value.ToString

                    Catch ex As Exception
                        g3 = ToolStripComboBox4.Text

                    End Try
                    Try
                        g4 = DataGridView1.Rows(jj).Cells("Column12").Value.ToString

                    Catch ex As Exception
                        g4 = ""

                    End Try
                    Try
                        g5 = DataGridView1.Rows(jj).Cells("Column16").Value.ToString

                    Catch ex As Exception
                        g5 = ""

                    End Try
                    Try
                        g6 = DataGridView1.Rows(jj).Cells("Column17").Value.ToString

                    Catch ex As Exception
                        g6 = ""

                    End Try
                    Try
                        g7 = DataGridView1.Rows(jj).Cells("Column15").Value.ToString

                    Catch ex As Exception
                        g7 = ""

                    End Try
                    ' The bond1 row is written for every valid row, whatever draft1 is. It keeps
                    ' the raw Column1 and Column2 amounts next to the rate-converted credit_m and
                    ' debt_m, and it stores draft2.
                    insert_record("bond1", Val(DataGridView1.Rows(jj).Cells("Column1").Value), Val(DataGridView1.Rows(jj).Cells("Column2").Value), DataGridView1.Rows(jj).Cells("Column13").Value, DataGridView1.Rows(jj).Cells("Column3").Value, date1, old_num, "قيد", TextBox1.Text.Trim, "", ComboBox3.Text, Val(TextBox6.Text.Trim), ToolStripLabel3.Text, DomainUpDown1.Text, "", old_orderz, dept, 0, namze, kind_m, credit_m, debt_m, Val(DataGridView1.Rows(jj).Cells("Column4").Value), DataGridView1.Rows(jj).Cells("Column5").Value, kind, DataGridView1.Rows(jj).Cells("Column7").Value, DataGridView1.Rows(jj).Cells("Column8").Value, ComboBox1.Text, ToolStripComboBox2.Text.Trim, ToolStripComboBox4.Text, user_name, g2, g1, g3, g4, TextBox8.Text.Trim, g5, g6, g7, vat_kk, old_order_mz, RichTextBox1.Text.Trim, draft2, "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' Only when draft1 is 0 is the row also posted to the account's own table and
                    ' to daily.
                    If draft1 = 0 Then
                        insert_record3(name2,
                                   credit_m, debt_m, DataGridView1.Rows(jj).Cells("Column13").Value, DataGridView1.Rows(jj).Cells("Column3").Value, date1, old_num, "قيد", TextBox8.Text.Trim, "", old_orderz, 0, 0, 0, dept, DataGridView1.Rows(jj).Cells("Column1").Value, DataGridView1.Rows(jj).Cells("Column2").Value, ComboBox3.Text, Val(TextBox6.Text.Trim), namze, kind_m, "", "", "", cmk1, "", cmk2, "", "", ToolStripLabel3.Text, "", "", "", "")


                        insert_record5("daily",
                                       credit_m, debt_m, DataGridView1.Rows(jj).Cells("Column13").Value, DataGridView1.Rows(jj).Cells("Column3").Value, date1, "قيد " & old_num, "قيد", ToolStripLabel3.Text, DomainUpDown1.Text, "", old_orderz, 0, 0, 0, dept, DataGridView1.Rows(jj).Cells("Column1").Value, DataGridView1.Rows(jj).Cells("Column2").Value, ComboBox3.Text, Val(TextBox6.Text.Trim), namze, kind_m, old_num, "", cmk1, "", cmk2, "", TextBox8.Text.Trim, "", "", "", "", "", "")

                    End If
                End If

            Next
            ' Shows the editing user on the toolbar.
            ToolStripLabel8.Text = user_name

            ' Setting msg1_120 to 5 suppresses the confirmation. close_lan picks Arabic for "1" or
            ' "3" and English for "2".
            If msg1_120 <> 5 Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("تم تعديل السند بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("voucher has been modified successfully", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

                End If

            End If
        Catch ex As Exception
            ' Each insert helper catches its own errors, so a failed insert shows its own message
            ' and the loop continues. An exception raised here leaves in place the deletes and
            ' inserts already done.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - R1222")

        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of 34 values into table_name. It is used for daily postings, where the
    ''' eleventh value is an Integer converted to text.
    ''' </summary>
    Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As Integer, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            ' All values are sent as strings, and SQL Server converts each one to its column's
            ' type when the insert runs.
            Dim vals As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, CStr(t11), t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
            ' Only the table name is joined into the SQL text. Each value becomes a numbered
            ' parameter, so three values give "insert into T values ( @p0,@p1,@p2)".
            Dim str As String = "insert into " + table_name + " values ( "
            For n = 0 To vals.Length - 1
                str += If(n = 0, "", ",") + "@p" + CStr(n)
            Next
            str += ")"

            Dim cmd_h As New SqlCommand(str, oCmd.Connection)
            For n = 0 To vals.Length - 1
                ' A Nothing value is stored as "", not as NULL.
                cmd_h.Parameters.AddWithValue("@p" + CStr(n), If(vals(n), ""))
            Next
            oCmd.Connection.Open()
            cmd_h.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - R1226")
        Finally
            ' Finally closes the connection whether or not the insert succeeded.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of 55 values into table_name. updatee uses it for bond1 rows, and the
    ''' argument order must follow that table's columns.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String)

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            ' The value array fixes the parameter numbering: t1 becomes @p0 and t55 becomes @p54.
            Dim vals As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55}
            Dim str As String = "insert into " + table_name + " values ( "
            For n = 0 To vals.Length - 1
                str += If(n = 0, "", ",") + "@p" + CStr(n)
            Next
            str += ")"

            Dim cmd_h As New SqlCommand(str, oCmd.Connection)
            For n = 0 To vals.Length - 1
                cmd_h.Parameters.AddWithValue("@p" + CStr(n), If(vals(n), ""))
            Next
            oCmd.Connection.Open()
            cmd_h.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure it shows the message and returns normally, so the caller carries on.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - R1224")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of 33 values into table_name. It is used for the derived per-account table,
    ''' built the same way as the other two helpers.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim vals As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
            Dim str As String = "insert into " + table_name + " values ( "
            For n = 0 To vals.Length - 1
                str += If(n = 0, "", ",") + "@p" + CStr(n)
            Next
            str += ")"

            Dim cmd_h As New SqlCommand(str, oCmd.Connection)
            For n = 0 To vals.Length - 1
                cmd_h.Parameters.AddWithValue("@p" + CStr(n), If(vals(n), ""))
            Next
            oCmd.Connection.Open()
            ' The command runs on a new connection opened here, which the Finally closes again.
            cmd_h.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - R1225")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Warns when an account, t1 as its acom, has a balance up to date t2 beyond its depo value. It
    ''' returns early when the account is not found or its depo is 0.
    ''' </summary>
    Sub bagket(ByVal t1 As String, ByVal t2 As String)
        Try
            Dim debt10, credit10 As Decimal

            Dim old_debd As Decimal
            query3 = "select * from treetable where acom = @acom"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@acom", If(t1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' With no matching row kk3 is -1 and nothing is checked. With several matching rows,
            ' the last one is used.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' A depo of 0 means there is no limit to check.
                If data_row3.Item("depo") = 0 Then
                    Exit Sub
                End If
                Dim sss As String
                ' The account's own table is found with the same triple Modify_table chain that
                ' updatee uses.
                sss = Modify_table(t1)
                sss = Modify_table(sss)
                sss = Modify_table(sss)

                ' Rows are read in date and orderz order up to and including t2. Only the totals
                ' are used, so the order does not change the result.
                strSQL35 = "select * from " & sss & " where dedate <= @dedate order by dedate,orderz "
                data_adapter35 = New SqlClient.SqlDataAdapter(strSQL35, CSUD)
                data_adapter35.SelectCommand.Parameters.AddWithValue("@dedate", If(t2, ""))
                data_set35 = New DataSet
                data_adapter35.Fill(data_set35)
                kk35 = data_set35.Tables(0).Rows.Count - 1

                debt10 = 0
                credit10 = 0
                For j = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(j)
                    ' Each cell is turned to text and then converted to Decimal. A NULL becomes
                    ' "", which fails the conversion and ends in the Catch with message R1223.
                    debt10 += data_row35.Item("debt").ToString
                    credit10 += data_row35.Item("credit").ToString
                Next
                ' The balance is debit minus credit. For example, debt 500 and credit 200 give
                ' 300.
                old_debd = debt10 - credit10

                ' For credeb 1 the check is on the debit side. A balance of 300 against a depo of
                ' 250 raises the warning.
                If data_row3.Item("credeb") = 1 Then

                    depdt = Val(data_row3.Item("depo"))
                    If old_debd > depdt Then
                        Dim xs As DialogResult
                        xs = MessageBox.Show("لفد تجاوز الحساب " & t1 & " الاعتماد المخصص", "تنبيه", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        If xs <> DialogResult.OK Then

                            Exit Sub
                        End If
                    End If

                ElseIf data_row3.Item("credeb") = 2 Then
                    ' For credeb 2 the check runs only when credit exceeds debit. Both sides are
                    ' compared as absolute values, so a balance of -300 against a depo of 250
                    ' gives 300 > 250 and warns.
                    Dim big As Decimal
                    big = Val(data_row3.Item("depo"))
                    If old_debd < 0 Then
                        big = Math.Abs(big)
                        old_debd = Math.Abs(old_debd)
                        If old_debd > big Then
                            MessageBox.Show("لفد تجاوز الحساب " & t1 & " الاعتماد المخصص", "تنبيه", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - R1223")
        End Try
    End Sub
End Class
