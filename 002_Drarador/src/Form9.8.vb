' Saves a journal voucher built from the rows of DataGrid1 against the cash account typed in
' TextBox3, and supplies the positional insert helpers used to write it. Label20_Click shows the
' GroupBox6 prompt unless the demo check blocks it, and Label51_Click does the save. The save
' checks the cost center and records a history entry. It then checks each row's account limit and
' an optional cash-account limit, and if none is exceeded it writes every row to bond4, the
' account's table, the cash account's table and daily. Form-level state such as lin, new_number,
' cardenal and orderz carries values between these steps, so their order matters.
Imports System.Data.SqlClient

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save. Any failed check shows a message or the GroupBox10 panel and returns
    ''' before a single row is written, so either all rows are posted or none.
    ''' </summary>
    Private Sub Label51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label51.Click
        Dim m As MouseEventArgs
        Dim q As String
        Dim credit As Decimal
        Dim debt As Decimal
        Dim x1 As Decimal
        Dim x11 As Decimal
        Dim y1 As Decimal
        Dim balance As Decimal

        Try


            ' An empty cash account stops the save at once, because every row is posted against it
            ' and the budget check reads its table.
            If TextBox3.Text.Trim = "" Then
                MsgBox("الرجاء ادخال حساب النقدية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox3.Select()
                TextBox3.Focus()
                Exit Sub
            End If

            ' Both handlers run before the grid is read, so whatever they update is in place for
            ' the checks below.
            DataGrid1_CurrentCellChanged(sender, e)
            Label52_MouseMove(sender, m)


            Try

                ' Looks up the chosen cost center in mklfa. Any row with mklfa8 = 0 blocks the
                ' save.
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' Count minus one, so kk2 >= 0 means at least one matching row was found.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                mklfa()

            Catch ex As Exception
                ' A failed lookup also aborts the save, so mklfa() is only reached after a clean
                ' check.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2908")
                Exit Sub
            End Try


            ' Switches the form into its saving state: the prompt is hidden and progress is shown.
            ' Label20 and MenuItem7 are enabled while the other action labels and menu items are
            ' disabled; the permission flags at the end then decide the final state.
            GroupBox6.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 20
            kin = 1
            Label20.Enabled = True
            MenuItem7.Enabled = True

            Label25.Enabled = False
            Label24.Enabled = False
            Label48.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem8.Enabled = False

            ' The same text date is reused in every insert below.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' lin is the index of the last grid row. A blank account in that row means it is an
            ' empty entry line, so it is dropped from every loop that follows.
            If DataGrid1.Item(lin, 2).ToString() = "" Then
                lin = lin - 1
            End If

            For i = 0 To lin

                acount_exist(DataGrid1.Item(i, 2).ToString())

            Next

            '------------------history------------------------

            query69 = "select top 1 * from history order by bar DESC"
            ' Reads the row with the highest bar to derive the next history order number.
            data_adapter69 = New SqlDataAdapter(query69, CSUD)
            data_set69 = New DataSet
            data_adapter69.Fill(data_set69)

            kk69 = data_set69.Tables(0).Rows.Count - 1

            If kk69 >= 0 Then

                data_row69 = data_set69.Tables(0).Rows(kk69)
                orderz = data_row69.Item("bar")

                ' Example: a top bar of 41 gives orderz 42, and an empty table gives 1. The same
                ' orderz is later stored on every posted row to tie them to this history entry.
                orderz = orderz + 1

            Else

                orderz = 1

            End If

            namz = "سند يومية"
            namze = "Daily"
            kind_m = "k5"
            numz = TextBox1.Text
            emz = Label78.Text
            dnz = date1
            sdz = new_date

            ' The history entry is written before the limit checks, so it already exists if a
            ' check later stops the save.
            Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")

            ' ListBox9 is filled as pairs: index 2*i holds depo and 2*i+1 holds credeb for grid
            ' row i. The limit loop below reads it by those indexes.
            ListBox9.Items.Clear()
            ProgressBar1.Value = 40
            For i = 0 To lin
                Dim o As Integer
                Dim data_row As DataRow


                q = DataGrid1.Item(i, 2).ToString()

                strSQL = "select * from treetable where acom = @acom"
                Dim dataset_treetable9 = New DataSet
                Try

                    Dim data_adapter_temp = New SqlDataAdapter(strSQL, CSUD)
                    data_adapter_temp.SelectCommand.Parameters.AddWithValue("@acom", q)
                    data_adapter_temp.TableMappings.Add("Table", "treetable")
                    dataset_treetable9 = New DataSet
                    data_adapter_temp.Fill(dataset_treetable9)


                    o = dataset_treetable9.Tables("treetable").Rows.Count - 1


                    For j = 0 To o
                        data_row = dataset_treetable9.Tables("treetable").Rows(j)

                        ListBox9.Items.Add(data_row.Item("depo"))
                        ListBox9.Items.Add(data_row.Item("credeb"))
                    Next

                Catch ex As Exception

                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1716")
                End Try
                ' Pads with two zeros when the lookup found nothing or failed, so row i still owns
                ' slots 2*i and 2*i+1. The pairs only stay aligned if each account adds at most
                ' one treetable row.
                If ListBox9.Items.Count < 2 * (i + 1) Then
                    ListBox9.Items.Add(0)
                    ListBox9.Items.Add(0)
                End If
            Next


            ProgressBar1.Value = 60
            For i = 0 To lin
                Dim dataset_treetable3 = New DataSet
                Dim o As Integer
                Dim data_row As DataRow

                ' The account name passes through Modify_table three times to give the name of
                ' that account's own table.
                q = Modify_table(DataGrid1.Item(i, 2).ToString())
                q = Modify_table(q)
                q = Modify_table(q)



                ' The derived name is bracket-quoted by QuoteName because a table name cannot be
                ' passed as a parameter.
                strSQL = "select * from " & QuoteName(q)
                Try

                    Dim data_adapter_temp = New SqlDataAdapter(strSQL, CSUD)
                    data_adapter_temp.TableMappings.Add("Table", "treetable")
                    dataset_treetable3 = New DataSet
                    data_adapter_temp.Fill(dataset_treetable3)

                    o = dataset_treetable3.Tables("treetable").Rows.Count - 1

                    credit = 0
                    debt = 0
                    For j = 0 To o
                        data_row = dataset_treetable3.Tables("treetable").Rows(j)
                        credit = credit + data_row.Item("credit")
                        debt = debt + data_row.Item("debt")
                    Next

                    ' The balance is debits minus credits over all of the account's existing rows.
                    balance = debt - credit

                    ' x1 is the account's limit. A zero limit, including the padded case, disables
                    ' the check.
                    x1 = ListBox9.Items(2 * i)

                    ProgressBar1.Value = 75
                    ' A zero limit skips the check for this row.
                    If x1 = 0 Then
                        Continue For
                    Else

                        Label63.Text = "تجاهل وإضافة"
                        ' For kind 1 the signed balance is checked. Column 0 adds to it and column
                        ' 1 subtracts. Example: limit 1000, balance 800 and a column-0 amount of
                        ' 300 give y1 = 1100, which exceeds the limit by 100.
                        If ListBox9.Items(2 * i + 1) = 1 Then

                            If DataGrid1.Item(i, 0) = 0 Then
                                x11 = DataGrid1.Item(i, 1)
                                y1 = balance - x11

                            Else
                                x11 = DataGrid1.Item(i, 0)
                                y1 = balance + x11
                            End If

                            If y1 > x1 Then

                                ' Fills GroupBox10 with the account, limit, current balance, new
                                ' balance and excess, then stops without posting.
                                Label73.Text = DataGrid1.Item(i, 2).ToString()
                                Label71.Text = x1
                                Label70.Text = balance
                                Label69.Text = y1
                                Label68.Text = y1 - x1

                                GroupBox10.Visible = True
                                GroupBox10.BringToFront()
                                ProgressBar1.Value = 90
                                ProgressBar1.Visible = False
                                Button1.Select()

                                Exit Sub
                            End If

                        ElseIf ListBox9.Items(2 * i + 1) = 2 Then

                            ' For kind 2 the size of the balance is checked whatever its sign.
                            ' Example: limit 1000, balance -800 and a column-1 amount of 300 give
                            ' y1 = -1100, and |y1| = 1100 exceeds the limit by 100.
                            If DataGrid1.Item(i, 0) = 0 Then
                                x11 = DataGrid1.Item(i, 1)
                                y1 = balance - x11

                            Else
                                x11 = DataGrid1.Item(i, 0)
                                y1 = balance + x11
                            End If

                            If Math.Abs(y1) > x1 Then

                                Label73.Text = DataGrid1.Item(i, 2).ToString()
                                Label71.Text = x1
                                Label70.Text = Math.Abs(balance)
                                Label69.Text = Math.Abs(y1)
                                Label68.Text = Math.Abs(y1) - x1
                                GroupBox10.Visible = True
                                GroupBox10.BringToFront()
                                ProgressBar1.Value = 90
                                ProgressBar1.Visible = False
                                Button1.Select()

                                Exit Sub
                            End If


                        End If



                    End If
                Catch ex As Exception
                    ' An error reading any account table aborts the whole save.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1969")
                    ProgressBar1.Visible = False
                    Exit Sub
                End Try
            Next


            'checking the budget
            If (gdep <> 0) Then

                ' A non-zero gdep turns on the same limit check for the cash account, with gkin
                ' choosing signed (1) or absolute (2) comparison.
                q = Modify_table(TextBox3.Text.Trim)
                q = Modify_table(q)
                q = Modify_table(q)
                Dim data_adapter_cash = New SqlDataAdapter("select * from " & QuoteName(q), CSUD)
                Dim dataset_cash = New DataSet
                data_adapter_cash.Fill(dataset_cash)
                credit = 0
                debt = 0
                For Each data_row_cash As DataRow In dataset_cash.Tables(0).Rows
                    credit = credit + data_row_cash.Item("credit")
                    debt = debt + data_row_cash.Item("debt")
                Next
                balance = debt - credit
                ' Each row is compared on its own against the unchanged cash balance. The rows'
                ' amounts are not added together before comparing.
                For i = 0 To lin

                    If gkin = 1 Then

                        If DataGrid1.Item(i, 0) = 0 Then
                            x11 = DataGrid1.Item(i, 1)
                            y1 = balance - x11
                        Else
                            x11 = DataGrid1.Item(i, 0)
                            y1 = balance + x11
                        End If

                        If y1 > gdep Then
                            Label73.Text = TextBox3.Text.Trim
                            Label71.Text = gdep
                            Label70.Text = balance
                            Label69.Text = y1
                            Label68.Text = y1 - gdep
                            GroupBox10.Visible = True
                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()

                            Exit Sub

                        End If

                    ElseIf gkin = 2 Then

                        If DataGrid1.Item(i, 0) = 0 Then
                            x11 = DataGrid1.Item(i, 1)
                            y1 = balance - x11
                        Else
                            x11 = DataGrid1.Item(i, 0)
                            y1 = balance + x11
                        End If

                        If Math.Abs(y1) > gdep Then
                            Label73.Text = TextBox3.Text.Trim
                            Label71.Text = gdep
                            Label70.Text = Math.Abs(balance)
                            Label69.Text = Math.Abs(y1)
                            Label68.Text = Math.Abs(y1) - gdep
                            GroupBox10.Visible = True
                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()

                            Exit Sub
                        End If

                    End If

                Next

            End If


            Dim ww As Integer
            ww = 10

            Label7.Text = DateTimePicker1.Value

            ProgressBar1.Value = 50
            ' get_number runs before posting. new_number + 1 is used below as this voucher's
            ' number.
            get_number("bond4")

            ' cardenal is incremented once per voucher, and the same value is stored on every row
            ' written below.
            cardenal = cardenal + 1


            For i = 0 To lin
                name1 = Modify_table(DataGrid1.Item(i, 2).ToString())
                name1 = Modify_table(name1)
                name1 = Modify_table(name1)


                q = Modify_table(TextBox3.Text.Trim)
                q = Modify_table(q)
                q = Modify_table(q)


                ' One bond4 row per grid row records the voucher line with its number, cash
                ' account, cost center and user.
                insert_record1("bond4", Val(DataGrid1.Item(i, 0).ToString), Val(DataGrid1.Item(i, 1).ToString), DataGrid1.Item(i, 2).ToString _
                          , DataGrid1.Item(i, 3).ToString, date1, Modify_num(new_number + 1), "يومية", TextBox2.Text _
                          , TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, cardenal, orderz, ComboBox19.Text.Trim, ComboBox3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


                ' The grid row is written to the account's table with columns 1 and 0 swapped. The
                ' cash account's table gets them in grid order, so the two tables receive the
                ' amount on opposite sides.
                insert_record(name1, Val(DataGrid1.Item(i, 1).ToString), Val(DataGrid1.Item(i, 0).ToString), DataGrid1.Item(i, 2).ToString _
                          , DataGrid1.Item(i, 3).ToString, date1, new_number + 1, "يومية", TextBox2.Text _
                          , cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 0).ToString, bas42, "1", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "")

                insert_record(q, Val(DataGrid1.Item(i, 0).ToString), Val(DataGrid1.Item(i, 1).ToString), TextBox3.Text.Trim _
                   , DataGrid1.Item(i, 3).ToString, date1, new_number + 1, "يومية", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 1).ToString, bas42, "1", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "")


                ' daily gets two rows per grid row, one for the account and one for the cash
                ' account, with the amounts swapped between them in the same way.
                insert_record5("daily", Val(DataGrid1.Item(i, 1).ToString), Val(DataGrid1.Item(i, 0).ToString), DataGrid1.Item(i, 2).ToString _
                         , TextBox2.Text, date1, "يومية " & new_number + 1, "يومية", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 0).ToString, bas42, "1", "Daily", "k5", new_number + 1, "", ComboBox3.Text, "", "", "", "", "", "", "", "", "", "")

                insert_record5("daily", Val(DataGrid1.Item(i, 0).ToString), Val(DataGrid1.Item(i, 1).ToString), TextBox3.Text.Trim _
                         , TextBox2.Text, date1, "يومية " & new_number + 1, "يومية", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 1).ToString, bas42, "1", "Daily", "k5", new_number + 1, "", ComboBox3.Text, "", "", "", "", "", "", "", "", "", "")

            Next

            ' Runs only after every row is written. The voucher box then shows the number just
            ' used.
            h = h + 1
            updat = 0
            ProgressBar1.Value = 90
            ProgressBar1.Visible = False

            Label26_Click(sender, e)

            TextBox1.Text = new_number + 1

            ' These flags decide which actions stay available after the save. Add is also turned
            ' off in demo mode.
            If udailya = 0 Or demo = 1 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If

            If udailyd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If


            If udailyu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If


            If udailyp = 0 Then
                Label48.Enabled = False
                MenuItem8.Enabled = False
            End If


        Catch ex As Exception

            ' Any unexpected error ends the save with a message. Rows already written are not
            ' undone.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4573")

        End Try

    End Sub

    ''' <summary>
    ''' With demo1 = 1, c_dem checks bond4, and a tajw of "d" shows GroupBox23 and disables the
    ''' action controls instead of prompting. Otherwise GroupBox6 is shown with a confirmation
    ''' question and Button8 takes focus.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        If demo1 = 1 Then
            c_dem("bond4")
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

        GroupBox6.Visible = True
        GroupBox6.BringToFront()
        Label53.Text = "هل تريد بالتأكيد إضافة هذا السند"
        Button8.Select()


    End Sub

    ''' <summary>
    ''' Inserts 33 values into table_name by position, with no column list. The table must have
    ''' exactly that many columns in that order.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Numeric arguments such as Val results reach this method already converted to strings by
        ' the caller.
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        Dim strsql As String
        ' Builds placeholders @p0 to @p32 from each value's index. Only the table name is written
        ' into the SQL text, and it is bracket-quoted.
        strsql = "insert into " + QuoteName(table_name) + " values ( " + String.Join(",", vals.Select(Function(v, k) "@p" & k)) + ")"
        Dim thisQuery As SqlCommand = New SqlCommand(strsql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            ' A Nothing argument is stored as an empty string rather than NULL.
            thisQuery.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next
        Try
            ' Errors are shown in a message box and swallowed, so the caller cannot tell that the
            ' row was not written. The connection is closed in Finally on every path.
            oCmd.Connection.Open()
            thisQuery.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1718")
        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Same positional insert with 35 values. The save uses it for bond4.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35}
        Dim strsql As String
        strsql = "insert into " + QuoteName(table_name) + " values ( " + String.Join(",", vals.Select(Function(v, k) "@p" & k)) + ")"
        Dim thisQuery As SqlCommand = New SqlCommand(strsql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            thisQuery.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            thisQuery.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1717")
        Finally
            oCmd.Connection.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Six-value insert. The two Integer arguments are turned into strings so every parameter is
    ''' built the same way.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim vals() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6}
        Dim strsql As String
        strsql = "insert into " + QuoteName(table_name) + " values ( " + String.Join(",", vals.Select(Function(v, k) "@p" & k)) + ")"
        Dim thisQuery As SqlCommand = New SqlCommand(strsql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            thisQuery.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            thisQuery.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Five-value insert that connects with CSQD rather than CSUD, so it writes through the other
    ''' connection string.
    ''' </summary>
    Public Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim vals() As String = {t1, t2, t3, t4, t5}
        Dim strsql As String
        strsql = "insert into " + QuoteName(table_name) + " values ( " + String.Join(",", vals.Select(Function(v, k) "@p" & k)) + ")"
        Dim thisQuery As SqlCommand = New SqlCommand(strsql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            thisQuery.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            thisQuery.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Thirteen-value insert, also through CSQD.
    ''' </summary>
    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13}
        Dim strsql As String
        strsql = "insert into " + QuoteName(table_name) + " values ( " + String.Join(",", vals.Select(Function(v, k) "@p" & k)) + ")"
        Dim thisQuery As SqlCommand = New SqlCommand(strsql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            thisQuery.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            thisQuery.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Wraps a name in brackets and doubles any closing bracket. Example: a]b becomes [a]]b], and
    ''' Nothing becomes [].
    ''' </summary>
    Private Shared Function QuoteName(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function

End Class
