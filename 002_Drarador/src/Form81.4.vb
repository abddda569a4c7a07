' Gathers details about the machine, its SQL Server instance and the current licence and
' connection settings, then writes them as one row of the libraa31 table; alongside this sit two
' radio-button handlers and a helper that builds sequential "Demo" identifiers. When Process1
' exits, its handler reads the OS name, checks that a fixed web address answers and reads
' @@version from master. It then derives labels for the server edition, the product edition and
' the connection mode, and inserts or updates the row through insert_record25, update_record25 and
' delet_record25. If a step fails after the web check and the version read have succeeded, the
' same row is written against a fixed database host instead. The routines share many fields
' declared outside this file, such as ver_net, on_code, acc_code and the connection objects, and
' ver_net must be settled before contact_kind is derived from it.
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Text
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar
Imports System.Management

Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Written by fgh as the numeric part of the last identifier it built; because it is an
    ''' Integer, the string and DataRow values assigned to it are converted on assignment.
    ''' </summary>
    Public new_id1 As Integer
    ''' <summary>
    ''' Acts only when acc_server and ver_net are both "2". Buttons are checked in the order 5, 6,
    ''' 10, so RadioButton5 wins if more than one reads as checked. Each case sets pc_on_code to 1,
    ''' 2 or 3 and selects RadioButton3.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton10.CheckedChanged
        ' acc_server and ver_net are compared as strings, and And evaluates both tests; in any
        ' other setting the handler changes nothing, so pc_on_code keeps its earlier value.
        If acc_server = "2" And ver_net = "2" Then
            If RadioButton5.Checked = True Then
                RadioButton3.Checked = True
                pc_on_code = 1
                RadioButton3.Checked = True
            ElseIf RadioButton6.Checked = True Then
                pc_on_code = 2
                RadioButton3.Checked = True
            ElseIf RadioButton10.Checked = True Then
                pc_on_code = 3
                RadioButton3.Checked = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same mapping as the RadioButton10 handler, so a change on either button refreshes
    ''' pc_on_code.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        ' CheckedChanged fires when a button becomes checked and also when it becomes unchecked,
        ' so one click that moves the choice between RadioButton6 and RadioButton10 runs both
        ' handlers; each run reads only the current states, so the final pc_on_code is the same
        ' either way.
        If acc_server = "2" And ver_net = "2" Then
            If RadioButton5.Checked = True Then
                RadioButton3.Checked = True
                pc_on_code = 1
                RadioButton3.Checked = True
            ElseIf RadioButton6.Checked = True Then
                pc_on_code = 2
                RadioButton3.Checked = True
            ElseIf RadioButton10.Checked = True Then
                pc_on_code = 3
                RadioButton3.Checked = True
            End If
        End If
    End Sub
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        ' Holds the text of the last row the version query returns, and stays Nothing if it
        ' returns none.
        Dim ver_sq_server_Ex As String
        ' Product edition label; it stays Nothing when no branch below matches, and is logged that
        ' way.
        Dim vbcccn As String
        ' The outer Try covers every step. Its Catch retries the log against the fixed host, and
        ' its Finally closes the main logging connection.
        Try
            Try
                '==================
                win_ver_02 = My.Computer.Info.OSFullName.ToUpper.ToString
                ' The name has already been upper-cased. A server OS skips this block, so
                ' win_ver_01 keeps whatever value it already held.
                If win_ver_02.Trim.Contains("Server") Or win_ver_02.Trim.Contains("SERVER") Then
                Else
                    '==================
                    win_ver_03 = win_ver_02.Substring(0, 9)
                    ' Since win_ver_02 is already upper case, only the "MICROSOFT" test can match;
                    ' any other prefix keeps the full upper-cased name.
                    If win_ver_03 = "Microsoft" Or win_ver_03 = "MICROSOFT" Or win_ver_03 = "microsoft" Then
                        nlss3 = win_ver_02.Length - 9

                        ' Strips the leading "MICROSOFT". For example, "MICROSOFT WINDOWS 10 PRO"
                        ' has 24 characters, so nlss3 = 15 and the result is "WINDOWS 10 PRO".
                        win_ver_01 = win_ver_02.Substring(9, nlss3).Trim
                    Else
                        win_ver_01 = win_ver_02
                    End If
                End If
            Catch ex As Exception
                ' A name shorter than nine characters makes Substring throw and lands here.
                win_ver_01 = ""
            End Try
            '=================================================================================================
            ver_win = win_ver_01
            ' Nothing is logged unless the vendor site can be opened. Any failure ends the routine
            ' without a message.
            Try
                ' The download is only a reachability probe: the stream is opened and disposed
                ' unread, so a network or HTTP error is the only thing that stops logging here.
                Using client = New System.Net.WebClient()
                    Using stream = client.OpenRead("http://www.vendor-site.example")
                    End Using
                End Using
            Catch
                Exit Sub
            End Try
            '=========================================================================================================================================================
            Try
                ' Uses Windows authentication against master on the server named in TXT_S1, with a
                ' 60-second connect timeout.
                C_CSMD = "Data Source=" & TXT_S1 & ";Integrated Security=SSPI;Initial Catalog=master;;connect timeout = 60"

                oCmd_CSMD = New SqlCommand
                oCmd_CSMD.Connection = New SqlConnection(C_CSMD)
                oCmd_CSMD.CommandTimeout = 100000
                ' Opening this connection first means an unreachable server fails here, before the
                ' version read.
                oCmd_CSMD.Connection.Open()
                ' Reads @@version from master. If connecting or reading fails, the routine ends
                ' without logging.
                Using SqlConnection1 As New SqlConnection(C_CSMD)
                    SqlConnection1.Open()
                    Dim SQLMD3 As String
                    SQLMD3 = "Select @@version"
                    Dim oSqlCommandMD3 As New SqlCommand(SQLMD3, SqlConnection1)
                    ' @@version returns a single row, so the loop leaves ver_sq_server_Ex holding
                    ' that one string.
                    Dim rdrMD3 As SqlDataReader = oSqlCommandMD3.ExecuteReader
                    While rdrMD3.Read
                        ver_sq_server_Ex = rdrMD3.GetString(0)

                    End While
                    SqlConnection1.Close()
                End Using


                '=================================================================================


            Catch ex As Exception
                Exit Sub
            End Try
            '=======================================================================================================================================================================
            If ver_sq_server_Ex.Trim.Contains("Express") Or ver_sq_server_Ex.Trim.Contains("EXPRESS") Then
                If ver_sq_server_Ex.Trim.Contains("2014") Then
                    server_kind = "SQL Express 2014"
                ElseIf ver_sq_server_Ex.Trim.Contains("2012") Then
                    server_kind = "SQL Express 2012"
                ElseIf ver_sq_server_Ex.Trim.Contains("2008") Then
                    server_kind = "SQL Express 2008"
                ElseIf ver_sq_server_Ex.Trim.Contains("2005") Then
                    server_kind = "SQL Express 2005"
                ElseIf ver_sq_server_Ex.Trim.Contains("2000") Then
                    server_kind = "SQL Express 2000"
                End If
            Else
                If ver_sq_server_Ex.Trim.Contains("2014") Then
                    server_kind = "SQL Server 2014"
                ElseIf ver_sq_server_Ex.Trim.Contains("2012") Then
                    server_kind = "SQL Server 2012"
                ElseIf ver_sq_server_Ex.Trim.Contains("2008") Then
                    server_kind = "SQL Server 2008"
                ElseIf ver_sq_server_Ex.Trim.Contains("2005") Then
                    server_kind = "SQL Server 2005"
                ElseIf ver_sq_server_Ex.Trim.Contains("2000") Then
                    server_kind = "SQL Server 2000"
                End If

            End If
            '=======================================================================================================================================================================
            Drarador_PC_Name = System.Net.Dns.GetHostName()
            ' Get the IP
            Drarador_IP_Address = System.Net.Dns.GetHostByName(Drarador_PC_Name).AddressList(0).ToString()
            '=========================================================================================================
            If demo1 = 1 Then
                vbcccn = "نسخة عرض محدودة"
            Else
                ' cb3 is matched in turn against string and numeric literals. The value 10 counts
                ' only when cb10 is 5, and any value not listed leaves vbcccn unset.
                If cb3 = "0" Then
                    vbcccn = "حسابات عامة"
                ElseIf cb3 = "6" Then
                    vbcccn = "نقطة بيع"
                ElseIf cb3 = 1 Then
                    vbcccn = "محاسبة ومستودعات"
                ElseIf cb3 = 3 Then
                    vbcccn = "محاسبة تكاليف صناعية عامة"
                ElseIf cb3 = 4 Then
                    vbcccn = "ادارة الاملاك والعقارات"
                ElseIf cb3 = 5 Then
                    vbcccn = "محاسبة تكاليف صناعية متقدمة"
                ElseIf cb3 = 10 And cb10 = 5 Then
                    vbcccn = "ادارة قسم الصيانة"
                End If
            End If
            '=======================================================================================================================================================================
            If on_code = "on" Or on_code = "on1" Or on_code = "on2" Then
                ver_net = 3
                SaveSetting("Drarador2004", "Karim_Nader", "ver", "3")

            Else
                ' With no stored value, ver_net becomes "", which maps to SQLEXPRESS below.
                ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")
            End If
            '=======================================================================================================================================================================
            If (ver_net = "3" And on_code = "cl0") Or (ver_net = "3" And on_code = "cl1") Or (ver_net = "3" And on_code = "cl2") Then
                SaveSetting("Drarador2004", "Karim_Nader", "ver", "2")
                ver_net = "2"
            End If
            ' Empty when no device name is stored; it matters only for account A90000.
            USB_Naem = GetSetting("Device_Settings", "USB", "NAME", "")
            '=======================================================================================================================================================================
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

            '=======================================================================================================================================================================
            CSLSD = "Data Source=" & TXT_S1 & ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 60"

            oCmd_CSLSD = New SqlCommand
            oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
            oCmd_CSLSD.CommandTimeout = 1000000
            ' A connection failure here sends control to the fallback logging below. The Finally
            ' block closes this connection.
            oCmd_CSLSD.Connection.Open()
            '=======================================================================================================================================================================
            If acc_code = "A90000" Then
                ' With a stored device name, that name fills the taa09 slot that tarkhname takes
                ' elsewhere, and "NO USB" fills the taa14 slot that contact_kind takes; without
                ' one, the call matches the normal insert.
                If USB_Naem <> "" Then
                    '=================================================================================================================
                    Call insert_record25("libraa31", "1", acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), verr3, USB_Naem, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, "NO USB", Format(Now, "HH:mm"), vbcccn, disk_f,
                    bas42, kyky, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "")
                Else
                    Call insert_record25("libraa31", "1", acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), verr3, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), vbcccn, disk_f,
                   bas42, kyky, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01,
                   "", "", "", "", "", "", "", "", "", "",
                   "", "", "", "", "", "", "", "", "", "",
                   "", "", "", "", "", "", "", "", "", "",
                   "")
                End If
                '=================================================================================================================

            Else
                ' A row matches on account (taa02), tarkhname (taa09) and status (taa22), the same
                ' values this routine writes into those columns, so a repeat run with unchanged
                ' values updates that row instead of adding another.
                strSQL100 = "select * from libraa31 where taa02=@taa02 and taa09=@taa09 and taa22=@taa22"
                data_adapter100 = New SqlDataAdapter(strSQL100, CSLSD)
                ' If() turns Nothing into an empty string, so each parameter carries a value.
                data_adapter100.SelectCommand.Parameters.AddWithValue("@taa02", If(acc_code, ""))
                data_adapter100.SelectCommand.Parameters.AddWithValue("@taa09", If(tarkhname, ""))
                data_adapter100.SelectCommand.Parameters.AddWithValue("@taa22", If(Status_Drarador, ""))
                data_set100 = New DataSet
                ' Fill opens and closes its own connection built from CSLSD, separate from
                ' oCmd_CSLSD.
                data_adapter100.Fill(data_set100)
                ' Index of the last returned row, or -1 when none matched.
                kk100 = data_set100.Tables(0).Rows.Count - 1
                If kk100 >= 0 Then
                    ' The serial column of this row tells update_record25 which record to rewrite.
                    data_row100 = data_set100.Tables(0).Rows(kk100)

                    ' Updates the last row the lookup returned. Each column name from taa01 to
                    ' taa60 is paired with its value, and taa30 to taa60 are always set to empty
                    ' strings.
                    Call update_record25("libraa31", data_row100.Item("serial"), "taa01", 1, "taa02", acc_code, "taa03", data_base_name, "taa04", comp_name, "taa05", user_name, "taa06", miladi_date, "taa07", Format(Now, "hh:mm tt"),
                  "taa08", verr3, "taa09", tarkhname, "taa10", win_ver_01, "taa11", Drarador_PC_Name, "taa12", Hijri_date, "taa13", server_kind, "taa14", contact_kind, "taa15", Format(Now, "HH:mm"), "taa16", vbcccn, "taa17", disk_f, "taa18", bas42, "taa19", kyky,
                 "taa20", OutOfvalue, "taa21", s_countr, "taa22", Status_Drarador, "taa23", vld_date1, "taa24", cash_M, "taa25", Drarador_IP_Address, "taa26", Country_A, "taa27", on_code, "taa28", Master_acc_code, "taa29", CHK01, "taa30", "", "taa31", "",
                 "taa32", "", "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "",
                 "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "",
                 "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "",
                 "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "",
                "taa57", "", "taa58", "", "taa59", "", "taa60", "")
                Else

                    ' Runs only when no row matches this account, tarkhname and status, and only
                    ' for OPEN status. It is called before the new row is inserted.
                    If Status_Drarador = "OPEN" Then
                        ' Removes rows whose taa17 holds the current disk_f value, so the new OPEN
                        ' row takes their place.
                        Call delet_record25("libraa31", "taa17", disk_f)
                    End If
                    ' Arguments are positional and follow the taa01 to taa60 order of the update
                    ' above. The first 30 carry data and the 31 empty strings fill taa30 to taa60.
                    Call insert_record25("libraa31", "1", acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), verr3, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind, Format(Now, "HH:mm"), vbcccn, disk_f,
                       bas42, kyky, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01,
                       "", "", "", "", "", "", "", "", "", "",
                       "", "", "", "", "", "", "", "", "", "",
                       "", "", "", "", "", "", "", "", "", "",
                       "")
                End If
            End If
            '=======================================================================================================================================================================
        Catch ex As Exception
            ' Any failure from the host lookup onward ends up here, and the log is retried against
            ' a fixed host. A one-second command timeout keeps the retry short, and its own errors
            ' are swallowed so the event never throws.
            Try
                ' Fixed host used when the main server path fails.
                dorrorio_server1 = "db-server.example"

                CSSSD = "Data Source=" & dorrorio_server1 & ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 60"

                oCmd_CSLSSSD = New SqlCommand
                oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)
                oCmd_CSLSSSD.CommandTimeout = 1
                ' If this open fails, the empty Catch below absorbs it and nothing is logged.
                oCmd_CSLSSSD.Connection.Open()
                '=======================================================================================================================================================================
                If acc_code = "A90000" Then
                    ' Unlike the main path, this insert uses insert_record251 and passes ver_pp
                    ' where the other calls pass verr3.
                    Call insert_record251("libraa31", "1", acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), ver_pp, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind,
                                          Format(Now, "HH:mm"), vbcccn, disk_f, bas42, kyky, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01,
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "")
                Else
                    ' Same lookup as the main path, run through the fallback connection string
                    ' CSSSD.
                    strSQL100 = "select * from libraa31 where taa02=@taa02 and taa09=@taa09 and taa22=@taa22"
                    data_adapter100 = New SqlDataAdapter(strSQL100, CSSSD)
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@taa02", If(acc_code, ""))
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@taa09", If(tarkhname, ""))
                    data_adapter100.SelectCommand.Parameters.AddWithValue("@taa22", If(Status_Drarador, ""))
                    data_set100 = New DataSet
                    data_adapter100.Fill(data_set100)
                    kk100 = data_set100.Tables(0).Rows.Count - 1
                    If kk100 >= 0 Then
                        data_row100 = data_set100.Tables(0).Rows(kk100)

                        ' Same column list and values as the main-path update.
                        Call update_record25("libraa31", data_row100.Item("serial"), "taa01", 1, "taa02", acc_code, "taa03", data_base_name, "taa04", comp_name, "taa05", user_name, "taa06", miladi_date, "taa07", Format(Now, "hh:mm tt"),
                      "taa08", verr3, "taa09", tarkhname, "taa10", win_ver_01, "taa11", Drarador_PC_Name, "taa12", Hijri_date, "taa13", server_kind, "taa14", contact_kind, "taa15", Format(Now, "HH:mm"), "taa16", vbcccn, "taa17", disk_f, "taa18", bas42, "taa19", kyky,
                              "taa20", OutOfvalue, "taa21", s_countr, "taa22", Status_Drarador, "taa23", vld_date1, "taa24", cash_M, "taa25", Drarador_IP_Address, "taa26", Country_A, "taa27", on_code, "taa28", Master_acc_code, "taa29", CHK01, "taa30", "", "taa31", "",
                              "taa32", "", "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "",
                              "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "",
                              "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "",
                              "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "",
                             "taa57", "", "taa58", "", "taa59", "", "taa60", "")
                    Else
                        ' Same arguments as the main-path insert, except that taa01 is passed as
                        ' the number 1 rather than the string "1".
                        Call insert_record25("libraa31", 1, acc_code, data_base_name, comp_name, user_name, miladi_date, Format(Now, "hh:mm tt"), verr3, tarkhname, win_ver_01, Drarador_PC_Name, Hijri_date, server_kind, contact_kind,
                                             Format(Now, "HH:mm"), vbcccn, disk_f, bas42, kyky, OutOfvalue, s_countr, Status_Drarador, vld_date1, cash_M, Drarador_IP_Address, Country_A, on_code, Master_acc_code, CHK01,
                                             "", "", "", "", "", "", "", "", "", "",
                                             "", "", "", "", "", "", "", "", "", "",
                                             "", "", "", "", "", "", "", "", "", "",
                                             "")
                    End If
                End If
            Catch ex2 As Exception
            End Try
            ' The Finally block still runs after this exit.
            Exit Sub
        Finally
            ' Runs on every exit from the outer Try, including the Exit Sub calls in the web and
            ' version checks and the one after the fallback.
            oCmd_CSLSD.Connection.Close()
        End Try
    End Sub
    '===============================================================================================================================
    Public Function fgh(ByVal t1 As String)
        ' Holds the identifier to return. If any step throws, a message box is shown and the
        ' function ends without a Return, so the caller gets Nothing.
        Dim jj1 As String
        Try
            ' The table name comes from dra001 and is joined into the SQL text, while t1 is bound
            ' as a parameter; CSAD supplies the connection.
            strSQL1 = "select * from " & dra001 & " where taa02 = @taa02" & " order by taa01 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSAD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ' No row exists for t1, so numbering continues from the highest taa01 in the whole
                ' table.
                strSQL2 = "select top 1 * from " & dra001 & " order by taa01 DESC"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSAD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ' An empty table starts the sequence at Demo1000001. The string is converted
                    ' into the Integer field.
                    new_id1 = "1000001"
                    jj1 = "Demo" & new_id1
                Else
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' Because the query takes the top row in descending order, this is the largest
                    ' taa01 in the whole table.
                    new_id1 = data_row2.Item("taa01")
                    new_id1 = new_id1 + 1
                    ' Pads the number to seven digits after a leading 1. For example, 42 gives
                    ' "Demo1000042" and 7 gives "Demo1000007". From 1000000 up, the number is used
                    ' as it is.
                    If new_id1 <= 9 Then
                        jj1 = "Demo100000" & new_id1

                    ElseIf new_id1 <= 99 Then
                        jj1 = "Demo10000" & new_id1

                    ElseIf new_id1 <= 999 Then
                        jj1 = "Demo1000" & new_id1

                    ElseIf new_id1 <= 9999 Then
                        jj1 = "Demo100" & new_id1

                    ElseIf new_id1 <= 99999 Then
                        ' For example, 12345 gives "Demo1012345": the "10" prefix keeps the part
                        ' after Demo seven digits long.
                        jj1 = "Demo10" & new_id1

                    ElseIf new_id1 <= 999999 Then
                        jj1 = "Demo1" & new_id1

                    Else
                        jj1 = "Demo" & new_id1
                    End If
                End If
            ElseIf kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Rows come sorted by taa01 descending, so the last row holds the smallest taa01
                ' stored for this taa02. The ID is that value plus one, with no padding.
                new_id1 = data_row1.Item("taa01")
                new_id1 = new_id1 + 1
                ' For example, a smallest stored taa01 of 1000041 gives "Demo1000042".
                jj1 = "Demo" & new_id1
            End If
            Return jj1
        Catch ex As Exception
            ' The error is shown to the user and not rethrown, so callers must cope with a Nothing
            ' result.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5646")
        End Try
    End Function
End Class
