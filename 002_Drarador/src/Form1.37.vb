' Records one usage row per run of this Form1 handler. The handler works out the OS name, the SQL
' Server edition and year, the host name and address, an edition label and a connection mode. It
' then writes these, together with many form-level fields, into table libraa31. When acc_code is
' not "A90000", it first looks for an existing row with the same account, tarkhname and status,
' then updates that row or inserts a new one. If anything fails after the early checks, it repeats
' the same write through a connection string that names a fixed remote server, and it ignores any
' error there.
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports zxing
Imports System.IO
Imports System.Management
Imports System.Threading
Imports System.Text
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Net
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when Process9 exits. The web check and the SQL checks return early, so no row is
    ''' written when either the network or the local SQL instance is unreachable.
    ''' </summary>
    Private Sub Process9_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process9.Exited
        Dim ss1, ss2, ss5 As String
        Try
            Try
                ' The name is upper-cased before the tests that follow, so only the upper-case
                ' forms of "SERVER" and "MICROSOFT" can match it.
                win_ver_02 = My.Computer.Info.OSFullName.ToUpper.ToString
                If win_ver_02.Trim.Contains("Server") Or win_ver_02.Trim.Contains("SERVER") Then
                    Exit Sub
                End If
                ' Substring(0, 9) throws on a name shorter than nine characters, and the inner
                ' Catch then leaves win_ver_01 empty.
                win_ver_03 = win_ver_02.Substring(0, 9)
                If win_ver_03 = "Microsoft" Or win_ver_03 = "MICROSOFT" Or win_ver_03 = "microsoft" Then
                    ' Drops the leading vendor word. For example, "MICROSOFT WINDOWS 10 PRO" has
                    ' length 24, so nlss3 is 15 and the trimmed result is "WINDOWS 10 PRO".
                    nlss3 = win_ver_02.Length - 9
                    win_ver_01 = win_ver_02.Substring(9, nlss3).Trim
                Else
                    win_ver_01 = win_ver_02
                End If
            Catch ex As Exception
                win_ver_01 = ""
            End Try
            ver_win = win_ver_01

            Try
                ' Opens and discards a stream to the web address only as a connectivity test. Any
                ' failure ends the handler before any database work.
                Using client = New System.Net.WebClient()
                    Using stream = client.OpenRead("http://www.vendor.example")
                    End Using
                End Using
            Catch
                Exit Sub
            End Try

            Try
                ' The master-database connection opened in oCmd_CSMD stays open, and the Finally
                ' below does not close it.
                C_CSMD = "Data Source=" & TXT_S1 & ";Integrated Security=SSPI;Initial Catalog=master;;connect timeout = 60"
                oCmd_CSMD = New SqlCommand
                oCmd_CSMD.Connection = New SqlConnection(C_CSMD)
                oCmd_CSMD.CommandTimeout = 100000
                oCmd_CSMD.Connection.Open()

                ' Reads @@version on a separate connection. ss5 keeps the first column of the last
                ' row read, and any failure here also ends the handler.
                Using connection As New SqlConnection(C_CSMD)
                    connection.Open()
                    Dim query As String = "Select @@version"
                    Dim command As New SqlCommand(query, connection)
                    Dim reader As SqlDataReader = command.ExecuteReader
                    While (reader.Read)
                        ss5 = reader.GetString(0)
                    End While
                    connection.Close()
                End Using
            Catch ex As Exception
                Exit Sub
            End Try
            '=======================================================
            If ss5.Trim.Contains("Express") Or ss5.Trim.Contains("EXPRESS") Then
                If ss5.Trim.Contains("2016") Then
                    server_kind = "SQL Express 2016"
                ElseIf ss5.Trim.Contains("2014") Then
                    server_kind = "SQL Express 2014"
                ElseIf ss5.Trim.Contains("2012") Then
                    server_kind = "SQL Express 2012"
                ElseIf ss5.Trim.Contains("2008") Then
                    server_kind = "SQL Express 2008"
                ElseIf ss5.Trim.Contains("2005") Then
                    server_kind = "SQL Express 2005"
                ElseIf ss5.Trim.Contains("2000") Then
                    server_kind = "SQL Express 2000"
                End If
            ElseIf ss5.Trim.Contains("2022") Then
                server_kind = "SQL Server 2022"
            ElseIf ss5.Trim.Contains("2018") Then
                server_kind = "SQL Server 2018"
            ElseIf ss5.Trim.Contains("2016") Then
                server_kind = "SQL Server 2016"
            ElseIf ss5.Trim.Contains("2014") Then
                server_kind = "SQL Server 2014"
            ElseIf ss5.Trim.Contains("2012") Then
                server_kind = "SQL Server 2012"
            ElseIf ss5.Trim.Contains("2008") Then
                server_kind = "SQL Server 2008"
            ElseIf ss5.Trim.Contains("2005") Then
                server_kind = "SQL Server 2005"
            ElseIf ss5.Trim.Contains("2000") Then
                server_kind = "SQL Server 2000"
            End If

            Drarador_PC_Name = Dns.GetHostName()
            ' Takes the first entry of the host's address list as the recorded IP address.
            Drarador_IP_Address = Dns.GetHostByName(Drarador_PC_Name).AddressList(0).ToString

            ' demo1 = 1 takes priority over every cb3 value. cb3 is compared both as a string and
            ' as a number, so VB converts it for the numeric tests. The value 10 gives a label
            ' only when cb10 is also 5. If nothing matches, ss2 stays Nothing.
            If demo1 = 1 Then
                ss2 = "نسخة عرض محدودة"
            ElseIf cb3 = "0" Then
                ss2 = "حسابات عامة"
            ElseIf cb3 = "6" Then
                ss2 = "نقطة بيع"
            ElseIf cb3 = 1 Then
                ss2 = "محاسبة ومستودعات"
            ElseIf cb3 = 3 Then
                ss2 = "محاسبة تكاليف صناعية عامة"
            ElseIf cb3 = 4 Then
                ss2 = "ادارة الاملاك والعقارات"
            ElseIf cb3 = 5 Then
                ss2 = "محاسبة تكاليف صناعية متقدمة"
            ElseIf cb3 = 10 And cb10 = 5 Then
                ss2 = "ادارة قسم الصيانة"
            End If
            '======================================================================================
            If on_code = "on" Or on_code = "on1" Or on_code = "on2" Then
                ver_net = 3
                SaveSetting("Drarador2004", "Karim_Nader", "ver", "3")
            Else
                ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")
            End If
            ' And binds tighter than Or, so this reads as three (ver_net = "3" And code) groups.
            ' For example, a saved "3" with on_code "cl1" is saved back as "2", so contact_kind
            ' below becomes "Cloud".
            If ver_net = "3" And on_code = "cl0" Or ver_net = "3" And on_code = "cl1" Or ver_net = "3" And on_code = "cl2" Then
                SaveSetting("Drarador2004", "Karim_Nader", "ver", "2")
                ver_net = "2"
            End If

            ' ss1 is stored in column taa31 as a one-letter code taken from towak, and any other
            ' towak value gives "n".
            If towak = "AZ" Then
                ss1 = "u"
            ElseIf towak = "WS" Then
                ss1 = "c"
            Else
                ss1 = "n"
            End If
            '===========================================================================================================================
            USB_Naem = GetSetting("Omar2001", "USB", "NAME", "")
            ' Maps the saved mode to a text label. Values outside "" and "1" to "6" leave
            ' contact_kind unchanged.
            If ver_net = "" Then
                contact_kind = "SQLEXPRESS"
            ElseIf ver_net = "1" Then
                contact_kind = "Server"
            ElseIf ver_net = "2" Then
                contact_kind = "Cloud"
            ElseIf ver_net = "3" Then
                contact_kind = "ONLINE"
            ElseIf ver_net = "4" Then
                contact_kind = "Safety mode"
            ElseIf ver_net = "5" Then
                contact_kind = "ONLINE TRIAL"
            ElseIf ver_net = "6" Then
                contact_kind = "LICENSED ONLINE"
            End If
            '=========================================================
            CSLSD = "Data Source=" & TXT_S1 & ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 60"
            oCmd_CSLSD = New SqlCommand
            oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
            oCmd_CSLSD.CommandTimeout = 1000000
            oCmd_CSLSD.Connection.Open()
            ' Account "A90000" always gets a new row. The insert arguments follow the same order
            ' as the taa01 to taa60 pairs in the update call below, with empty strings filling
            ' taa33 to taa60.
            If acc_code = "A90000" Then
                If USB_Naem <> "" Then
                    ' When a USB name is saved, it goes into the taa09 position instead of
                    ' tarkhname, and "NO USB" goes into the taa14 position instead of
                    ' contact_kind.
                    insert_record25("libraa31", "1", acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ButtonItem1507.Text, USB_Naem, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, "NO USB", Format(Now, "HH:mm"), ss2, disk_f, bas42, ButtonItem1509.Text, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01, f_disk4, ss1, f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    insert_record25("libraa31", "1", acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ButtonItem1507.Text, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), ss2, disk_f, bas42, ButtonItem1509.Text, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01, f_disk4, ss1, f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Else
                ' Looks up rows for this account, tarkhname and status. The parameters use If(x,
                ' "") so a Nothing field is sent as an empty string rather than as a missing
                ' value.
                strSQL100 = "select * from libraa31 where taa02=@acc_code and taa09=@tarkhname and taa22=@status"
                data_adapter100 = New SqlClient.SqlDataAdapter(strSQL100, CSLSD)
                data_adapter100.SelectCommand.Parameters.AddWithValue("@acc_code", If(acc_code, ""))
                data_adapter100.SelectCommand.Parameters.AddWithValue("@tarkhname", If(tarkhname, ""))
                data_adapter100.SelectCommand.Parameters.AddWithValue("@status", If(Status_Drarador, ""))
                data_set100 = New DataSet
                data_adapter100.Fill(data_set100)
                ' kk100 is the index of the last returned row, or -1 when none match. For example,
                ' with three matches kk100 is 2, and the third row's serial selects the row to
                ' update.
                kk100 = data_set100.Tables(0).Rows.Count - 1
                If kk100 >= 0 Then
                    data_row100 = data_set100.Tables(0).Rows(kk100)
                    update_record25("libraa31", data_row100("serial"), "taa01", 1, "taa02", acc_code, "taa03", data_base_name, "taa04", comp_name, "taa05", user_name, "taa06", miladi_date, "taa07", Format(Now, "hh:mm tt"), "taa08", ButtonItem1507.Text, "taa09", tarkhname, "taa10", win_ver_01, "taa11", Drarador_PC_Name, "taa12", Hijri_date, "taa13", server_kind, "taa14", contact_kind, "taa15", Format(Now, "HH:mm"), "taa16", ss2, "taa17", disk_f, "taa18", bas42, "taa19", ButtonItem1509.Text, "taa20", OutOfvalue, "taa21", s_countr, "taa22", Status_Drarador, "taa23", vld_date1, "taa24", cash_M, "taa25", Drarador_IP_Address, "taa26", Country_A, "taa27", on_code, "taa28", Master_acc_code, "taa29", CHK01, "taa30", f_disk4, "taa31", ss1, "taa32", f_disk3, "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "", "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "", "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "", "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "", "taa57", "", "taa58", "", "taa59", "", "taa60", "")
                Else
                    ' When no row matches and the status is "OPEN", rows whose taa17 equals disk_f
                    ' are removed first, so this disk does not keep older rows under other
                    ' statuses.
                    If Status_Drarador = "OPEN" Then
                        delet_record25("libraa31", "taa17", disk_f)
                    End If
                    insert_record25("libraa31", "1", acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ButtonItem1507.Text, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), ss2, disk_f, bas42, ButtonItem1509.Text, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01, f_disk4, ss1, f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If
            '================================================================================================
        Catch ex As Exception
            ' Fallback for any error in the main path after the connectivity checks. It uses a
            ' fixed server name with a one-second command timeout, and its own errors are
            ' swallowed.
            Try
                dorrorio_server1 = "dbserver.example"
                CSSSD = "Data Source=" & dorrorio_server1 & ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 60"
                oCmd_CSLSSSD = New SqlCommand
                oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)
                oCmd_CSLSSSD.CommandTimeout = 1
                oCmd_CSLSSSD.Connection.Open()


                If acc_code = "A90000" Then
                    ' Unlike the main path, this insert uses insert_record251 and puts ver_pp in
                    ' the taa08 position instead of ButtonItem1507.Text.
                    insert_record251("libraa31", "1", acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ver_pp, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), ss2, disk_f, bas42, ButtonItem1509.Text, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01, f_disk4, ss1, f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    strSQL100 = "select * from libraa31 where taa02=@acc_code and taa09=@tarkhname and taa22=@status"
                    ' Only this lookup is tied to the fallback connection string CSSSD, and the
                    ' same update and insert helpers as the main path are used afterwards.
                    data_adapter100 = New SqlClient.SqlDataAdapter(strSQL100, CSSSD)
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@acc_code", If(acc_code, ""))
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@tarkhname", If(tarkhname, ""))
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@status", If(Status_Drarador, ""))
                    data_set100 = New DataSet
                    data_adapter100.Fill(data_set100)
                    kk100 = data_set100.Tables(0).Rows.Count - 1
                    If kk100 >= 0 Then
                        data_row100 = data_set100.Tables(0).Rows(kk100)
                        update_record25("libraa31", data_row100("serial"), "taa01", 1, "taa02", acc_code, "taa03", data_base_name, "taa04", comp_name, "taa05", user_name, "taa06", miladi_date, "taa07", Format(Now, "hh:mm tt"), "taa08", ButtonItem1507.Text, "taa09", tarkhname, "taa10", win_ver_01, "taa11", Drarador_PC_Name, "taa12", Hijri_date, "taa13", server_kind, "taa14", contact_kind, "taa15", Format(Now, "HH:mm"), "taa16", ss2, "taa17", disk_f, "taa18", bas42, "taa19", ButtonItem1509.Text, "taa20", OutOfvalue, "taa21", s_countr, "taa22", Status_Drarador, "taa23", vld_date1, "taa24", cash_M, "taa25", Drarador_IP_Address, "taa26", Country_A, "taa27", on_code, "taa28", Master_acc_code, "taa29", CHK01, "taa30", f_disk4, "taa31", ss1, "taa32", f_disk3, "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "", "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "", "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "", "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "", "taa57", "", "taa58", "", "taa59", "", "taa60", "")
                    Else
                        ' This path has no "OPEN" delete before inserting, and taa01 is passed as
                        ' the number 1 rather than the string "1".
                        insert_record25("libraa31", 1, acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ButtonItem1507.Text, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), ss2, disk_f, bas42, ButtonItem1509.Text, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01, f_disk4, ss1, f_disk3, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                End If
            Catch ex1 As Exception
            End Try
        Finally
            ' Finally also runs after the early Exit Sub statements, including those reached
            ' before oCmd_CSLSD is assigned in this call.
            oCmd_CSLSD.Connection.Close()
        End Try
    End Sub


End Class
