' Part of the main form: four menu buttons each open another form, and one of them first checks a
' permission flag and shows a message panel instead when access is denied. When Process8 exits,
' its handler checks that the internet can be reached, then gathers the OS name, the SQL Server
' edition and the connection kind. It writes or refreshes an "IN" row in libraa31 on one server,
' and if anything in that attempt throws it repeats the work against a second, fixed server.
' Button30 reads a tree table, derives a table name from each row and passes it to delet_record90,
' which deletes that table's rows matching a fixed bkind value. The exit handler swallows its
' errors silently, while the delete path reports them in message boxes with distinct codes.
Imports System.Data.SqlClient

Imports DevComponents.DotNetBar.SuperGrid
Imports System.Threading
Imports DevComponents.DotNetBar
Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports System.Net
Imports AxSHDocVw

Imports System.Drawing.Printing

Imports System.Net.Mail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each click creates and shows a new non-modal Form127, so several copies can be open at once.
    ''' </summary>
    Private Sub ButtonItem78_Click(sender As Object, e As EventArgs) Handles ButtonItem78.Click
        Dim form26 = New Form127()
        form26.Show()

    End Sub


    ''' <summary>
    ''' A ucds value of "0" means no permission: the message goes into Label120, GroupBox5 is shown
    ''' on top, and the method returns before Form52 is created. Any other value, including an empty
    ''' one, opens the form.
    ''' </summary>
    Private Sub ButtonItem95_Click(sender As Object, e As EventArgs) Handles ButtonItem95.Click
        If ucds = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح تعريف العملة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim myForm52 = New Form52()
        myForm52.Show()
    End Sub
    ''' <summary>
    ''' The outer Try swallows every failure, so if the web request below throws, nothing is
    ''' recorded and the handler ends quietly; the reachability check therefore gates the whole
    ''' reporting path.
    ''' </summary>
    Private Sub Process8_Exited(sender As Object, e As EventArgs) Handles Process8.Exited
        Dim serverVersion As String
        Dim sender_toaq As String

        Try
            Using client As New WebClient()
                ' The stream is opened only to prove the site answers and is disposed at once by
                ' the Using block; its content is never read.
                Dim reply As System.IO.Stream = client.OpenRead("http://www.vendor.example")
                Using reply
                End Using
            End Using
            Try
                Try
                    ' Because the name is upper-cased first, the "MICROSOFT" comparison is the one
                    ' that matches. For example, "MICROSOFT WINDOWS 10 PRO" has length 24, so
                    ' nlss3 = 15 and win_ver_01 = "WINDOWS 10 PRO". A name shorter than 9
                    ' characters makes Substring throw, which the inner Catch turns into an empty
                    ' win_ver_01.
                    win_ver_02 = My.Computer.Info.OSFullName.ToUpper().ToString()
                    win_ver_03 = win_ver_02.Substring(0, 9)

                    If win_ver_03 = "Microsoft" Or win_ver_03 = "MICROSOFT" Or win_ver_03 = "microsoft" Then
                        nlss3 = win_ver_02.Length - 9
                        win_ver_01 = win_ver_02.Substring(9, nlss3).Trim()
                    Else
                        win_ver_01 = win_ver_02
                    End If

                Catch ex As Exception
                    win_ver_01 = ""
                End Try

                ' towak is reduced to a one-letter code stored in column taa31: "AZ" gives "u",
                ' "WS" gives "c", and any other value, including empty, gives "n".
                If towak = "AZ" Then
                    sender_toaq = "u"
                ElseIf towak = "WS" Then
                    sender_toaq = "c"
                Else
                    sender_toaq = "n"
                End If
                ' Reads the server's version text from the CSMD database. The While loop keeps the
                ' last row read, and @@version yields a single row.
                Using con = New SqlConnection(CSMD)
                    con.Open()
                    Dim sqlQuery As String = "Select @@version"
                    Dim cmd6 = New SqlCommand(sqlQuery, con)
                    Dim reader As SqlDataReader = cmd6.ExecuteReader()

                    While reader.Read()
                        serverVersion = reader.GetString(0)
                    End While

                    con.Close()
                End Using

                ' Express is tested before the plain edition, and years are tested newest first,
                ' in the product name before " - " only, so a later build-date year does not match.
                ' If the version text contains none of the listed years, server_kind keeps
                ' whatever value it already had.
                If serverVersion.Trim().Contains("Express") Or serverVersion.Trim().Contains("EXPRESS") Then
                    serverVersion = serverVersion.Split(New String() {" - "}, StringSplitOptions.None)(0)
                    If serverVersion.Trim().Contains("2014") Then
                        server_kind = "SQL Express 2014"
                    ElseIf serverVersion.Trim().Contains("2012") Then
                        server_kind = "SQL Express 2012"
                    ElseIf serverVersion.Trim().Contains("2008") Then
                        server_kind = "SQL Express 2008"
                    ElseIf serverVersion.Trim().Contains("2005") Then
                        server_kind = "SQL Express 2005"
                    ElseIf serverVersion.Trim().Contains("2000") Then
                        server_kind = "SQL Express 2000"
                    End If
                Else
                    ' Example: "Microsoft SQL Server 2012 (SP1) - build details" is cut to
                    ' "Microsoft SQL Server 2012", which sets server_kind to "SQL Server 2012".
                    serverVersion = serverVersion.Split(New String() {" - "}, StringSplitOptions.None)(0)
                    If serverVersion.Trim().Contains("2014") Then
                        server_kind = "SQL Server 2014"
                    ElseIf serverVersion.Trim().Contains("2012") Then
                        server_kind = "SQL Server 2012"
                    ElseIf serverVersion.Trim().Contains("2008") Then
                        server_kind = "SQL Server 2008"
                    ElseIf serverVersion.Trim().Contains("2005") Then
                        server_kind = "SQL Server 2005"
                    ElseIf serverVersion.Trim().Contains("2000") Then
                        server_kind = "SQL Server 2000"
                    End If

                End If


                ' Maps ver_net to the connection kind stored in taa14. Values other than empty,
                ' "1", "2" or "3" leave contact_kind unchanged.
                If ver_net = "" Then
                    contact_kind = "Local"

                ElseIf ver_net = "1" Then
                    contact_kind = "Server"
                ElseIf ver_net = "2" Then
                    contact_kind = "Cloud"
                ElseIf ver_net = "3" Then
                    contact_kind = "ONLINE"
                End If
                ' Builds a connection string to the TXT_T server using Windows authentication and
                ' a fixed catalog, with a 60-second connect timeout. The 2-second CommandTimeout
                ' set below limits only commands run through oCmd_CSLSD, and a failure to open
                ' here sends control to the fallback Catch.
                CSLSD = "Data Source=" + TXT_T + ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 60"

                oCmd_CSLSD = New SqlCommand
                oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
                oCmd_CSLSD.CommandTimeout = 2
                oCmd_CSLSD.Connection.Open()
                ' Account A90000 gets a new row on every run. Other accounts look up existing "IN"
                ' rows for the same acc_code and tarkhname: the last row found is updated, and a
                ' new row is inserted only when none exist. The insert passes values positionally
                ' in the same order as the taa01 onward pairs of the update call.
                If acc_code = "A90000" Then
                    insert_record25("libraa31", 1, acc_code, data_base_name.Trim, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ButtonItem1507.Text, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), Label215.Text, disk_f, bas42, kyky, OutOfvalue, s_countr, "IN", vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01, f_disk4, sender_toaq, f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    strSQL100 = "select * from libraa31 where taa02=@acc_code and taa09=@tarkhname and taa22='IN' "
                    data_adapter100 = New SqlDataAdapter(strSQL100, CSLSD)
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@acc_code", If(acc_code, ""))
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@tarkhname", If(tarkhname, ""))
                    data_set100 = New DataSet()
                    data_adapter100.Fill(data_set100)
                    ' kk100 is the index of the last row, or -1 when the query found nothing,
                    ' which selects the insert branch. The query has no ORDER BY, so the row
                    ' treated as last is whichever the server returned last.
                    kk100 = data_set100.Tables(0).Rows.Count - 1
                    If kk100 >= 0 Then
                        data_row100 = data_set100.Tables(0).Rows(kk100)
                        update_record25("libraa31", data_row100("serial"), "taa01", 1, "taa02", acc_code, "taa03", data_base_name.Trim, "taa04", comp_name, "taa05", user_name, "taa06", miladi_date, "taa07", Format(Now, "hh:mm tt"), "taa08", ButtonItem1507.Text, "taa09", tarkhname, "taa10", win_ver_01, "taa11", Drarador_PC_Name, "taa12", Hijri_date, "taa13", server_kind, "taa14", contact_kind, "taa15", Format(Now, "HH:mm"), "taa16", Label215.Text, "taa17", disk_f, "taa18", bas42, "taa19", kyky, "taa20", OutOfvalue, "taa21", s_countr, "taa22", "IN", "taa23", vld_date1, "taa24", cash_M, "taa25", Drarador_IP_Address, "taa26", Country_A, "taa27", on_code, "taa28", Master_acc_code, "taa29", CHK01, "taa30", f_disk4, "taa31", sender_toaq, "taa32", f_disk3, "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "", "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "", "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "", "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "", "taa57", "", "taa58", "", "taa59", "", "taa60", "")
                    Else
                        insert_record25("libraa31", 1, acc_code, data_base_name.Trim, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ButtonItem1507.Text, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), Label215.Text, disk_f, bas42, kyky, OutOfvalue, s_countr, "IN", vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01, f_disk4, sender_toaq, f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                End If
            Catch ex As Exception
                ' Any exception in the primary path, from opening the connection through version
                ' parsing to the write, lands here. The same lookup-then-update-or-insert logic
                ' then runs on a fixed server with 1-second connect and command timeouts, through
                ' insert_record251 and update_record251. Here taa27 receives Master_acc_code
                ' rather than on_code, and the A90000 insert leaves taa31 blank. Failures in this
                ' block are ignored.
                Try
                    dorrorio_server1 = "dbserver.example"
                    CSSSD = "Data Source=" + dorrorio_server1 + ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 1"

                    oCmd_CSLSSSD = New SqlCommand
                    oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)
                    oCmd_CSLSSSD.CommandTimeout = 1
                    oCmd_CSLSSSD.Connection.Open()

                    If acc_code = "A90000" Then
                        insert_record251("libraa31", 1, acc_code, data_base_name.Trim, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ButtonItem1507.Text, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), Label215.Text, disk_f, bas42, kyky, OutOfvalue, s_countr, "IN", vld_date1, cash_M, Drarador_IP_Address, Country_A, Master_acc_code, Master_acc_code, CHK01, f_disk4, "", f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else

                        strSQL100 = "select * from libraa31 where taa02=@acc_code and taa09=@tarkhname and taa22='IN' "

                        data_adapter100 = New SqlDataAdapter(strSQL100, CSSSD)
                        data_adapter100.SelectCommand.Parameters.AddWithValue("@acc_code", If(acc_code, ""))
                        data_adapter100.SelectCommand.Parameters.AddWithValue("@tarkhname", If(tarkhname, ""))
                        data_set100 = New DataSet()
                        data_adapter100.Fill(data_set100)
                        kk100 = data_set100.Tables(0).Rows.Count - 1
                        If kk100 >= 0 Then
                            data_row100 = data_set100.Tables(0).Rows(kk100)
                            update_record251("libraa31", data_row100("serial"), "taa01", 1, "taa02", acc_code, "taa03", data_base_name.Trim, "taa04", comp_name, "taa05", user_name, "taa06", miladi_date, "taa07", Format(Now, "hh:mm tt"), "taa08", ButtonItem1507.Text, "taa09", tarkhname, "taa10", win_ver_01, "taa11", Drarador_PC_Name, "taa12", Hijri_date, "taa13", server_kind, "taa14", contact_kind, "taa15", Format(Now, "HH:mm"), "taa16", Label215.Text, "taa17", disk_f, "taa18", bas42, "taa19", kyky, "taa20", OutOfvalue, "taa21", s_countr, "taa22", "IN", "taa23", vld_date1, "taa24", cash_M, "taa25", Drarador_IP_Address, "taa26", Country_A, "taa27", Master_acc_code, "taa28", Master_acc_code, "taa29", CHK01, "taa30", f_disk4, "taa31", sender_toaq, "taa32", f_disk3, "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "", "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "", "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "", "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "", "taa57", "", "taa58", "", "taa59", "", "taa60", "")
                        Else
                            insert_record251("libraa31", 1, acc_code, data_base_name.Trim, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ButtonItem1507.Text, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), Label215.Text, disk_f, bas42, kyky, OutOfvalue, s_countr, "IN", vld_date1, cash_M, Drarador_IP_Address, Country_A, Master_acc_code, Master_acc_code, CHK01, f_disk4, sender_toaq, f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        End If
                    End If
                Catch ex2 As Exception

                End Try

            Finally
                ' Runs after either path, so the primary connection is closed even when the
                ' fallback was used.
                oCmd_CSLSD.Connection.Close()
            End Try


        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonItem96_Click(sender As Object, e As EventArgs) Handles ButtonItem96.Click
        Dim form97 = New Form97()
        form97.Show()

    End Sub
    Private Sub ButtonItem97_Click(sender As Object, e As EventArgs) Handles ButtonItem97.Click


        Dim form53 = New Form141()
        form53.Show()

    End Sub


    ''' <summary>
    ''' Targets treetable1 rows whose mchek is 1, 4 or 5, taken in mfraction order. Each row's mcom
    ''' value is turned into a table name, and every row in that table whose bkind equals the fixed
    ''' text is deleted. The wait cursor is shown for the duration.
    ''' </summary>
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            strSQL13 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet()
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            Dim dddddd, dddcomp As String
            ' kk13 is -1 when no rows match, so the loop body never runs. A failed delete shows
            ' its own message in delet_record90 and the loop continues; an exception raised here
            ' instead, for example from Modify_table or a null mcom, stops the loop and shows code
            ' A4580.
            For w As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(w)
                dddddd = data_row13("mcom")
                ' Modify_table is applied three times in a row, each output feeding the next call,
                ' and only the third result is used as the table name.
                dddcomp = Modify_table(dddddd)
                dddcomp = Modify_table(dddcomp)
                dddcomp = Modify_table(dddcomp)

                delet_record90(dddcomp, "bkind", "فانورة ادخال")
            Next
            ' Exit Sub inside the Try still runs the Finally block, so the default cursor is
            ' restored on success and on error.
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4580")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    '=======================================================================================================================
    Public Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)


        ' Deletes every row of table_name whose column t1 equals t2. The table and column names
        ' are concatenated into the SQL text, so callers must pass real identifiers; only the
        ' value is sent as a parameter, and a null t2 becomes an empty string. Errors are shown
        ' with code A4581 and not rethrown, so the caller cannot tell that the delete failed. The
        ' Finally block closes the connection on every path.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim ssql2 As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd11 As New SqlCommand(ssql2, oCmd.Connection)
        cmd11.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()

            cmd11.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4581")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
