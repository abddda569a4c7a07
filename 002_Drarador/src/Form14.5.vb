' Saves an edited budget voucher ("ميزانية") for Form14, and holds the SQL update and
' number-lookup helpers that the form's code calls. The save runs in one pass. It rejects a main
' cost center and loads each row account's limit settings from treetable. It then checks each row
' account's new balance, and the header account's running balance, against their limits. Only if
' every check passes does it delete all existing records for the voucher number and reinsert the
' grid rows as paired entries. Label25_Click shows the confirmation panel before this save, the
' update helpers open and close the shared oCmd.Connection around each statement, and get_number
' reads the highest voucher number into new_number.
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Form14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Confirmed save of the current voucher. It relies on form state: lin indexes the last grid
    ''' row, old_number and old_name identify the voucher being replaced, and ListBox5 supplies the
    ''' account tables whose old entries are deleted. A failed limit check or lookup error exits
    ''' before any deletion, so the stored voucher stays as it was.
    ''' </summary>
    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click
        Dim em As System.Windows.Forms.MouseEventArgs
        Dim b, k As Decimal
        Label57_MouseMove(sender, em)

        ' Hides the confirmation panel and shows progress while the save runs.
        GroupBox7.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 20
        Try
            ' A row matching the chosen cost center with mklfa8 = 0 blocks the save, with a
            ' message that a movement cannot be linked to a main cost center. Only when no row
            ' matches is mklfa() called.
            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New SqlDataAdapter(strSQL2, Module1.CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            Else

                mklfa()

            End If
        Catch ex As Exception
            ' A query error here is only reported, and execution continues with the steps below.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2919")
        End Try


        Module1.date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

        kin = 2

        ' Reads the cell in row lin. If that read throws, lin is taken to be one past the last
        ' filled row and is reduced by one, so the loops below cover rows 0 to lin.
        Try
            Dim xx As String = DataGrid1.Item(lin, 2).ToString

        Catch ex As Exception
            lin = lin - 1
        End Try

        ProgressBar1.Value = 40

        ListBox6.Items.Clear()

        ' The header account name from TextBox3 passes through Module1.Modify_table three times
        ' before it is spliced into the SQL as a table name. Every table name built from text in
        ' this method goes through the same three passes.
        name2 = Module1.Modify_table(TextBox3.Text.Trim)
        name2 = Module1.Modify_table(name2)
        name2 = Module1.Modify_table(name2)

        ' Collects the serials of the header account's bkind '1' rows for this voucher number into
        ' ListBox6.
        strSQL = "select * from " & name2 & " where bkind = '1' and bnumber = " & old_number

        data_adapter = New SqlDataAdapter(strSQL, Module1.CSUD)
        data_set = New DataSet
        data_adapter.Fill(data_set)

        For r As Integer = 0 To data_set.Tables(0).Rows.Count - 1

            data_row = data_set.Tables(0).Rows(r)

            ListBox6.Items.Add(data_row("serial"))

        Next


        ' ListBox9 becomes a flat list of pairs: item 2*i is the depo limit and item 2*i+1 is the
        ' credeb mode for grid row i.
        ListBox9.Items.Clear()

        For i = 0 To lin
            name2 = DataGrid1.Item(i, 2).ToString

            strSQL = "select * from treetable where acom = @acom"

            Dim data_set As New DataSet

            Try
                Dim data_adapter As New SqlDataAdapter(strSQL, Module1.CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", name2)
                data_adapter.TableMappings.Add("Table", "treetable")
                data_set = New DataSet
                data_adapter.Fill(data_set)
                Dim ds_count As Integer = data_set.Tables("treetable").Rows.Count - 1


                Dim data_row2 As DataRow

                ' Math.Min(ds_count, 0) makes this loop run once when treetable has a row for the
                ' account and not at all when it has none, so each grid row adds at most one pair.
                For j = 0 To Math.Min(ds_count, 0)


                    data_row2 = data_set.Tables("treetable").Rows(j)
                    ListBox9.Items.Add(data_row2("depo"))
                    ListBox9.Items.Add(data_row2("credeb"))

                Next


            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ' Pads with zeros until the list holds 2*i+2 items, so every row has a pair even after
            ' a missing entry or an error. For example, if row 1's account is absent from
            ' treetable, items 2 and 3 become 0 and 0, and the zero limit later skips that row's
            ' check.
            Do While ListBox9.Items.Count < 2 * i + 2
                ListBox9.Items.Add(0)
            Loop
        Next
        ProgressBar1.Value = 60
        ' Second pass. Each row account's current balance f is its total debt minus total credit,
        ' read from the account's own table, and k is f with this row's amounts applied.
        For i = 0 To lin
            name2 = Module1.Modify_table(DataGrid1.Item(i, 2).ToString)
            name2 = Module1.Modify_table(name2)
            name2 = Module1.Modify_table(name2)
            strSQL = "select * from " & name2

            Dim data_set As New DataSet
            Dim d, c, f As Decimal
            Dim count As Integer
            Try
                ' Empty amount cells are set to 0 in the grid itself, so the comparisons and the
                ' inserts below read numbers.
                If DataGrid1.Item(i, 0).ToString = "" Then DataGrid1.Item(i, 0) = 0
                If DataGrid1.Item(i, 1).ToString = "" Then DataGrid1.Item(i, 1) = 0
                Dim data_adapter As New SqlDataAdapter(strSQL, Module1.CSUD)
                data_adapter.TableMappings.Add("Table", "treetable")
                data_set = New DataSet
                data_adapter.Fill(data_set)
                count = data_set.Tables("treetable").Rows.Count - 1

                Dim data_row2 As DataRow
                For j = 0 To count
                    data_row2 = data_set.Tables("treetable").Rows(j)
                    c = c + data_row2("credit")
                    d = d + data_row2("debt")

                Next

                f = d - c


                Dim bag6 As Decimal = ListBox9.Items.Item(2 * i)

                ' A zero limit means the account is not checked.
                If bag6 = 0 Then Continue For

                ProgressBar1.Value = 75

                Label63.Text = "تجاهل وتعديل"
                ' Mode 1 compares the signed new balance with the limit: column 0 is added to f
                ' and column 1 is subtracted. With f = 500, column 0 = 0 and column 1 = 200, k =
                ' 300. Against a limit of 250, the panel shows 250, 500, 300 and an excess of 50,
                ' and the save stops.
                If ListBox9.Items.Item(2 * i + 1) = 1 Then
                    If DataGrid1.Item(i, 0) = 0 Then
                        b = DataGrid1.Item(i, 1)
                        k = f - b
                    Else
                        b = DataGrid1.Item(i, 0)
                        k = f + b
                    End If
                    If k > bag6 Then
                        Label73.Text = " حساب " & DataGrid1.Item(i, 2).ToString & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = bag6
                        Label70.Text = f
                        Label69.Text = k
                        Label68.Text = k - bag6
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If

                ElseIf ListBox9.Items.Item(2 * i + 1) = 2 Then
                    If DataGrid1.Item(i, 0) = 0 Then
                        b = DataGrid1.Item(i, 1)
                        k = f - b
                    Else
                        b = DataGrid1.Item(i, 0)
                        k = f + b
                    End If
                    If System.Math.Abs(k) > bag6 Then
                        Label73.Text = " حساب " & DataGrid1.Item(i, 2).ToString & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = bag6
                        Label70.Text = Abs(f)
                        Label69.Text = Abs(k)
                        Label68.Text = Abs(k) - bag6
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                End If


            Catch ex As Exception
                ' An error in this pass stops the whole save before anything is deleted.
                MessageBox.Show(ex.Message)
                ProgressBar1.Visible = False
                Exit Sub
            End Try

        Next

        ' A nonzero gdep is a limit on the header account. k starts from balance and accumulates
        ' each row's column 0 minus column 1, so the running total is checked after every row. For
        ' example, balance 1000 with rows of +300 then -100 and gdep 1250 gives k = 1300 after the
        ' first row, an excess of 50, so the save stops. gkin picks a signed (1) or absolute (2)
        ' comparison.
        If gdep <> 0 Then
            k = balance
            For i = 0 To lin
                If gkin = 1 Then
                    k = k + DataGrid1.Item(i, 0) - DataGrid1.Item(i, 1)
                    If k > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = balance
                        Label69.Text = k
                        Label68.Text = k - gdep
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                ElseIf gkin = 2 Then

                    k = k + DataGrid1.Item(i, 0) - DataGrid1.Item(i, 1)
                    If System.Math.Abs(k) > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = Abs(balance)
                        Label69.Text = Abs(k)
                        Label68.Text = Abs(k) - gdep
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                End If
            Next


        End If

        j = 20
        ProgressBar1.Value = 40
        h = 0
        For i = 0 To ListBox5.Items.Count - 1
            name1 = Module1.Modify_table(ListBox5.Items.Item(i))
            name1 = Module1.Modify_table(name1)
            name1 = Module1.Modify_table(name1)


            ' For each account in ListBox5, removes that account's entries for the voucher and the
            ' bond6 rows stored under Modify_num(old_number).
            delet_record(name1, "bnumber", old_number, "ميزانية")
            delet_record("bond6", "bnumber", Modify_num(old_number), "ميزانية")

        Next

        ProgressBar1.Value = 60
        ' Next it removes the bond6 rows under the plain old_number, the old header account's
        ' entries, and the daily rows labelled with the voucher kind and number. This way the
        ' inserts below replace the voucher instead of duplicating it.
        delet_record("bond6", "bnumber", old_number, "ميزانية")

        name2 = Module1.Modify_table(old_name)
        name2 = Module1.Modify_table(name2)
        name2 = Module1.Modify_table(name2)

        delet_record(name2, "bnumber", old_number, "ميزانية")
        delet_record1("daily", "bkind", "ميزانية " & old_number)


        ProgressBar1.Value = 80

        name2 = Module1.Modify_table(TextBox3.Text.Trim)
        name2 = Module1.Modify_table(name2)
        name2 = Module1.Modify_table(name2)

        ' Each grid row is written as a double entry: one bond6 line, then the row account with
        ' columns 1 and 0 in that argument order, then the header account with columns 0 and 1.
        ' Two daily rows repeat the same swap. The voucher keeps old_number, so editing does not
        ' renumber it.
        For i = 0 To lin
            name1 = Module1.Modify_table(DataGrid1.Item(i, 2).ToString)
            name1 = Module1.Modify_table(name1)
            name1 = Module1.Modify_table(name1)

            insert_record1("bond6", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), Modify_num(old_number), "ميزانية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, car, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            insert_record(name1, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), old_number, "ميزانية", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


            insert_record(name2, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text, DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), old_number, "ميزانية", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            insert_record5("daily", DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), TextBox2.Text, date1, "ميزانية " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text, TextBox2.Text, date1, "ميزانية " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
        Next
        ProgressBar1.Value = 50

        ' Reloads the voucher lists and runs Label58_Click, then disables each action whose
        ' permission flag is 0. demo = 1 also disables Label20 and MenuItem7.
        get_newlists(old_number)

        ProgressBar1.Value = 90
        ProgressBar1.Visible = False
        Label58_Click(sender, e)

        If ubala = 0 Or demo = 1 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If
        If ubald = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If
        If ubalu = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If ubalp = 0 Then
            Label40.Enabled = False
            MenuItem8.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation before saving. When demo1 is 1, c_dem("bond6") runs first, and a tajw
    ''' of "d" shows GroupBox23 and disables the edit and save actions instead. Otherwise GroupBox7
    ''' asks whether to store the current changes, and Label55_Click hides that panel when it
    ''' starts.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        If demo1 = 1 Then
            c_dem("bond6")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If

        GroupBox7.Visible = True
        Label56.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        Button5.Select()
    End Sub

#Region "updade record"
    ''' <summary>
    ''' Updates rows of table_name whose column named by t7 equals t8, with bkind t9 and serial t10,
    ''' setting the amounts, account, declaration, date and note. Table and column names are
    ''' concatenated into the SQL, and only the values are parameters. t1, t2 and t8 are sent as
    ''' strings produced by CStr.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As Integer)

        Dim str_update_parts As String

        'update statement
        str_update_parts = "update " & table_name & " set  debt = @t1, credit = @t2, acount = @t3, declaration = @t4, dedate = @t5, bnote = @t6 where " & t7 & " = @t8 and bkind = @t9 and serial = @t10"

        Dim str_update As String = str_update_parts

        Dim cmdToExecute As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmdToExecute.Parameters.AddWithValue("@t1", CStr(t1))
        cmdToExecute.Parameters.AddWithValue("@t2", CStr(t2))
        ' If(x, "") sends an empty string for a Nothing argument, because a parameter whose value
        ' is Nothing counts as not supplied.
        cmdToExecute.Parameters.AddWithValue("@t3", If(t3, ""))
        cmdToExecute.Parameters.AddWithValue("@t4", If(t4, ""))
        cmdToExecute.Parameters.AddWithValue("@t5", If(t5, ""))
        cmdToExecute.Parameters.AddWithValue("@t6", If(t6, ""))
        cmdToExecute.Parameters.AddWithValue("@t8", CStr(t8))
        cmdToExecute.Parameters.AddWithValue("@t9", If(t9, ""))
        cmdToExecute.Parameters.AddWithValue("@t10", t10)

        'open connection and execute update query
        Try
            ' Uses the shared oCmd.Connection, which must be closed on entry because Open is
            ' called unconditionally. Finally closes it again whether or not the update succeeded.
            ' A failure is only shown in a message box and is not rethrown.
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, but every row with bkind t9 gets the same values, including mony, bname and
    ''' brank. All nine values are strings.
    ''' </summary>
    Sub update_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)

        Dim str_update_parts As String


        'update statement
        str_update_parts = "update " & table_name & " set  debt = @t1, credit = @t2, acount1 = @t3, declaration = @t4, dedate = @t5, mony = @t6, bname = @t7, brank = @t8 where bkind = @t9"

        Dim str_update As String = str_update_parts


        Dim cmdToExecute As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmdToExecute.Parameters.AddWithValue("@t1", If(t1, ""))
        cmdToExecute.Parameters.AddWithValue("@t2", If(t2, ""))
        cmdToExecute.Parameters.AddWithValue("@t3", If(t3, ""))
        cmdToExecute.Parameters.AddWithValue("@t4", If(t4, ""))
        cmdToExecute.Parameters.AddWithValue("@t5", If(t5, ""))
        cmdToExecute.Parameters.AddWithValue("@t6", If(t6, ""))
        cmdToExecute.Parameters.AddWithValue("@t7", If(t7, ""))
        cmdToExecute.Parameters.AddWithValue("@t8", If(t8, ""))
        cmdToExecute.Parameters.AddWithValue("@t9", If(t9, ""))

        'open connection and execute update query
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets tdate on the rows with serial t2, sending the serial as a string parameter.
    ''' </summary>
    Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)

        Dim str_update_parts As String


        'update statement
        str_update_parts = "update " & table_name & " set  tdate = @t1 where serial = @t2"

        Dim str_update As String = str_update_parts


        Dim cmdToExecute As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmdToExecute.Parameters.AddWithValue("@t1", If(t1, ""))
        cmdToExecute.Parameters.AddWithValue("@t2", CStr(t2))

        'open connection and execute update query
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Like update_record, but it matches on serial alone and also writes gacount, bal1, bal2 and
    ''' brank. The signature puts t11, the serial, last.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As Integer, ByVal t11 As Integer)

        Dim str_update_parts As String

        'update statement
        str_update_parts = "update " & table_name & " set  debt = @t1, credit = @t2, acount = @t3, declaration = @t4, dedate = @t5, bnote = @t6, gacount = @t7, bal1 = @t12, bal2 = @t13, brank = @t14 where serial = @t11"

        Dim str_update As String = str_update_parts

        Dim cmdToExecute As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmdToExecute.Parameters.AddWithValue("@t1", CStr(t1))
        cmdToExecute.Parameters.AddWithValue("@t2", CStr(t2))
        cmdToExecute.Parameters.AddWithValue("@t3", If(t3, ""))
        cmdToExecute.Parameters.AddWithValue("@t4", If(t4, ""))
        cmdToExecute.Parameters.AddWithValue("@t5", If(t5, ""))
        cmdToExecute.Parameters.AddWithValue("@t6", If(t6, ""))
        cmdToExecute.Parameters.AddWithValue("@t7", If(t7, ""))
        cmdToExecute.Parameters.AddWithValue("@t12", If(t12, ""))
        cmdToExecute.Parameters.AddWithValue("@t13", If(t13, ""))
        cmdToExecute.Parameters.AddWithValue("@t14", CStr(t14))
        cmdToExecute.Parameters.AddWithValue("@t11", CStr(t11))

        'open connection and execute update query
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
#End Region

#Region "get_number"
    ''' <summary>
    ''' Reads all rows of table_name sorted by bnumber and takes the bnumber of the last one, the
    ''' highest in that order, into new_number and h. For bnumbers 3, 7 and 12, both become 12. An
    ''' empty table sets new_number to 0 and leaves h unchanged. Errors are not caught here.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Dim data_adapter As SqlDataAdapter
        Dim data_set As New DataSet
        Dim data_row As DataRow
        Dim k As Integer

        strSQL = "select * from " & table_name & " order by bnumber"
        Dim SqlConnection1 As New SqlConnection(CSUD)
        data_adapter = New SqlDataAdapter(strSQL, Module1.CSUD)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        k = data_set.Tables(0).Rows.Count - 1
        If k < 0 Then
            new_number = 0
            Exit Sub
        Else

            data_row = data_set.Tables(0).Rows(k)
            new_number = data_row("bnumber")
            h = new_number
        End If
    End Sub
#End Region


End Class
