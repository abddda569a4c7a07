' Implements deleting and re-saving a journal voucher on this form, along with small SQL helpers
' for deleting and updating rows. Label24 and Label25 pass a demo-limit gate and then open a
' confirmation panel. Label29 hides GroupBox1 and deletes the voucher. Label51 hides GroupBox7,
' checks cost centre, accounts and budgets, then deletes the voucher's old rows and inserts the
' grid lines again. Every helper shares oCmd.Connection, opening and closing it on each call. Each
' resolves its table through table_ref before opening, because table_ref opens and closes that
' same connection itself.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Data
Imports System.Management

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When demo1 is 1, c_dem("bond1") runs first. If tajw then reads "d", GroupBox23 is shown, the
    ''' add, delete and save controls are disabled and nothing else happens. Otherwise the delete
    ''' confirmation in GroupBox1 is shown with the voucher number from TextBox1.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        If demo1 = 1 Then
            c_dem("bond1")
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
        GroupBox1.Visible = True
        Label28.Text = "هل أنت متأكد من حذف السند" & TextBox1.Text
        Button18.Select()
    End Sub

    ''' <summary>
    ''' Asks the server to resolve a name through object_id and returns it as a schema-qualified
    ''' name with both parts quoted. A name that does not resolve makes object_id NULL, which makes
    ''' the whole concatenation NULL, so an ArgumentException is thrown. A Nothing name is sent as
    ''' "", which never resolves.
    ''' </summary>
    Private Function table_ref(ByVal name As String) As String
        Dim command As New SqlCommand("select quotename(object_schema_name(object_id(@n))) + '.' + quotename(object_name(object_id(@n)))", oCmd.Connection)
        command.Parameters.AddWithValue("@n", If(name, ""))
        Try
            ' Opens the shared connection itself. Callers must therefore call this before they
            ' open oCmd.Connection; if they open it first, this Open fails because the connection
            ' is already open.
            oCmd.Connection.Open()
            Dim r As Object = command.ExecuteScalar()
            If r Is Nothing OrElse IsDBNull(r) Then
                Throw New ArgumentException("Invalid object name '" & name & "'.")
            End If
            Return CStr(r)
        Finally
            ' Runs even when the name is rejected, so the shared connection is left closed for the
            ' caller's own Open.
            oCmd.Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the rows of the resolved table whose column t1 equals t2 and whose bkind equals t3.
    ''' Any error, including an unresolved table, is shown in a message box and not rethrown, so the
    ''' caller carries on as if the delete had run.
    ''' </summary>
    Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        ' {0} is filled only after table_ref succeeds. t1 is a column name and goes into the text
        ' as given; only the values are parameters.
        Dim strSQL As String = "delete from {0} where " & t1 & _
                                " = @t2 and bkind = @t3"

        ' CREATE A COMMAND OBJECT
        Dim command As New SqlCommand(strSQL, oCmd.Connection)
        ' Nothing is turned into "" so the parameter always carries a value.
        command.Parameters.AddWithValue("@t2", If(t2, ""))
        command.Parameters.AddWithValue("@t3", If(t3, ""))

        Try
            ' Resolving the table happens inside the Try and before Open, so an unknown table name
            ' lands in the Catch and no delete is sent.
            command.CommandText = String.Format(strSQL, table_ref(table_name))

            ' OPEN THE CONNECTION
            oCmd.Connection.Open()

            ' EXECUTE THE COMMAND
            command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with only the t1 = t2 filter. The voucher code uses it on daily with bkind as
    ''' the column, so every daily row whose bkind text matches exactly is removed.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim strSQL As String = "delete from {0} where " & t1 & _
                                " = @t2"

        ' CREATE A COMMAND OBJECT
        Dim command As New SqlCommand(strSQL, oCmd.Connection)
        command.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            command.CommandText = String.Format(strSQL, table_ref(table_name))

            ' OPEN THE CONNECTION
            oCmd.Connection.Open()

            ' EXECUTE THE COMMAND
            command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with bkind and acount filters added, so only the rows of one account within one
    ''' voucher kind and number are removed.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim strSQL As String = "delete from {0} where " & t1 & _
                                " = @t2 and bkind = @t3 and acount = @t4"

        ' CREATE A COMMAND OBJECT
        Dim command As New SqlCommand(strSQL, oCmd.Connection)
        command.Parameters.AddWithValue("@t2", If(t2, ""))
        command.Parameters.AddWithValue("@t3", If(t3, ""))
        command.Parameters.AddWithValue("@t4", If(t4, ""))

        Try
            command.CommandText = String.Format(strSQL, table_ref(table_name))

            ' OPEN THE CONNECTION
            oCmd.Connection.Open()

            ' EXECUTE THE COMMAND
            command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves an edited voucher. The steps run in order: cost-centre check, account check, budget
    ''' load and check, then deletion of the old rows and insertion of the grid lines. Any refusal
    ''' exits before the deletion step, so the stored voucher stays unchanged.
    ''' </summary>
    Private Sub Label51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label51.Click
        Try
            Label52_MouseMove(sender, Nothing)
            Try
                ' A mklfa row with this cost-centre name and mklfa8 = 0 marks it as one that
                ' cannot take postings. Exit Sub inside this inner Try leaves the whole handler.
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the last row index, so an empty result gives -1 and the save goes on to
                ' mklfa().
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                Else
                    mklfa()
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2909")
            End Try

            ' date1 is the picker's date written as year/month/day with slashes and is used for
            ' every row inserted below.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            kin = 2
            Dim acont As String

            GroupBox7.Visible = False
            ' The save runs only when both Label11 and Label12 read zero; otherwise GroupBox12 is
            ' shown at the end and nothing is written.
            If Val(Label11.Text) = 0 And Val(Label12.Text) = 0 Then
                Try
                    ' This read probes whether row lin exists. If it throws, lin is lowered by
                    ' one, for example from 5 to 4 when the grid holds rows 0 to 4. It is lowered
                    ' only once.
                    Dim direct As String = DataGrid1(lin, 2).ToString
                Catch ex As Exception
                    lin = lin - 1
                End Try
                ' acount_exist is called for every line before acoex is read. A value of 1 shows
                ' GroupBox11 and stops the save. acoex is reset to 0 so the next attempt starts
                ' clean.
                For i = 0 To lin
                    acount_exist(DataGrid1(i, 2).ToString)
                Next
                If acoex = 1 Then
                    acoex = 0
                    GroupBox11.Visible = True
                    Button20.Select()
                    Exit Sub
                Else
                    ProgressBar1.Value = 20
                    Dim bala As Decimal
                    ListBox7.Items.Clear()
                    ' Fills ListBox7 with two items per treetable row: depo, then credeb. Line i's
                    ' budget is read from index 2*i and its type from 2*i+1. That indexing holds
                    ' only when each line's account matches exactly one treetable row.
                    For i = 0 To lin
                        acont = DataGrid1(i, 2).ToString
                        strSQL = "select * from treetable where acom = @acom"
                        Dim data_set As DataSet = New DataSet
                        Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
                        data_adapter.SelectCommand.Parameters.AddWithValue("@acom", acont)
                        data_adapter.TableMappings.Add("Table", "treetable")
                        data_set = New DataSet
                        data_adapter.Fill(data_set)
                        Dim kk As Integer = data_set.Tables("treetable").Rows.Count - 1
                        For j = 0 To kk
                            Dim row As DataRow = data_set.Tables("treetable").Rows(j)
                            ListBox7.Items.Add(row("depo"))
                            ListBox7.Items.Add(row("credeb"))
                        Next j
                    Next i
                    ProgressBar1.Value = 50
                    ' Budget check per line. It runs before the old lines are deleted, so the rows
                    ' this voucher posted before the edit are left out of bala.
                    For i = 0 To lin
                        ' Modify_table is applied three times to turn the account code into the
                        ' name of its posting table. The same triple is used for ListBox4 and for
                        ' the inserts below, so all of them reach the same table.
                        acont = Modify_table(DataGrid1(i, 2).ToString)
                        acont = Modify_table(acont)
                        acont = Modify_table(acont)
                        strSQL = "select * from "
                        Dim dec As Decimal
                        Dim data_set As DataSet = New DataSet
                        Try
                            strSQL = strSQL & table_ref(acont)
                            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
                            data_adapter.TableMappings.Add("Table", "treetable")
                            data_set = New DataSet
                            data_adapter.Fill(data_set)
                            Dim kk As Integer = data_set.Tables("treetable").Rows.Count - 1
                            Dim debt_credit As Decimal = 0
                            Dim debt_debit As Decimal = 0
                            For j = 0 To kk
                                Dim row As DataRow = data_set.Tables("treetable").Rows(j)
                                ' Val compares the numbers numerically, so bnumber "007" matches
                                ' old_number "7".
                                If row("bkind").ToString = "قيد" AndAlso Val(row("bnumber").ToString) = Val(old_number) Then Continue For
                                debt_credit += row("credit")
                                debt_debit += row("debt")
                            Next j
                            ' bala is debit minus credit over the account's rows outside this voucher,
                            ' e.g. debt 1500 and credit 700 give 800.
                            bala = debt_debit - debt_credit
                            dec = ListBox7.Items(2 * i)
                            ' A zero budget skips only this line; the lines after it are
                            ' still checked.
                            If dec = 0 Then Continue For
                            ProgressBar1.Value = 70
                            Label61.Text = "تجاهل وتعديل"
                            Dim balaad As Decimal
                            Dim balance As Decimal
                            ' Type 1 uses the signed balance. A zero debit (column 0) means the
                            ' line's credit (column 1) is subtracted; otherwise the debit is
                            ' added. For example, bala 800 plus a debit of 300 gives 1100. Against
                            ' a budget of 1000, GroupBox10 shows an excess of 100 and the save
                            ' stops before anything is deleted.
                            If ListBox7.Items(2 * i + 1) = 1 Then
                                If DataGrid1(i, 0) = 0 Then
                                    balaad = DataGrid1(i, 1)
                                    balance = bala - balaad
                                Else
                                    balaad = DataGrid1(i, 0)
                                    balance = bala + balaad
                                End If
                                If balance > dec Then
                                    Label62.Text = " حساب " & DataGrid1(i, 2).ToString & "  قد تجاوز اعتماده المخصص"
                                    Label71.Text = dec
                                    Label70.Text = bala
                                    Label69.Text = balance
                                    Label68.Text = balance - dec
                                    ProgressBar1.Value = 90
                                    GroupBox10.Visible = True
                                    Button1.Select()
                                    ProgressBar1.Value = 0
                                    Exit Sub
                                End If
                            ElseIf ListBox7.Items(2 * i + 1) = 2 Then
                                If DataGrid1(i, 0) = 0 Then
                                    balaad = DataGrid1(i, 1)
                                    balance = bala - balaad
                                Else
                                    balaad = DataGrid1(i, 0)
                                    balance = bala + balaad
                                End If
                                ' Type 2 compares the size of the balance: bala -700 minus 400
                                ' gives -1100, |-1100| exceeds 1000, and Label68 shows |-1100| -
                                ' 1000 = 100.
                                If Math.Abs(balance) > dec Then
                                    Label62.Text = " حساب " & DataGrid1(i, 2).ToString & "  قد تجاوز اعتماده المخصص"
                                    Label71.Text = dec
                                    Label70.Text = Math.Abs(bala)
                                    Label69.Text = Math.Abs(balance)
                                    Label68.Text = Math.Abs(balance) - dec
                                    ProgressBar1.Value = 90
                                    GroupBox10.Visible = True
                                    Button1.Select()
                                    ProgressBar1.Value = 0
                                    Exit Sub
                                End If
                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1995")
                        End Try
                    Next i
                    ProgressBar1.Value = 90
                    ProgressBar1.Value = 60
                    ' Removes the voucher's previous rows from each posting table listed in
                    ' ListBox4 and from bond1 under Modify_num(old_number). The bond1 delete
                    ' repeats on every pass; passes after the first find nothing to delete.
                    For i = 0 To ListBox4.Items.Count - 1
                        Dim tr As String = ListBox4.Items(i)
                        Dim result As String
                        result = Modify_table(tr)
                        result = Modify_table(result)
                        result = Modify_table(result)
                        delet_record(result, "bnumber", old_number, "قيد")
                        delet_record("bond1", "bnumber", Modify_num(old_number), "قيد")
                    Next i
                    ProgressBar1.Value = 40
                    ' daily rows carry the voucher as a bkind text made of the kind word, a space
                    ' and the number, so old_number 12 gives that word followed by " 12".
                    delet_record1("daily", "bkind", "قيد " & old_number)
                    namze = "Journal"
                    kind_m = "k1"
                    ProgressBar1.Value = 60
                    ' Each grid line is written to three places: bond1 under
                    ' Modify_num(old_number), its posting table under old_number, and daily under
                    ' the kind-plus-number text. These are the same keys the deletes above and
                    ' Label29 use, so a later edit or delete finds exactly these rows.
                    For i = 0 To lin
                        Dim result As String
                        result = Modify_table(DataGrid1(i, 2).ToString)
                        result = Modify_table(result)
                        result = Modify_table(result)
                        insert_record("bond1", DataGrid1(i, 0), DataGrid1(i, 1), DataGrid1(i, 2), DataGrid1(i, 3).ToString, _
                                    date1, Modify_num(old_number), "قيد", TextBox2.Text, " ", "", "", Label78.Text, _
                                    DomainUpDown1.Text, car, old_orderz, ComboBox19.Text.Trim, 0, namze, kind_m, _
                                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        insert_record3(result, DataGrid1(i, 0), DataGrid1(i, 1), DataGrid1(i, 2), DataGrid1(i, 3).ToString, date1, _
                                       old_number, "قيد", TextBox2.Text, car, old_orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1(i, 0), _
                                       DataGrid1(i, 1), bas42, "1", namze, kind_m, "", "", "", "", "", "", "", "", "", "", "", "", "")
                        insert_record5("daily", DataGrid1(i, 0), DataGrid1(i, 1), DataGrid1(i, 2), DataGrid1(i, 3).ToString, _
                            date1, "قيد " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, old_orderz, _
                            0, 0, 0, ComboBox19.Text.Trim, DataGrid1(i, 0), DataGrid1(i, 1), bas42, "1", namze, kind_m, old_number, "", _
                            "", "", "", "", "", "", "", "", "", "", "")
                    Next i
                    ProgressBar1.Value = 70
                    ProgressBar1.Value = 50
                    get_newlists(old_number)
                    ProgressBar1.Value = 90
                    Label53_Click(sender, e)
                    ' Each permission flag that is zero disables its label and menu pair; ubonda
                    ' is also switched off in demo mode. Nothing is re-enabled here.
                    If ubonda = 0 Or demo = 1 Then
                        Label20.Enabled = False
                        MenuItem7.Enabled = False
                    End If
                    If ubondd = 0 Then
                        Label24.Enabled = False
                        MenuItem2.Enabled = False
                    End If
                    If ubondu = 0 Then
                        Label25.Enabled = False
                        MenuItem4.Enabled = False
                    End If
                    If ubondp = 0 Then
                        Label17.Enabled = False
                        MenuItem9.Enabled = False
                    End If
                End If
            Else
                ' Reached when Label11 or Label12 is non-zero; the voucher is not saved.
                GroupBox12.Visible = True
            End If
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2024")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same demo gate as Label24. It then shows the save confirmation in GroupBox7 and
    ''' focuses Button6.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        If demo1 = 1 Then
            c_dem("bond1")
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
        Label49.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        Button6.Select()
    End Sub

    ''' <summary>
    ''' Overwrites amounts, account, text, date and the bal1, bal2 and brank fields of the one row
    ''' whose serial equals t9. Numeric values are passed as they are; only strings are turned from
    ''' Nothing to "".
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, _
                   ByVal t5 As String, ByVal t10 As String, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Integer, _
                   ByVal t9 As Integer)
        Dim strSQL As String = "update {0} set  debt = @t1, credit = @t2, " & _
                                "acount = @t3, declaration = @t4, dedate = @t5, " & _
                                "bnote = @t10, bal1 = @t12, bal2 = @t13, brank = @t14" & _
                                " where serial = @t9"

        ' CREATE A COMMAND OBJECT
        Dim command As New SqlCommand(strSQL, oCmd.Connection)
        command.Parameters.AddWithValue("@t1", t1)
        command.Parameters.AddWithValue("@t2", t2)
        command.Parameters.AddWithValue("@t3", If(t3, ""))
        command.Parameters.AddWithValue("@t4", If(t4, ""))
        command.Parameters.AddWithValue("@t5", If(t5, ""))
        command.Parameters.AddWithValue("@t10", If(t10, ""))
        command.Parameters.AddWithValue("@t12", t12)
        command.Parameters.AddWithValue("@t13", t13)
        command.Parameters.AddWithValue("@t14", t14)
        command.Parameters.AddWithValue("@t9", t9)

        Try
            command.CommandText = String.Format(strSQL, table_ref(table_name))

            ' OPEN THE CONNECTION
            oCmd.Connection.Open()

            ' EXECUTE THE COMMAND
            command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates one row only when all three match: column t6 equals t7, bkind equals t8 and serial
    ''' equals t9. A row whose serial matches but whose voucher does not is left alone.
    ''' </summary>
    Sub update_record2(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, _
                  ByVal t5 As String, ByVal t10 As String, ByVal t6 As String, _
                  ByVal t7 As Integer, ByVal t8 As String, ByVal t9 As Integer)
        Dim strSQL As String = "update {0} set  debt = @t1, credit = @t2, " & _
                                "acount = @t3, declaration = @t4, dedate = @t5, " & _
                                "bnote = @t10" & _
                                " where " & t6 & " = @t7 and bkind = @t8" & _
                                " and serial = @t9"

        ' CREATE A COMMAND OBJECT
        Dim command As New SqlCommand(strSQL, oCmd.Connection)
        command.Parameters.AddWithValue("@t1", t1)
        command.Parameters.AddWithValue("@t2", t2)
        command.Parameters.AddWithValue("@t3", If(t3, ""))
        command.Parameters.AddWithValue("@t4", If(t4, ""))
        command.Parameters.AddWithValue("@t5", If(t5, ""))
        command.Parameters.AddWithValue("@t10", If(t10, ""))
        command.Parameters.AddWithValue("@t7", t7)
        command.Parameters.AddWithValue("@t8", If(t8, ""))
        command.Parameters.AddWithValue("@t9", t9)

        Try
            command.CommandText = String.Format(strSQL, table_ref(table_name))

            ' OPEN THE CONNECTION
            oCmd.Connection.Open()

            ' EXECUTE THE COMMAND
            command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' All values are bound as strings, including debt and credit. The only filter is bkind, so
    ''' every row with that bkind in the resolved table receives the same values.
    ''' </summary>
    Sub update_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, _
                 ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                 ByVal t9 As String)
        Dim strSQL As String = "update {0} set  debt = @t1, credit = @t2, " & _
                               "acount1 = @t3, declaration = @t4, dedate = @t5, " & _
                               "mony = @t6, bname = @t7, " & _
                               "brank = @t8 where bkind = @t9"

        ' CREATE A COMMAND OBJECT
        Dim command As New SqlCommand(strSQL, oCmd.Connection)
        command.Parameters.AddWithValue("@t1", If(t1, ""))
        command.Parameters.AddWithValue("@t2", If(t2, ""))
        command.Parameters.AddWithValue("@t3", If(t3, ""))
        command.Parameters.AddWithValue("@t4", If(t4, ""))
        command.Parameters.AddWithValue("@t5", If(t5, ""))
        command.Parameters.AddWithValue("@t6", If(t6, ""))
        command.Parameters.AddWithValue("@t7", If(t7, ""))
        command.Parameters.AddWithValue("@t8", If(t8, ""))
        command.Parameters.AddWithValue("@t9", If(t9, ""))

        Try
            command.CommandText = String.Format(strSQL, table_ref(table_name))

            ' OPEN THE CONNECTION
            oCmd.Connection.Open()

            ' EXECUTE THE COMMAND
            command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets tdate on the single row with the given serial; an unresolved table or failed update is
    ''' only reported.
    ''' </summary>
    Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)
        Dim strSQL As String = "update {0} set  tdate = @t1 where serial = @t2"

        ' CREATE A COMMAND OBJECT
        Dim command As New SqlCommand(strSQL, oCmd.Connection)
        command.Parameters.AddWithValue("@t1", If(t1, ""))
        command.Parameters.AddWithValue("@t2", t2)

        Try
            command.CommandText = String.Format(strSQL, table_ref(table_name))

            ' OPEN THE CONNECTION
            oCmd.Connection.Open()

            ' EXECUTE THE COMMAND
            command.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter (13) behaves like a double-click on the list, and Escape (27) runs Label43_Click.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            Label43_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the voucher after confirmation. It uses the same demo gate as Label24, then removes
    ''' the voucher from the posting tables, bond1 and daily, and moves the form to the previous
    ''' voucher number.
    ''' </summary>
    Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label29.Click
        Try
            If demo1 = 1 Then
                c_dem("bond1")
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
            Label22_MouseMove(sender, Nothing)
            f = DataGrid1.VisibleRowCount
            GroupBox1.Visible = False
            ProgressBar1.Value = 20
            ProgressBar1.Value = 50
            ' Unlike the save path, the posting tables come from the accounts currently in the
            ' grid, so rows in a table whose account is no longer in the grid are not removed.
            For i = 0 To lin
                Dim car As String = Modify_table(DataGrid1(i, 2).ToString)
                car = Modify_table(car)
                car = Modify_table(car)
                delet_record(car, "bnumber", old_number, "قيد")
                delet_record("bond1", "bnumber", Modify_num(old_number), "قيد")
            Next i
            ' Clears the daily rows with the same kind-plus-number bkind text that Label51 writes.
            delet_record1("daily", "bkind", "قيد " & old_number)

            ' Steps back to the previous number, for example 12 becomes 11. Number 1 would give 0,
            ' which is raised back to 1 before after_del and get_number("bond1") run.
            TextBox1.Text = Val(old_number) - 1
            If TextBox1.Text = 0 Then TextBox1.Text = 1
            after_del(TextBox1.Text.Trim)
            get_number("bond1")

            ProgressBar1.Value = 90
            Label30_Click(sender, e)

            ' Reapplies the same permission rules as after a save, because the refresh above can
            ' change which controls are enabled.
            If ubonda = 0 Or demo = 1 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If ubondd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ubondu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ubondp = 0 Then
                Label17.Enabled = False
                MenuItem9.Enabled = False
            End If
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2847")
        End Try
    End Sub
End Class
