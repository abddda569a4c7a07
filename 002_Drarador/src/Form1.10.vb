' Form1 methods that manage SQL Server data: creating fixed-shape tables, deleting and updating
' rows by column name, and recomputing contract due dates. They also drive a popup for choosing a
' database and a user. A click on DataGridView1 opens or closes GroupBox1 and fills ComboBox4
' through lo_op; choosing an entry in ComboBox4 rebuilds the CSUD connection string and the user
' list in ComboBox10. The CSUD methods (tahhf1, update_upr, update_record11, chik_countra)
' therefore act on whichever database was last chosen. The shared form fields oCmd, nz1 and
' gvisible carry state between these handlers, so the order of the calls matters.
Imports System.Data.SqlClient
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the named table on the CSQD connection, with an auto-numbered serial key and ten
    ''' required varchar(300) columns strmovq1 to strmovq10. Any error, such as an existing table,
    ''' is shown in a message box and is not rethrown.
    ''' </summary>
    Sub insert_table_q01(table_name As String)
        ' oCmd is a form-level field, so each call replaces the command and connection that the
        ' previous call left there.
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)


        ' The command shares oCmd's connection, so opening and closing oCmd.Connection also
        ' governs this command.
        Dim statuscommand As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            statuscommand.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,strmovq1 varchar (300) not null,strmovq2 varchar (300) not null,strmovq3 varchar (300) not null,strmovq4 varchar (300) not null,strmovq5 varchar (300) not null,strmovq6 varchar (300) not null,strmovq7 varchar (300) not null,strmovq8 varchar (300) not null,strmovq9 varchar (300) not null,strmovq10 varchar (300) not null)"
            statuscommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1177")
        Finally
            ' Runs on both success and failure, and closing a connection that never opened does
            ' nothing, so no connection is left open either way.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as insert_table_q01, except the table gets twenty required varchar(300) columns
    ''' quia1 to quia20 after the identity key.
    ''' </summary>
    Sub insert_table_q02(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)


        Dim statuscommand As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            statuscommand.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,quia1 varchar (300) not null,quia2 varchar (300) not null,quia3 varchar (300) not null,quia4 varchar (300) not null,quia5 varchar (300) not null,quia6 varchar (300) not null,quia7 varchar (300) not null,quia8 varchar (300) not null,quia9 varchar (300) not null,quia10 varchar (300) not null,quia11 varchar (300) not null,quia12 varchar (300) not null,quia13 varchar (300) not null,quia14 varchar (300) not null,quia15 varchar (300) not null,quia16 varchar (300) not null,quia17 varchar (300) not null,quia18 varchar (300) not null,quia19 varchar (300) not null,quia20 varchar (300) not null)"
            statuscommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1177")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name on the CSDD connection whose column t1 equals the value t2.
    ''' Table and column names are joined into the SQL text and only the value is a parameter.
    ''' </summary>
    Sub delet_record100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlConnection(CSDD)

        Dim Deletecommand As String
        Deletecommand = "delete from " & table_name & " where " & t1 & " = @t2"
        Try
            oCmd.Connection.Open()
            Dim statuscommand As SqlCommand
            statuscommand = New SqlCommand(Deletecommand, oCmd.Connection)
            ' Concatenating with "" turns a Nothing value into an empty string, so the parameter
            ' is never null; an empty t2 matches only rows whose column holds an empty string.
            statuscommand.Parameters.AddWithValue("@t2", t2 & "")
            statuscommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1283")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the popup on each mouse-up. When gvisible is "0" it opens GroupBox1 (del = "0") or
    ''' retitles GroupBox4 (del = 1); otherwise it hides both boxes. In every case it finally
    ''' records the clicked row's Column1 as current_databasename.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp

        Try
            Dim activerowindex123 As Integer
            Dim activerowindex1234 As Integer
            ' When there is no current cell, reading CurrentCell or CurrentRow throws, and the
            ' handler leaves quietly instead of acting on a missing row.
            Try
                activerowindex123 = Me.DataGridView1.CurrentCell.ColumnIndex
                activerowindex1234 = Me.DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try

            If DataGridView1.Rows.Count < -1 Then Exit Sub
            If gvisible = "0" Then
                If del = "0" Then
                    ' e.Y is measured from the top of the grid, so a click at Y = 40 places the
                    ' box at Top = 200. Left works out to half the form width plus 100, so a form
                    ' 1200 wide gives 700.
                    GroupBox1.Top = e.Y + 160
                    GroupBox1.Left = CInt(Me.Width / 2 + 1 * 50 * 2)
                    GroupBox1.Visible = True
                    GroupBox1.BringToFront()
                    ComboBox10.Text = ""
                    ComboBox10.Focus()
                    ' lo_op refills ComboBox4 first, and only then is the clicked row's database
                    ' written into it. This keeps the row's value from being overwritten by the
                    ' first list entry.
                    lo_op()
                    ComboBox4.Text = DataGridView1.Rows(activerowindex1234).Cells("Column1").Value
                    ' Calls the selection handler directly, so the CSUD connection and the
                    ' ComboBox10 user list are rebuilt for the database just placed in ComboBox4.
                    ComboBox4_SelectedIndexChanged(sender, e)
                    gvisible = 1
                ElseIf del = 1 Then
                    ' top1 keeps the click position for positioning elsewhere, and the GroupBox4
                    ' caption joins the fixed prefix with the row's Column2 value.
                    top1 = e.Y + 55
                    GroupBox4.Text = "حذف - " & DataGridView1.Rows(activerowindex1234).Cells("Column2").Value
                End If

            Else
                ' A second click while the popup is open closes both boxes and resets gvisible, so
                ' the next click opens it again.
                gvisible = "0"
                GroupBox1.Visible = False
                GroupBox1.SendToBack()
                GroupBox4.Visible = False
                GroupBox4.SendToBack()

            End If


            Try
                ' Runs whether the popup was opened or closed, so current_databasename always
                ' follows the last clicked row that has a readable Column1.
                current_databasename = DataGridView1.Rows(activerowindex1234).Cells("Column1").Value
            Catch ex As Exception
                Exit Sub
            End Try

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on a user selection and on the direct calls from the grid handler and lo_op. It first
    ''' shows the chosen database's comp value in GroupBox16's caption, then reconnects CSUD to that
    ''' database and reloads ComboBox10.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Try
            ' lo_op sets nz1 to 1 while it writes the first list entry into ComboBox4, so this
            ' lookup is skipped during list filling and runs only afterwards.
            If nz1 = "0" Then
                If ComboBox4.Text.Trim <> "" Then
                    strSQL = "select * from data_base where dname = @dname "
                    data_adapter = New SqlDataAdapter(strSQL, CSDD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@dname", ComboBox4.Text.Trim)
                    data_set = New DataSet
                    data_adapter.Fill(data_set)
                    Dim ma2 As Integer
                    ' If several data_base rows share the name, the last one returned supplies
                    ' comp; with no rows ma2 is -1 and the caption stays unchanged.
                    ma2 = data_set.Tables(0).Rows.Count - 1
                    If ma2 < 0 Then
                    Else
                        data_row = data_set.Tables(0).Rows(ma2)
                        GroupBox16.Text = data_row("comp")
                    End If
                End If
            End If

            Dim a1 As String = ComboBox4.Text
            Select Case a1
                Case ""
                Case Else

                    Try
                        ' Points CSUD at the chosen database on server_name with Windows
                        ' authentication. Every later CSUD query and update, including tahhf1 and
                        ' chik_countra, works against this database.
                        CSUD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog= " & a1 & ";;connect timeout = 60"
                        ' The previous long-lived connection is closed before being replaced, so
                        ' switching databases does not leave the old one open. The new connection
                        ' stays open after this method returns.
                        If oCmd_CSUD IsNot Nothing AndAlso oCmd_CSUD.Connection IsNot Nothing Then oCmd_CSUD.Connection.Close()
                        oCmd_CSUD = New SqlClient.SqlCommand()
                        oCmd_CSUD.Connection = New SqlConnection(CSUD)
                        oCmd_CSUD.CommandTimeout() = 10000
                        oCmd_CSUD.Connection.Open()
                    Catch ex As Exception
                        ' When the database cannot be opened, the handler leaves before touching
                        ' ComboBox10, so the user list from the previous database remains.
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4811")
                        Exit Sub
                    End Try

                    ComboBox10.Items.Clear()
                    strSQL2 = "Select * from user_gaid where uc190 = '1' and uc171 = '5' order by urank,uname"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    ' With no matching users kk2 is -1, so the loop body never runs and ComboBox10
                    ' stays empty.
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    Dim i4000 As Integer
                    For i4000 = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i4000)
                        ComboBox10.Items.Add(data_row2("uname"))
                    Next

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1251")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox4 with the data_base names the current user may see, ordered by dname.
    ''' "Master" and one other fixed name see every row; any other user sees rows whose dba10 equals
    ''' one of their first c_code access codes.
    ''' </summary>
    Sub lo_op()
        Dim n, kk As Integer
        Dim t1 As String
        Try
            If tarkhname = "Master" Or tarkhname = "سامر خليل" Then
                strSQL = "Select * from data_base order by dname"
            ElseIf c_code = 1 Then
                strSQL = "Select * from data_base where dba10 = @a0 order by dname"

            ElseIf c_code = 2 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 order by dname"
            ElseIf c_code = 3 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 order by dname"
            ElseIf c_code = 4 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 order by dname"
            ElseIf c_code = 5 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 order by dname"
            ElseIf c_code = 6 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 order by dname"
            ElseIf c_code = 7 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 order by dname"
            ElseIf c_code = 8 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 or dba10 = @a7 order by dname"
            ElseIf c_code = 9 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 or dba10 = @a7 or dba10 = @a8 order by dname"
            ElseIf c_code = 10 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 or dba10 = @a7 or dba10 = @a8 or dba10 = @a9 order by dname"
            ElseIf c_code = 11 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 or dba10 = @a7 or dba10 = @a8 or dba10 = @a9 or dba10 = @a10 order by dname"
            ElseIf c_code = 12 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 or dba10 = @a7 or dba10 = @a8 or dba10 = @a9 or dba10 = @a10 or dba10 = @a11 order by dname"
            ElseIf c_code = 13 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 or dba10 = @a7 or dba10 = @a8 or dba10 = @a9 or dba10 = @a10 or dba10 = @a11 or dba10 = @a12 order by dname"
            ElseIf c_code = 14 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 or dba10 = @a7 or dba10 = @a8 or dba10 = @a9 or dba10 = @a10 or dba10 = @a11 or dba10 = @a12 or dba10 = @a13 order by dname"
            ElseIf c_code = 15 Then
                strSQL = "Select * from data_base where dba10 = @a0 or dba10 = @a1 or dba10 = @a2 or dba10 = @a3 or dba10 = @a4 or dba10 = @a5 or dba10 = @a6 or dba10 = @a7 or dba10 = @a8 or dba10 = @a9 or dba10 = @a10 or dba10 = @a11 or dba10 = @a12 or dba10 = @a13 or dba10 = @a14 order by dname"
            Else
                ' Any c_code outside 1 to 15, including 0 or a negative value, falls back to
                ' matching acc_code alone.
                strSQL = "Select * from data_base where dba10 = @a0 order by dname"
            End If

            data_adapter = New SqlDataAdapter(strSQL, CSDD)
            ' All fifteen parameters are added whatever the query text; a query that names fewer
            ' placeholders simply leaves the extra ones unused. Appending "" turns a missing code
            ' into an empty string.
            With data_adapter.SelectCommand.Parameters
                .AddWithValue("@a0", acc_code & "")
                .AddWithValue("@a1", acc_code1 & "")
                .AddWithValue("@a2", acc_code2 & "")
                .AddWithValue("@a3", acc_code3 & "")
                .AddWithValue("@a4", acc_code4 & "")
                .AddWithValue("@a5", acc_code5 & "")
                .AddWithValue("@a6", acc_code6 & "")
                .AddWithValue("@a7", acc_code7 & "")
                .AddWithValue("@a8", acc_code8 & "")
                .AddWithValue("@a9", acc_code9 & "")
                .AddWithValue("@a10", acc_code10 & "")
                .AddWithValue("@a11", acc_code11 & "")
                .AddWithValue("@a12", acc_code12 & "")
                .AddWithValue("@a13", acc_code13 & "")
                .AddWithValue("@a14", acc_code14 & "")
            End With
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ' The old entries are cleared before refilling. When no rows come back, the list ends
            ' up empty and ComboBox4.Text keeps its previous value.
            ComboBox4.Items.Clear()
            For n = 0 To kk
                data_row = data_set.Tables(0).Rows(n)
                t1 = data_row("dname")
                ComboBox4.Items.Add(t1)
                ' Only the first name becomes the visible selection; nz1 = 1 makes the selection
                ' handler skip its company lookup while this happens.
                If n = 0 Then
                    nz1 = 1
                    ComboBox4.Text = t1
                End If
            Next
            ' Restores the guard after the loop so that later selections run the full lookup
            ' again.
            nz1 = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1249")
        End Try
    End Sub
    ''' <summary>
    ''' Cancels the popup: it clears both inputs and hides GroupBox1, and resetting gvisible lets
    ''' the next grid click open it again.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ComboBox10.Text = ""
        TextBox2.Text = ""
        gvisible = "0"
        GroupBox1.Visible = False
    End Sub
    ''' <summary>
    ''' Confirms the popup. Process7_Exited runs only when a database name is chosen; otherwise
    ''' focus goes back to ComboBox4 so one can be picked.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Me.Cursor = Cursors.WaitCursor

        If ComboBox4.Text.Trim <> "" Then
            Process7_Exited(sender, e)
        Else
            ComboBox4.Select()
            ComboBox4.Focus()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Recomputes the due date (taa70), its label (taa69) and the total (taa51) for every contract
    ''' in drarador012. Rows whose taa16 matches neither installment label are left untouched.
    ''' </summary>
    Sub tahhf1()
        ' For example, taa21 = 1000, taa53 = 50, taa67 = 0 and taa54 = 25 give a total of 1075 in
        ' taa51. Val reads an empty or non-numeric text as 0.
        Dim n4 As Integer
        Dim serial2 As String
        Dim taa70 As String
        Try
            strSQL44 = "select * from drarador012 order by taa01"
            data_adapter44 = New SqlDataAdapter(strSQL44, CSUD)
            data_set44 = New DataSet
            data_adapter44.Fill(data_set44)
            kk44 = data_set44.Tables(0).Rows.Count - 1
            For n4 = 0 To kk44
                data_row44 = data_set44.Tables(0).Rows(n4)
                ' A single installment keeps the due date equal to taa34 and stores the fixed
                ' label with it.
                If data_row44("taa16") = "قسط واحد" Then
                    serial2 = data_row44("serial")
                    mjmw = Val(data_row44("taa21")) + Val(data_row44("taa53")) + Val(data_row44("taa67")) + Val(data_row44("taa54"))
                    update_upr("drarador012", "taa70", data_row44("taa34"), "taa69", "لا بوجد", "taa51", mjmw, "serial", serial2)
                ElseIf data_row44("taa16") = "قسطين" Then
                    serial2 = data_row44("serial")
                    mjmw = Val(data_row44("taa21")) + Val(data_row44("taa53")) + Val(data_row44("taa67")) + Val(data_row44("taa54"))
                    Try
                        ' DateTimePicker2 is used only to do the date arithmetic: the due date is
                        ' set 15 days before taa34 and written as yyyy/MM/dd.
                        DateTimePicker2.Value = data_row44("taa34")
                        DateTimePicker2.Value = DateTimePicker2.Value.AddDays(-15)
                        taa70 = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                    Catch ex As Exception
                        ' If taa34 cannot be read as a date, the contract number is reported and
                        ' the original taa34 text is stored unchanged, so the loop still goes on
                        ' to the next row.
                        MsgBox("لم يتم تحديث عقد رقم " & data_row44("taa01"), vbInformation + vbMsgBoxRight, "تنبيه")
                        taa70 = data_row44("taa34")
                    End Try
                    update_upr("drarador012", "taa70", taa70, "taa69", "قبل خمسة عشر يوم", "taa51", mjmw, "serial", serial2)

                End If
            Next
            ' Puts the picker back to the current time after it was used as scratch space, but
            ' only when the loop finished without an outer error.
            DateTimePicker2.Value = Now()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2936")
        End Try
    End Sub
    Sub update_upr(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Updatecommand As String
        ' Column and table names are placed into the text as given, while the four values are sent
        ' as parameters, each concatenated with "" so that Nothing becomes an empty string.
        Updatecommand = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4," & t5 & " = @t6 where " & t7 & " = @t8"
        Try
            Dim statuscommand As SqlCommand = New SqlCommand(Updatecommand, oCmd.Connection)
            statuscommand.Parameters.AddWithValue("@t2", t2 & "")
            statuscommand.Parameters.AddWithValue("@t4", t4 & "")
            statuscommand.Parameters.AddWithValue("@t6", t6 & "")
            statuscommand.Parameters.AddWithValue("@t8", t8 & "")
            oCmd.Connection.Open()
            statuscommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2937")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as update_upr but sets four columns, t1, t3, t5 and t7, on every row whose t9
    ''' column equals t10, using a fresh CSUD connection that is closed in Finally.
    ''' </summary>
    Sub update_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Updatecommand As String
        Updatecommand = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4," & t5 & " = @t6," & t7 & " = @t8 where " & t9 & " = @t10"
        Try
            Dim statuscommand As SqlCommand = New SqlCommand(Updatecommand, oCmd.Connection)
            statuscommand.Parameters.AddWithValue("@t2", t2 & "")
            statuscommand.Parameters.AddWithValue("@t4", t4 & "")
            statuscommand.Parameters.AddWithValue("@t6", t6 & "")
            statuscommand.Parameters.AddWithValue("@t8", t8 & "")
            statuscommand.Parameters.AddWithValue("@t10", t10 & "")
            oCmd.Connection.Open()
            statuscommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5098")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form108 when any contract in the current CSUD database is flagged for attention on or
    ''' before date3. If the first query fails, it calls insert_table_tag for drarador012 and tries
    ''' the query once more.
    ''' </summary>
    Sub chik_countra()
        Try
            ' SQL gives AND priority over OR, so a row qualifies when (taa35 = '0' and taa21 > '0'
            ' and taa70 <= date3) or (taa36 = '0' and taa33 <= date3).
            strSQL3 = "select * from drarador012 where taa35 = '0' and taa21 > '0' and taa70 <= @date3 or taa36 = '0' and taa33 <= @date3 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@date3", date3 & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Form108 is opened only when at least one row matched; kk3 stays at -1 for an empty
            ' result.
            If kk3 >= 0 Then
                Dim k2 As New Form108
                k2.Show()
            End If


        Catch ex As Exception
            Try
                insert_table_tag("drarador012")
                strSQL3 = "select * from drarador012 where taa35 = '0' and taa21 > '0' and taa70 <= @date3 or taa36 = '0' and taa33 <= @date3 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@date3", date3 & "")
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    Dim k2 As New Form108
                    k2.Show()
                End If
            Catch ex2 As Exception
                ' Only the second attempt's failure reaches this message; a failure that the retry
                ' recovers from is never shown.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
            End Try

        End Try
    End Sub
    ''' <summary>
    ''' Enter confirms the popup as Button17 does, and Escape cancels it as Button16 does.
    ''' </summary>
    Private Sub ComboBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox10.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button17_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Button16_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Gives TextBox2 the same Enter and Escape keys as ComboBox10.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button17_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Button16_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Closes any open popup, then lets the user pick a file and puts the part of its name before
    ''' the first underscore into TextBox15. It also sets restore to 1 and shows GroupBox8 so the
    ''' value can be edited.
    ''' </summary>
    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click

        gvisible = "0"
        GroupBox1.Visible = False
        GroupBox4.Visible = False
        GroupBox4.SendToBack()

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim t1 As String = OpenFileDialog1.FileName
            Dim f As String = System.IO.Path.GetFileName(t1).Trim
            Dim t2 As String
            restore = 1
            ' The loop reads one character at a time and stops at the first underscore. For
            ' example, "shop_2.bak" gives "shop". A name with no underscore leaves t2 holding its
            ' last character.
            For i As Integer = 0 To f.Length - 1

                t2 = f.Substring(i, 1)
                If t2 = "_" Then
                    t2 = f.Substring(0, i)
                    Exit For
                End If
            Next
            TextBox15.Text = t2
            GroupBox8.Visible = True
            GroupBox8.BringToFront()
            Label127.Visible = True
            TextBox15.Visible = True
            TextBox15.Focus()
        End If

    End Sub
End Class
