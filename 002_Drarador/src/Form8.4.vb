' Saves edits to an existing receipt voucher on Form8 and provides small SQL insert and update
' helpers. Label25_Click validates the document number and the cash account, then shows the
' GroupBox7 confirmation panel. Label55_Click, which hides that same panel, rewrites the voucher:
' it deletes the ledger, daily and bond2 rows stored under old_number, then inserts fresh rows
' built from the grid and the text boxes. insert_record6 gives the shared oCmd field a new
' connection, and the update helpers open and close that same connection around their single
' command. Every helper shows database errors in a message box instead of rethrowing them.
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing

Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one three-value row into table_name. It also replaces oCmd and its connection with
    ''' new ones built from CSUD, and the update_record helpers below run their commands on that
    ''' connection.
    ''' </summary>
    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' The statement has no column list, so the values go in by position. The target table must
        ' accept exactly these three values, in this order.
        Dim strSQLL As String = "insert into " & table_name & " values ( @t1,@t2,@t3)"
        Dim cmd1 As New SqlClient.SqlCommand(strSQLL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@t1", t1)
        cmd1.Parameters.AddWithValue("@t2", t2)
        cmd1.Parameters.AddWithValue("@t3", t3)
        ' On failure a message box is shown and execution returns normally, so the caller cannot
        ' tell that the row was not written.
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4111")
        Finally
            ' The connection is closed on every path so that later helpers sharing oCmd.Connection
            ' can call Open again without error.
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Commits the edited receipt old_number by deleting all rows it previously wrote and then
    ''' reinserting them. Deleting first keeps a re-save from doubling the ledger, daily and bond2
    ''' entries. On the reinsert, the cash account gets one debit for the scaled total, and each
    ''' non-empty grid row becomes a credit line plus a bond2 line.
    ''' </summary>
    Private Sub Label55_Click(sender As Object, e As EventArgs) Handles Label55.Click
        Dim ic As Integer
        Dim bcount As String
        Dim hhn As String
        Dim cuk As String
        Dim first_gacount As String
        Dim mouse_args As MouseEventArgs

        Try
            DataGrid1_CurrentCellChanged(sender, e)
            Try
                Cursor = Cursors.WaitCursor
                GroupBox7.Visible = False

                Label57_MouseMove(sender, mouse_args)
                Label54_Click(sender, e)

                ' Any row with mklfa8 = 0 for the chosen cost centre blocks the save. The user is
                ' told a main cost centre cannot be linked to a transaction.
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ' Leaving here still runs the outer Finally, so the cursor and the progress
                    ' bar are reset.
                    Exit Sub
                End If

                mklfa()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2912")
            End Try

            ' get_nobal decides whether the ComboBox19 text goes into bcount (used on the cash
            ' debit line), into hhn (used on the grid credit lines), or into both. For any other
            ' value, both stay Nothing.
            If get_nobal = "1" Then
                bcount = ComboBox19.Text.Trim
                hhn = ""
            ElseIf get_nobal = "2" Then
                bcount = ""
                hhn = ComboBox19.Text.Trim
            ElseIf get_nobal = "3" Then
                bcount = ComboBox19.Text.Trim
                hhn = ComboBox19.Text.Trim
            End If
            ' Both dates are stored as yyyy/MM/dd text, for example 2-Mar-2024 becomes
            ' "2024/03/02".
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            date_3 = Format(DateTimePicker3.Value, "yyyy/MM/dd")

            GroupBox7.Visible = False
            ProgressBar1.Value = 20

            kin = 2

            ProgressBar1.Value = 40

            ' Loads the voucher's previous bond2 lines. The number is looked up through Modify_num
            ' here, and the same form is used when the bond2 rows are deleted and reinserted.
            strSQL6 = "select * from bond2 where bnumber = @bnumber "
            data_adapter6 = New SqlClient.SqlDataAdapter(strSQL6, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(old_number))
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count - 1
            ProgressBar1.Value = 10
            If kk6 >= 0 Then
                For ic = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(ic)
                    If ic = 0 Then
                        first_gacount = data_row6("gacount")
                    End If
                    ' The account name goes through Modify_table three times to get the ledger
                    ' table name. Every ledger table name in this method is derived the same way.
                    name1 = Modify_table(data_row6("acount"))
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)
                    delet_record3(name1, "bnumber", old_number, "bkind", "قبض")
                    Sppr(ic, kk6)
                    ProgressBar1.Value = ppr
                Next
                ' The account in the first bond2 row's gacount column has its old entries removed
                ' once, after the per-row loop, rather than once per line.
                name1 = Modify_table(first_gacount)
                name1 = Modify_table(name1)
                name1 = Modify_table(name1)
                delet_record3(name1, "bnumber", old_number, "bkind", "قبض")
                ProgressBar1.Value = 60
                ' Daily entries are keyed by "قبض " followed by the voucher number, matching the
                ' text inserted by insert_record5 below.
                delet_record1("daily", "bkind", "قبض " & old_number)
                ProgressBar1.Value = 75
                ' bond2 is cleared last, because the loop above still reads its rows through
                ' data_set6.
                delet_record3("bond2", "bnumber", Modify_num(old_number), "bkind", "قبض")
            End If

            ' For the card receipt type, the bank account table named in TextBox4 and the
            ' commission table named in TextBox5 also lose their old entries for this voucher.
            If ComboBox1.Text = "قبض بطاقة" Then
                bank1_acc = Modify_table(TextBox4.Text.Trim)
                bank1_acc = Modify_table(bank1_acc)
                bank1_acc = Modify_table(bank1_acc)
                delet_record3(bank1_acc, "bnumber", old_number, "bkind", "قبض")
                bank1_Commission = Modify_table(TextBox5.Text.Trim)
                bank1_Commission = Modify_table(bank1_Commission)
                bank1_Commission = Modify_table(bank1_Commission)
                delet_record3(bank1_Commission, "bnumber", old_number, "bkind", "قبض")
            End If
            ProgressBar1.Value = 60

            lap_datagrid_h()

            cuk = Modify_table(TextBox3.Text.Trim)
            cuk = Modify_table(cuk)
            cuk = Modify_table(cuk)

            ' The total is scaled by the TextBox8 factor and then rounded by formatting it with
            ' countn and parsing it back. For example, with c = 150, a factor of 1.5 and countn
            ' "0.00", the result is 225.
            amount1 = c

            amount1 = amount1 * Val(TextBox8.Text.Trim)
            amount1 = CDbl(amount1.ToString(countn))


            ' Writes the single debit line for the cash account and its matching daily line. Both
            ' carry the scaled amount, while the unscaled total c goes in a separate field.
            insert_record(cuk, amount1, "0", TextBox3.Text.Trim, TextBox2.Text.Trim, date1, old_number, "قبض", TextBox9.Text.Trim, "", now_orderz, "0", "0", "0", bcount, c, "0", ComboBox11.Text, Val(TextBox8.Text.Trim), "Receipt", kind_m, "", "", "", ComboBox3.Text, "", "", "", "", Label78.Text, "", "", "", "")


            insert_record5("daily", amount1, "0", TextBox3.Text.Trim, TextBox2.Text.Trim, date1, "قبض " & old_number, "قبض", Label78.Text, DomainUpDown1.Text, "", now_orderz, "0", "0", "0", bcount, c.ToString, " ", ComboBox11.Text, Val(TextBox8.Text.Trim), "Receipt", kind_m, old_number, "", ComboBox3.Text, "", "", "", TextBox9.Text.Trim, "", "", "", "", "", "")


            ' c is reset here so it can be rebuilt from the grid rows in the loop below.
            c = 0
            For ic = 0 To cr_h

                ' Grid rows with a blank account cell are skipped. No bond2, ledger or daily line
                ' is written for them.
                If DataGrid1.Item(ic, 1).ToString.Trim <> "" Then

                    name1 = Modify_table(DataGrid1.Item(ic, 1).ToString)
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)

                    amount1 = Val(DataGrid1.Item(ic, 0).ToString)

                    amount1 = amount1 * Val(TextBox8.Text.Trim)
                    amount1 = CDbl(amount1.ToString(countn))

                    ' The bond2 line stores the raw grid amount. The ledger and daily credit lines
                    ' below store the amount scaled by TextBox8 and rounded with countn.
                    insert_record1("bond2", 0, DataGrid1.Item(ic, 0), DataGrid1.Item(ic, 1), DataGrid1.Item(ic, 2).ToString, date1, Modify_num(old_number), "قبض", TextBox2.Text.Trim, TextBox3.Text.Trim, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, "", now_orderz, hhn, "Receipt", Val(Label31.Text.Trim), ComboBox11.Text, Val(TextBox8.Text.Trim), DataGrid1.Item(ic, 0), "", TextBox7.Text.Trim, date_3, ComboBox4.Text.Trim, ComboBox2.Text, TextBox9.Text.Trim, ComboBox3.Text, "", kind_m, TextBox5.Text.Trim, TextBox4.Text.Trim, ComboBox6.Text, ComboBox1.Text, user_name)

                    insert_record(name1, 0, amount1, DataGrid1.Item(ic, 1), DataGrid1.Item(ic, 2).ToString, date1, old_number, "قبض", TextBox9.Text.Trim, "", now_orderz, "0", "0", "0", hhn, "0", DataGrid1.Item(ic, 0), ComboBox11.Text, Val(TextBox8.Text.Trim), "Receipt", kind_m, "", "", "", ComboBox3.Text, "", "", "", "", Label78.Text, "", "", "", "")

                    insert_record5("daily", 0, amount1, DataGrid1.Item(ic, 1), DataGrid1.Item(ic, 2).ToString, date1, "قبض " & old_number, "قبض", Label78.Text, DomainUpDown1.Text, "", now_orderz, "0", "0", "0", hhn, "0", DataGrid1.Item(ic, 0), ComboBox11.Text, Val(TextBox8.Text.Trim), "Receipt", kind_m, old_number, "", ComboBox3.Text, "", "", "", TextBox9.Text.Trim, "", "", "", "", "", "")

                    ' c accumulates the unscaled grid amounts.
                    c = c + DataGrid1.Item(ic, 0)
                    Sppr(ic, cr_h)

                    ProgressBar1.Value = ppr

                End If
71:
            Next

            ' For card receipts, the Label31 value is written as a credit in the bank account
            ' table and as a debit in the commission table. Each of these gets a daily line with
            ' the description "عمولات بنكية".
            If ComboBox1.Text = "قبض بطاقة" Then
                insert_record(bank1_acc, "0", Val(Label31.Text), TextBox5.Text.Trim, "عمولات بنكية", date1, old_number, "قبض", TextBox9.Text.Trim, "", now_orderz, "0", "0", "0", "", "0", Val(Label31.Text), ComboBox11.Text, Val(TextBox8.Text.Trim), "Receipt", kind_m, "", "", "", ComboBox3.Text, "", "", "", "", Label78.Text, "", "", "", "")
                insert_record5("daily", "0", Val(Label31.Text), TextBox4.Text.Trim, "عمولات بنكية", date1, "قبض " & old_number, "قبض", Label78.Text, DomainUpDown1.Text, "", now_orderz, "0", "0", "0", "", "0", Val(Label31.Text), ComboBox11.Text, Val(TextBox8.Text.Trim), "Receipt", kind_m, old_number, "", ComboBox3.Text, "", "", "", TextBox9.Text.Trim, "", "", "", "", "", "")

                insert_record(bank1_Commission, Val(Label31.Text), "0", TextBox4.Text.Trim, "عمولات بنكية", date1, old_number, "قبض", TextBox9.Text.Trim, "", now_orderz, "0", "0", "0", "", Val(Label31.Text), "0", ComboBox11.Text, Val(TextBox8.Text.Trim), "Receipt", kind_m, "", "", "", ComboBox3.Text, "", "", "", "", Label78.Text, "", "", "", "")
                insert_record5("daily", Val(Label31.Text), "0", TextBox5.Text.Trim, "عمولات بنكية", date1, "قبض " & old_number, "قبض", Label78.Text, DomainUpDown1.Text, "", now_orderz, "0", "0", "0", "", Val(Label31.Text), "0", ComboBox11.Text, Val(TextBox8.Text.Trim), "Receipt", kind_m, old_number, "", ComboBox3.Text, "", "", "", TextBox9.Text.Trim, "", "", "", "", "", "")

            End If
            ProgressBar1.Value = 90


            ' drawer runs only when the cash account in TextBox3 equals get_box.
            If TextBox3.Text = get_box Then
                drawer()
            End If

            Label68.Text = user_name

            ' When bllance_sms is 1, c_ssma is called for every grid index from 0 to cr_h,
            ' including rows skipped by the insert loop.
            For ic = 0 To cr_h
                If bllance_sms = 1 Then
                    c_ssma("u", DataGrid1.Item(ic, 1), DataGrid1.Item(ic, 0), TextBox1.Text, TextBox3.Text.Trim)
                End If
            Next
        Catch ex As Exception
            ' Any failure in the delete or insert sequence stops the save here. Rows already
            ' written or deleted by earlier calls stay as they are.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1857")
        Finally
            Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try

    End Sub
    ''' <summary>
    ''' First step of saving edits. It runs the demo-limit check, the document-number checks and the
    ''' cash-account check. Only when all of them pass does it show the GroupBox7 confirmation
    ''' panel.
    ''' </summary>
    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click

        ' In demo mode, c_dem is consulted for bond2. When tajw comes back as "d", the limit panel
        ' is shown and the save controls and menu items are disabled.
        If demo1 = 1 Then
            c_dem("bond2")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Exit Sub
            End If
        End If

        Try

            If TextBox9.Text.Trim <> "" Then

                ' Looks for bond2 rows that already use this document number.
                strSQL2 = "select * from bond2 where bon12 = @bon12 "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bon12", TextBox9.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then

                    ' Only the last matching row is compared.
                    data_row2 = data_set2.Tables(0).Rows(kk2)

                    ' When new_bond11 is "o", a document number belonging to a different voucher,
                    ' identified by its orderz, is rejected. The message shows that voucher's
                    ' number.
                    If new_bond11 = "o" AndAlso data_row2("orderz") <> now_orderz Then
                        MsgBox(Val(data_row2("bnumber")) & " الرجاء التحقق من رقم المستند لانه مستخدم في السند رقم", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                        TextBox9.Select()
                        TextBox9.Focus()
                        Exit Sub
                    End If

                End If

            ElseIf TextBox9.Text.Trim = "" And ttranim = "rr" Then
                ' When ttranim is "rr", an empty document number is not allowed.
                MsgBox("الرجاء كتابة رقم المستند", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox9.Select()
                TextBox9.Focus()
                Exit Sub
            End If

        Catch ex As Exception
            ' A lookup error is only reported. The remaining checks still run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4091")
        End Try


        DataGrid1.Focus()

        ' The cash account must be filled in, because Label55_Click derives the debit ledger table
        ' name from it.
        If TextBox3.Text.Trim = "" Then
            MsgBox("الرجاء ادخال النقدية", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox3.Select()
            TextBox3.Focus()
            Exit Sub
        End If

        ' Shows the confirmation question and puts the selection on Button5.
        GroupBox7.Visible = True
        Label56.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        GroupBox7.BringToFront()
        Button5.Select()

    End Sub

    ''' <summary>
    ''' Updates rows in table_name that match the column named by t7 equal to t8, plus bkind and
    ''' serial. The decimal amounts are sent as strings through CStr.
    ''' </summary>
    Public Sub update_record(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As Integer)

        ' table_name, the t7 column name and the t10 serial are joined into the SQL text. All
        ' other values are sent as parameters.
        Dim strSQLL As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount = @t3, declaration = @t4, dedate = @t5, bnote = @t6 where " & t7 & " = @t8 and bkind = @t9 and serial = " & t10
        Dim cmd1 As New SqlClient.SqlCommand(strSQLL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@t1", CStr(t1))
        cmd1.Parameters.AddWithValue("@t2", CStr(t2))
        cmd1.Parameters.AddWithValue("@t3", t3)
        cmd1.Parameters.AddWithValue("@t4", t4)
        cmd1.Parameters.AddWithValue("@t5", t5)
        cmd1.Parameters.AddWithValue("@t6", t6)
        cmd1.Parameters.AddWithValue("@t8", CStr(t8))
        cmd1.Parameters.AddWithValue("@t9", t9)
        Try
            ' oCmd.Connection must already be set, for example by insert_record6, and must be
            ' closed when this is called.
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4112")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates every row in the table whose bkind equals t9. It sets acount1 rather than acount and
    ''' applies no number or serial filter.
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t9 As String)

        Dim strSQLL As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount1 = @t3, declaration = @t4, dedate = @t5, bnote = @t6 where bkind = @t9"
        Dim cmd1 As New SqlClient.SqlCommand(strSQLL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@t1", CStr(t1))
        cmd1.Parameters.AddWithValue("@t2", CStr(t2))
        cmd1.Parameters.AddWithValue("@t3", t3)
        cmd1.Parameters.AddWithValue("@t4", t4)
        cmd1.Parameters.AddWithValue("@t5", t5)
        cmd1.Parameters.AddWithValue("@t6", t6)
        cmd1.Parameters.AddWithValue("@t9", t9)
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4098")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Like update_record4, this matches on bkind alone. Every value arrives as a string, and it
    ''' also sets mony, bname and brank.
    ''' </summary>
    Public Sub update_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)

        Dim strSQLL As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount1 = @t3, declaration = @t4, dedate = @t5, mony = @t6, bname = @t7, brank = @t8 where bkind = @t9"
        Dim cmd1 As New SqlClient.SqlCommand(strSQLL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@t1", t1)
        cmd1.Parameters.AddWithValue("@t2", t2)
        cmd1.Parameters.AddWithValue("@t3", t3)
        cmd1.Parameters.AddWithValue("@t4", t4)
        cmd1.Parameters.AddWithValue("@t5", t5)
        cmd1.Parameters.AddWithValue("@t6", t6)
        cmd1.Parameters.AddWithValue("@t7", t7)
        cmd1.Parameters.AddWithValue("@t8", t8)
        cmd1.Parameters.AddWithValue("@t9", t9)
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4099")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets tdate on the row whose serial matches t2.
    ''' </summary>
    Public Sub update_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)

        ' The integer serial is placed in the SQL text inside quotes, so it is compared as a
        ' literal.
        Dim strSQLL As String = "update " & table_name & " set  tdate = @t1 where serial = '" & t2 & "'"

        Dim cmd1 As New SqlClient.SqlCommand(strSQLL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@t1", t1)

        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4100")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same as update_record except that there is no serial filter. Every row matching the t7
    ''' column and bkind is changed.
    ''' </summary>
    Public Sub update_record3(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String)

        Dim strSQLL As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount = @t3, declaration = @t4, dedate = @t5, bnote = @t6 where " & t7 & " = @t8 and bkind = @t9"
        Dim cmd1 As New SqlClient.SqlCommand(strSQLL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@t1", CStr(t1))
        cmd1.Parameters.AddWithValue("@t2", CStr(t2))
        cmd1.Parameters.AddWithValue("@t3", t3)
        cmd1.Parameters.AddWithValue("@t4", t4)
        cmd1.Parameters.AddWithValue("@t5", t5)
        cmd1.Parameters.AddWithValue("@t6", t6)
        cmd1.Parameters.AddWithValue("@t8", CStr(t8))
        cmd1.Parameters.AddWithValue("@t9", t9)
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4101")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
