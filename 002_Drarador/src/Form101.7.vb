' Posts a daily journal voucher from the rows of DataGrid1, after checking each account against
' its allowed limit, and provides the parameterised insert helpers that do the writing.
' Label20_Click shows the confirmation panel GroupBox6, and Label51_Click hides it and does the
' posting. Label51_Click first drops a trailing blank row and loads each account's limit settings
' from treetable into ListBox9 as index pairs. It then totals each account's own table to get the
' current balance and stops at the over-limit panel if any row would go past its limit. If every
' check passes, it writes one history row and, for each qualifying row, one bond4 row, a mirrored
' pair in the account and counter-account tables, and a mirrored pair in daily, all sharing
' orderz, cardenal and new_number + 1.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports System.Runtime.InteropServices.Marshal
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports ZXing
Imports ZXing.QrCode.Internal
Imports System.Net.Mail

Partial Public Class Form101
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exit before the history insert leaves no history, bond4 or daily row written by this
    ''' method. After that point, an insert failure is only reported by the helper, and the loop
    ''' carries on.
    ''' </summary>
    Private Sub Label51_Click(sender As Object, e As EventArgs) Handles Label51.Click
        Label52_MouseMove(sender, Nothing)
        GroupBox6.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 20
        kin = 1
        Label20.Enabled = True
        MenuItem7.Enabled = True
        Label25.Enabled = False
        Label24.Enabled = False
        Label26.Enabled = False
        Label48.Enabled = False
        MenuItem2.Enabled = False
        MenuItem3.Enabled = False
        MenuItem4.Enabled = False
        MenuItem5.Enabled = False
        MenuItem8.Enabled = False
        Dim f As String
        Dim num As Integer
        Dim adp As SqlDataAdapter
        Dim c1, c2 As Decimal
        Dim a, k1, depo1, f5 As Decimal

        ' date1 is one formatted string that every row of this voucher reuses.
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

        ' lin is the index of the last grid row and is not local. If that row has no value in
        ' column 2, it is treated as the blank entry row and excluded, and the decrement stays in
        ' effect after this method returns.
        If DataGrid1.Item(lin, 2).ToString = "" Then
            lin = lin - 1
        End If
        For i = 0 To lin

            ' Each row's account code from column 4 goes to acount_exist before anything is read
            ' or posted.
            acount_exist(DataGrid1.Item(i, 4).ToString)
        Next

        '-----------------------------------------
        query69 = "select top 1 * from history order by bar DESC"
        ' orderz is the next history sequence: the highest bar plus one, or 1 when history is
        ' empty. For example, a top bar of 17 gives orderz 18.
        data_adapter69 = New SqlDataAdapter(query69, CSUD)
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
        ' These fields describe the voucher's single history row, which is written later by
        ' Insert_record69.
        namz = "سند يومية"
        namze = "Daily"
        kind_m = "k5"
        numz = TextBox1.Text
        emz = Label78.Text
        dnz = date1
        sdz = new_date
        '------------------------------------
        '==============
        ListBox9.Items.Clear()
        ' ListBox9 is a scratch list of pairs: depo at index 2i and credeb at index 2i + 1 for
        ' grid row i.
        ProgressBar1.Value = 40
        For i = 0 To lin

            f = DataGrid1.Item(i, 4).ToString
            strSQL = "select * from treetable where acom = @acom"
            Dim tds As DataSet = New DataSet
            Try
                adp = New SqlDataAdapter(strSQL, CSUD)
                adp.SelectCommand.Parameters.AddWithValue("@acom", f)
                adp.TableMappings.Add("Table", "treetable")
                tds = New DataSet
                adp.Fill(tds)

                num = tds.Tables("treetable").Rows.Count - 1
                For j = 0 To num

                    Dim dRow As DataRow = tds.Tables("treetable").Rows(j)
                    ListBox9.Items.Add(dRow("depo"))
                    ListBox9.Items.Add(dRow("credeb"))
                Next
            Catch ex As Exception
                ' A failed lookup ends the method before anything is posted.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1716")
                ProgressBar1.Visible = False
                Exit Sub
            End Try
            ' When an account has no treetable row, this pads its two slots with 0 so the indexes
            ' for later rows stay aligned. A depo of 0 then skips the limit check for that row.
            Do While ListBox9.Items.Count < 2 * (i + 1)
                ListBox9.Items.Add(0)
            Loop
        Next
        '===============
        ProgressBar1.Value = 60
        For i = 0 To lin
            ' The account's ledger table name is derived by applying Modify_table three times to
            ' the account code. The posting loop uses the same conversion.
            f = Modify_table(DataGrid1.Item(i, 4).ToString)
            f = Modify_table(f)
            f = Modify_table(f)

            ' The whole account table is read so that its credit and debt columns can be totalled.
            strSQL = "select * from " & f
            Dim tds1 As DataSet = New DataSet
            Try
                adp = New SqlDataAdapter(strSQL, CSUD)
                adp.TableMappings.Add("Table", "treetable")
                tds1 = New DataSet
                adp.Fill(tds1)

                num = tds1.Tables("treetable").Rows.Count - 1
                c1 = 0
                c2 = 0
                For j = 0 To num

                    Dim dRow As DataRow = tds1.Tables("treetable").Rows(j)
                    c1 = c1 + dRow("credit")
                    c2 = c2 + dRow("debt")
                Next
                ' a is debit total minus credit total. For example, debt 900 and credit 400 give a
                ' = 500.
                a = c2 - c1
                ' k1 is the limit taken from depo. A limit of 0 means the row is not checked.
                k1 = ListBox9.Items(2 * i)
                ProgressBar1.Value = 75
                If k1 = 0 Then
                    Continue For
                End If
                Label63.Text = "تجاهل وإضافة"
                ' A credeb of 1 compares the signed projected balance with the limit, and a credeb
                ' of 2 compares its absolute value.
                If ListBox9.Items(2 * i + 1) = 1 Then

                    ' An amount in column 0 is added to the balance; otherwise the column 1 amount
                    ' is subtracted. For example, a = 500, column 1 = 200 and k1 = 250 give f5 =
                    ' 300, which exceeds the limit by 50.
                    If DataGrid1.Item(i, 0) = 0 Then
                        depo1 = DataGrid1.Item(i, 1)
                        f5 = a - depo1
                    Else  '  اذا دائن
                        depo1 = DataGrid1.Item(i, 0)
                        f5 = a + depo1
                    End If
                    ' On excess, GroupBox10 shows the limit, the current balance, the projected
                    ' balance and the excess, and focus moves to Button1. The method then exits
                    ' without posting any row.
                    If f5 > k1 Then
                        Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = k1
                        Label70.Text = a
                        Label69.Text = f5
                        Label68.Text = f5 - k1
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                    '-----------------------
                ElseIf ListBox9.Items(2 * i + 1) = 2 Then

                    If DataGrid1.Item(i, 0) = 0 Then
                        depo1 = DataGrid1.Item(i, 1)
                        f5 = a - depo1
                    Else
                        depo1 = DataGrid1.Item(i, 0)
                        f5 = a + depo1
                    End If
                    ' Example for the absolute rule: a = -100 and column 1 = 300 give f5 = -400.
                    ' With k1 = 350, Abs(f5) = 400 exceeds the limit, and Label68 shows 50.
                    If Abs(f5) > k1 Then
                        Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = k1
                        Label70.Text = Abs(a)
                        Label69.Text = Abs(f5)
                        Label68.Text = Abs(f5) - k1
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1969")
                ProgressBar1.Visible = False
                Exit Sub
            End Try
        Next

        ' gdep, gkin and balance are not computed here; they describe the counter account in
        ' TextBox3, and a gdep of 0 skips this check. Each row is tested on its own against the
        ' same starting balance, so the row amounts are not accumulated.
        If gdep <> 0 Then
            For i = 0 To lin

                If gkin = 1 Then
                    If DataGrid1.Item(i, 0) = 0 Then
                        depo1 = DataGrid1.Item(i, 1)
                        f5 = balance - depo1
                    Else  '  اذا دائن
                        depo1 = DataGrid1.Item(i, 0)
                        f5 = balance + depo1
                    End If
                    If f5 > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = balance
                        Label69.Text = f5
                        Label68.Text = f5 - gdep
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                ElseIf gkin = 2 Then

                    If DataGrid1.Item(i, 0) = 0 Then
                        depo1 = DataGrid1.Item(i, 1)
                        f5 = balance - depo1
                    Else
                        depo1 = DataGrid1.Item(i, 0)
                        f5 = balance + depo1
                    End If
                    If Abs(f5) > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = Abs(balance)
                        Label69.Text = Abs(f5)
                        Label68.Text = Abs(f5) - gdep
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                End If

            Next
        End If
        '===============
10:
        ' Exactly one history row is written per voucher, before any detail rows. Every detail
        ' insert below carries the same orderz.
        Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")
        Label7.Text = DateTimePicker1.Value

        ProgressBar1.Value = 50
        ' get_number runs before new_number and cardenal are read. The voucher number is
        ' new_number + 1, and cardenal is raised once so that all rows of this voucher share it.
        get_number("bond4")
        cardenal = cardenal + 1
        For i = 0 To lin

            ' name1 is the row account's table and f is the counter account's table, both built
            ' with the same triple Modify_table conversion used in the limit check.
            name1 = Modify_table(DataGrid1.Item(i, 4).ToString)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            f = Modify_table(TextBox3.Text.Trim)
            f = Modify_table(f)
            f = Modify_table(f)
            ' Only rows whose column 2 equals bas42 are posted; other rows are skipped without a
            ' message.
            If DataGrid1.Item(i, 2) = bas42 Then
                ' bond4 receives the voucher number through Modify_num, while the ledger tables
                ' receive new_number + 1 unchanged.
                insert_record1("bond4", DataGrid1.Item(i, 0),
                               DataGrid1.Item(i, 1), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5).ToString, date1,
                               Modify_num(new_number + 1), "يومية", TextBox2.Text,
                               TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text,
                               cardenal, orderz, ComboBox19.Text.Trim, 0, 0,
                               DataGrid1.Item(i, 2), DataGrid1.Item(i, 3), DataGrid1.Item(i, 0),
                               DataGrid1.Item(i, 1), ComboBox5.Text,
                               "", "", "", "", "", "", "", "", "", "", "", "")

                ' The account table gets column 1 then column 0, while the counter table gets
                ' column 0 then column 1, so each amount lands on opposite sides. For example,
                ' column 0 = 0 and column 1 = 200 give (200, 0) for the account and (0, 200) for
                ' the counter account.
                insert_record(name1, DataGrid1.Item(i, 1),
                              DataGrid1.Item(i, 0), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5).ToString, date1,
                              new_number + 1, "يومية", TextBox2.Text,
                              cardenal, orderz, 0, 0, 0,
                              ComboBox19.Text.Trim, DataGrid1.Item(i, 0),
                              DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3),
                              "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                insert_record(f, DataGrid1.Item(i, 0),
                              DataGrid1.Item(i, 1), TextBox3.Text.Trim, DataGrid1.Item(i, 5).ToString, date1,
                              new_number + 1, "يومية", TextBox2.Text,
                              cardenal, orderz, 0, 0, 0,
                              ComboBox19.Text.Trim, DataGrid1.Item(i, 0),
                              DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3),
                              "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                ' daily receives the same mirrored pair. Because & binds more loosely than +, the
                ' description is the label followed by new_number + 1; for example, new_number 41
                ' gives number 42.
                insert_record5("daily", DataGrid1.Item(i, 1),
                               DataGrid1.Item(i, 0), DataGrid1.Item(i, 4), TextBox2.Text, date1,
                               "يومية " & new_number + 1, " ", Label78.Text, DomainUpDown1.Text,
                               cardenal, orderz,
                               0, 0, 0, ComboBox19.Text.Trim,
                               "", "", "", "", "", "", "", "", "", "",
                               "", "", "", "", "", "", "", "", "")

                insert_record5("daily", DataGrid1.Item(i, 0),
                               DataGrid1.Item(i, 1), TextBox3.Text.Trim, TextBox2.Text, date1,
                               "يومية " & new_number + 1, " ", Label78.Text, DomainUpDown1.Text,
                               cardenal, orderz,
                               0, 0, 0, ComboBox19.Text.Trim,
                               "", "", "", "", "", "", "", "", "", "",
                               "", "", "", "", "", "", "", "", "")
            End If
        Next

        ' h counts posted vouchers, and updat is reset to 0 after a successful pass.
        h = h + 1
        updat = 0
        ProgressBar1.Value = 90
        ProgressBar1.Visible = False
        ' Label26_Click is called directly, so it runs even though Label26 was disabled at the
        ' start.
        Label26_Click(sender, e)
        ' TextBox1 shows the number this voucher was just posted under.
        TextBox1.Text = new_number + 1

        ' The permission flags are re-applied after posting. A flag of 0 disables its label and
        ' menu item, and demo = 1 also blocks adding.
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
    End Sub

    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click

        ' In demo mode, c_dem("bond4") is called first. If tajw is then "d", GroupBox23 is shown,
        ' the add, delete and update controls are disabled, and no confirmation is offered.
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

        ' This panel is the one Label51_Click hides when it starts posting.
        GroupBox6.Visible = True

        Label53.Text = "هل تريد بالتأكيد إضافة هذا السند"

        Button8.Select()

    End Sub

    Private Function insert_values(ByVal cmd As SqlCommand, ByVal ParamArray values() As String) As String
        Dim names As New List(Of String)
        For k As Integer = 0 To values.Length - 1
            names.Add("@t" & (k + 1))
            ' Nothing becomes an empty string, so every placeholder is bound. AddWithValue on a
            ' String sends text, and SQL Server converts it to each column's type.
            cmd.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
        Next
        Return String.Join(",", names)
    End Function

    ''' <summary>
    ''' Inserts 33 values into table_name on the CSUD connection. The INSERT has no column list, so
    ''' the argument order and count must match the table's columns exactly.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                             ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                             ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String,
                             ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                             ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                             ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String,
                             ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        ' oCmd is reassigned on every call, and only its Connection is used; cmd carries the SQL
        ' text and the parameters.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As SqlCommand = New SqlCommand()
        cmd.Connection = oCmd.Connection
        Dim sql As String = "insert into " & table_name & " values ( " &
            insert_values(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12,
                          t13, t14, t15, t16, t17, t18, t19, t20, t21,
                          t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33) & ")"
        cmd.CommandText = sql
        Try

            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are shown but not rethrown, so callers such as Label51_Click cannot tell that
            ' a row failed. Finally closes the connection on both paths.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1718")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as insert_record, but with 35 values; bond4 rows go through this helper.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                             ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                             ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String,
                             ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                             ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                             ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String,
                             ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As SqlCommand = New SqlCommand()
        cmd.Connection = oCmd.Connection
        Dim sql As String = "insert into " & table_name & " values ( " &
            insert_values(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12,
                          t13, t14, t15, t16, t17, t18, t19, t20, t21,
                          t22, t23, t24, t25, t26, t27, t28, t29, t30,
                          t31, t32, t33, t34, t35) & ")"
        cmd.CommandText = sql
        Try

            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1717")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern with six values, where the Integer arguments are turned into text with CStr
    ''' before binding.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As SqlCommand = New SqlCommand()
        cmd.Connection = oCmd.Connection
        Dim sql As String = "insert into " & table_name & " values ( " &
            insert_values(cmd, CStr(t1), t2, CStr(t3), t4, t5, t6) & ")"
        cmd.CommandText = sql
        Try

            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4188")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern with five values, but it connects with CSQD instead of CSUD.
    ''' </summary>
    Public Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As SqlCommand = New SqlCommand()
        cmd.Connection = oCmd.Connection
        Dim sql As String = "insert into " & table_name & " values ( " &
            insert_values(cmd, t1, t2, t3, t4, t5) & ")"
        cmd.CommandText = sql
        Try

            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4189")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with 13 values, also on the CSQD connection.
    ''' </summary>
    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                             ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                             ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                             ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim cmd As SqlCommand = New SqlCommand()
        cmd.Connection = oCmd.Connection
        Dim sql As String = "insert into " & table_name & " values ( " &
            insert_values(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13) & ")"
        cmd.CommandText = sql

        Try

            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4190")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with 34 values on CSUD. t10 and t11 are Integers passed through CStr, and in
    ''' Label51_Click they carry cardenal and orderz.
    ''' </summary>
    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                             ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                             ByVal t10 As Integer, ByVal t11 As Integer, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String,
                             ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                             ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As SqlCommand = New SqlCommand()
        cmd.Connection = oCmd.Connection
        Dim sql As String = "insert into " & table_name & " values ( " &
            insert_values(cmd, t1, t2, t3, t4, t5, t6,
                          t7, t8, t9, CStr(t10), CStr(t11), t12, t13, t14, t15, t16, t17, t18, t19, t20,
                          t21, t22, t23, t24, t25, t26, t27, t28, t29,
                          t30, t31, t32, t33, t34) & ")"
        cmd.CommandText = sql

        Try

            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1719")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
