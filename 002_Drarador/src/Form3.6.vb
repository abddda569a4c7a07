' Posts a journal voucher from the rows of DataGrid1 and holds the insert helpers it writes with.
' Label20_Click only shows the GroupBox6 prompt, and Label47_Click then runs its checks in a fixed
' order and stops at the first one that fails: the mklfa lookup, account existence, debit and
' credit balance, then per-account limits. One history row is written after the balance check and
' before the limit checks. After all checks pass, each grid row is written once to bond1, once to
' the account's own table and once to daily, all sharing new_number + 1, cardenal and orderz. Each
' insert helper opens its own connection, builds a positional insert through prepare_insert and
' closes the connection in Finally.
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Threading.Thread
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.Reporting.WinForms
Imports Microsoft.SqlServer.Server
Imports ZXing

Partial Public Class Form3
    Inherits Form


    ''' <summary>
    ''' Runs the whole posting once the user confirms in GroupBox6. Each early Exit Sub leaves the
    ''' database as it was at that step, so any rows already inserted stay in place.
    ''' </summary>
    Private Sub Label47_Click(sender As Object, e As EventArgs) Handles Label47.Click
        Dim kk As Integer
        Dim acoo As String
        Dim depo As Decimal
        Dim credeb As Decimal

        Try
            ' kin is set before Label46_Click runs, so that handler sees the value 1 while it
            ' executes.
            kin = 1
            Label46_Click(sender, e)

            Dim catetotal, cateamount, catenewtot, cathre As Decimal
            Try
                ' Only rows with mklfa8 = 0 match. If any row matches the chosen ComboBox19 name,
                ' the posting stops before anything is written.
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the row count minus one, so a value of 0 or more means at least one
                ' matching row.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                End If
                mklfa()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2908")
            End Try


            GroupBox6.Visible = False
            date1 = Strings.Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' If the last grid row has an empty account column, lin is lowered so the loops below
            ' skip that row. For example, lin = 3 on a blank fourth row becomes 2, and rows 0 to 2
            ' are processed.
            If Me.DataGrid1.Item(lin, 2).ToString = "" Then lin = lin - 1
            For i = 0 To lin
                Call acount_exist(Me.DataGrid1.Item(i, 2).ToString)


            Next i


            ' acoex is read after every row has gone through acount_exist. A value of 1 shows
            ' GroupBox11 and stops the posting, and acoex is reset first so the next attempt
            ' starts from 0.
            If acoex = 1 Then
                acoex = 0
                GroupBox11.Visible = True
                Button20.Select()
                Exit Sub
            End If

            ProgressBar1.Value = 20
            f = DataGrid1.VisibleRowCount
            c = 0
            d = 0
            ' These enable states are set for the posting in progress. The permission flags at the
            ' end of this method switch some of them off again.
            Label20.Enabled = True
            Label25.Enabled = False
            Label24.Enabled = False
            Label26.Enabled = False
            Label17.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = True
            MenuItem9.Enabled = False
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            ProgressBar1.Value = 40
            ' Column 0 is summed into c and column 1 into d. The grid items are late-bound
            ' Objects, so each value is converted to a number when it is added.
            For i = 0 To lin
                c = c + Me.DataGrid1.Item(i, 0)
                d = d + Me.DataGrid1.Item(i, 1)

            Next i
            Me.Label9.Text = Strings.Format(c, "###,###")
            Me.Label10.Text = Strings.Format(d, "###,###")
            ' Only one of Label11 or Label12 gets the difference, depending on its sign, and
            ' Format keeps the minus sign. For example, c = 300 and d = 500 puts "-200" in Label12
            ' while Label11 stays "00.00".
            If (c - d) > 0 Then Me.Label11.Text = Strings.Format(c - d, "###,###")
            If (c - d) < 0 Then Me.Label12.Text = Strings.Format(c - d, "###,###")
            If (c - d) = 0 Then
                Me.Label11.Text = "00.00"
                Me.Label12.Text = "00.00"

            End If
            ProgressBar1.Value = 60
            ' An unbalanced voucher shows GroupBox9 and stops here, before the history row or any
            ' voucher rows are inserted.
            If c <> d Then
                GroupBox9.Visible = True
                Label59.Text = "يجب التأكد من رصيد السند, الرصيد غير متوازن"
                Button3.Select()
                ProgressBar1.Value = 100
                ProgressBar1.Value = 0
                Exit Sub
            End If
            ' The next order number is the highest bar plus one, so bar 41 gives orderz 42. An
            ' empty history table gives 1. Since the query uses top 1, kk69 is either 0 or -1.
            query69 = "select top 1 * from history order by bar DESC"
            data_adapter69 = New SqlClient.SqlDataAdapter(query69, CSUD)
            data_set69 = New DataSet
            data_adapter69.Fill(data_set69)
            kk69 = data_set69.Tables(0).Rows.Count - 1
            If kk69 >= 0 Then
                data_row69 = data_set69.Tables(0).Rows(kk69)
                orderz = data_row69("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            namz = "سند قيد"
            namze = "Journal"
            kind_m = "k1"

            numz = TextBox1.Text
            emz = Label78.Text
            dnz = date1
            sdz = new_date
            ' This insert runs before the limit checks below, so a stop at a limit check or an
            ' error there comes after the history row has been written.
            Call Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")

            ListBox7.Items.Clear()
            ' For each row's account, the treetable depo and credeb values are pushed into
            ' ListBox7 in that order, and the limit loop reads them back by position.
            For i = 0 To lin
                acoo = Me.DataGrid1.Item(i, 2).ToString

                strSQL = "select * from treetable where acom = @acom"
                Dim CUSD As New DataSet
                Dim dataRow As DataRow

                Try
                    Dim data_adapter As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@acom", acoo)
                    data_adapter.TableMappings.Add("Table", "treetable")
                    CUSD = New DataSet
                    data_adapter.Fill(CUSD)
                    kk = CUSD.Tables("treetable").Rows.Count - 1
                    For j = 0 To kk
                        dataRow = CUSD.Tables("treetable").Rows(j)


                        ListBox7.Items.Add(dataRow("depo"))
                        ListBox7.Items.Add(dataRow("credeb"))

                    Next j

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1711")
                End Try


            Next i
            ProgressBar1.Value = 80
            For i = 0 To lin
                ' The account from column 2 goes through Modify_table three times. The result is
                ' used as a table name, both for the query below and for insert_record3.
                acoo = Modify_table(Me.DataGrid1.Item(i, 2).ToString)
                acoo = Modify_table(acoo)
                acoo = Modify_table(acoo)
                strSQL = "select * from " & acoo
                Dim CUSD As New DataSet
                Dim dataRow As DataRow
                Try
                    Dim data_adapter As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                    data_adapter.TableMappings.Add("Table", "treetable")
                    CUSD = New DataSet
                    data_adapter.Fill(CUSD)
                    kk = CUSD.Tables("treetable").Rows.Count - 1
                    ' The local depo and credeb are reused here for the credit and debt sums of
                    ' the account table. They are not the treetable depo and credeb columns held
                    ' in ListBox7.
                    depo = 0
                    credeb = 0
                    For j = 0 To kk
                        dataRow = CUSD.Tables("treetable").Rows(j)


                        depo = depo + dataRow("credit")
                        credeb = credeb + dataRow("debt")


                    Next j

                    ' The running balance is debt minus credit. For example, debt 1000 and credit
                    ' 400 give catetotal 600.
                    catetotal = credeb - depo

                    ' Row i's limit and check type sit at ListBox7 positions 2*i and 2*i+1. This
                    ' holds only while every account has exactly one treetable row. A zero limit
                    ' skips only its own row; the rows after it are still checked.
                    cathre = ListBox7.Items(2 * i)
                    If cathre = 0 Then Continue For


                    Label61.Text = "تجاهل وإضافة"
                    ' Check type 1 compares the signed new balance with the limit. A row with
                    ' column 0 equal to 0 subtracts its column 1 amount, and any other row adds
                    ' its column 0 amount. Example: catetotal 600, column 0 = 300 and cathre 800
                    ' give 900 > 800, so GroupBox10 shows an excess of 100.
                    If ListBox7.Items(2 * i + 1) = 1 Then
                        If Me.DataGrid1.Item(i, 0) = 0 Then
                            cateamount = Me.DataGrid1.Item(i, 1)

                            catenewtot = catetotal - cateamount
                        Else
                            cateamount = Me.DataGrid1.Item(i, 0)
                            catenewtot = catetotal + cateamount
                        End If


                        If catenewtot > cathre Then
                            Label62.Text = " حساب " & Me.DataGrid1.Item(i, 2).ToString & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = cathre
                            Label70.Text = catetotal
                            Label69.Text = catenewtot
                            Label68.Text = catenewtot - cathre
                            ProgressBar1.Value = 90
                            GroupBox10.Visible = True
                            ProgressBar1.Value = 0
                            Button1.Select()
                            Exit Sub
                        End If

                    ElseIf ListBox7.Items(2 * i + 1) = 2 Then
                        If Me.DataGrid1.Item(i, 0) = 0 Then
                            cateamount = Me.DataGrid1.Item(i, 1)

                            catenewtot = catetotal - cateamount
                        Else
                            cateamount = Me.DataGrid1.Item(i, 0)
                            catenewtot = catetotal + cateamount
                        End If


                        If Math.Abs(catenewtot) > cathre Then
                            Label62.Text = " حساب " & Me.DataGrid1.Item(i, 2).ToString & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = cathre
                            Label70.Text = Math.Abs(catetotal)
                            Label69.Text = Math.Abs(catenewtot)
                            Label68.Text = Math.Abs(catenewtot) - cathre
                            ProgressBar1.Value = 90
                            GroupBox10.Visible = True
                            Button1.Select()
                            ProgressBar1.Value = 0
                            Exit Sub
                        End If

                    End If


                Catch ex As Exception
                    ' An error on any row stops the whole posting, even though the history row has
                    ' already been inserted.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1712")
                    ProgressBar1.Value = 0
                    Exit Sub
                End Try


            Next i


            ProgressBar1.Value = 40


            Label7.Text = DateTimePicker1.Value

            ' new_number is read after get_number("bond1"). Every row below is stored under
            ' new_number + 1.
            Call get_number("bond1")

            ' cardenal is incremented once per voucher, not once per row, so all rows of this
            ' voucher share it along with orderz.
            cardenal = cardenal + 1

            ' Each row is written through three separate calls, each with its own connection. A
            ' failure in one call shows a message and the loop goes on, so the tables can end up
            ' with different rows.
            For i = 0 To lin
                acoo = Modify_table(Me.DataGrid1.Item(i, 2).ToString)
                acoo = Modify_table(acoo)
                acoo = Modify_table(acoo)
                ' bond1 receives the number through Modify_num, insert_record3 gets the raw
                ' number, and daily gets it prefixed with the text "قيد ". Grid values are
                ' converted to strings implicitly to fit the String parameters.
                Call insert_record("bond1", Me.DataGrid1.Item(i, 0), Me.DataGrid1.Item(i, 1), Me.DataGrid1.Item(i, 2), Me.DataGrid1.Item(i, 3).ToString, date1, Modify_num(CStr(new_number + 1)), "قيد", TextBox2.Text, " ", "", "", Label78.Text, DomainUpDown1.Text, cardenal, orderz, ComboBox19.Text.Trim, 0, namze, kind_m, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Call insert_record3(acoo, Me.DataGrid1.Item(i, 0), Me.DataGrid1.Item(i, 1), Me.DataGrid1.Item(i, 2), Me.DataGrid1.Item(i, 3).ToString, date1, new_number + 1, "قيد", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, Me.DataGrid1.Item(i, 0), Me.DataGrid1.Item(i, 1), bas42, "1", namze, kind_m, "", "", "", "", "", "", "", "", "", "", "", "", "")
                Call insert_record5("daily", Me.DataGrid1.Item(i, 0), Me.DataGrid1.Item(i, 1), Me.DataGrid1.Item(i, 2), Me.DataGrid1.Item(i, 3).ToString, date1, "قيد " & new_number + 1, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, Me.DataGrid1.Item(i, 0), Me.DataGrid1.Item(i, 1), bas42, "1", namze, kind_m, new_number + 1, "", "", "", "", "", "", "", "", "", "", "", "")

            Next i
            updat = 0
            h = h + 1
            ProgressBar1.Value = 90
            Label26_Click(sender, e)
            ' TextBox1 is set after Label26_Click has run, so it ends up showing the number just
            ' posted.
            Me.TextBox1.Text = new_number + 1



            ' Each permission flag equal to 0 disables its label and menu item. demo = 1 also
            ' disables Label20 and MenuItem7, whatever ubonda holds.
            If ubonda = 0 Or demo = 1 Then
                Me.Label20.Enabled = False
                Me.MenuItem7.Enabled = False
            End If


            If ubondd = 0 Then
                Me.Label24.Enabled = False
                Me.MenuItem2.Enabled = False
            End If

            If ubondu = 0 Then
                Me.Label25.Enabled = False
                Me.MenuItem4.Enabled = False
            End If

            If ubondp = 0 Then
                Me.Label17.Enabled = False
                Me.MenuItem9.Enabled = False
            End If
            ProgressBar1.Value = 0
        Catch exp As Exception

            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A186")

        End Try

    End Sub

    ''' <summary>
    ''' Does not post anything itself. It only shows the GroupBox6 prompt whose confirmation leads
    ''' on to Label47_Click.
    ''' </summary>
    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click
        If demo1 = 1 Then
            ' When demo1 = 1 and tajw reads "d" after c_dem("bond1"), GroupBox23 is shown and
            ' Label20, Label24, Label25 and MenuItems 2, 4 and 7 are disabled, so the prompt never
            ' appears.
            Call c_dem("bond1")
            If tajw = "d" Then
                Me.GroupBox23.Visible = True
                Me.GroupBox23.BringToFront()
                Me.Label20.Enabled = False
                Me.Label24.Enabled = False
                Me.Label25.Enabled = False
                Me.MenuItem2.Enabled = False
                Me.MenuItem4.Enabled = False
                Me.MenuItem7.Enabled = False
                Exit Sub
            End If
        End If


        GroupBox6.Visible = True
        Label45.Text = "هل تريد بالتأكيد إضافة هذا السند"
        Button9.Select()
    End Sub

    ''' <summary>
    ''' The Integer parameters t22, t8, t23 and t24 are converted with CStr. t22 is passed right
    ''' after t6, so the column order follows the argument list, not the parameter numbering.
    ''' </summary>
    Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)

        '   Insert
        oCmd = New SqlClient.SqlCommand
        ' oCmd is a form-level field that every insert helper replaces with a new command and a
        ' new connection. oCmd2 only borrows that connection to execute.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        '   Open connection.
        Dim oCmd2 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            prepare_insert(oCmd2, table_name, t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54)
            oCmd2.ExecuteNonQuery()
            ' Exit Sub inside Try still runs the Finally block, so the connection is closed on
            ' success as well as on failure.
            Exit Sub

        Catch exp As Exception
            ' Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Each value becomes one positional parameter, so the 35 values must match the column count
    ''' and order of the target table.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String)


        '   Insert
        Dim oCmd2 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        '   Open connection.

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        prepare_insert(oCmd2, table_name, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()


        Catch exp As Exception
            ' Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1713")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub insert_record2(table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        ' Insert record.


        oCmd = New SqlClient.SqlCommand
        ' insert_record2 and insert_record4 connect through CSQD, while the other helpers use
        ' CSUD.
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        '   Open connection.
        Dim oCmd2 As SqlClient.SqlCommand

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        prepare_insert(oCmd2, table_name, t1, t2, t3, t4, t5)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()
            Exit Sub

        Catch exp As Exception
            '   Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Takes 13 string values in column order and inserts them through a new CSQD connection, with
    ''' errors shown in a message box.
    ''' </summary>
    Sub insert_record4(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        '   Open connection.
        Dim oCmd2 As SqlClient.SqlCommand

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        prepare_insert(oCmd2, table_name, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()
            Exit Sub

        Catch exp As Exception
            '   Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' t10 and t11 are Integers converted with CStr. Label47_Click passes cardenal and orderz in
    ''' these positions when writing to daily.
    ''' </summary>
    Sub insert_record5(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As Integer, t11 As Integer, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        '   Open connection.
        Dim oCmd2 As SqlClient.SqlCommand

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        prepare_insert(oCmd2, table_name, t1, t2, t3, t4, t5, t6, t7, t8, t9, CStr(t10), CStr(t11), t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()
            Exit Sub

        Catch exp As Exception
            '   Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1715")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The smallest helper. It inserts three values, so it only fits a table with exactly three
    ''' columns.
    ''' </summary>
    Sub insert_record6(table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        '   Open connection.
        Dim oCmd2 As SqlClient.SqlCommand

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        prepare_insert(oCmd2, table_name, t1, t2, t3)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()
            Exit Sub

        Catch exp As Exception
            '   Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Label47_Click calls this with a table name built by Modify_table rather than a fixed name.
    ''' Its 33 values must match that table's columns.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)


        '   Insert
        Dim oCmd2 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        '   Open connection.

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        prepare_insert(oCmd2, table_name, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()

        Catch exp As Exception
            ' Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1714")
            ' The error path leaves through Exit Sub, and Finally still closes the connection.
            Exit Sub

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ' Builds the insert statement with one parameter per value.
    Private Sub prepare_insert(ByVal command As SqlClient.SqlCommand, ByVal table_name As String, ByVal ParamArray values() As String)
        ' Parameter names are @p0 to @pN-1 in argument order. For example, three values produce
        ' "insert into T values ( @p0,@p1,@p2)" with no column list, so the positions decide which
        ' column each value lands in.
        Dim names(values.Length - 1) As String
        For k As Integer = 0 To values.Length - 1
            names(k) = "@p" & k
            ' A Nothing value is stored as an empty string instead. Each value is added as a
            ' String through AddWithValue, so SQL Server converts it to the column's type.
            command.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next k
        command.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
    End Sub


End Class
