' Saves a budget voucher from the grid on this form and holds the insert helpers it uses. Label20
' opens the confirmation panel GroupBox6, and Label51 then runs the save. The save rejects a main
' cost center, writes a history row under the next number, totals the two amount columns, and
' tests each budgeted account row and then the counter account in TextBox3 against its allocation,
' stopping at the GroupBox10 warning on the first excess. Only after every test passes does it
' write each row to bond6, to its own account table, to the counter account table and twice to
' daily. All inserts go through insert_command, and Option Strict Off lets grid cells, text and
' decimals convert implicitly throughout.
Option Strict Off
Option Explicit On

Imports DevComponents.DotNetBar2
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Drawing.Bitmap

Partial Public Class Form14
    Inherits System.Windows.Forms.Form

    Private Sub Label51_Click(sender As Object, e As EventArgs) Handles Label51.Click

        Label53_MouseMove(sender, Nothing)
        Dim nn As Integer
        Dim path$
        Dim nam1$, nam2$, nam3$, nam_me$
        Dim balanced1 As Decimal
        Dim nowbald As Decimal
        Dim nowbalc As Decimal
        Dim balancec1 As Decimal
        Dim ncak As Decimal
        Dim forcastdebt As Decimal

        Try
            ' The message treats a row matching mklfa2 with mklfa8 = 0 as a main cost center,
            ' which cannot carry entries, so any such row stops the save before anything is
            ' written.
            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", Trim(ComboBox19.Text))
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", vbInformation + vbMsgBoxRight, "تنبيه")
                Exit Sub
            End If
            mklfa()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2916")
        End Try


        GroupBox6.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 20


        ' date1 is kept as yyyy/MM/dd text and is the date stored on the daily rows below.
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        kin = 1

        ' While the save runs, only Label20 and MenuItem7 stay enabled, and the permission flags
        ' at the end switch them off again as needed.
        Label20.Enabled = True
        MenuItem7.Enabled = True
        Label25.Enabled = False
        Label24.Enabled = False
        Label26.Enabled = False
        Label40.Enabled = False
        MenuItem2.Enabled = False
        MenuItem3.Enabled = False
        MenuItem4.Enabled = False
        MenuItem5.Enabled = False
        MenuItem8.Enabled = False

        c = 0
        d = 0
        Label9.Text = "00.00"
        Label10.Text = "00.00"
        Label11.Text = "00.00"
        Label12.Text = "00.00"


        Dim ds As New DataSet()
        ' The next history number is one above the highest bar, so 41 gives 42, or 1 when history
        ' is empty. orderz then tags every row this voucher writes.
        path = "select top 1 * from history order by bar DESC"

        Dim data_adapter1 = New SqlDataAdapter(path, CSUD)
        ds = New DataSet()

        data_adapter1.Fill(ds)
        nn = ds.Tables(0).Rows.Count - 1
        If nn >= 0 Then
            orderz = ds.Tables(0).Rows(nn)("bar")
            orderz = orderz + 1
        Else
            orderz = 1
        End If


        nam1 = "سند ميزانية"
        namze = "Budget"
        kind_m = "k6"
        ' The text is converted implicitly under Option Strict Off and must be numeric. This
        ' history row is written before the allocation checks, so it stays even if a check stops
        ' the save.
        Dim num1 As Integer = TextBox1.Text
        nam2 = Label78.Text
        nam3 = DateTimePicker1.Text
        nam_me = new_date
        Insert_record69("history", orderz, nam1, num1, nam2, nam3, nam_me, namze, kind_m, "", "")


        ' lin is the index of the last grid row. A blank account in that row drops it from every
        ' loop below, so it is neither checked nor posted.
        If DataGrid1.Item(lin, 2).ToString = "" Then
            lin = lin - 1
        End If
        For i = 0 To lin
            acount_exist(DataGrid1.Item(i, 2).ToString)
        Next


        ' Val turns blank or non-numeric cells into 0 for these totals, with c summing column 0
        ' and d summing column 1.
        For i = 0 To lin
            c = c + Val(DataGrid1.Item(i, 0).ToString)
            d = d + Val(DataGrid1.Item(i, 1).ToString)
        Next

        ProgressBar1.Value = 40
        Label9.Text = Format(c, "###,###")
        Label10.Text = Format(d, "###,###")


        ' hh adds the stored balance to the net of the two columns. For example, c 500, d 200 and
        ' balance -100 give 200 in Label11, while a negative result goes to Label12 with its sign.
        hh = c - d + balance
        If hh > 0 Then
            Label11.Text = Format(hh, "###,###")
        ElseIf hh < 0 Then
            Label12.Text = Format(hh, "###,###")
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If

        ListBox9.Items.Clear()
        ProgressBar1.Value = 60

        For i = 0 To lin

            nam_me = DataGrid1.Item(i, 2).ToString
            strSQL = "select * from treetable where acom = @acom"
            Dim ds8 As New DataSet()
            Try

                Dim data_adapter8 = New SqlDataAdapter(strSQL, CSUD)
                data_adapter8.SelectCommand.Parameters.AddWithValue("@acom", nam_me)
                data_adapter8.TableMappings.Add("Table", "treetable")
                ds8 = New DataSet()
                data_adapter8.Fill(ds8)
                nn = ds8.Tables("treetable").Rows.Count() - 1
                ' Math.Min(nn, 0) is 0 when the account has rows and -1 when it has none, so this
                ' loop reads at most the first row.
                For j = 0 To Math.Min(nn, 0)
                    Dim ROW8 As DataRow = ds8.Tables("treetable").Rows.Item(j)

                    ListBox9.Items.Add(ROW8("depo"))
                    ListBox9.Items.Add(ROW8("credeb"))

                Next j
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1720")
            End Try
            ' Zeros are padded up to 2*i+2 items so each row keeps its two slots even when the
            ' account is missing or the query failed. This keeps the 2*i indexing below aligned.
            Do While ListBox9.Items.Count < 2 * i + 2
                ListBox9.Items.Add(0)
            Loop
        Next i


        For i = 0 To lin

            ' The account name passes through Modify_table three times to give the name of its own
            ' table, which is bracket-quoted before it goes into the query.
            nam_me = Modify_table(DataGrid1.Item(i, 2).ToString)
            nam_me = Modify_table(nam_me)
            nam_me = Modify_table(nam_me)
            strSQL = "select * from " & quote_name(nam_me)
            Dim ds7 As New DataSet()
            Try
                ' Blank amount cells are set to 0 in the grid itself, so the comparisons and the
                ' later inserts see a number.
                If DataGrid1.Item(i, 0).ToString = "" Then DataGrid1.Item(i, 0) = 0
                If DataGrid1.Item(i, 1).ToString = "" Then DataGrid1.Item(i, 1) = 0

                Dim data_adapter7 = New SqlDataAdapter(strSQL, CSUD)
                data_adapter7.TableMappings.Add("Table", "treetable")
                ds7 = New DataSet()
                data_adapter7.Fill(ds7)
                nn = ds7.Tables("treetable").Rows.Count() - 1
                nowbald = 0
                nowbalc = 0
                For j = 0 To nn
                    Dim ROW7 As DataRow = ds7.Tables("treetable").Rows.Item(j)
                    ' nowbald sums the credit column and nowbalc the debt column, so balancec1 is
                    ' debt minus credit. For example, debt 900 and credit 100 give 800.
                    nowbald = nowbald + ROW7("credit")
                    nowbalc = nowbalc + ROW7("debt")
                Next j
                balancec1 = nowbalc - nowbald
                ' ListBox9 holds two items per grid row, the allocation (depo) at 2*i and its kind
                ' (credeb) at 2*i+1. The first treetable row of each account is used, and an
                ' account with none gets a zero allocation.
                balanced1 = ListBox9.Items.Item(2 * i)

                ' A zero allocation means no budget, so this row is skipped and the next row is
                ' still tested against its own budget.
                If balanced1 = 0 Then Continue For

                ProgressBar1.Value = 75
                ' This caption is set as soon as any row has an allocation, whether or not a
                ' warning follows.
                Label63.Text = "تجاهل وإضافة"

                ' Kind 1 tests only the signed forecast. A nonzero column 0 is added, otherwise
                ' column 1 is subtracted, so column 1 is ignored when column 0 has a value. With
                ' allocation 1000, balance 800 and 300 in column 0, the forecast is 1100 and the
                ' warning shows an excess of 100.
                If ListBox9.Items.Item(2 * i + 1) = 1 Then
                    If DataGrid1.Item(i, 0) = 0 Then
                        ncak = DataGrid1.Item(i, 1)
                        forcastdebt = balancec1 - ncak
                    Else
                        ncak = DataGrid1.Item(i, 0)
                        forcastdebt = balancec1 + ncak
                    End If
                    If forcastdebt > balanced1 Then
                        ' The warning panel shows allocation, current balance, forecast and
                        ' excess, and the save stops here with nothing posted apart from the
                        ' history row.
                        Label73.Text = " حساب " + DataGrid1.Item(i, 2).ToString + "  قد تجاوز اعتماده المخصص"
                        Label71.Text = balanced1
                        Label70.Text = balancec1
                        Label69.Text = forcastdebt
                        Label68.Text = forcastdebt - balanced1
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                ElseIf ListBox9.Items.Item(2 * i + 1) = 2 Then
                    If DataGrid1.Item(i, 0) = 0 Then
                        ncak = DataGrid1.Item(i, 1)
                        forcastdebt = balancec1 - ncak
                    Else
                        ncak = DataGrid1.Item(i, 0)
                        forcastdebt = balancec1 + ncak
                    End If
                    ' Kind 2 compares the size of the forecast in either direction. A balance of
                    ' -800 with 300 in column 1 gives -1100, whose absolute value 1100 exceeds an
                    ' allocation of 1000.
                    If Math.Abs(forcastdebt) > balanced1 Then
                        Label73.Text = " حساب " + DataGrid1.Item(i, 2).ToString + "  قد تجاوز اعتماده المخصص"
                        Label71.Text = balanced1
                        Label70.Text = Math.Abs(balancec1)
                        Label69.Text = Math.Abs(forcastdebt)
                        Label68.Text = Math.Abs(forcastdebt) - balanced1
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                End If


            Catch ex As Exception
                ' Any failure while reading an account table, such as a missing table, stops the
                ' whole save before posting.
                MessageBox.Show(ex.Message)
                ProgressBar1.Visible = False
                Exit Sub
            End Try
        Next i

        ' A nonzero gdep gives the counter account in TextBox3 its own allocation. The rows are
        ' added to balance as a running total, so their combined effect is tested.
        If gdep <> 0 Then
            ' For example, balance 200, gdep 500 and column 0 values 200 then 150 give forecasts
            ' 400 then 550, so the second row triggers the warning with an excess of 50. A gkin
            ' other than 1 or 2 performs no test.
            forcastdebt = balance
            For i = 0 To lin
                If gkin = 1 Then
                    If DataGrid1.Item(i, 0) = 0 Then
                        ncak = DataGrid1.Item(i, 1)
                        forcastdebt = forcastdebt - ncak
                    Else
                        ncak = DataGrid1.Item(i, 0)
                        forcastdebt = forcastdebt + ncak
                    End If

                    If forcastdebt > gdep Then
                        Label73.Text = " حساب " + TextBox3.Text.Trim + "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = balance
                        Label69.Text = forcastdebt
                        Label68.Text = forcastdebt - gdep
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If

                ElseIf gkin = 2 Then

                    If DataGrid1.Item(i, 0) = 0 Then
                        ncak = DataGrid1.Item(i, 1)
                        forcastdebt = forcastdebt - ncak
                    Else
                        ncak = DataGrid1.Item(i, 0)
                        forcastdebt = forcastdebt + ncak
                    End If

                    If Math.Abs(forcastdebt) > gdep Then
                        Label73.Text = " حساب " + TextBox3.Text.Trim + "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = Math.Abs(balance)
                        Label69.Text = Math.Abs(forcastdebt)
                        Label68.Text = Math.Abs(forcastdebt) - gdep
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                End If
            Next i

        End If


