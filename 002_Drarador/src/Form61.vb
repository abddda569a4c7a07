' Runs the program's closing steps once, driven by a timer that starts when the form loads. The
' tick handler calls Process1_Exited, which backs up the current database into a rotation of ten
' named slots when this machine is the one that should, stamps the database's row with the
' computer name, date and time, then calls Process2_Exited to record usage details on a remote
' server. After that it closes the shared command connections and calls Process3_Exited, which
' ends the process with End. The slot names (bak_1 to bak_10), connection strings and most other
' values are shared variables defined elsewhere.
Imports System.Data.SqlClient
Imports System.Net

Public Class Form61
    ''' <summary>
    ''' Closing time as "h:mm tt", written into the database row by update_record6.
    ''' </summary>
    Dim otime1 As String
    ''' <summary>
    ''' Lookup state for the usage row: the adapter, data set and chosen row are reused by both the
    ''' primary and the fallback server branches of Process2_Exited.
    ''' </summary>
    Dim data_adapter100 As SqlDataAdapter
    Dim data_set100 As New DataSet
    Dim data_row100 As DataRow
    Dim strSQL100 As String
    Dim kk100 As Integer
    ''' <summary>
    ''' Operating system name: win_ver_02 is the full upper-cased name, win_ver_03 its first nine
    ''' characters, win_ver_01 the result sent to the usage table.
    ''' </summary>
    Dim win_ver_01, win_ver_02, win_ver_03 As String
    ''' <summary>
    ''' Length of the OS name after its nine-character prefix, used as the Substring count.
    ''' </summary>
    Private nlss3 As Integer
    Private Sub Form61_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    ''' <summary>
    ''' Only starts the timer; the whole shutdown runs from the first tick, after the form has
    ''' loaded and shown.
    ''' </summary>
    Private Sub Form61_Load(sender As Object, e As EventArgs) Handles Me.Load
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Makes a SQL backup of data_base_name into both backup folders and records its name in the
    ''' first empty slot of bak_1 to bak_10. Nothing happens when drive_bak is empty. Any exception
    ''' escaping the steps is shown in a message box rather than passed on, so shutdown continues.
    ''' </summary>
    Sub chk_bak()
        Try
            ' Without a backup drive there is no target for bak1, so the whole routine is skipped.
            If drive_bak = "" Then
                Exit Sub

            End If
            Dim itime1, nowtime, ampm As String
            ' MkDir throws when the folder already exists, so the empty Catch lets a repeat run go
            ' on; the same holds for the file_loc folder below.
            Try
                MkDir(drive_bak & "\RALROTEC Drarador\Back up")
            Catch ex1 As Exception

            End Try
            Try
                MkDir(file_loc & "\RALROTEC Drarador\Back up")
            Catch ex1 As Exception

            End Try

            ' The time part of the backup name uses a dot, not a colon, so it can sit in a file
            ' name; for example 3:07 in the afternoon gives "3.07".
            nowtime = Format(Now, "h.mm")
            ampm = Format(Now, "tt")
            ' Under a culture whose AM/PM designators are these Arabic letters, they are mapped to
            ' "PM" and "AM" so the file name stays in Latin letters; any other designator is
            ' appended as it is, giving "3.07PM" either way for the example above.
            If ampm = "م" Then
                itime1 = nowtime & "PM"
            ElseIf ampm = "ص" Then
                itime1 = nowtime & "AM"
            Else
                itime1 = nowtime & ampm
            End If
            ' itime is shared and is reused for every name built below, so each backup in one call
            ' gets the same time stamp.
            itime = itime1


            ' Slots are filled in order: the first empty bak_n gets the new name. Each branch
            ' writes the backup twice (bak1 to drive_bak, bak2 to file_loc), stores the name
            ' "<database>_<dateBAK>_<time>" in the slot and adds a row to the bak table with the
            ' database name and backup name.
            If bak_1 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_1 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_1, "", "", "", "", "", "", "", "")

            ElseIf bak_2 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_2 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_2, "", "", "", "", "", "", "", "")

            ElseIf bak_3 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_3 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_3, "", "", "", "", "", "", "", "")

            ElseIf bak_4 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_4 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_4, "", "", "", "", "", "", "", "")

            ElseIf bak_5 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_5 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_5, "", "", "", "", "", "", "", "")

            ElseIf bak_6 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_6 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_6, "", "", "", "", "", "", "", "")

            ElseIf bak_7 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_7 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_7, "", "", "", "", "", "", "", "")

            ElseIf bak_8 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_8 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_8, "", "", "", "", "", "", "", "")

            ElseIf bak_9 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_9 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_9, "", "", "", "", "", "", "", "")

            ElseIf bak_10 = "" Then

                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_10 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_10, "", "", "", "", "", "", "", "")

            Else
                ' Reached only when all ten slots already hold names: the row and both .Bak files
                ' named by bak_1 are removed before a new backup is written and its name placed in
                ' bak_10.
                delet_record10("bak", bak_1)
                Try

                    ' The path keeps the space after "Back up\" so it matches the name bak1 and
                    ' bak2 write; a missing file throws and is ignored.
                    Kill(drive_bak & "\RALROTEC Drarador\Back up\ " & bak_1 & ".Bak")
                Catch ex1 As Exception

                End Try
                Try
                    Kill(file_loc.ToUpper & "\RALROTEC Drarador\Back up\ " & bak_1 & ".Bak")
                Catch ex1 As Exception

                End Try
                ' Same backup and record steps as the slot branches above, run after the removal
                ' of the bak_1 files.
                bak1(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak2(data_base_name, data_base_name & "_" & dateBAK & "_" & itime)
                bak_10 = data_base_name & "_" & dateBAK & "_" & itime
                insert_record10("bak", data_base_name, bak_10, "", "", "", "", "", "", "", "")


            End If
        Catch ex As Exception
            ' Caught here so a failed backup shows a message and still lets Process1_Exited go on
            ' to the database update and exit.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2249")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of ten values into table_name by column position, so the table must have
    ''' exactly ten columns in the order the caller passes them. Each call opens its own connection
    ''' on CSDD and closes it in Finally; errors are shown, not thrown.
    ''' </summary>
    Sub insert_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSDD)
        Dim str As String
        Dim sdr As SqlCommand

        sdr = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            ' The table name is joined into the SQL text, so it must come from code; only the
            ' values go in as parameters.
            sdr.CommandText = "insert into" & " " & table_name & " " & "values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
            For i As Integer = 0 To vals.Length - 1
                ' Parameters are named @t1 to @t10 to match the statement; a Nothing value is sent
                ' as an empty string, so no column receives NULL from here.
                sdr.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
            Next

            sdr.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2254")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose bak2 column equals t1, on a fresh CSDD connection; a
    ''' value that matches no row deletes nothing and raises no error.
    ''' </summary>
    Sub delet_record10(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSDD)
        Try
            oCmd.Connection.Open()
            Dim str As String

            ' Only the value is a parameter; the table name is part of the SQL text.
            str = "delete from" & " " & table_name & " " & "where bak2 = @t1 "

            Dim sdr As SqlCommand

            sdr = New SqlCommand(str, oCmd.Connection)
            sdr.Parameters.AddWithValue("@t1", If(t1, ""))
            sdr.ExecuteNonQuery()



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2255")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs a BACKUP DATABASE of data_name to a .Bak file named new_name in the backup folder under
    ''' drive_bak. It connects through CSUD, not CSDD, and a failure is shown in a message box and
    ''' not thrown, so chk_bak still stores the slot name and inserts the row.
    ''' </summary>
    Sub bak1(ByVal data_name As String, ByVal new_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim sdr As SqlCommand
        sdr = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            With sdr
                ' A database name can't be a parameter, so it is bracket-quoted with any "]"
                ' doubled; for example "A]B" becomes "[A]]B]". The file path is passed as @path.
                .CommandText = "backup database [" & Replace(data_name, "]", "]]") & "]" & " " & "to " & "disk" & " " & "= @path"
                ' The path is resolved by the SQL Server service on its own machine, so drive_bak
                ' must be a path that server can reach and write to.
                .Parameters.AddWithValue("@path", drive_bak & "\RALROTEC Drarador\Back up\ " & new_name & ".Bak")
                ' 1000 seconds, since a large database can take far longer than the default
                ' 30-second command timeout.
                .CommandTimeout = 1000
                .ExecuteNonQuery()
            End With
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2373")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same backup as bak1 with the same name, written to the backup folder under file_loc instead
    ''' of drive_bak, so each backup exists in two places.
    ''' </summary>
    Sub bak2(ByVal data_name As String, ByVal new_name As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim sdr As SqlCommand
        sdr = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()


            With sdr
                .CommandText = "backup database [" & Replace(data_name, "]", "]]") & "]" & " " & "to " & "disk" & " " & "= @path"
                .Parameters.AddWithValue("@path", file_loc & "\RALROTEC Drarador\Back up\ " & new_name & ".Bak")
                .CommandTimeout = 1000
                .ExecuteNonQuery()
            End With

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2251")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets comp, dba01 and otime to t1, t2, t3 on every row of table_name whose dname equals t4.
    ''' Process1_Exited passes the computer name, the date as "yyyy/MM/dd" and the time as "h:mm
    ''' tt".
    ''' </summary>
    Sub update_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSDD)

        Try
            oCmd.Connection.Open()
            Dim str As String

            ' Column names are fixed in the text; only values are parameters, with Nothing sent as
            ' an empty string.
            str = "update" & " " & table_name & " set " & "comp" & " = @t1, " & "dba01" & " = @t2, " & "otime" & " = @t3 where dname = @t4"

            Dim sdr As SqlCommand

            sdr = New SqlCommand(str, oCmd.Connection)
            sdr.Parameters.AddWithValue("@t1", If(t1, ""))
            sdr.Parameters.AddWithValue("@t2", If(t2, ""))
            sdr.Parameters.AddWithValue("@t3", If(t3, ""))
            sdr.Parameters.AddWithValue("@t4", If(t4, ""))
            sdr.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1245")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The whole shutdown sequence, called from Timer1_Tick with that tick's sender and arguments.
    ''' Order matters: backup and the row update use the database connections before they are
    ''' closed, and Process3_Exited, which ends the process, must come last.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        ' With no open database name there is nothing to back up or stamp, and both blocks are
        ' skipped.
        If data_base_name <> "" Then
            Try
                Me.Cursor = Cursors.WaitCursor

                ' Backup runs for ver_net empty, or for ver_net 1 only on the machine whose name
                ' equals server_name, so a client on the network never starts it; any other
                ' ver_net value skips it.
                If ver_net = "" Then
                    chk_bak()
                ElseIf ver_net = 1 Then
                    If My.Computer.Name = server_name Then
                        chk_bak()
                    End If
                Else


                End If


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1577")
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If

        ' Records who closed the database and when, in the data_base table row whose dname is the
        ' current database name.
        If data_base_name <> "" Then
            otime1 = Format(Now, "h:mm tt")
            date1 = Format(Now, "yyyy/MM/dd")
            update_record6("data_base", comp_name, date1, otime1, data_base_name)
        End If

        ' Usage recording runs whether or not a database was open; it catches all of its own
        ' errors.
        Process2_Exited(sender, e)

        Try
            ' Each shared command's connection is closed before the exit call; the empty Catch
            ' keeps a failure here from stopping the sequence before Process3_Exited.
            oCmd_CSDD.Connection.Close()
            oCmd_CSMD.Connection.Close()
            oCmd_CSQD.Connection.Close()
            oCmd_CSUD.Connection.Close()
            oCmd.Connection.Close()
        Catch ex As Exception

        End Try
        Try
            ' Ends the process; no code after this call runs.
            Process3_Exited(sender, e)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The first tick stops the timer and runs the full shutdown, so a message box shown on the way
    ''' does not let another tick start it again. The End at the close of it stops the process.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Process1_Exited(sender, e)
    End Sub

    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try


            ' Opening the address is only a reachability test; the stream is not read. If it
            ' throws, control goes to the outer empty Catch and nothing below runs, leaving
            ' server_kind and contact_kind unchanged.
            Using client = New WebClient()
                Using stream = client.OpenRead("http://www.dorrorio.example")


                End Using
            End Using
            Try
                ' The name is upper-cased first, so "Microsoft Windows 10 Pro" becomes "MICROSOFT
                ' WINDOWS 10 PRO" and the prefix compare below works on that form.
                win_ver_02 = My.Computer.Info.OSFullName.ToUpper.ToString()
                win_ver_03 = win_ver_02.Substring(0, 9)
                If win_ver_03 = "Microsoft" Or win_ver_03 = "MICROSOFT" Or win_ver_03 = "microsoft" Then
                    ' Drops the nine-character prefix; for the example above the count is 24 - 9 =
                    ' 15 and the result after Trim is "WINDOWS 10 PRO".
                    nlss3 = win_ver_02.Length - 9
                    win_ver_01 = win_ver_02.Substring(9, nlss3).Trim
                Else
                    win_ver_01 = win_ver_02
                End If
            Catch ex As Exception

                ' A name shorter than nine characters makes Substring throw, and the OS field is
                ' then sent empty instead of failing the report.
                win_ver_01 = ""
            End Try

            Dim connect As String
            connect = ""


            ' Reads the SQL Server version string over CSMD; the Using block closes the connection
            ' even if the query throws.
            Using adp As New SqlConnection(CSMD)
                adp.Open()
                Dim query As String
                query = "Select @@version"
                Dim sqlcmd As New SqlCommand(query, adp)
                Dim reader As SqlDataReader
                reader = sqlcmd.ExecuteReader
                ' @@version returns one row, so connect ends up holding its only column; if the
                ' query returns no row it stays empty and the non-Express branch below runs.
                While (reader.Read())
                    connect = reader.GetString(0)

                End While
                adp.Close()
            End Using
            ' Years are checked newest first, in the product name before " - " only, so a later
            ' build-date year does not match. A version string that matches no listed year leaves
            ' server_kind at its previous value.
            If connect.Trim.Contains("Express") Or connect.Trim.Contains("EXPRESS") Then
                connect = connect.Split(New String() {" - "}, StringSplitOptions.None)(0)
                If connect.Trim.Contains("2014") Then
                    server_kind = "SQL Express 2014"
                ElseIf connect.Trim.Contains("2012") Then
                    server_kind = "SQL Express 2012"
                ElseIf connect.Trim.Contains("2008") Then
                    server_kind = "SQL Express 2008"
                ElseIf connect.Trim.Contains("2005") Then
                    server_kind = "SQL Express 2005"
                ElseIf connect.Trim.Contains("2000") Then
                    server_kind = "SQL Express 2000"
                Else
                End If


            Else
                connect = connect.Split(New String() {" - "}, StringSplitOptions.None)(0)
                If connect.Trim.Contains("2014") Then
                    server_kind = "SQL Server 2014"
                ElseIf connect.Trim.Contains("2012") Then
                    server_kind = "SQL Server 2012"
                ElseIf connect.Trim.Contains("2008") Then
                    server_kind = "SQL Server 2008"
                ElseIf connect.Trim.Contains("2005") Then
                    server_kind = "SQL Server 2005"
                ElseIf connect.Trim.Contains("2000") Then
                    server_kind = "SQL Server 2000"
                Else
                End If

            End If


            ' Maps ver_net to the contact kind sent in the report; any other value leaves
            ' contact_kind as it was.
            If ver_net = "" Then
                contact_kind = "Local"
            ElseIf ver_net = "1" Then
                contact_kind = "Server"
            ElseIf ver_net = "2" Then
                contact_kind = "Cloud"
            Else
            End If

            ' Connect and command timeouts of 2 seconds keep an unreachable server from holding up
            ' the exit for long.
            CSLSD = "Data Source=" & TXT_T & ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 2"
            oCmd_CSLSD = New SqlCommand
            oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
            oCmd_CSLSD.CommandTimeout = 2
            ' lsd_conn keeps this first connection, because insert_record25 and update_record25
            ' replace oCmd_CSLSD with a new command and connection; Finally closes this one.
            Dim lsd_conn As SqlConnection = oCmd_CSLSD.Connection

            Try
                oCmd_CSLSD.Connection.Open()
                ' This account code always gets a new row with no lookup, and its 22nd value is
                ' empty, while every other account gets "OUT" there.
                If acc_code = "A90000" Then

                    ' Values are positional: the table takes 60 columns, the first 21 hold usage
                    ' details and the rest are empty. insert_record25 rethrows, so a failure here
                    ' falls to the fallback server below.
                    insert_record25("libraa31", 1, acc_code, data_base_name.Trim, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ver_pp, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), TxxTT, disk_f, bas42, kyky, OutOfvalue, s_countr, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' Finds this account and user's rows whose taa22 is "OUT" or empty; AND binds
                    ' tighter than OR, so the clause reads as two complete conditions joined by
                    ' OR.
                    strSQL100 = "select * from libraa31 where taa02=@acc_code and " & "taa05=@user_name and taa22='OUT' or taa02=@acc_code and " & "taa05=@user_name and taa22=''"
                    data_adapter100 = New SqlDataAdapter(strSQL100, CSLSD)
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@acc_code", If(acc_code, ""))
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
                    data_set100 = New DataSet
                    data_adapter100.Fill(data_set100)
                    ' kk100 is the index of the last matching row, or -1 when there is none, in
                    ' which case a new row is inserted.
                    kk100 = data_set100.Tables(0).Rows.Count - 1
                    If kk100 < 0 Then
                        insert_record25("libraa31", 1, acc_code, data_base_name.Trim, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ver_pp, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), TxxTT, disk_f, bas42, kyky, OutOfvalue, s_countr, "OUT", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' Only the last row returned is updated, chosen by its serial value;
                        ' earlier matching rows are left as they are.
                        data_row100 = data_set100.Tables(0).Rows(kk100)
                        ' Arguments are column-name and value pairs, taa01 to taa60, so the update
                        ' names each column instead of relying on position.
                        update_record25("libraa31", CInt(data_row100("serial")), "taa01", 1, "taa02", acc_code, "taa03", data_base_name.Trim, "taa04", comp_name, "taa05", user_name, "taa06", miladi_date, "taa07", Format(Now, "hh:mm tt"), "taa08", ver_pp, "taa09", tarkhname, "taa10", win_ver_01, "taa11", Drarador_PC_Name, "taa12", Hijri_date, "taa13", server_kind, "taa14", contact_kind, "taa15", Format(Now, "HH:mm"), "taa16", TxxTT, "taa17", disk_f, "taa18", bas42, "taa19", kyky, "taa20", OutOfvalue, "taa21", s_countr, "taa22", "OUT", "taa23", "", "taa24", "", "taa25", "", "taa26", "", "taa27", "", "taa28", "", "taa29", "", "taa30", "", "taa31", "", "taa32", "", "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "", "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "", "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "", "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "", "taa57", "", "taa58", "", "taa59", "", "taa60", "")
                    End If


                End If
            Catch ex As Exception
                Try
                    ' Reached when the primary server can't be opened or a query or insert on it
                    ' throws; the same report is then sent to this second server with a 1-second
                    ' timeout.
                    dorrorio_server1 = "sqlhost.example"

                    CSSSD = "Data Source=" & dorrorio_server1 & ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 1"
                    oCmd_CSLSSSD = New SqlCommand
                    oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)
                    oCmd_CSLSSSD.CommandTimeout = 1
                    ' Probe open and close: if the fallback server is unreachable, the exception
                    ' goes to the empty Catch and no row is written anywhere.
                    oCmd_CSLSSSD.Connection.Open()
                    oCmd_CSLSSSD.Connection.Close()
                    If acc_code = "A90000" Then

                        ' Unlike the primary branch, this insert for the special account sets
                        ' taa22 to "OUT".
                        insert_record251("libraa31", 1, acc_code, data_base_name.Trim, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ver_pp, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), TxxTT, disk_f, bas42, kyky, OutOfvalue, s_countr, "OUT", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        strSQL100 = "select * from libraa31 where taa02=@acc_code and " & "taa05=@user_name and taa22='OUT' or taa02=@acc_code and " & "taa05=@user_name and taa22=''"
                        data_adapter100 = New SqlDataAdapter(strSQL100, CSSSD)
                        data_adapter100.SelectCommand.Parameters.AddWithValue("@acc_code", If(acc_code, ""))
                        data_adapter100.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
                        data_set100 = New DataSet
                        data_adapter100.Fill(data_set100)
                        kk100 = data_set100.Tables(0).Rows.Count - 1
                        ' Same insert-or-update choice as on the primary server, over the CSSSD
                        ' connection.
                        If kk100 < 0 Then
                            insert_record251("libraa31", 1, acc_code, data_base_name.Trim, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ver_pp, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), TxxTT, disk_f, bas42, kyky, OutOfvalue, s_countr, "OUT", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Else
                            data_row100 = data_set100.Tables(0).Rows(kk100)
                            update_record251("libraa31", CInt(data_row100("serial")), "taa01", 1, "taa02", acc_code, "taa03", data_base_name.Trim, "taa04", comp_name, "taa05", user_name, "taa06", miladi_date, "taa07", Format(Now, "hh:mm tt"), "taa08", ver_pp, "taa09", tarkhname, "taa10", win_ver_01, "taa11", Drarador_PC_Name, "taa12", Hijri_date, "taa13", server_kind, "taa14", contact_kind, "taa15", Format(Now, "HH:mm"), "taa16", TxxTT, "taa17", disk_f, "taa18", bas42, "taa19", kyky, "taa20", OutOfvalue, "taa21", s_countr, "taa22", "OUT", "taa23", "", "taa24", "", "taa25", "", "taa26", "", "taa27", "", "taa28", "", "taa29", "", "taa30", "", "taa31", "", "taa32", "", "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "", "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "", "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "", "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "", "taa57", "", "taa58", "", "taa59", "", "taa60", "")
                        End If
                    End If

                Catch ex1 As Exception

                End Try

            Finally
                lsd_conn.Close()
            End Try

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Updates the libraa31 row whose serial equals seer on the fallback server (CSSSD). The 120
    ''' text arguments are 60 pairs: each odd one is a column name, the next its value. Errors are
    ''' swallowed, so a failed update leaves the row unchanged and raises nothing.
    ''' </summary>
    Public Sub update_record251(ByVal table_name As String, ByVal seer As Integer, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String)
        oCmd_CSLSSSD = New SqlCommand
        oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)

        Dim str As String
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120}
        Dim sets As New List(Of String)
        ' Even indexes hold column names; for example i = 0 with "taa01" gives "taa01 = @v0".
        ' Column names are joined into the SQL text, so they must come from code.
        For i As Integer = 0 To vals.Length - 1 Step 2
            sets.Add(vals(i) & " = @v" & i)
        Next
        str = "update" & " " & table_name & " set " & String.Join(",", sets) & " where serial = @seer "
        Dim sdr As SqlCommand
        sdr = New SqlCommand(str, oCmd_CSLSSSD.Connection)
        For i As Integer = 0 To vals.Length - 1 Step 2
            ' The value for "@v" & i sits at i + 1, so the pair "taa01", "1" binds @v0 to "1"; a
            ' Nothing value is sent as an empty string.
            sdr.Parameters.AddWithValue("@v" & i, If(vals(i + 1), ""))
        Next
        ' The serial is sent as text, and SQL Server converts it when comparing with the serial
        ' column.
        sdr.Parameters.AddWithValue("@seer", CStr(seer))
        Try
            oCmd_CSLSSSD.Connection.Open()
            sdr.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            oCmd_CSLSSSD.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one 60-value row into table_name on the primary usage server (CSLSD). Unlike the
    ''' fallback insert, the Catch rethrows, which is what sends a failed primary insert into the
    ''' fallback branch of Process2_Exited.
    ''' </summary>
    Sub insert_record25(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String)
        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
        Dim str As String
        Dim sdr As SqlCommand
        sdr = New SqlCommand("", oCmd_CSLSD.Connection)
        Try
            oCmd_CSLSD.Connection.Open()
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60}
            Dim names As New List(Of String)
            For i As Integer = 0 To vals.Length - 1
                names.Add("@t" & (i + 1))
                sdr.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
            Next
            ' The value list is built from the same names the loop used, @t1 to @t60, so the count
            ' of placeholders always matches the parameters.
            sdr.CommandText = "insert into" & " " & table_name & " " & "values ( " & String.Join(",", names) & " )"
            sdr.ExecuteNonQuery()
        Catch ex As Exception
            ' Rethrows with the original stack; the Finally below still closes the connection
            ' first.
            Throw
        Finally
            oCmd_CSLSD.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' End stops the process at once, so nothing that would follow it, and no Finally here, runs
    ''' after it.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited
        Try

            End

        Catch ex As Exception
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Same positional 60-value insert as insert_record25, but on the fallback server (CSSSD), and
    ''' errors are swallowed instead of rethrown, since there is no further server to fall back to.
    ''' </summary>
    Sub insert_record251(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String)
        oCmd_CSLSSSD = New SqlCommand
        oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)
        Dim str As String
        Dim sdr As SqlCommand
        sdr = New SqlCommand("", oCmd_CSLSSSD.Connection)
        Try
            oCmd_CSLSSSD.Connection.Open()
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60}
            Dim names As New List(Of String)
            For i As Integer = 0 To vals.Length - 1
                names.Add("@t" & (i + 1))
                sdr.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
            Next
            sdr.CommandText = "insert into" & " " & table_name & " " & "values ( " & String.Join(",", names) & ")"
            sdr.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            oCmd_CSLSSSD.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same paired column-and-value update as update_record251, on the primary server (CSLSD).
    ''' Errors are swallowed, so unlike insert_record25 a failed update here does not reach the
    ''' fallback branch in Process2_Exited.
    ''' </summary>
    Public Sub update_record25(ByVal table_name As String, ByVal seer As Integer, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String)
        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)

        Dim str As String
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120}
        Dim sets As New List(Of String)
        For i As Integer = 0 To vals.Length - 1 Step 2
            sets.Add(vals(i) & " = @v" & i)
        Next
        str = "update" & " " & table_name & " set " & String.Join(",", sets) & " where serial = @seer "
        Dim sdr As SqlCommand
        sdr = New SqlCommand(str, oCmd_CSLSD.Connection)
        For i As Integer = 0 To vals.Length - 1 Step 2
            sdr.Parameters.AddWithValue("@v" & i, If(vals(i + 1), ""))
        Next
        sdr.Parameters.AddWithValue("@seer", CStr(seer))
        Try
            oCmd_CSLSD.Connection.Open()
            ' Updates the row by serial only; if no row has that serial, nothing changes and no
            ' error is raised.
            sdr.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            oCmd_CSLSD.Connection.Close()
        End Try
    End Sub
End Class
