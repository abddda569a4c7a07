' Saves an opening-balance entry typed into a grid. The save handler counts the filled rows,
' totals the two amount columns and shows the totals and their difference. Only when both sides
' are equal and nonzero does it write a history header and then, for each row, records to three
' tables. The insert helpers build positional INSERT statements whose values are bound as @p1, @p2
' … through param_list and add_params; each opens its own connection, reports its own errors in a
' message box and closes the connection in Finally. The delete helpers reuse the connection left
' in the shared oCmd field by the last insert helper, so one of those must have run first.
Imports System.Data.SqlClient

Partial Public Class Form20
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared command holder. Each insert helper replaces it with a new command on a fresh
    ''' connection, and the delete helpers later reuse that connection, so its connection string is
    ''' whichever one the most recent insert helper used.
    ''' </summary>
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' Shared loop counter. lap_datagrid1 uses it to walk the grid and resets it to 0 each time it
    ''' runs, and the save loop in Label34_Click reuses it afterwards.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Index of the last filled grid row as found by lap_datagrid1, or -1 when the first row is
    ''' empty; both loops in the save handler run from 0 to this value.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Entry date as yyyy/MM/dd text, taken from DateTimePicker1 and passed to all three per-row
    ''' inserts.
    ''' </summary>
    Dim savedate As String
    Dim bond As Integer
    ''' <summary>
    ''' Running totals of column 0 and column 1, counted only over rows with exactly one nonzero
    ''' side; they are reset to zero on each save attempt.
    ''' </summary>
    Dim c As Decimal
    Dim d As Decimal
    Dim dooo_20 As Integer
    Dim nu, na, level, level1, len, da As Integer
    Dim num, pr, com, en, fi, em1, em2, des, fffra, adate, car As String
    Dim ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9 As String
    Dim data_table As DataTable
    Dim sql_connection As SqlConnection

    Private Sub Label34_Click(sender As Object, e As EventArgs) Handles Label34.Click
        Try

            Label36_MouseMove(sender, Nothing)

            DataGrid1.Focus()

            GroupBox5.Visible = False

            ProgressBar1.Visible = True
            ProgressBar1.Value = 20
            ' lap_datagrid1 must run here so that cr11 matches the current grid before both loops
            ' below use it.
            lap_datagrid1() '' عدد مدخلات لجدول قيود الاستحقاق

            c = 0
            d = 0

            Dim n22 As String

            ' When cr11 is -1 because the first row is empty, the loop body never runs, c and d
            ' stay 0, and the balance check below stops the save.
            For row As Integer = 0 To cr11

                dooo_20 = 2
                ' Val returns 0 for blank or non-numeric text, so such cells are rewritten as "0";
                ' the per-row test in the save loop compares cells directly with 0 and depends on
                ' this. Example: a cell holding "abc" becomes "0".
                If Val(DataGrid1.Item(row, 0).ToString.Trim) = "0" Then
                    DataGrid1.Item(row, 0) = "0"
                End If

                dooo_20 = 2
                If Val(DataGrid1.Item(row, 1).ToString.Trim) = "0" Then
                    DataGrid1.Item(row, 1) = "0"
                End If


                dooo_20 = 1
                ' Xor admits a row only when exactly one side is nonzero. Example: 500 and 0 adds
                ' 500 to c, while 500 and 300, or 0 and 0, add nothing.
                If (Val(DataGrid1.Item(row, 0).ToString.Trim) <> 0) Xor (Val(DataGrid1.Item(row, 1).ToString.Trim) <> 0) Then
                    c = c + Val(DataGrid1.Item(row, 0).ToString.Trim)
                    d = d + Val(DataGrid1.Item(row, 1).ToString.Trim)
                End If

            Next

            ProgressBar1.Value = 40


            ' Totals are shown through the format held in count; a zero total is shown as plain 0.
            If c > 0 Then
                Label6.Text = Format(c, count)
            Else
                Label6.Text = 0
            End If

            If d > 0 Then
                Label7.Text = Format(d, count)
            Else
                Label7.Text = 0
            End If

            ' The difference is shown on the smaller side so that both sides balance. With c = 300
            ' and d = 500, c - d is -200, and the formatted text times -1 becomes 200, so Label8
            ' shows 200 and Label9 shows 0.
            If c - d > 0 Then
                Label9.Text = Format(c - d, count)
                Label8.Text = 0
            ElseIf c - d < 0 Then
                Label8.Text = Format(c - d, count) * -1
                Label9.Text = 0
            Else
                Label8.Text = "0"
                Label9.Text = "0"
            End If


            ProgressBar1.Value = 60


            ' Grand totals after adding the difference. Continuing the example, Label58 is 300 +
            ' 200 = 500 and Label59 is 500 + 0 = 500, the same on both sides.
            Label58.Text = Val(Label6.Text) + Val(Label8.Text)
            Label59.Text = Val(Label7.Text) + Val(Label9.Text)


            ' An unbalanced entry, or one with no amounts at all, is never written. The warning
            ' panel is shown, the progress bar is hidden and the handler returns before any
            ' database call.
            If c <> d Or (c = 0 And d = 0) Then
                GroupBox8.Visible = True
                GroupBox8.BringToFront()
                Button2.Select()

                ProgressBar1.Value = 100 : ProgressBar1.Visible = False
                Exit Sub
            End If


            ProgressBar1.Value = 80
            Me.Cursor = Cursors.WaitCursor

            '' خاص بتسجيل
            Module1.Insert_record_user("libraa21", "1", Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), Module1.user_name, "اضافة", "Save", "سند قيد افتتاحي", "Opening balances bond", Module1.reselw, Module1.rsbar, "1", Module1.Drarador_PC_Name, Module1.Drarador_IP_Address, Module12.tarkhname, "", "", "", "", "", "", "", "", "", "")

            '''' History 

            Dim dshistory11 As New DataSet
            ' The next entry number is the highest bar in history plus one, or 1 when the table is
            ' empty. Example: a top bar of 41 makes orderz 42, which is then stamped on the
            ' history row and on every row written below.
            Dim sqhistory11 As String = "select top 1 * from history order by bar DESC"
            Dim dahistory11 As New SqlDataAdapter(sqhistory11, CSUD)
            dshistory11 = New DataSet
            dahistory11.Fill(dshistory11)

            Dim cruzer As Integer = dshistory11.Tables(0).Rows.Count - 1

            If cruzer >= 0 Then
                Module1.orderz = dshistory11.Tables(0).Rows(cruzer).Item("bar")
                Module1.orderz = Module1.orderz + 1
            Else
                Module1.orderz = 1
            End If

            savedate = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Dim t1 As String = "سند قيد افتتاحي"
            Module1.namze = "Bond opening"
            Module1.kind_m = "k2"

            Dim t5 As Integer = 0
            Dim t6 As String = Label78.Text
            Dim t7 As String = savedate
            Dim t8 As String = Module1.new_date

            ' The history header is written before any row, so the rows written below share its
            ' orderz.
            Module1.Insert_record69("history", Module1.orderz, t1, t5, t6, t7, t8, Module1.namze, Module1.kind_m, "", "")


            Module1.cardenal = 0

            For i = 0 To cr11


                ' Modify_table is applied three times in a row to the text of column 2; the result
                ' names the table that insert_record3 writes this row into.
                n22 = Modify_table(DataGrid1.Item(i, 2).ToString)
                n22 = Modify_table(n22)
                n22 = Modify_table(n22)

                ' Only rows with exactly one nonzero side are written. A row with both sides
                ' nonzero, or both zero, is skipped silently. Its amounts are left out of the
                ' totals as well, so the balance check covers only the rows that are saved.
                If (DataGrid1.Item(i, 0) <> 0 And DataGrid1.Item(i, 1) = 0) Or (DataGrid1.Item(i, 0) = 0 And DataGrid1.Item(i, 1) <> 0) Then
                    ' Each saved row goes to three tables in turn: bond1, the table named by n22,
                    ' and daily. The helpers open separate connections and catch their own errors,
                    ' so if one write fails a message box appears and the loop carries on; writes
                    ' already made stay in place.
                    insert_record("bond1", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, savedate, Modify_num("0"), "افتتاحي", TextBox1.Text, "", Module1.bas42, "1", Label78.Text, DomainUpDown1.Text, Module1.cardenal, Module1.orderz, "", "0", Module1.namze, Module1.kind_m, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    insert_record3(n22, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3).ToString, savedate, "0", "افتتاحي", TextBox1.Text, Module1.cardenal, Module1.orderz, "0", "0", "0", "", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), Module1.bas42, "1", Module1.namze, Module1.kind_m, "", "", "", "", "", "", "", "", "", "", "", "", "")
                    insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), TextBox2.Text, savedate, "افتتاحي", "افتتاحي", Label78.Text, DomainUpDown1.Text, Module1.cardenal, Module1.orderz, "0", "0", "0", "", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), Module1.bas42, "1", Module1.namze, Module1.kind_m, "0", "", "", "", "", "", "", "", "", "", "", "", "")

                End If

            Next

            ProgressBar1.Value = 90
            ProgressBar1.Visible = False

            ' After a successful save, adding is switched off and the other actions are switched
            ' on; the permission checks below can then switch individual actions off again.
            Label10.Enabled = False ''ufbonda
            Label11.Enabled = True  ''ufbondu
            Label12.Enabled = True

            MenuItem4.Enabled = True

            MenuItem2.Enabled = True
            MenuItem7.Enabled = False

            MenuItem5.Enabled = True

            Me.Cursor = Cursors.Default

            ' A value of 0 in ufbonda, ufbondd, ufbondu or ufbondp, or demo equal to 1, disables
            ' the matching label and menu item, overriding the states set just above.
            If ufbonda = 0 Or demo = 1 Then
                Label10.Enabled = False
                MenuItem7.Enabled = False
            End If

            If ufbondd = 0 Then
                Label53.Enabled = False
                MenuItem2.Enabled = False
            End If

            If ufbondu = 0 Then
                Label11.Enabled = False
                MenuItem4.Enabled = False
            End If

            If ufbondp = 0 Then
                Label12.Enabled = False
                MenuItem5.Enabled = False
            End If

            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1040") : Exit Sub
        End Try

    End Sub

    Private Function param_list(ByVal total As Integer) As String

        Dim names(total - 1) As String
        For n As Integer = 1 To total
            names(n - 1) = "@p" + CStr(n)
        Next
        Return String.Join(",", names)

    End Function

    Private Sub add_params(ByVal cmd As SqlCommand, ByVal ParamArray values() As String)

        For n As Integer = 1 To values.Length
            cmd.Parameters.AddWithValue("@p" + CStr(n), If(values(n - 1), ""))
        Next

    End Sub

    ''' <summary>
    ''' Inserts 54 values into table_name with no column list, so the argument count and order must
    ''' match the table's columns exactly. Values are bound in the order of the call below, not by
    ''' parameter name: t22 lands seventh, between t6 and t7, and the Integer arguments are turned
    ''' into text with CStr.
    ''' </summary>
    Public Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "insert into " + table_name + " values ( " + param_list(54) + ")"
            add_params(cmd, t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54)

            cmd.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4752")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts six values; t1 and t3 arrive as integers and are converted to text before binding.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim sql As String
        sql = "insert into " + table_name + " values ( " + param_list(6) + ")"

        Dim cmd As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd, CStr(t1), t2, CStr(t3), t4, t5, t6)

        Try
            oCmd.Connection.Open()


            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4753")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts 55 text values with no column list; Label34_Click uses it for bond1. Here the
    ''' command is built inside the Try, so an error while building it also reaches the message box.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String)

        Try


            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)

            Dim sql As String

            sql = "insert into " + table_name + " values ( " + param_list(55) + ")"


            Dim cmmd As New SqlCommand(sql, oCmd.Connection)
            add_params(cmmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55)

            oCmd.Connection.Open()
            cmmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1825")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts five values through the CSQD connection string rather than CSUD. The connection is
    ''' opened before the Try, so a failure to open reaches the caller instead of the message box,
    ''' and the Finally does not run for it.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        oCmd.Connection.Open()

        Dim sql As String
        sql = "insert into " + table_name + " values ( " + param_list(5) + ")"

        Dim cmd As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd, t1, t2, t3, t4, t5)

        Try


            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4753")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts 13 values through the CSQD connection string; the connection is opened inside the
    ''' Try.
    ''' </summary>
    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim sql As String
        sql = "insert into " + table_name + " values ( " + param_list(13) + ")"

        Dim cmd As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13)

        Try
            oCmd.Connection.Open()



            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4754")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts 34 values. Label34_Click uses it for the daily table, passing cardenal as t10 and
    ''' orderz as t11, which are converted to text before binding.
    ''' </summary>
    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer, ByVal t11 As Integer, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim sql As String
        sql = "insert into " + table_name + " values ( " + param_list(34) + ")"

        Dim cmd As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, CStr(t10), CStr(t11), t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34)

        Try
            oCmd.Connection.Open()

            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1827")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts three values through the CSUD connection string.
    ''' </summary>
    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim sql As String
        sql = "insert into " + table_name + " values ( " + param_list(3) + ")"

        Dim cmd As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd, t1, t2, t3)

        Try
            oCmd.Connection.Open()


            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4755")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts 33 values; Label34_Click calls it with the table name built by Modify_table from the
    ''' row's column 2.
    ''' </summary>
    Public Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim sql As String
        sql = "insert into " + table_name + " values ( " + param_list(33) + ")"

        Dim cmd As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33)

        Try
            oCmd.Connection.Open()

            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1826")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Only opens the confirmation panel GroupBox6 with its question text and moves focus to
    ''' Button5; nothing is saved here.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

        GroupBox6.Visible = True
        GroupBox6.BringToFront()
        Label37.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        Button5.Select()

    End Sub

    ''' <summary>
    ''' Deletes rows whose column named t1 equals t2 and whose bkind equals t3. It reuses
    ''' oCmd.Connection, so an insert helper must have run earlier on this form; the helper's
    ''' Finally closed that connection and it is reopened here. If oCmd is still Nothing, building
    ''' the command before the Try throws to the caller.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)


        Dim sql As String

        sql = "delete from " + table_name + " where " + t1 + " = @p1 and bkind = @p2 "

        Dim cmd1 As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd1, t2, t3)
        Try

            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4742")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Works like delet_record but also requires acount to equal t4.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)


        Dim sql As String

        sql = "delete from " + table_name + " where " + t1 + " = @p1 and bkind = @p2 and acount = @p3"

        Dim cmd1 As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd1, t2, t3, t4)
        Try

            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4743")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes every row of the given bkind from table_name, with the same reliance on the
    ''' connection left in oCmd.
    ''' </summary>
    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String)

        Dim sql As String

        sql = "delete from " + table_name + " where bkind = @p1 "

        Dim cmd1 As New SqlCommand(sql, oCmd.Connection)
        add_params(cmd1, t1)
        Try

            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4744")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Counts the contiguous filled rows of DataGrid1 from the top. A row counts when column 0 or
    ''' column 1 holds non-blank text, and the first row with both blank ends the count. Example:
    ''' rows 0 to 2 filled and row 3 blank leave cr11 at 2; rows after a blank row are not counted
    ''' and so are not saved. Reading past the last grid row throws, and the empty Catch keeps the
    ''' count reached so far.
    ''' </summary>
    Public Sub lap_datagrid1()

        ''TEST: معرفة عدد قيود [استحقاق] سند اليومية

        Try

            ' -1 means no rows. Each counted row raises it by one, so it ends as the index of the
            ' last filled row.
            cr11 = -1

            i = 0

            Do
                If DataGrid1.Item(i, 0).ToString.Trim <> "" Or DataGrid1.Item(i, 1).ToString.Trim <> "" Then
                    cr11 = cr11 + 1
                Else
                    Exit Do
                End If
                i = i + 1

            Loop While i <= 10000000

        Catch ex As Exception

        End Try


    End Sub

End Class