10:     Label7.Text = DateTimePicker1.Value
        ' Every row below is stamped with new_number + 1 as the voucher number, together with the
        ' incremented cardenal and with orderz from the history row.
        Call get_number("bond6")
        cardenal = cardenal + 1

        ' The counter account's table name is derived the same way as each row's account table.
        nam_me = Modify_table(TextBox3.Text.Trim)
        nam_me = Modify_table(nam_me)
        nam_me = Modify_table(nam_me)

        For i = 0 To lin
            name1 = Modify_table(DataGrid1.Item(i, 2).ToString)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            If DataGrid1.Item(i, 0).ToString = "" Then DataGrid1.Item(i, 0) = 0
            If DataGrid1.Item(i, 1).ToString = "" Then DataGrid1.Item(i, 1) = 0

            ' The bond6 row keeps the amounts in grid order and stores the voucher number through
            ' Modify_num. Values go in by position, so this argument order must match the bond6
            ' column order.
            Call insert_record1("bond6", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), Modify_num(new_number + 1), "ميزانية", TextBox2.Text, TextBox3.Text,
                        Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, cardenal, orderz, ComboBox19.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' The row's own account table receives column 1 then column 0, while the counter
            ' account table below receives them in grid order, so each amount is posted to both
            ' sides mirrored.
            Call insert_record(name1, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), new_number + 1, "ميزانية", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


            Call insert_record(nam_me, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text, DataGrid1.Item(i, 3).ToString, DataGrid1.Item(i, 4), new_number + 1, "ميزانية", TextBox2.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' The daily journal gets two rows per grid row with the same mirroring: the row's
            ' account with the columns swapped, then TextBox3 with them in grid order.
            Call insert_record5("daily", DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 2), TextBox2.Text, date1, "ميزانية " & new_number + 1, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Call insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text, TextBox2.Text, date1, "ميزانية " & new_number + 1, " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), bas42, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

        Next i
        h = h + 1
        updat = 0

        ProgressBar1.Value = 90
        ProgressBar1.Visible = False

        Call Label26_Click(sender, e)
        ' TextBox1 shows the number just used, the same new_number + 1 written to every row.
        TextBox1.Text = new_number + 1

        ' Label20 and MenuItem7 were enabled at the start of the save and stay on only when ubala
        ' is nonzero and demo is not 1. The other flags switch off their own label and menu item.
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
    ''' Opens the confirmation panel GroupBox6, whose save action is Label51, unless the demo check
    ''' blocks it. When demo1 is 1, c_dem is called for bond6, and a tajw of "d" instead shows
    ''' GroupBox23 and disables the add labels and menu items.
    ''' </summary>
    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click

        If demo1 = 1 Then
            Call c_dem("bond6")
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
        Label52.Text = "هل تريد بالتأكيد إضافة هذا السند"
        Button8.Select()

    End Sub

    Private Function insert_command(ByVal table_name As String, ByVal connection As SqlConnection, ByVal ParamArray values() As String) As SqlCommand

        Dim cmd As New SqlCommand()
        cmd.Connection = connection

        Dim names(values.Length - 1) As String
        For k As Integer = 0 To values.Length - 1
            names(k) = "@p" & k
            cmd.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next

        cmd.CommandText = "insert into " & quote_name(table_name) & " values ( " & String.Join(",", names) & ")"
        Return cmd

    End Function

    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket, so a]b becomes [a]]b] and
    ''' Nothing becomes [].
    ''' </summary>
    Private Shared Function quote_name(ByVal name As String) As String

        Return "[" & If(name, "").Replace("]", "]]") & "]"

    End Function

    ''' <summary>
    ''' Inserts 33 values by position into the named table over a new connection from CSUD. oCmd
    ''' only carries the connection, which the built command shares, and Finally closes it. A
    ''' failure is shown as a message and not rethrown, so Label51 goes on with its next insert.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                      ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String,
                      ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                      ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13,
            t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "DorroRio - A1718")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Works the same as insert_record but takes 35 values, which Label51 uses for the bond6 row.
    ''' Its failures are reported under their own message code.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                      ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String,
                      ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                      ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13,
            t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "DorroRio - A1722")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Inserts six values over a CSUD connection, converting the two Integer ones with CStr first.
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection, CStr(t1), t2, CStr(t3), t4, t5, t6)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Works like the other helpers but opens its connection from CSQD rather than CSUD, and takes
    ''' five values.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection, t1, t2, t3, t4, t5)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts 13 values by position over a CSQD connection and reports errors the same way.
    ''' </summary>
    Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                      ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                      ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection, t1, t2, t3, t4,
                      t5, t6, t7, t8, t9, t10, t11, t12, t13)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
End Class
