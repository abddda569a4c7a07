' Records payment vouchers for Form6. Label20_Click checks the cash account and shows the
' GroupBox6 confirmation panel. Label53_Click hides that panel and posts the voucher. Posting
' first refuses a cost-center name in ComboBox19 that matches an mklfa8 = 0 entry. If the name is
' missing, mklfa adds it as an mklfa8 = 1 entry through insert_record101. Every grid account and
' the cash account are then checked against limits from treetable and their own tables, and the
' methods pass state through form-level fields such as lin, c, balance, orderz and the
' data_adapter/data_set pairs.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management

Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    Public Sub insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQLx As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
        ' ocmdx is built on the same connection object as oCmd, so opening and closing
        ' oCmd.Connection controls it; oCmd itself is never executed.
        Dim ocmdx As New SqlClient.SqlCommand(strSQLx, oCmd.Connection)
        Dim vals() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10, t11,
            t12, t13, t14, t15, t16, t17, t18, t19, t20}
        For p As Integer = 0 To vals.Length - 1
            ocmdx.Parameters.AddWithValue("@t" & (p + 1), If(vals(p), ""))
        Next
        Try
            oCmd.Connection.Open()
            ocmdx.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1985")
        Finally
            ' Runs on success and failure alike, so the connection created by each call is closed
            ' before returning.
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Makes sure the cost-center name typed in ComboBox19 exists as an mklfa row with mklfa8 = 1,
    ''' adding one and refreshing the combo list when it does not. A blank name does nothing, and an
    ''' existing match leaves both the table and the list untouched.
    ''' </summary>
    Public Sub mklfa()
        Dim a1 As String
        Dim cod, cod2 As String
        Try
            a1 = Me.ComboBox19.Text.Trim
            If a1 = "" Then
                Exit Sub
            End If
            query20 = "select * from mklfa where mklfa2 = @a1" & " and mklfa8 =1"
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@a1", a1)
            data_set20 = New System.Data.DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ' kk20 is the last row index, so -1 means no match, and only then is a new entry
            ' created.
            If kk20 < 0 Then
                ' Rows are sorted by the length of mklfa4 and then its text, so digit strings come
                ' out in numeric order ("9" before "10"). The last row counts as the highest, and
                ' its mklfa1 plus one becomes the new code. With no mklfa3 = '1' rows the code
                ' starts at 1.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New System.Data.DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    cod = data_row1.Item("mklfa1") + 1
                Else
                    cod = 1
                End If
                ' Pads the code to at least three characters: 7 gives "007", 42 gives "042", and
                ' 123 or more is used as is.
                If cod <= 9 Then
                    cod2 = "00" & cod
                ElseIf cod <= 99 Then
                    cod2 = "0" & cod
                Else
                    cod2 = cod
                End If
                ' cod is a String, so cod + " " + a1 joins text rather than adding: code 7 and
                ' name "X" give "7 X X". The same code goes to t1, converted to Integer, and its
                ' padded form goes to t4.
                insert_record101("mklfa", cod, a1, 1, cod2, 0, "", 1, 1, "", a1, "", cod + " " + a1 + " " + a1, "", "", "", "", "", "", "", "")
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New System.Data.DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' The list is rebuilt from every mklfa8 = 1 row in name order, with one blank
                ' entry first whenever there is at least one row, so the new name appears among
                ' the choices.
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add(" ")
                    End If
                    ComboBox19.Items.Add(data_row20.Item("mklfa2"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1984")
        End Try
    End Sub

    ''' <summary>
    ''' Posts the voucher once the GroupBox6 prompt from Label20_Click is accepted. It returns
    ''' without writing voucher lines when the cost center is an mklfa8 = 0 one, when the account
    ''' check flags a row, or when any limit is exceeded. Otherwise it writes all rows and the cash
    ''' line and refreshes the form. Any exception ends posting with a message box.
    ''' </summary>
    Private Sub Label53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label53.Click
        Dim db, nab As String
        Dim mouse_e As System.Windows.Forms.MouseEventArgs
        Dim k As Integer
        Dim account, acc2 As String
        Dim credit, debt As Decimal
        Dim ransed, test, test2, test3 As Decimal
        Dim data_set As DataSet
        Dim data_row As DataRow
        Try
            Label55_MouseMove(sender, mouse_e)   ' لجعل الازرار مفعله
            Try
                ' Exit Sub here leaves the whole handler, not only this inner Try. A failure
                ' during this check is only reported, and posting continues after it.
                strSQL2 = "select * from mklfa where mklfa2 = @name" & " and mklfa8 =0"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name", ComboBox19.Text.Trim)
                data_set2 = New System.Data.DataSet
                data_adapter2.Fill(data_set2)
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

            ' pay_nobal decides which side carries the cost-center name: db goes with each grid
            ' row and nab with the cash line. 1 fills db only, 2 fills nab only and 3 fills both;
            ' any other value leaves both unassigned.
            If pay_nobal = "1" Then
                db = ComboBox19.Text.Trim
                nab = ""
            ElseIf pay_nobal = "2" Then
                db = ""
                nab = ComboBox19.Text.Trim
            ElseIf pay_nobal = "3" Then
                db = ComboBox19.Text.Trim
                nab = ComboBox19.Text.Trim
            End If

            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Label52_Click(sender, e)
            GroupBox6.Visible = False
            ' A trailing grid row with an empty account is dropped by lowering lin. lin is a
            ' shared field, so the lower count stays in effect after this handler.
            If DataGrid1.Item(lin, 1).ToString = "" Then lin = lin - 1

            For i = 0 To lin
                acount_exist(DataGrid1.Item(i, 1).ToString)
            Next
            ' acoex is read only after acount_exist has run for every row. It is reset to 0 before
            ' leaving so the next attempt starts clear, and no voucher line has been written yet.
            If acoex = 1 Then
                acoex = 0
                GroupBox11.Visible = True
                GroupBox11.BringToFront()
                Button20.Select()
                Exit Sub
            End If
            ProgressBar1.Visible = True
            ProgressBar1.Value = 20
            kin = 1

            f = DataGrid1.VisibleRowCount
            c = 0
            d = 0
            Label20.Enabled = True
            ToolStripMenuItem01.Enabled = True
            Label25.Enabled = False
            Label24.Enabled = False
            Label26.Enabled = False
            Label37.Enabled = False
            ToolStripMenuItem03.Enabled = False
            ToolStripMenuItem02.Enabled = False
            ToolStripMenuItem04.Enabled = False
            ToolStripMenuItem05.Enabled = False

            ''''''''''''''''''''''''''''''''''''' حساب اعتماد الحساب
            ProgressBar1.Value = 40
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            ' c is the voucher total of column 0 over rows 0..lin. It drives the total labels, the
            ' cash-account limit check and the cash line posted at the end.
            For i = 0 To lin
                c = c + Val(DataGrid1.Item(i, 0))
            Next

            ' The next history number is the highest bar plus one, or 1 on an empty table, and
            ' orderz tags every voucher line written below. The history row is inserted before the
            ' limit checks, so it is written even when a limit stops the posting.
            query69 = "select top 1 * from history order by bar DESC"
            data_adapter69 = New SqlClient.SqlDataAdapter(query69, CSUD)
            data_set69 = New System.Data.DataSet
            data_adapter69.Fill(data_set69)
            kk69 = data_set69.Tables(0).Rows.Count - 1
            If kk69 >= 0 Then
                data_row69 = data_set69.Tables(0).Rows(kk69)
                orderz = data_row69.Item("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            namz = "سند دفع"
            namze = "Payment"
            kind_m = "k4"
            numz = TextBox1.Text
            emz = Label78.Text
            dnz = date1
            sdz = new_date
            Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")
            If c > 0 Then
                Label9.Text = Format(c, count)
            ElseIf c < 0 Then
                Label10.Text = Format(c, count)
            End If
            ' hh adds the voucher total to the current balance: balance 500 and total -200 give
            ' 300 in Label11. A zero result leaves both labels at 00.00.
            hh = c + balance

            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(hh, count)
            End If


            ProgressBar1.Value = 60
            ListBox8.Items.Clear()
            ' Collects each row's limit (depo) and limit kind (credeb) in ListBox8 as consecutive
            ' pairs. They are read back at positions 2*i and 2*i+1, so this relies on each account
            ' matching exactly one treetable row. A failed lookup is only reported, and the loop
            ' goes on.
            For i = 0 To lin
                account = DataGrid1.Item(i, 1).ToString
                strSQL = "select * from treetable where acom = @acom"
                data_set = New DataSet

                Try
                    Dim DataAdapter1 As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("@acom", account)
                    DataAdapter1.TableMappings.Add("Table", "treetable")
                    data_set = New System.Data.DataSet
                    DataAdapter1.Fill(data_set)

                    k = data_set.Tables("treetable").Rows.Count - 1
                    For j = 0 To k
                        data_row = data_set.Tables("treetable").Rows(j)
                        ListBox8.Items.Add(data_row.Item("depo"))
                        ListBox8.Items.Add(data_row.Item("credeb"))
                    Next

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            Next
            ProgressBar1.Value = 80

            For i = 0 To lin
                ' The account name passes through Modify_table three times to get its own table
                ' name, the same way the posting loop derives name1. That name is then quoted as
                ' an identifier.
                acc2 = Modify_table(DataGrid1.Item(i, 1).ToString)
                acc2 = Modify_table(acc2)
                acc2 = Modify_table(acc2)

                strSQL = "select * from " + New SqlClient.SqlCommandBuilder().QuoteIdentifier(acc2)

                data_set = New DataSet
                Dim Da As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                Da.TableMappings.Add("Table", "treetable")
                data_set = New System.Data.DataSet
                Da.Fill(data_set)

                k = data_set.Tables("treetable").Rows.Count - 1
                credit = 0
                debt = 0
                For j = 0 To k
                    data_row = data_set.Tables("treetable").Rows(j)
                    credit = credit + Val(data_row.Item("credit"))
                    debt = debt + Val(data_row.Item("debt"))
                Next
                ' ransed is the account's running balance, debt minus credit over all its rows.
                ransed = debt - credit
                test3 = ListBox8.Items.Item(2 * i)
                ProgressBar1.Value = 50
                ' A zero limit skips only this row; the rows after it are still checked.
                If test3 = 0 Then
                    GoTo fin4
                Else
                    Label63.Text = "تجاهل وإضافة"
                    ' Kind 1 compares the signed new balance with the limit. With limit 1000, debt
                    ' 900 and credit 200, ransed is 700; a row of 400 makes 1100, so the panel
                    ' shows an excess of 100.
                    If ListBox8.Items.Item(2 * i + 1) = 1 Then
                        test = DataGrid1.Item(i, 0)
                        test2 = ransed + test
                        If test2 > test3 Then
                            Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = test3
                            Label70.Text = ransed
                            Label69.Text = test2
                            Label68.Text = test2 - test3
                            GroupBox10.Visible = True
                            GroupBox10.BringToFront()
                        Else
                            GoTo fin4
                        End If
                    ElseIf ListBox8.Items.Item(2 * i + 1) = 2 Then
                        test = DataGrid1.Item(i, 0)
                        test2 = ransed + test
                        If Math.Abs(test2) > test3 Then
                            Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = test3
                            Label70.Text = Math.Abs(ransed)
                            Label69.Text = Math.Abs(test2)
                            Label68.Text = Math.Abs(test2) - test3
                            GroupBox10.Visible = True
                            GroupBox10.BringToFront()
                        Else
                            GoTo fin4
                        End If
                    Else
                        GoTo fin4
                    End If
                    ' Only the first account over its limit is shown, and the handler stops before
                    ' any voucher line is written.
                    ProgressBar1.Value = 90
                    ProgressBar1.Visible = False
                    Button1.Select()
                    Exit Sub
                End If

fin4:
            Next

            ProgressBar1.Value = 40
            ' The cash account is checked the same way, using the form's balance, the limit gdep
            ' and the kind gkin, with the whole total c as its movement. A gdep of 0 skips the
            ' check.
            If gdep <> 0 Then
                If gkin = 1 Then
                    test = c
                    test2 = balance + test
                    If test2 > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = balance
                        Label69.Text = test2
                        Label68.Text = test2 - gdep
                        GroupBox10.Visible = True
                        GroupBox10.BringToFront()
                    Else
                        GoTo fin5
                    End If
                ElseIf gkin = 2 Then
                    test = c
                    test2 = balance + test
                    If Math.Abs(test2) > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = Math.Abs(balance)
                        Label69.Text = Math.Abs(test2)
                        Label68.Text = Math.Abs(test2) - gdep
                        GroupBox10.Visible = True
                        GroupBox10.BringToFront()
                    Else
                        GoTo fin5
                    End If
                Else
                    GoTo fin5
                End If
                ProgressBar1.Value = 90
                ProgressBar1.Visible = False
                Button1.Select()
                Exit Sub
fin5:
            End If

10:
            Label7.Text = DateTimePicker1.Value
            get_number("bond3")
            cardenal = CInt(cardenal) + 1
            For i = 0 To lin

                If DataGrid1.Item(i, 1).ToString.Trim <> "" Then

                    name1 = Modify_table(DataGrid1.Item(i, 1).ToString)
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)

                    ' Each row amount is multiplied by the rate in TextBox7 and round-tripped
                    ' through the countn format: 100 at rate 1.5 gives 150. The unconverted amount
                    ' and the rate are passed alongside it.
                    amount1 = Val(DataGrid1.Item(i, 0).ToString)
                    amount1 = amount1 * Val(TextBox7.Text.Trim)
                    amount1 = CDbl(amount1.ToString(countn))
                    ' Each non-blank row is written three times, to bond3, to the account's own
                    ' table and to daily, all tagged with orderz and kind_m. The converted amount
                    ' sits in the first amount position and 0 in the second.
                    insert_record1("bond3", DataGrid1.Item(i, 0), 0, DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1, Modify_num(new_number), "دفع", TextBox2.Text.Trim, TextBox3.Text.Trim, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, "", orderz, db, "Payment", 0, ComboBox11.Text, Val(TextBox7.Text.Trim), DataGrid1.Item(i, 0), "", "", "", "", "", TextBox9.Text.Trim, ComboBox3.Text, "", kind_m, "", "", "", "", "")
                    insert_record(name1, amount1, 0, DataGrid1.Item(i, 1), DataGrid1.Item(i, 2).ToString, date1, new_number, "دفع", TextBox9.Text.Trim, "", orderz, 0, 0, 0, db, DataGrid1.Item(i, 0), 0, ComboBox11.Text, Val(TextBox7.Text.Trim), "Payment", kind_m, "", "", "", ComboBox3.Text, "", "", "", "", Label78.Text, "", "", "", "")
                    insert_record5("daily", amount1, 0, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 2).ToString, date1, "دفع " & new_number, "دفع", Label78.Text, DomainUpDown1.Text, "", orderz, 0, 0, 0, db, DataGrid1.Item(i, 0), 0, ComboBox11.Text, Val(TextBox7.Text.Trim), "Payment", kind_m, new_number, "", ComboBox3.Text, "", "", "", TextBox9.Text.Trim, "", "", "", "", "", "")
                End If
92:
            Next
            ' The cash account takes one line for the whole voucher with the amount positions
            ' swapped (0, then the converted total), mirroring the rows, and carries nab instead
            ' of db. Its total is converted and rounded once rather than summed from the rounded
            ' rows.
            acc2 = Modify_table(TextBox3.Text.Trim)
            acc2 = Modify_table(acc2)
            acc2 = Modify_table(acc2)
            amount1 = c
            amount1 = amount1 * Val(TextBox7.Text.Trim)
            amount1 = CDbl(amount1.ToString(countn))
            insert_record(acc2, 0, amount1, TextBox3.Text.Trim, TextBox2.Text.Trim, date1, new_number, "دفع", TextBox9.Text.Trim, "", orderz, 0, 0, 0, nab, 0, c, ComboBox11.Text, Val(TextBox7.Text.Trim), "Payment", kind_m, "", "", "", ComboBox3.Text, "", "", "", "", Label78.Text, "", "", "", "")
            insert_record5("daily", 0, amount1, TextBox3.Text.Trim, TextBox2.Text.Trim, date1, "دفع " & new_number, "دفع", Label78.Text, DomainUpDown1.Text, "", orderz, 0, 0, 0, nab, " ", c.ToString, ComboBox11.Text, Val(TextBox7.Text.Trim), "Payment", kind_m, new_number, "", ComboBox3.Text, "", "", "", TextBox9.Text.Trim, "", "", "", "", "", "")


            ProgressBar1.Value = 90
            ProgressBar1.Visible = False

            If TextBox3.Text = pay_box Then drawer()
            h = h + 1
            updat = 0
            Label26_Click(sender, e)
            ' After Label26_Click runs, each upay flag that is 0 disables its label and menu item.
            ' demo = 1 also disables Label20 and ToolStripMenuItem01.
            If upaya = 0 Or demo = 1 Then
                Label20.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If

            If upayd = 0 Then
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
            End If
            If upayu = 0 Then
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
            End If
            If upayp = 0 Then
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1986")
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new voucher. After the demo and cash-account checks pass, it only shows the
    ''' GroupBox6 prompt and selects Button8; the posting happens in Label53_Click. close_lan picks
    ''' the message language: 1 or 3 for Arabic, 2 for English. With any other value no message
    ''' shows, though the handler still stops on an empty cash account.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        TextBox2.Select()
        TextBox2.Focus()
        DataGrid1_CurrentCellChanged(sender, e)
        ' In demo mode c_dem("bond3") is called first. If tajw is then "d", GroupBox23 is shown
        ' and Label20, Label24, Label25 and their menu items are disabled instead of continuing.
        If demo1 = 1 Then
            Call c_dem("bond3")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Exit Sub
            End If
        End If
        ' A cash account in TextBox3 is required because Label53_Click posts the balancing line to
        ' it and checks its limit.
        If TextBox3.Text.Trim = "" Then
            If close_lan = "1" Or close_lan = "3" Then
                MsgBox("الرجاء ادخال حساب النقدية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ElseIf close_lan = "2" Then
                MsgBox("Please enter cash account", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
            TextBox3.Select()
            TextBox3.Focus()
            Exit Sub
        End If
        GroupBox6.Visible = True
        GroupBox6.BringToFront()
        If close_lan = "1" Or close_lan = "3" Then
            Label54.Text = "هل تريد بالتأكيد إضافة هذا السند"
        ElseIf close_lan = "2" Then
            Label54.Text = "Are you sure you want to add this receipt"
        End If
        Button8.Select()
    End Sub
End Class
