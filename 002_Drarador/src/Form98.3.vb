' Posts an opening journal entry from the grid and provides the insert and delete helpers that
' write it. Clicking Label34 refuses to post while Label9 or Label8 is non-zero. Otherwise it
' takes the next number after the highest history.bar and writes one history header. Then, for
' each qualifying grid row, it inserts into bond1, into a per-row table named from column 4, and
' into daily. Every insert helper builds "insert into <table> values (@p0,...)" through
' AddValueParameters, so values must be passed in the table's column order. Each helper puts a new
' connection on the shared oCmd and closes it in Finally; the delete helpers reuse whatever
' connection oCmd already holds, so oCmd must be set before they are called.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class Form98
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls used by the posting and confirmation flow: GroupBox8 is shown when posting is
    ''' refused, GroupBox6 holds the save prompt, and ProgressBar1 tracks posting progress.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Index of the last consecutively filled grid row, as computed by lap_datagrid1; -1 when row 0
    ''' is blank.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Entry date as a "yyyy/MM/dd" string, set once per posting and written into every record of
    ''' that entry.
    ''' </summary>
    Dim savedate As String

    ''' <summary>
    ''' Runs the whole posting in one Try. The insert helpers catch their own errors and show a
    ''' message, so a failed insert does not stop the loop, and rows already written stay in the
    ''' database.
    ''' </summary>
    Private Sub Label34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label34.Click

        Try
            Label36_MouseMove(sender, Nothing)

            DataGrid1.Focus()
            GroupBox5.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 20

            DataGrid1.Focus()

            ' The label texts are compared with 0 by VB's implicit conversion. If either is
            ' non-zero, the warning box is shown and the method returns before any record is
            ' written.
            If Label9.Text <> 0 Or Label8.Text <> 0 Then
                GroupBox8.Visible = True
                Button2.Select()
                ProgressBar1.Value = 100
                ProgressBar1.Visible = False
                Exit Sub
            End If

            ProgressBar1.Value = 80
            Me.Cursor = Cursors.WaitCursor

            Dim codx As String
            Dim ds As New DataSet
            Dim sSQL As String
            ' Only the row with the highest bar is fetched. Its value plus one becomes the new
            ' entry number, shared by the header and every row record.
            sSQL = "select top 1 * from history order by bar DESC"
            Dim sqlDa2 As SqlDataAdapter
            sqlDa2 = New SqlDataAdapter(sSQL, CSUD)
            ds = New DataSet
            sqlDa2.Fill(ds)
            Dim rowCount = ds.Tables(0).Rows.Count - 1
            ' With one row returned, rowCount is 0 and bar is read. For example, a top bar of 41
            ' gives orderz 42. An empty history table gives rowCount -1, and numbering starts at
            ' 1.
            If rowCount >= 0 Then
                orderz = CType((ds.Tables(0).Rows(rowCount).Item("bar")), Integer)
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            savedate = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            namze = "Bond opening"
            kind_m = "k2"
            ' Writes the single history header for this entry, keyed by orderz and dated savedate.
            insert_record69("history", orderz, "سند قيد افتتاحي", 0, Label78.Text, savedate, new_date, namze, kind_m, "", "")

            ' cardenal is raised once per posting rather than once per row, so all rows of this
            ' entry carry the same value.
            cardenal = cardenal + 1

            ' lin is an inclusive upper index, so lin + 1 rows are visited, starting at row 0.
            For i = 0 To lin

                ' Grid column 4 is passed through Modify_table three times. The result is the
                ' table name used by insert_record3 below, while bond1 receives the raw column 4
                ' text.
                codx = Modify_table(DataGrid1.Item(i, 4).ToString)
                codx = Modify_table(codx)
                codx = Modify_table(codx)

                ' A row is posted only when exactly one of columns 0 and 1 is non-zero. For
                ' example, (500, 0) is posted, while (0, 0) and (500, 200) are both skipped
                ' without a message.
                If (DataGrid1.Item(i, 0) <> 0 And DataGrid1.Item(i, 1) = 0) Or (DataGrid1.Item(i, 0) = 0 And DataGrid1.Item(i, 1) <> 0) Then
                    Dim kinde As String = CStr(DataGrid1.Item(i, 2))
                    Dim deynar As Decimal = CDec(DataGrid1.Item(i, 3))
                    Dim aamon As Decimal
                    Dim bmon As Decimal
                    Dim camon As Decimal
                    Dim damon As Decimal

                    ' If the row's kind equals bas42, the amounts are kept as entered and
                    ' camon/damon are 0. For any other kind, both branches below give the same
                    ' result: amounts are multiplied by the rate in column 3, and the entered
                    ' amounts go to camon/damon. For example, 100 at rate 1.5 gives aamon 150 and
                    ' camon 100.
                    If kinde = bas42 Then
                        aamon = CDec(DataGrid1.Item(i, 0))
                        bmon = CDec(DataGrid1.Item(i, 1))
                        camon = 0
                        damon = 0
                    ElseIf kinde = ComboBox5.Text Then
                        aamon = DataGrid1.Item(i, 0) * deynar
                        bmon = DataGrid1.Item(i, 1) * deynar
                        camon = CDec(DataGrid1.Item(i, 0))
                        damon = CDec(DataGrid1.Item(i, 1))
                    ElseIf kinde <> ComboBox5.Text Then
                        aamon = DataGrid1.Item(i, 0) * deynar
                        bmon = DataGrid1.Item(i, 1) * deynar
                        camon = CDec(DataGrid1.Item(i, 0))
                        damon = CDec(DataGrid1.Item(i, 1))
                    End If

                    ' Writes the bond1 row: converted amounts first, then entry and grid fields,
                    ' cardenal and orderz as strings, and the raw grid amounts. Trailing empty
                    ' strings fill the remaining columns, so the count of 55 values must match
                    ' bond1's columns.
                    insert_record("bond1", CStr(aamon), CStr(bmon), CStr(DataGrid1.Item(i, 4)), DataGrid1.Item(i, 5).ToString, savedate, Modify_num(CStr(0)), "افتتاحي", TextBox1.Text, "",
                    DataGrid1.Item(i, 2).ToString, DataGrid1.Item(i, 3).ToString, user_name, DomainUpDown1.Text, CStr(cardenal), CStr(orderz), "", CStr(0), "Bond opening", "k2", DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 1).ToString,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "")

                    ' Writes the same converted amounts into the per-row table codx, together with
                    ' the entered amounts (camon/damon), the kind and the rate, padded to 33
                    ' values.
                    insert_record3(codx, CStr(aamon), CStr(bmon), CStr(DataGrid1.Item(i, 4)), DataGrid1.Item(i, 5).ToString, savedate, CStr(0), "افتتاحي", TextBox1.Text, CStr(cardenal), CStr(orderz), CStr(0), CStr(0), CStr(0), TextBox7.Text.Trim, CStr(camon), CStr(damon), kinde, CStr(deynar),
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "")

                    ' daily receives the grid amounts exactly as entered, without rate conversion.
                    ' cardenal and orderz are passed as integers to match insert_record5's
                    ' signature.
                    insert_record5("daily", CStr(DataGrid1.Item(i, 0)), CStr(DataGrid1.Item(i, 1)), CStr(DataGrid1.Item(i, 2)), TextBox2.Text, savedate, "افتتاحي", " ", Label78.Text, DomainUpDown1.Text, cardenal, orderz, CStr(0), CStr(0), CStr(0), TextBox7.Text.Trim,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "")
                End If
            Next i

            ProgressBar1.Value = 90
            ProgressBar1.Visible = False


            ' After posting, adding is turned off and the other commands are turned on. The
            ' permission checks below then switch off any command whose flag is 0, overriding
            ' these settings.
            Label10.Enabled = False
            Label11.Enabled = True
            Label12.Enabled = True
            MenuItem4.Enabled = True
            MenuItem2.Enabled = True
            MenuItem7.Enabled = False
            MenuItem5.Enabled = True
            Me.Cursor = Cursors.Default
            ' Adding stays off when ufbonda is 0 or demo is 1, even though it was already disabled
            ' above.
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

        Catch ex As Exception
            ' Restores the cursor and hides the bar so the form is usable after an error. Records
            ' written before the failure are not removed.
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1040")
        End Try
    End Sub

    ''' <summary>
    ''' Values reach the table in array order, not parameter-name order: t1..t6, then t22, t7, t8,
    ''' t9..t21, t23, t24, t25..t54. The Integer arguments are converted with CStr before binding.
    ''' </summary>
    Public Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                              ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String,
                              ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String,
                              ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer,
                              ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                              ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String,
                              ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String,
                              ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String,
                              ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String,
                              ByVal t54 As String)
        ' oCmd is a shared field replaced on every call. Only its connection is used; myCMD is the
        ' command that actually executes.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myCMD As New SqlCommand("", oCmd.Connection)
        ' Only the values are bound as parameters; table_name is placed into the SQL text
        ' unchanged.
        Dim mySelectQuery As String = "insert into " & table_name & " values ( " & AddValueParameters(myCMD, New String() {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}) & ")"
        myCMD.CommandText = mySelectQuery

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts six values; t1 and t3 arrive as Integer and are bound as their string form.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim myCMD As New SqlCommand("", oCmd.Connection)
        Dim mySelectQuery As String = "insert into " & table_name & " values ( " & AddValueParameters(myCMD, New String() {CStr(t1), t2, CStr(t3), t4, t5, t6}) & ")"
        myCMD.CommandText = mySelectQuery

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts exactly 55 values, so the target table must have 55 columns in this order. Building
    ''' the command sits inside Try, so those errors are also shown rather than thrown.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String,
                             ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String,
                             ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String,
                             ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String,
                             ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String,
                             ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim myCMD As New SqlCommand("", oCmd.Connection)
            Dim mySelectQuery As String = "insert into " & table_name & " values ( " & AddValueParameters(myCMD, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55}) & ")"
            myCMD.CommandText = mySelectQuery

            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and swallowed; callers such as Label34_Click carry on to the next
            ' insert.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1825")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses CSQD instead of CSUD, and opens the connection before Try. An open failure therefore
    ''' reaches the caller rather than the message box.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim myCMD As New SqlCommand("", oCmd.Connection)
        Dim mySelectQuery As String = "insert into " & table_name & " values ( " & AddValueParameters(myCMD, New String() {t1, t2, t3, t4, t5}) & ")"
        myCMD.CommandText = mySelectQuery

        Try
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts 13 values through the CSQD connection, opening it inside Try.
    ''' </summary>
    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                           ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim myCMD As New SqlCommand("", oCmd.Connection)
        Dim mySelectQuery As String = "insert into " & table_name & " values ( " & AddValueParameters(myCMD, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13}) & ")"
        myCMD.CommandText = mySelectQuery
        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts 34 values; t10 and t11 are Integer and converted with CStr at their positions in the
    ''' array.
    ''' </summary>
    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                              ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer, ByVal t11 As Integer,
                              ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                              ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
                              ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                              ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myCMD As New SqlCommand("", oCmd.Connection)
        Dim mySelectQuery As String = "insert into " & table_name & " values ( " & AddValueParameters(myCMD, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, CStr(t10), CStr(t11), t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}) & ")"
        myCMD.CommandText = mySelectQuery

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1827")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts three values into the named table through the CSUD connection.
    ''' </summary>
    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myCMD As New SqlCommand("", oCmd.Connection)
        Dim mySelectQuery As String = "insert into " & table_name & " values ( " & AddValueParameters(myCMD, New String() {t1, t2, t3}) & ")"
        myCMD.CommandText = mySelectQuery

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts 33 values; Label34_Click passes the table name derived from grid column 4.
    ''' </summary>
    Public Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                              ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String,
                              ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String,
                              ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim myCMD As New SqlCommand("", oCmd.Connection)
        Dim mySelectQuery As String = "insert into " & table_name & " values ( " & AddValueParameters(myCMD, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}) & ")"
        myCMD.CommandText = mySelectQuery

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1826")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Only shows the confirmation box and focuses Button5; saving the changes happens elsewhere.
    ''' </summary>
    Private Sub Label11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label11.Click
        GroupBox6.Visible = True
        Label37.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        Button5.Select()
    End Sub

    ''' <summary>
    ''' Deletes rows where the caller-named column t1 equals t2 and bkind equals t3. The column name
    ''' goes into the SQL text, while the values are parameters with Nothing sent as "". It runs on
    ''' oCmd's current connection, which an earlier call must have set.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        Dim mySelectQuery As String = "delete from " & table_name & " where " & t1 & " = @p0 and bkind = @p1 "
        Dim myCMD As New SqlCommand(mySelectQuery, oCmd.Connection)
        myCMD.Parameters.AddWithValue("@p0", If(t2, ""))
        myCMD.Parameters.AddWithValue("@p1", If(t3, ""))

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5473")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same as delet_record, with the extra condition acount = t4, which narrows the delete to one
    ''' account.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim mySelectQuery As String = "delete from " & table_name & " where " & t1 & " = @p0 and bkind = @p1 and acount = @p2"
        Dim myCMD As New SqlCommand(mySelectQuery, oCmd.Connection)
        myCMD.Parameters.AddWithValue("@p0", If(t2, ""))
        myCMD.Parameters.AddWithValue("@p1", If(t3, ""))
        myCMD.Parameters.AddWithValue("@p2", If(t4, ""))

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5470")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of the table whose bkind equals t1, with no other condition.
    ''' </summary>
    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String)
        Dim mySelectQuery As String = "delete from " & table_name & " where bkind = @p0 "
        Dim myCMD As New SqlCommand(mySelectQuery, oCmd.Connection)
        myCMD.Parameters.AddWithValue("@p0", If(t1, ""))

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5471")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by a single caller-named column; an empty t2 deletes the rows whose column is "".
    ''' </summary>
    Public Sub delet_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim mySelectQuery As String = "delete from " & table_name & " where " & t1 & " = @p0 "
        Dim myCMD As New SqlCommand(mySelectQuery, oCmd.Connection)
        myCMD.Parameters.AddWithValue("@p0", If(t2, ""))

        Try
            oCmd.Connection.Open()
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5472")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Counts filled rows from row 0 and stops at the first row whose columns 0 and 1 are both
    ''' blank. For example, rows 0–2 filled and row 3 blank gives cr11 = 2. Reading past the grid's
    ''' last row throws, and the empty Catch keeps the count reached so far. It uses the shared i,
    ''' not a local.
    ''' </summary>
    Public Sub lap_datagrid1()
        Try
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

    Private Function AddValueParameters(ByVal command As SqlCommand, ByVal values() As String) As String
        Dim names(values.Length - 1) As String
        For k As Integer = 0 To values.Length - 1
            names(k) = "@p" & k
            command.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next
        Return String.Join(",", names)
    End Function

End Class
